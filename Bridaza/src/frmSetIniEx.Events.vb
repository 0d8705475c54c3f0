' Lets the user edit and save the program's settings, then move on to the communication and graph
' screens. Load shows a startup dialog, reads the ini file, checks the unit prefixes and fills the
' controls. Save checks the inputs, copies them into globals, writes them to the ini file, then
' hides this form and opens frmSetCon. The Closed handlers of frmSetCon and frmGraph decide
' whether this form comes back, a graph opens, or everything closes. The blnConfirm flag decides
' whether closing asks for confirmation, and colorDlg is the one colour dialog every colour button
' uses.
Option Strict Off
Option Explicit On

Partial Public Class frmSetIniEx
    Inherits System.Windows.Forms.Form

    '----------------------------------------------------------------------------------------------------
    ' 外観・データ定数
    '----------------------------------------------------------------------------------------------------
    Private WithEvents ofrmSetCon As frmSetCon
    ''' <summary>
    ''' Both child-form fields are declared WithEvents, so the Closed handlers bound with Handles
    ''' follow whichever instance is currently assigned to the field.
    ''' </summary>
    Private WithEvents ofrmGraph As frmGraph

#Region "フォーム イベント procedure"

    '----------------------------------------------------------------------------------------------------
    'フォームロードイベント処理
    '----------------------------------------------------------------------------------------------------    
    Private Sub frmSetIniEx_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' blnConfirm stays False until every setup step has succeeded, so the error paths below
        ' can call Me.Close without FormClosing asking the Yes/No question.
        Try
            '確認メッセージ抑制フラグをクリア
            blnConfirm = False

            ' The startup dialog is modal and is disposed by Using, so the ini file is read only
            ' after the user has closed it.
            Using op As New frmStartup
                op.ShowDialog()
            End Using

            '設定ファイルの読込み
            If ReadIni() = False Then
                'エラーメッセージ出力
                gErrMesM02 = IIf(gErrMesM02 <> "", gErrMesM02, "SettingFile Not Found")
                ' gErrMesM02 is kept if it is already non-empty; otherwise fixed text is used, so
                ' the message box is never blank.
                MessageBox.Show(gErrMesM02, gErrTtl03, MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' Closing from Load ends the form before it is ever shown.
                Me.Close()
                Exit Sub
            End If

            '単位の頭文字チェック
            If SetUnitStatus() = False Then
                'エラーメッセージ出力
                MessageBox.Show(gErrMesM03, gErrTtl03, MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' A failed unit-prefix check is fatal at startup, but in the reset handler below
                ' it only shows a message.
                Me.Close()
                Exit Sub
            End If

            'キャプション設定
            SetCaption()

            '動作許可設定
            SetPermition()

            '初期表示設定
            SetValue()

            'カラーダイアログの初期化
            colorDlg = New System.Windows.Forms.ColorDialog

            '確認メッセージ抑制フラグを設定
            blnConfirm = True

            ' Activate brings this form to the front after the modal startup dialog.
            Me.Activate()
        Catch ex As Exception
            'エラーメッセージ出力
            MessageBox.Show(ex.Message, gErrTtl03, MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' If the exception happened before blnConfirm was set, the flag is still False and the
            ' close goes ahead without a prompt.
            Me.Close()
        End Try
    End Sub

    '----------------------------------------------------------------------------------------------------    
    'フォームクロージングイベント処理
    '----------------------------------------------------------------------------------------------------    
    Private Sub frmSetIniEx_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        '確認メッセージ出力
        If blnConfirm = True Then
            ' The prompt appears only while blnConfirm is True; answering No cancels the close and
            ' leaves the form open. Code that closes the form on purpose clears the flag first.
            If MessageBox.Show(gCnfMesM02, gCnfTtl01, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                e.Cancel = True
            End If
        End If
    End Sub

    '----------------------------------------------------------------------------------------------------
    'フォームクローズイベント処理
    '----------------------------------------------------------------------------------------------------
    Private Sub frmSetIniEx_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' colorDlg is created near the end of Load, so it can still be Nothing if Load failed
        ' early; the guard keeps Dispose from being called on Nothing.
        If Not colorDlg Is Nothing Then
            colorDlg.Dispose()
            colorDlg = Nothing
        End If
    End Sub

    '----------------------------------------------------------------------------------------------------
    '通信結果設定フォームクローズイベント処理
    '----------------------------------------------------------------------------------------------------
    Private Sub frmSetCon_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles ofrmSetCon.Closed
        ' ProcMode is read before Dispose below. Value 1 brings this form back and turns the
        ' prompt back on, 2 opens the graph while this form stays hidden, and any other value
        ' (Save sets 0) leaves this form hidden.
        Select Case ofrmSetCon.ProcMode
            Case 1
                '確認メッセージ抑制フラグを設定
                blnConfirm = True
                Me.Show()
            Case 2
                ' A new frmGraph is assigned to the WithEvents field, so its Closed event reaches
                ' frmGraph_Closed.
                ofrmGraph = New frmGraph
                ' Making this form the owner keeps the graph tied to this form.
                ofrmGraph.Owner = Me
                ofrmGraph.Show()
        End Select
        ' The finished communication form is disposed here, after its ProcMode has been read.
        ofrmSetCon.Dispose()
    End Sub

    '----------------------------------------------------------------------------------------------------
    'graph monitorフォームクローズイベント処理
    '----------------------------------------------------------------------------------------------------
    Private Sub frmGraph_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles ofrmGraph.Closed
        ' The close decision is held in blnClose so the graph form is disposed before this form is
        ' closed.
        Dim blnClose As Boolean = False
        Select Case ofrmGraph.ProcMode
            ' Value 1 returns to this settings form with the confirmation prompt on again.
            Case 1
                '確認メッセージ抑制フラグを設定
                blnConfirm = True
                Me.Show()
            Case 2
                ' Value 2 means this form is closed too, after the graph has been disposed.
                blnClose = True
        End Select
        ofrmGraph.Dispose()

        If blnClose = True Then
            '確認メッセージ抑制フラグをクリア
            blnConfirm = False
            Me.Close()
        End If
    End Sub

#End Region

#Region "保存ボタン押下時イベント処理"

    '----------------------------------------------------------------------------------------------------
    '保存ボタン押下時イベント処理
    '----------------------------------------------------------------------------------------------------    
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' intCnt is scratch space: first a TryParse target, then the sampling interval, then ARGB
        ' colour values.
        Dim intCnt As Integer, intCnt2 As Integer
        Dim strData As String
        '単位の頭文字チェック
        If SetUnitStatus() = False Then
            'エラーメッセージ出力
            MessageBox.Show(gErrMesM03, gErrTtl03, MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' The unit-prefix check runs again, so a save is refused while it fails.
            Exit Sub
        End If

        'COM
        If cboPortName.SelectedIndex = -1 Then
            'エラーメッセージ出力
            MessageBox.Show(gErrMesI04, gErrTtl01, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            'フォーカスセット
            cboPortName.Focus()
            Exit Sub
        End If

        'SAMPLEING INTERVAL
        strData = txtSampleInterval.Text.Trim()
        ' TryParse only checks the text here; the later Int32.Parse calls on the same trimmed text
        ' cannot then throw.
        intCnt = 0
        If Int32.TryParse(strData.Trim, intCnt) = False Then
            'エラーメッセージ出力
            MessageBox.Show(gErrMesM07, gErrTtl01, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            'フォーカスセット
            txtSampleInterval.Focus()
            txtSampleInterval.SelectAll()
            Exit Sub
        End If
        ' An interval unit must be chosen before the number is checked against a range.
        If cboUnitInterval.SelectedIndex = -1 Then
            'エラーメッセージ出力
            MessageBox.Show(gErrMesM07, gErrTtl01, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            'フォーカスセット
            cboUnitInterval.Focus()
            Exit Sub
        End If
        ' The interval must be at least 1, which also keeps the division by intCnt further down
        ' from dividing by zero.
        If Int32.Parse(txtSampleInterval.Text.Trim) < 1 Then
            'エラーメッセージ出力
            MessageBox.Show(gErrMesM07, gErrTtl01, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            'フォーカスセット
            txtSampleInterval.Focus()
            txtSampleInterval.SelectAll()
            Exit Sub
        End If
        ' When unit index 0 is chosen the interval must be at least 2. For example, 1 with index 0
        ' is rejected, while 1 with index 1 passes.
        If Int32.Parse(txtSampleInterval.Text.Trim) < 2 And cboUnitInterval.SelectedIndex = 0 Then
            'エラーメッセージ出力
            MessageBox.Show(gErrMesM07, gErrTtl01, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            'フォーカスセット
            txtSampleInterval.Focus()
            txtSampleInterval.SelectAll()
            Exit Sub
        End If

        'SAMPLEING TERMS
        strData = txtSampleTime.Text.Trim()
        intCnt = 0
        ' The sampling term follows the same steps: a whole number, at least 1, with a unit
        ' chosen.
        If Int32.TryParse(strData.Trim, intCnt) = False Then
            'エラーメッセージ出力
            MessageBox.Show(gErrMesM06, gErrTtl01, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            'フォーカスセット
            txtSampleTime.Focus()
            txtSampleTime.SelectAll()
            Exit Sub
        End If
        If Int32.Parse(txtSampleTime.Text.Trim) < 1 Then
            'エラーメッセージ出力
            MessageBox.Show(gErrMesM06, gErrTtl01, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            'フォーカスセット
            txtSampleTime.Focus()
            txtSampleTime.SelectAll()
            Exit Sub
        End If
        ' The term unit is checked last, after its number.
        If cboUnitTime.SelectedIndex = -1 Then
            'エラーメッセージ出力
            MessageBox.Show(gErrMesM06, gErrTtl01, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            'フォーカスセット
            cboUnitTime.Focus()
            Exit Sub
        End If

        ' intCnt is the interval and intCnt2 the term, both raw numbers with no unit applied; the
        ' three checks below receive them as they are.
        intCnt = Int32.Parse(txtSampleInterval.Text.Trim)
        intCnt2 = Int32.Parse(txtSampleTime.Text.Trim)

        'VALID SAMPLEING TIME CHK
        If ChkValidValue(intCnt, intCnt2) = False Then
            'エラーメッセージ出力
            MessageBox.Show(gErrMesM06, gErrTtl01, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            'フォーカスセット
            txtSampleTime.Focus()
            ' A failure in the validity, row-count or drive check always puts the focus on the
            ' term field, not the interval field.
            txtSampleTime.SelectAll()
            Exit Sub
        End If

        'MAX ROW CHK
        If ChkMaxRow(intCnt, intCnt2) = False Then
            'エラーメッセージ出力
            MessageBox.Show(gErrMesM08, gErrTtl01, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            'フォーカスセット
            txtSampleTime.Focus()
            txtSampleTime.SelectAll()
            Exit Sub
        End If

        'CSV DRIVE EMPTY CHK
        If ChkDriveEmpty(intCnt, intCnt2, Application.StartupPath, "", Int32.Parse(txtSampleInterval.Text.Trim), cboUnitInterval.SelectedItem.ToString) = False Then
            'エラーメッセージ出力
            MessageBox.Show(gErrMesM09, gErrTtl01, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            'フォーカスセット
            txtSampleTime.Focus()
            ' The drive check also receives the startup folder, the interval and the interval
            ' unit's display text.
            txtSampleTime.SelectAll()
            Exit Sub
        End If

        'SAMPLING INTERVAL
        gintSelInt = Int32.Parse(txtSampleInterval.Text.Trim)
        ' The globals change only after every check has passed, so a rejected save leaves the
        ' earlier values in place. The interval unit is stored both as an index and as display
        ' text.
        gintSelIntUnit = cboUnitInterval.SelectedIndex
        gstrSelIntUnit = cboUnitInterval.SelectedItem.ToString
        'SAMPLING TIME
        gintSelTim = Int32.Parse(txtSampleTime.Text.Trim)
        ' The CSV row count set next is Fix(term / interval) + 1. For example, interval 5 and term
        ' 60 give 12 + 1 = 13, and interval 7 and term 60 give Fix(8.57) + 1 = 9; units are not
        ' taken into account.
        gintSelTimUnit = cboUnitTime.SelectedIndex

        '選択した値に従い、CSV書込セル数を算出
        gintCsvRowCnt = CInt(Fix(intCnt2 / intCnt) + 1)

        '色情報設定
        If gblnInitStatus(0) = True Then
            ' Per-channel colours are saved only for entries of gblnInitStatus that are True:
            ' indices 0–5 go with btnThr 1–6 and 6–7 with btnDen 1–2. Each colour is stored as
            ' signed ARGB text, so opaque red (FFFF0000) becomes "-65536".
            intCnt = btnThrSv1.BackColor.ToArgb
            gSrsThr1SvLiColor = intCnt.ToString
            intCnt = btnThrPv1.BackColor.ToArgb
            gSrsThr1PvLiColor = intCnt.ToString
            PutIniString("COLOR_INFO", "SERIES_THERMO1_SV_LINE_COLOR", gSrsThr1SvLiColor)
            PutIniString("COLOR_INFO", "SERIES_THERMO1_PV_LINE_COLOR", gSrsThr1PvLiColor)
        End If
        If gblnInitStatus(1) = True Then
            intCnt = btnThrSv2.BackColor.ToArgb
            gSrsThr2SvLiColor = intCnt.ToString
            intCnt = btnThrPv2.BackColor.ToArgb
            gSrsThr2PvLiColor = intCnt.ToString
            PutIniString("COLOR_INFO", "SERIES_THERMO2_SV_LINE_COLOR", gSrsThr2SvLiColor)
            PutIniString("COLOR_INFO", "SERIES_THERMO2_PV_LINE_COLOR", gSrsThr2PvLiColor)
        End If
        If gblnInitStatus(2) = True Then
            intCnt = btnThrSv3.BackColor.ToArgb
            gSrsThr3SvLiColor = intCnt.ToString
            intCnt = btnThrPv3.BackColor.ToArgb
            gSrsThr3PvLiColor = intCnt.ToString
            PutIniString("COLOR_INFO", "SERIES_THERMO3_SV_LINE_COLOR", gSrsThr3SvLiColor)
            PutIniString("COLOR_INFO", "SERIES_THERMO3_PV_LINE_COLOR", gSrsThr3PvLiColor)
        End If
        If gblnInitStatus(3) = True Then
            intCnt = btnThrSv4.BackColor.ToArgb
            gSrsThr4SvLiColor = intCnt.ToString
            intCnt = btnThrPv4.BackColor.ToArgb
            gSrsThr4PvLiColor = intCnt.ToString
            PutIniString("COLOR_INFO", "SERIES_THERMO4_SV_LINE_COLOR", gSrsThr4SvLiColor)
            PutIniString("COLOR_INFO", "SERIES_THERMO4_PV_LINE_COLOR", gSrsThr4PvLiColor)
        End If
        If gblnInitStatus(4) = True Then
            intCnt = btnThrSv5.BackColor.ToArgb
            gSrsThr5SvLiColor = intCnt.ToString
            intCnt = btnThrPv5.BackColor.ToArgb
            gSrsThr5PvLiColor = intCnt.ToString
            PutIniString("COLOR_INFO", "SERIES_THERMO5_SV_LINE_COLOR", gSrsThr5SvLiColor)
            PutIniString("COLOR_INFO", "SERIES_THERMO5_PV_LINE_COLOR", gSrsThr5PvLiColor)
        End If
        If gblnInitStatus(5) = True Then
            intCnt = btnThrSv6.BackColor.ToArgb
            gSrsThr6SvLiColor = intCnt.ToString
            intCnt = btnThrPv6.BackColor.ToArgb
            gSrsThr6PvLiColor = intCnt.ToString
            PutIniString("COLOR_INFO", "SERIES_THERMO6_SV_LINE_COLOR", gSrsThr6SvLiColor)
            PutIniString("COLOR_INFO", "SERIES_THERMO6_PV_LINE_COLOR", gSrsThr6PvLiColor)
        End If
        ' The last two status entries cover the Den SV/PV button pairs under the DENSI keys.
        If gblnInitStatus(6) = True Then
            intCnt = btnDenSv1.BackColor.ToArgb
            gSrsDen1SvLiColor = intCnt.ToString
            intCnt = btnDenPv1.BackColor.ToArgb
            gSrsDen1PvLiColor = intCnt.ToString
            PutIniString("COLOR_INFO", "SERIES_DENSI1_SV_LINE_COLOR", gSrsDen1SvLiColor)
            PutIniString("COLOR_INFO", "SERIES_DENSI1_PV_LINE_COLOR", gSrsDen1PvLiColor)
        End If
        If gblnInitStatus(7) = True Then
            intCnt = btnDenSv2.BackColor.ToArgb
            gSrsDen2SvLiColor = intCnt.ToString
            intCnt = btnDenPv2.BackColor.ToArgb
            gSrsDen2PvLiColor = intCnt.ToString
            PutIniString("COLOR_INFO", "SERIES_DENSI2_SV_LINE_COLOR", gSrsDen2SvLiColor)
            PutIniString("COLOR_INFO", "SERIES_DENSI2_PV_LINE_COLOR", gSrsDen2PvLiColor)
        End If
        '選択されたポート名
        If cboPortName.SelectedItem IsNot Nothing Then
            ' The SelectedIndex check above guarantees an item here, so the port name is always
            ' written on a save that gets this far.
            gPortName = cboPortName.SelectedItem.ToString
            PutIniString("COM_INFO", "PORTNAME", gPortName)
        End If

        '色情報設定
        intCnt = btnChartBackColor.BackColor.ToArgb
        ' The chart-wide colours are saved on every save, whatever gblnInitStatus holds, again as
        ' ARGB integer text read from each button's BackColor.
        gChtBkColor = intCnt.ToString
        intCnt = btnChartAreaBackTopColor.BackColor.ToArgb
        gChtAreaBkTColor = intCnt.ToString
        intCnt = btnChartAreaBackUnderColor.BackColor.ToArgb
        gChtAreaBkUColor = intCnt.ToString
        intCnt = btnChartAreaXLineColor.BackColor.ToArgb
        gChtAreaXLiColor = intCnt.ToString
        intCnt = btnChartAreaYLineColor.BackColor.ToArgb
        gChtAreaYLiColor = intCnt.ToString
        intCnt = btnChartAreaY2LineColor.BackColor.ToArgb
        gChtAreaY2LiColor = intCnt.ToString
        intCnt = btnSeriesSvLineColor.BackColor.ToArgb
        gSrsSvLiColor = intCnt.ToString
        intCnt = btnSeriesPvLineColor.BackColor.ToArgb
        gSrsPvLiColor = intCnt.ToString

        'チャート色設定データをini fileに保存
        PutIniString("COLOR_INFO", "CHART_BACK_COLOR", gChtBkColor)
        ' Each key in COLOR_INFO matches one global, so the ini file and the globals agree after
        ' the save.
        PutIniString("COLOR_INFO", "CHART_AREA_BACK_TOP_COLOR", gChtAreaBkTColor)
        PutIniString("COLOR_INFO", "CHART_AREA_BACK_UNDER_COLOR", gChtAreaBkUColor)
        PutIniString("COLOR_INFO", "CHART_AREA_X_LINE_COLOR", gChtAreaXLiColor)
        PutIniString("COLOR_INFO", "CHART_AREA_Y_LINE_COLOR", gChtAreaYLiColor)
        PutIniString("COLOR_INFO", "CHART_AREA_Y2_LINE_COLOR", gChtAreaY2LiColor)
        PutIniString("COLOR_INFO", "SERIES_SV_LINE_COLOR", gSrsSvLiColor)
        PutIniString("COLOR_INFO", "SERIES_PV_LINE_COLOR", gSrsPvLiColor)

        'データ保持設定値設定
        PutIniInt("DATA_HOLD", "SAMPLING_PERIOD", gintSelInt)
        ' The units are saved as combo indices, not text; gstrSelIntUnit is not written to the ini
        ' file here.
        PutIniInt("DATA_HOLD", "SAMPLING_PERIOD_UNIT", gintSelIntUnit)
        PutIniInt("DATA_HOLD", "SAMPLING_TERMS", gintSelTim)
        PutIniInt("DATA_HOLD", "SAMPLING_TERMS_UNIT", gintSelTimUnit)

        '確認メッセージ抑制フラグをクリア
        blnConfirm = False
        '通信結果表示フォーム表示
        ofrmSetCon = New frmSetCon
        ' ProcMode starts at 0, so frmSetCon_Closed does nothing unless frmSetCon changes it. The
        ' prompt flag stays off until ProcMode 1 turns it back on.
        ofrmSetCon.ProcMode = 0
        ofrmSetCon.Owner = Me
        ofrmSetCon.SetComm(False)
        ofrmSetCon.Show()
        ' Hide rather than Close keeps this form and its WithEvents field alive, so it can receive
        ' frmSetCon's Closed event.
        Me.Hide()
    End Sub

#End Region

#Region "リセットボタン処理"

    '----------------------------------------------------------------------------------------------------
    'リセットボタン処理
    '----------------------------------------------------------------------------------------------------
    Private Sub btnReload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReload.Click
        ' Reset reads the ini file and redraws the controls, but unlike Load it never closes the
        ' form, does not call SetPermition and does not create a new colorDlg.
        Try
            '設定ファイルの読込み
            If ReadIni() = False Then
                'エラーメッセージ出力
                gErrMesM02 = IIf(gErrMesM02 <> "", gErrMesM02, "SettingFile Not Found")
                MessageBox.Show(gErrMesM02, gErrTtl03, MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' This Exit Sub skips the line after End Try, so a failed ini read leaves
                ' blnConfirm unchanged.
                Exit Sub
            End If

            '単位の頭文字チェック
            If SetUnitStatus() = False Then
                'エラーメッセージ出力
                MessageBox.Show(gErrMesM03, gErrTtl03, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

            'キャプション設定
            SetCaption()

            '初期表示設定
            SetValue()
        Catch ex As Exception
            'エラーメッセージ出力
            MessageBox.Show(ex.Message, gErrTtl03, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' Reached after success, after a failed unit check and after any caught exception, so in
        ' those cases the close prompt is on again.
        blnConfirm = True
    End Sub

#End Region

    '----------------------------------------------------------------------------------------------------
    'ヘルプボタン押下時イベント処理
    '----------------------------------------------------------------------------------------------------
    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        Dim strExePath As String = Application.ExecutablePath
        ' The help file path is the executable's folder plus a fixed relative part.
        Dim strHelpPath As String = strExePath.Substring(0, strExePath.LastIndexOf(IO.Path.DirectorySeparatorChar)) & "\HELP\Bridaza.chm"

        'タブページ切替による表示変更
        Select Case tabCtrl.SelectedIndex
            ' Only tabs 0 and 1 have a help topic; on any other tab the button does nothing.
            Case 0   '通信設定
                Help.ShowHelp(Me, strHelpPath, HelpNavigator.Topic, "html\inisettingform-01.html")
            Case 1   '色情報設定
                Help.ShowHelp(Me, strHelpPath, HelpNavigator.Topic, "html\inisettingform-02.html")
        End Select
    End Sub

    '----------------------------------------------------------------------------------------------------
    'キャンセルボタン処理
    '----------------------------------------------------------------------------------------------------    
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        'Windowを閉じる
        Me.Close()
    End Sub

#Region "chart色設定procedure"

    '----------------------------------------------------------------------------------------------------
    'カラーダイアログで選択した色をButtonの背景色に設定する
    '----------------------------------------------------------------------------------------------------    
    Private Sub SetBtnColor(ByVal btn As Button)
        ' One dialog serves every button and keeps its last Color, so it opens on the previous
        ' choice, not on this button's colour. Cancel leaves the button as it was.
        If colorDlg.ShowDialog() = DialogResult.OK Then
            ' The button's BackColor is the only place the chosen colour is kept until Save reads
            ' it back with ToArgb.
            btn.BackColor = colorDlg.Color
        End If
    End Sub

    '----------------------------------------------------------------------------------------------------    
    Private Sub btnChartBackColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChartBackColor.Click
        ' Each chart-colour handler passes its own button, so the chosen colour lands on the
        ' button that was clicked.
        SetBtnColor(btnChartBackColor)
    End Sub

    '----------------------------------------------------------------------------------------------------    
    Private Sub btnChartAreaBackTopColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChartAreaBackTopColor.Click
        SetBtnColor(btnChartAreaBackTopColor)
    End Sub

    '----------------------------------------------------------------------------------------------------    
    Private Sub btnChartAreaBackUnderColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChartAreaBackUnderColor.Click
        SetBtnColor(btnChartAreaBackUnderColor)
    End Sub

    '---------------------------------------------------------------------------------------------------- 
    Private Sub btnChartAreaXLineColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChartAreaXLineColor.Click
        SetBtnColor(btnChartAreaXLineColor)
    End Sub

    '----------------------------------------------------------------------------------------------------    
    Private Sub btnChartAreaYLineColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChartAreaYLineColor.Click
        SetBtnColor(btnChartAreaYLineColor)
    End Sub

    '----------------------------------------------------------------------------------------------------    
    Private Sub btnChartAreaY2LineColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChartAreaY2LineColor.Click
        SetBtnColor(btnChartAreaY2LineColor)
    End Sub

    '----------------------------------------------------------------------------------------------------    
    Private Sub btnSeriesSvLineColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSeriesSvLineColor.Click
        SetBtnColor(btnSeriesSvLineColor)
    End Sub

    '----------------------------------------------------------------------------------------------------    
    Private Sub btnSeriesPvLineColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSeriesPvLineColor.Click
        SetBtnColor(btnSeriesPvLineColor)
    End Sub

    ''' <summary>
    ''' The per-channel SV and PV buttons use the same helper; their colours are saved only for
    ''' channels whose status entry is True.
    ''' </summary>
    Private Sub btnThrSv1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThrSv1.Click
        SetBtnColor(btnThrSv1)
    End Sub

    Private Sub btnThrSv2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThrSv2.Click
        SetBtnColor(btnThrSv2)
    End Sub

    Private Sub btnThrSv3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThrSv3.Click
        SetBtnColor(btnThrSv3)
    End Sub

    Private Sub btnThrSv4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThrSv4.Click
        SetBtnColor(btnThrSv4)
    End Sub

    Private Sub btnThrSv5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThrSv5.Click
        SetBtnColor(btnThrSv5)
    End Sub

    Private Sub btnThrSv6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThrSv6.Click
        SetBtnColor(btnThrSv6)
    End Sub

    Private Sub btnDenSv1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDenSv1.Click
        SetBtnColor(btnDenSv1)
    End Sub

    Private Sub btnDenSv2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDenSv2.Click
        SetBtnColor(btnDenSv2)
    End Sub

    Private Sub btnThrPv1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThrPv1.Click
        SetBtnColor(btnThrPv1)
    End Sub

    Private Sub btnThrPv2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThrPv2.Click
        SetBtnColor(btnThrPv2)
    End Sub

    Private Sub btnThrPv3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThrPv3.Click
        SetBtnColor(btnThrPv3)
    End Sub

    Private Sub btnThrPv4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThrPv4.Click
        SetBtnColor(btnThrPv4)
    End Sub

    Private Sub btnThrPv5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThrPv5.Click
        SetBtnColor(btnThrPv5)
    End Sub

    Private Sub btnThrPv6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThrPv6.Click
        SetBtnColor(btnThrPv6)
    End Sub

    Private Sub btnDenPv1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDenPv1.Click
        SetBtnColor(btnDenPv1)
    End Sub

    Private Sub btnDenPv2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDenPv2.Click
        SetBtnColor(btnDenPv2)
    End Sub

#End Region

End Class
