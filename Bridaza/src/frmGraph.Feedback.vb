' Handles the feedback panel of the graph form, which exchanges three result values (channels 0 to
' 2) and a revision value with a unit through TkhMain, for the unit and model held in
' gFeedBackUnit and gFeedBackModel. GetModel should run before GetMaxMin, because GetMaxMin picks
' per-channel ranges and decimal formats (mResultMin, mResultMax, mbPoint) from gFeedBackModel and
' mRT. Every read, write, restore and edit path formats or validates values against those arrays.
' Saved results form a three-slot history in the gstrCabSave* arrays, mirrored to grdSave and to
' the DATA_HOLD section of the INI file. TimStatus polls the unit's status and stops the run
' through btnCancel.
Partial Public Class frmGraph
    Inherits System.Windows.Forms.Form

    '-------------------------------------------------
    'メンバー変数
    '-------------------------------------------------
    '-------------------------------------------------
    'イベント・プロシージャ
    '-------------------------------------------------
    Private Sub btnRevWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRevWrite.Click
        ' Sends the revision spinner's value to the unit; on success nothing on screen changes. A
        ' SYSTEM error shows TkhMain.ErrDescription, and any other error is turned into text by
        ' GetCommErrMessage from TkhMain.ErrCode.
        Dim mRTN As GARVETIA.clsCom.ErrorType
        Dim dblValue As Double
        Dim strMessage As String

        dblValue = numRevision.Value
        mRTN = TkhMain.SetRev(gFeedBackUnit, gFeedBackModel, dblValue)
        If mRTN <> GARVETIA.clsCom.ErrorType.NONE Then
            If mRTN = GARVETIA.clsCom.ErrorType.SYSTEM Then
                strMessage = TkhMain.ErrDescription
            Else
                strMessage = GetCommErrMessage(mRTN, TkhMain.ErrCode)
            End If
            MessageBox.Show(strMessage, gErrTtl02, MessageBoxButtons.OK, MessageBoxIcon.Stop)
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Dim mRTN As GARVETIA.clsCom.ErrorType
        Dim strMessage As String

        ' After a successful stop, the poll timer is turned off and the current results are read
        ' back by clicking btnResRead. On failure the timer keeps its current state.
        mRTN = TkhMain.StopAT(gFeedBackUnit)
        If mRTN = GARVETIA.clsCom.ErrorType.NONE Then
            TimStatus.Enabled = False
            CabStatus(False)
            btnResRead.PerformClick()
        Else
            If mRTN = GARVETIA.clsCom.ErrorType.SYSTEM Then
                strMessage = TkhMain.ErrDescription
            Else
                strMessage = GetCommErrMessage(mRTN, TkhMain.ErrCode)
            End If
            MessageBox.Show(strMessage, gErrTtl02, MessageBoxButtons.OK, MessageBoxIcon.Stop)
        End If
    End Sub

    Private Sub btnResRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResRead.Click
        Dim mRTN As GARVETIA.clsCom.ErrorType
        Dim iChannel As Integer
        Dim strMessage As String
        Dim dblResult(3) As Double

        ' Fills dblResult from the unit. Each channel is then shown in the format mbPoint picks,
        ' e.g. 12.6 shows as "12.6" with a decimal point and as "13" without one.
        mRTN = TkhMain.GetPID(gFeedBackUnit, gFeedBackModel, dblResult, -1)
        If mRTN = GARVETIA.clsCom.ErrorType.NONE Then
            For iChannel = 0 To 2
                grdResult(1, iChannel).Value = IIf(mbPoint(iChannel), dblResult(iChannel).ToString("0.0"), dblResult(iChannel).ToString("0"))
            Next
        Else
            If mRTN = GARVETIA.clsCom.ErrorType.SYSTEM Then
                strMessage = TkhMain.ErrDescription
            Else
                strMessage = GetCommErrMessage(mRTN, TkhMain.ErrCode)
            End If
            MessageBox.Show(strMessage, gErrTtl02, MessageBoxButtons.OK, MessageBoxIcon.Stop)
        End If
    End Sub

    Private Sub btnResSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResSave.Click
        Dim intIndex As Integer

        ' If all three result cells are empty, nothing is saved and no message appears. If only
        ' some are empty, an error is shown.
        If (grdResult(1, 0).Value = "") AndAlso (grdResult(1, 1).Value = "") AndAlso (grdResult(1, 2).Value = "") Then Exit Sub

        For intIndex = 0 To 2
            If grdResult(1, intIndex).Value = "" Then
                MessageBox.Show(gErrMesM04, gErrTtl01, MessageBoxButtons.OK, MessageBoxIcon.Stop)
                Exit Sub
            End If
        Next

        ' Moves the history down one slot, working from the bottom up so that slot 1 is copied
        ' into slot 2 before slot 0 overwrites slot 1. The old slot 2 is dropped.
        For intIndex = 1 To 0 Step -1
            gstrCabSaveDatetime(intIndex + 1) = gstrCabSaveDatetime(intIndex)
            gstrCabSaveName(intIndex + 1) = gstrCabSaveName(intIndex)
            gstrCabSaveP(intIndex + 1) = gstrCabSaveP(intIndex)
            gstrCabSaveI(intIndex + 1) = gstrCabSaveI(intIndex)
            gstrCabSaveD(intIndex + 1) = gstrCabSaveD(intIndex)
        Next
        ' The newest entry always goes into slot 0, with the current time and a blank name for the
        ' user to fill in.
        gstrCabSaveDatetime(0) = String.Format("{0:yyyy/MM/dd HH:mm:ss}", Now)
        gstrCabSaveName(0) = ""
        gstrCabSaveP(0) = grdResult(1, 0).Value
        gstrCabSaveI(0) = grdResult(1, 1).Value
        gstrCabSaveD(0) = grdResult(1, 2).Value

        For intIndex = 0 To 2
            grdSave(0, intIndex).Value = gstrCabSaveDatetime(intIndex)
            grdSave(1, intIndex).Value = gstrCabSaveName(intIndex)
            grdSave(2, intIndex).Value = gstrCabSaveP(intIndex)
            grdSave(3, intIndex).Value = gstrCabSaveI(intIndex)
            grdSave(4, intIndex).Value = gstrCabSaveD(intIndex)

            ' INI keys are numbered from 1, so slot 0 is stored as CAB_SAVE_P1 and similar keys,
            ' and slot 2 as the ...3 keys.
            PutIniString("DATA_HOLD", "CAB_SAVE_DATETIME" & (intIndex + 1), gstrCabSaveDatetime(intIndex))
            PutIniString("DATA_HOLD", "CAB_SAVE_NAME" & (intIndex + 1), gstrCabSaveName(intIndex))
            PutIniString("DATA_HOLD", "CAB_SAVE_P" & (intIndex + 1), gstrCabSaveP(intIndex))
            PutIniString("DATA_HOLD", "CAB_SAVE_I" & (intIndex + 1), gstrCabSaveI(intIndex))
            PutIniString("DATA_HOLD", "CAB_SAVE_D" & (intIndex + 1), gstrCabSaveD(intIndex))
        Next
        ' Puts the name cell of the new entry into edit mode. grdSave_CellEndEdit stores whatever
        ' name is typed there.
        grdSave.CurrentCell = grdSave(1, 0)
        grdSave.Focus()
        grdSave.BeginEdit(False)
    End Sub

    Private Sub grdSave_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdSave.CellEndEdit
        With grdSave
            ' Only the name column (column 1) of rows 0 to 2 is persisted. Edits to any other
            ' column change the grid only, not the arrays or the INI file.
            If .CurrentCell.ColumnIndex = 1 Then
                If .CurrentCell.RowIndex >= 0 AndAlso .CurrentCell.RowIndex <= 2 Then
                    gstrCabSaveName(.CurrentCell.RowIndex) = .CurrentCell.Value
                    PutIniString("DATA_HOLD", "CAB_SAVE_NAME" & (.CurrentCell.RowIndex + 1), gstrCabSaveName(.CurrentCell.RowIndex))
                End If
            End If
        End With
    End Sub

    Private Sub btnResRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResRestore.Click
        Dim iChannel As Integer

        With grdSave
            If .CurrentCell.RowIndex >= 0 AndAlso .CurrentCell.RowIndex <= 2 Then
                ' A blank date cell marks an unused history slot, so restoring from it does
                ' nothing.
                If .Item(0, .CurrentCell.RowIndex).Value.ToString.Trim <> "" Then
                    For iChannel = 0 To 2
                        ' Saved columns 2 to 4 map to result channels 0 to 2. Values are
                        ' reformatted to the channel's current format, so a saved "12" restores as
                        ' "12.0" when mbPoint is set, and non-numeric text clears the cell.
                        If IsNumeric(.Item(iChannel + 2, .CurrentCell.RowIndex).Value) Then
                            grdResult(1, iChannel).Value = IIf(mbPoint(iChannel), CDec(.Item(iChannel + 2, .CurrentCell.RowIndex).Value).ToString("0.0"), CDec(.Item(iChannel + 2, .CurrentCell.RowIndex).Value).ToString("0"))
                        Else
                            grdResult(1, iChannel).Value = ""
                        End If
                    Next
                End If
            End If
        End With
    End Sub

    Private Sub btnResWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResWrite.Click
        Dim mRTN As GARVETIA.clsCom.ErrorType
        Dim iChannel As Integer
        Dim strMessage As String
        Dim dblResult(3) As Double

        ' All three cells must be numeric, or nothing is sent to the unit. Range and decimal
        ' checks are done here only as far as grdResult_CellEndEdit has already applied them to
        ' the cell.
        For iChannel = 0 To 2
            If IsNumeric(grdResult(1, iChannel).Value) Then
                dblResult(iChannel) = CDbl(grdResult(1, iChannel).Value)
            Else
                MessageBox.Show(gErrMesM04, gErrTtl01, MessageBoxButtons.OK, MessageBoxIcon.Stop)
                Exit Sub
            End If
        Next

        mRTN = TkhMain.SetPID(gFeedBackUnit, gFeedBackModel, dblResult, -1)
        If mRTN <> GARVETIA.clsCom.ErrorType.NONE Then
            If mRTN = GARVETIA.clsCom.ErrorType.SYSTEM Then
                strMessage = TkhMain.ErrDescription
            Else
                strMessage = GetCommErrMessage(mRTN, TkhMain.ErrCode)
            End If
            MessageBox.Show(strMessage, gErrTtl02, MessageBoxButtons.OK, MessageBoxIcon.Stop)
        End If
    End Sub

    Private Sub grdResult_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdResult.CellEndEdit
        Dim decValue As Decimal
        Dim intColumn As Integer
        Dim intRow As Integer
        Dim strData As String

        intColumn = e.ColumnIndex
        intRow = e.RowIndex
        With grdResult
            If intColumn = 1 Then
                If (intRow >= 0) AndAlso (intRow <= 2) Then
                    strData = .Item(intColumn, intRow).Value

                    ' Checks decimal places first. With a decimal point, 12.3 passes (123 =
                    ' Fix(123)) but 12.35 fails (123.5 <> 123). Without one, 12.5 fails.
                    If IsNumeric(strData) = True Then
                        decValue = CDec(strData)
                        If mbPoint(intRow) = True Then
                            If decValue * 10 <> Fix(decValue * 10) Then
                                strData = ""
                            End If
                        Else
                            If decValue <> Fix(decValue) Then
                                strData = ""
                            End If
                        End If
                        If strData <> "" Then
                            ' The range check runs only when the decimal-place check passed. If
                            ' GetMaxMin returned early (mRT < 0), both limits are 0, so only 0 is
                            ' accepted.
                            If (decValue < mResultMin(intRow)) Or (decValue > mResultMax(intRow)) Then
                                strData = ""
                            Else
                                ' A valid entry is rewritten in normal form, e.g. "5" becomes
                                ' "5.0" on a channel with a decimal point.
                                If mbPoint(intRow) Then
                                    .Item(intColumn, intRow).Value = decValue.ToString("0.0")
                                Else
                                    .Item(intColumn, intRow).Value = decValue.ToString("0")
                                End If
                            End If
                        End If
                    Else
                        strData = ""
                    End If

                    ' Any rejected entry clears the cell before the message appears, so a result
                    ' cell holds either a valid value or an empty string.
                    If strData = "" Then
                        .Item(intColumn, intRow).Value = ""
                        MessageBox.Show(gErrMesM04, gErrTtl01, MessageBoxButtons.OK, MessageBoxIcon.Stop)
                    End If
                End If
            End If
        End With
    End Sub

    Private Sub TimStatus_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimStatus.Tick
        ' The timer is turned off while the tick runs, so a modal error box does not let more
        ' ticks start on top of this one. It is turned back on at the end.
        TimStatus.Enabled = False
        Dim mRTN As GARVETIA.clsCom.ErrorType
        Dim dblValue As Double
        Dim strMessage As String

        mRTN = TkhMain.GetStatus(gFeedBackUnit, dblValue)
        If mRTN = GARVETIA.clsCom.ErrorType.NONE Then
            ' When bit &H800000 of the status value is clear, the stop runs through btnCancel. The
            ' early exit leaves the timer off, and a successful stop also turns it off.
            If (CLng(dblValue) And &H800000L) = 0 Then
                btnCancel.PerformClick()
                Exit Sub
            End If
        Else
            If mRTN = GARVETIA.clsCom.ErrorType.SYSTEM Then
                strMessage = TkhMain.ErrDescription
            Else
                strMessage = GetCommErrMessage(mRTN, TkhMain.ErrCode)
            End If
            MessageBox.Show(strMessage, gErrTtl02, MessageBoxButtons.OK, MessageBoxIcon.Stop)
        End If
        TimStatus.Enabled = True
    End Sub
    '-------------------------------------------------
    'ファンクション・プロシージャ
    '-------------------------------------------------
    Private Sub GetModel()
        Dim mRTN As GARVETIA.clsCom.ErrorType
        Dim enumModel As GARVETIA.clsCom.ThermoModel
        Dim intRT As Integer

        ' The model is read first because GetRT needs it. gFeedBackModel is updated even if GetRT
        ' then fails, but mRT changes only when GetRT succeeds.
        mRTN = TkhMain.GetThermoModel(gFeedBackUnit, enumModel)
        If mRTN = GARVETIA.clsCom.ErrorType.NONE Then
            gFeedBackModel = enumModel
            mRTN = TkhMain.GetRT(gFeedBackUnit, gFeedBackModel, intRT)
            If mRTN = GARVETIA.clsCom.ErrorType.NONE Then
                mRT = intRT
            End If
        End If
        If mRTN <> GARVETIA.clsCom.ErrorType.NONE Then
            ' An APPLICATION error with ErrCode 9000 from either call is not shown. Every other
            ' error is reported in the same way as in the button handlers.
            If (mRTN <> GARVETIA.clsCom.ErrorType.APPLICATION) OrElse (TkhMain.ErrCode <> 9000) Then
                Dim strMessage As String
                If mRTN = GARVETIA.clsCom.ErrorType.SYSTEM Then
                    strMessage = TkhMain.ErrDescription
                Else
                    strMessage = GetCommErrMessage(mRTN, TkhMain.ErrCode)
                End If
                MessageBox.Show(strMessage, gErrTtl02, MessageBoxButtons.OK, MessageBoxIcon.Stop)
            End If
        End If
    End Sub

    Private Sub GetMaxMin()
        Dim iChannel As Integer

        ' Clears all limits and formats first, so an early exit leaves every channel with a 0-0
        ' range and no decimal point, and leaves the labels and the revision spinner unchanged.
        For iChannel = 0 To 2
            mResultMax(iChannel) = 0
            mResultMin(iChannel) = 0
            mbPoint(iChannel) = False
        Next
        If mRT < 0 Then Exit Sub

        ' The revision spinner is set to one decimal place with a 0.1 step whenever mRT is not
        ' negative, whatever the model.
        numRevision.DecimalPlaces = 1
        numRevision.Increment = 0.1

        ' E5CN keeps channel 1 whole-numbered up to 3999, and only channel 2 follows mRT. Other
        ' models switch channels 1 and 2 together: 0-9999 whole when mRT is 0, otherwise
        ' 0.0-999.9.
        If gFeedBackModel = GARVETIA.clsCom.ThermoModel.E5CN Then
            mResultMin(0) = 0.1 : mResultMax(0) = 999.9 : mbPoint(0) = True
            mResultMin(1) = 0 : mResultMax(1) = 3999 : mbPoint(1) = False
            If mRT = 0 Then
                mResultMin(2) = 0 : mResultMax(2) = 3999 : mbPoint(2) = False
            Else
                mResultMin(2) = 0 : mResultMax(2) = 999.9 : mbPoint(2) = True
            End If
        Else
            mResultMin(0) = 0.1 : mResultMax(0) = 999.9 : mbPoint(0) = True
            If mRT = 0 Then
                mResultMin(1) = 0 : mResultMax(1) = 9999 : mbPoint(1) = False
                mResultMin(2) = 0 : mResultMax(2) = 9999 : mbPoint(2) = False
            Else
                mResultMin(1) = 0 : mResultMax(1) = 999.9 : mbPoint(1) = True
                mResultMin(2) = 0 : mResultMax(2) = 999.9 : mbPoint(2) = True
            End If
        End If

        ' Adds the range to the label text already in column 0. For example, a non-E5CN model with
        ' mRT = 0 gets "(0.1-999.9)" on channel 0 and "(0-9999)" on channels 1 and 2.
        With grdResult
            For iChannel = 0 To 2
                If mbPoint(iChannel) Then
                    .Item(0, iChannel).Value &= "(" & mResultMin(iChannel).ToString("0.0") & "-" & mResultMax(iChannel).ToString("0.0") & ")"
                Else
                    .Item(0, iChannel).Value &= "(" & mResultMin(iChannel).ToString("0") & "-" & mResultMax(iChannel).ToString("0") & ")"
                End If
            Next
        End With
    End Sub

    Private Delegate Sub GetCommDelegate(ByVal UnitType As GARVETIA.clsCom.UnitType, ByVal UnitNo As Integer, ByRef Value As Double)
    Private Delegate Sub SetStartEndDelegate(ByVal dteNow As System.DateTime)
    Private Delegate Sub SetValueDelegate()
End Class
