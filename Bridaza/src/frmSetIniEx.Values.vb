Imports System.IO
Partial Public Class frmSetIniEx
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Slots 0 to 5 are the thermostats and 6 and 7 are the density meters. A slot counts only when
    ''' its unit number is nonzero and its name is not empty. Returns False when no slot counts.
    ''' </summary>
    Private Function SetUnitStatus() As Boolean

        Dim blnRet As Boolean = False
        Dim intI As Integer
        For intI = 0 To 7
            gblnInitStatus(intI) = False
            gblnUnitStatus(intI) = False
        Next intI

        If Not (gUnitThrmoStat1 = 0 Or gThermoStat1 = "") Then
            gblnInitStatus(0) = True
        End If
        If Not (gUnitThrmoStat2 = 0 Or gThermoStat2 = "") Then
            gblnInitStatus(1) = True
        End If
        If Not (gUnitThrmoStat3 = 0 Or gThermoStat3 = "") Then
            gblnInitStatus(2) = True
        End If
        If Not (gUnitThrmoStat4 = 0 Or gThermoStat4 = "") Then
            gblnInitStatus(3) = True
        End If
        If Not (gUnitThrmoStat5 = 0 Or gThermoStat5 = "") Then
            gblnInitStatus(4) = True
        End If
        If Not (gUnitThrmoStat6 = 0 Or gThermoStat6 = "") Then
            gblnInitStatus(5) = True
        End If
        If Not (gUnitDensiMeter1 = 0 Or gDensiMeter1 = "") Then
            gblnInitStatus(6) = True
        End If
        If Not (gUnitDensiMeter2 = 0 Or gDensiMeter2 = "") Then
            gblnInitStatus(7) = True
        End If

        If gblnInitStatus(0) = False And gblnInitStatus(1) = False And gblnInitStatus(2) = False And gblnInitStatus(3) = False And
           gblnInitStatus(4) = False And gblnInitStatus(5) = False And gblnInitStatus(6) = False And gblnInitStatus(7) = False Then

            Return blnRet

        Else
            blnRet = True
        End If

        Return blnRet
    End Function

    ''' <summary>
    ''' Fills every caption from the global text strings and enables each unit group and its Sv/Pv
    ''' labels from gblnInitStatus, so a slot that is off shows a greyed-out group whose colour
    ''' labels carry no text.
    ''' </summary>
    Private Sub SetCaption()

        Me.Text = gFormIniSetting & " Ver" & My.Application.Info.Version.Major.ToString &
                  "." & My.Application.Info.Version.Minor.ToString &
                  "." & My.Application.Info.Version.Build.ToString
        tabCommon.Text = gTabCommon
        tabGraph.Text = gTabGraph

        lblPortName.Text = gLblPortName
        lblSampleInterval.Text = gLblSamplingPeriod
        lblAnnounce1.Text = gLblTestInfo01
        lblMaxSampleTime.Text = gLblSamplingMaxTerms
        lblSampleTime.Text = gLblSamplingTerms
        lblAnnounce2.Text = ""

        grpColor.Text = gGrpColor
        grpComm.Text = gGrpCommon
        grpThrDen.Text = gGrpGraphGroup01
        grpBothHistory.Text = gGrpGraphGroup02

        ' Group titles come straight from the unit names, so a slot with an empty name also gets
        ' an empty title.
        grpThr1.Text = gThermoStat1
        grpThr2.Text = gThermoStat2
        grpThr3.Text = gThermoStat3
        grpThr4.Text = gThermoStat4
        grpThr5.Text = gThermoStat5
        grpThr6.Text = gThermoStat6
        grpDen1.Text = gDensiMeter1
        grpDen2.Text = gDensiMeter2
        ' These lines read gblnInitStatus, so SetUnitStatus must run before this.
        grpThr1.Enabled = gblnInitStatus(0)
        grpThr2.Enabled = gblnInitStatus(1)
        grpThr3.Enabled = gblnInitStatus(2)
        grpThr4.Enabled = gblnInitStatus(3)
        grpThr5.Enabled = gblnInitStatus(4)
        grpThr6.Enabled = gblnInitStatus(5)
        grpDen1.Enabled = gblnInitStatus(6)
        grpDen2.Enabled = gblnInitStatus(7)

        lblChartBackColor.Text = gLblChartBackColor
        lblChartAreaBackTopColor.Text = gLblChartAreaBackTopColor
        lblChartAreaBackUnderColor.Text = gLblChartAreaBackUnderColor
        lblChartAreaXLineColor.Text = gLblChartAreaXLineColor
        lblChartAreaYLineColor.Text = gLblChartAreaYLineColor
        lblChartAreaY2LineColor.Text = gLblChartAreaY2LineColor
        lblSeriesSvLineColor.Text = gLblSeriesSvLineColor
        lblSeriesPvLineColor.Text = gLblSeriesPvLineColor

        ' For a slot that is off, the label stays on the form but shows no text.
        lblThrSv1.Text = IIf(gblnInitStatus(0) = False, "", gLblSeriesSvLineColor)
        lblThrSv2.Text = IIf(gblnInitStatus(1) = False, "", gLblSeriesSvLineColor)
        lblThrSv3.Text = IIf(gblnInitStatus(2) = False, "", gLblSeriesSvLineColor)
        lblThrSv4.Text = IIf(gblnInitStatus(3) = False, "", gLblSeriesSvLineColor)
        lblThrSv5.Text = IIf(gblnInitStatus(4) = False, "", gLblSeriesSvLineColor)
        lblThrSv6.Text = IIf(gblnInitStatus(5) = False, "", gLblSeriesSvLineColor)
        lblDenSv1.Text = IIf(gblnInitStatus(6) = False, "", gLblSeriesSvLineColor)
        lblDenSv2.Text = IIf(gblnInitStatus(7) = False, "", gLblSeriesSvLineColor)

        lblThrPv1.Text = IIf(gblnInitStatus(0) = False, "", gLblSeriesPvLineColor)
        lblThrPv2.Text = IIf(gblnInitStatus(1) = False, "", gLblSeriesPvLineColor)
        lblThrPv3.Text = IIf(gblnInitStatus(2) = False, "", gLblSeriesPvLineColor)
        lblThrPv4.Text = IIf(gblnInitStatus(3) = False, "", gLblSeriesPvLineColor)
        lblThrPv5.Text = IIf(gblnInitStatus(4) = False, "", gLblSeriesPvLineColor)
        lblThrPv6.Text = IIf(gblnInitStatus(5) = False, "", gLblSeriesPvLineColor)
        lblDenPv1.Text = IIf(gblnInitStatus(6) = False, "", gLblSeriesPvLineColor)
        lblDenPv2.Text = IIf(gblnInitStatus(7) = False, "", gLblSeriesPvLineColor)

        ' The save button carries the connect caption.
        btnSave.Text = gBtnConnect
        btnReload.Text = gBtnReload
        btnHelp.Text = gBtnHelp
        btnCancel.Text = gBtnSystemEnd

        lblAnnounce3.Text = gLblColorSettingInfo01
        lblAnnounce4.Text = gLblColorSettingInfo02

    End Sub
    Private Sub SetPermition()

        ' Digits only, so no sign or decimal point can be typed, but the box can still be left
        ' empty.
        txtSampleInterval.PermitChars = "0123456789".ToCharArray
        txtSampleTime.PermitChars = "0123456789".ToCharArray

    End Sub

    ''' <summary>
    ''' Loads the saved settings into the controls: the serial ports present now, the interval and
    ''' period with their units, and the chart colours. It reads gblnInitStatus, so SetUnitStatus
    ''' must run first.
    ''' </summary>
    Private Sub SetValue()

        Try

            Dim portIndex As Integer = 0
            ' GetPortNames lists only the ports present at this moment, so a device plugged in
            ' later appears only after the next call.
            Dim ports As String() = System.IO.Ports.SerialPort.GetPortNames

            '使用可能なCOMポート名をセット
            cboPortName.Items.Clear()
            For portIndex = 0 To ports.Length - 1
                cboPortName.Items.Add(ports(portIndex))
            Next
            ' The saved name is matched against the list items by equality.
            cboPortName.SelectedItem = gPortName
            ' A saved port that is not among the current ports leaves nothing selected.
            If cboPortName.SelectedItem Is Nothing Then
                cboPortName.SelectedIndex = -1
            End If

            '採集間隔(値)をセット
            txtSampleInterval.Text = IIf(gintSelInt = 0, "", gintSelInt.ToString)

            '採集間隔(単位)をセット
            cboUnitInterval.Items.Clear()
            ' The order of these items fixes the index meaning that ChkValidValue and GetMaxTerms
            ' rely on: 0 is seconds, 1 is minutes, 2 is hours.
            cboUnitInterval.Items.Add(gCmbSecond)
            cboUnitInterval.Items.Add(gCmbMin)
            cboUnitInterval.Items.Add(gCmbHour)
            ' Setting SelectedIndex here, or at the fallback below, raises SelectedIndexChanged,
            ' which runs GetMaxTerms. The interval text is filled just above, so the estimate
            ' comes from the loaded values. A saved index outside -1 to 2 throws
            ' ArgumentOutOfRangeException, which leaves through the Catch.
            cboUnitInterval.SelectedIndex = gintSelIntUnit
            ' A saved index of -1 falls back to the first unit.
            If cboUnitInterval.SelectedItem Is Nothing Then
                cboUnitInterval.SelectedIndex = 0
            End If

            '採集期間(値)をセット
            txtSampleTime.Text = IIf(gintSelTim = 0, "", gintSelTim.ToString)

            '採集期間(単位)をセット
            cboUnitTime.Items.Clear()
            ' Period units start at minutes, not seconds: 0 is minutes, 1 is hours, 2 is days.
            ' ChkValidValue converts by this order.
            cboUnitTime.Items.Add(gCmbMin)
            cboUnitTime.Items.Add(gCmbHour)
            cboUnitTime.Items.Add(gCmbDay)
            cboUnitTime.SelectedIndex = gintSelTimUnit
            If cboUnitTime.SelectedItem Is Nothing Then
                cboUnitTime.SelectedIndex = 0
            End If

            ' ConvertFromString accepts colour names and the other text forms ColorConverter
            ' knows. It throws on text it cannot read, and that exception leaves this method
            ' through the Catch.
            Dim objColorConverter As New System.Drawing.ColorConverter()
            btnChartBackColor.BackColor = objColorConverter.ConvertFromString(gChtBkColor)
            btnChartAreaBackTopColor.BackColor = objColorConverter.ConvertFromString(gChtAreaBkTColor)
            btnChartAreaBackUnderColor.BackColor = objColorConverter.ConvertFromString(gChtAreaBkUColor)
            btnChartAreaXLineColor.BackColor = objColorConverter.ConvertFromString(gChtAreaXLiColor)
            btnChartAreaYLineColor.BackColor = objColorConverter.ConvertFromString(gChtAreaYLiColor)
            btnChartAreaY2LineColor.BackColor = objColorConverter.ConvertFromString(gChtAreaY2LiColor)

            btnSeriesSvLineColor.BackColor = objColorConverter.ConvertFromString(gSrsSvLiColor)
            btnSeriesPvLineColor.BackColor = objColorConverter.ConvertFromString(gSrsPvLiColor)

            ' Units that are not configured show a transparent button instead of their stored
            ' colour.
            Dim clearColor As Color = Color.Transparent
            ' IIf evaluates both arguments, so each stored colour string is converted even for a
            ' slot that is off, and an unreadable one still throws.
            btnThrSv1.BackColor = IIf(gblnInitStatus(0) = False, clearColor, objColorConverter.ConvertFromString(gSrsThr1SvLiColor))
            btnThrSv2.BackColor = IIf(gblnInitStatus(1) = False, clearColor, objColorConverter.ConvertFromString(gSrsThr2SvLiColor))
            btnThrSv3.BackColor = IIf(gblnInitStatus(2) = False, clearColor, objColorConverter.ConvertFromString(gSrsThr3SvLiColor))
            btnThrSv4.BackColor = IIf(gblnInitStatus(3) = False, clearColor, objColorConverter.ConvertFromString(gSrsThr4SvLiColor))
            btnThrSv5.BackColor = IIf(gblnInitStatus(4) = False, clearColor, objColorConverter.ConvertFromString(gSrsThr5SvLiColor))
            btnThrSv6.BackColor = IIf(gblnInitStatus(5) = False, clearColor, objColorConverter.ConvertFromString(gSrsThr6SvLiColor))
            btnDenSv1.BackColor = IIf(gblnInitStatus(6) = False, clearColor, objColorConverter.ConvertFromString(gSrsDen1SvLiColor))
            btnDenSv2.BackColor = IIf(gblnInitStatus(7) = False, clearColor, objColorConverter.ConvertFromString(gSrsDen2SvLiColor))

            btnThrPv1.BackColor = IIf(gblnInitStatus(0) = False, clearColor, objColorConverter.ConvertFromString(gSrsThr1PvLiColor))
            btnThrPv2.BackColor = IIf(gblnInitStatus(1) = False, clearColor, objColorConverter.ConvertFromString(gSrsThr2PvLiColor))
            btnThrPv3.BackColor = IIf(gblnInitStatus(2) = False, clearColor, objColorConverter.ConvertFromString(gSrsThr3PvLiColor))
            btnThrPv4.BackColor = IIf(gblnInitStatus(3) = False, clearColor, objColorConverter.ConvertFromString(gSrsThr4PvLiColor))
            btnThrPv5.BackColor = IIf(gblnInitStatus(4) = False, clearColor, objColorConverter.ConvertFromString(gSrsThr5PvLiColor))
            btnThrPv6.BackColor = IIf(gblnInitStatus(5) = False, clearColor, objColorConverter.ConvertFromString(gSrsThr6PvLiColor))
            btnDenPv1.BackColor = IIf(gblnInitStatus(6) = False, clearColor, objColorConverter.ConvertFromString(gSrsDen1PvLiColor))
            btnDenPv2.BackColor = IIf(gblnInitStatus(7) = False, clearColor, objColorConverter.ConvertFromString(gSrsDen2PvLiColor))

        Catch ex As Exception
            Throw ex
        End Try

    End Sub
    ''' <summary>
    ''' Writes both values in seconds into the ByRef outputs. For example, 30 minutes becomes 1800
    ''' and 1 hour becomes 3600, which returns True; 2 hours against 1 hour gives 7200 &gt; 3600,
    ''' which returns False. Equal values, such as 60 seconds and 1 minute, return True.
    ''' </summary>
    Private Function ChkValidValue(ByRef valInt As Integer, ByRef valTime As Integer) As Boolean

        ' Integer.Parse throws on empty text, so callers must make sure both boxes hold digits.
        Dim intValInt As Integer = Integer.Parse(txtSampleInterval.Text)
        Dim intValTime As Integer = Integer.Parse(txtSampleTime.Text)

        '値を秒にする
        Select Case cboUnitInterval.SelectedIndex
            ' With SelectedIndex at -1, no Case matches and valInt keeps whatever value the caller
            ' passed in; the same holds for valTime below.
            Case 0 : valInt = intValInt
            Case 1 : valInt = intValInt * 60
            Case 2 : valInt = intValInt * 60 * 60
        End Select
        Select Case cboUnitTime.SelectedIndex
            Case 0 : valTime = intValTime * 60
            Case 1 : valTime = intValTime * 60 * 60
            ' This is Integer arithmetic, so a period of 24,856 days or more exceeds
            ' Integer.MaxValue and throws OverflowException.
            Case 2 : valTime = intValTime * 60 * 60 * 24
        End Select

        '採集間隔が採集期間以上で有った場合はエラーとして戻す
        If valInt > valTime Then
            Return False
        End If

        Return True

    End Function
    ''' <summary>
    ''' Takes the seconds produced by ChkValidValue. The / operator divides in floating point and
    ''' Fix drops the fraction, so the row count is the number of whole intervals plus 4. For
    ''' example, 1 second over 1 day gives 86,404 rows and returns False, while 2 seconds over 1 day
    ''' gives 43,204 rows and returns True.
    ''' </summary>
    Private Function ChkMaxRow(intValInt As Integer, intValTime As Integer) As Boolean

        'データベースファイルの行数が、６５０００行以下か
        If Fix(intValTime / intValInt) + 4 > 65000 Then
            Return False
        End If

        Return True

    End Function
    ''' <summary>
    ''' Estimates the size of the sampling file in bytes from the header strings and the number of
    ''' active units, and returns False when the drive that holds path has less free space than
    ''' that. The interval and period arrive in seconds; intOutInt and strOutIntUnit add only the
    ''' byte length of their text.
    ''' </summary>
    Private Function ChkDriveEmpty(intValInt As Integer, intValTime As Integer,
                                   path As String, filename As String,
                                   intOutInt As Integer, strOutIntUnit As String) As Boolean

        Dim intUnitNum As Integer
        Dim blnRet As Boolean = False

        ' All widths are byte counts in Encoding.Default, the system ANSI code page, so
        ' double-byte characters count as 2.
        Dim intDateTimeWidth As Integer = System.Text.Encoding.Default.GetByteCount(gDateTimeFormat)
        Dim intUnitWidth As Integer = 16
        Dim intPvSvWidth As Integer = 12

        Try
            'バイト幅を考慮し必要データ容量を算出
            '測定対象数をカウントする
            For intHdWk As Integer = 0 To 7
                ' Counts the slots that SetUnitStatus marked, so it must have run first. With no
                ' units active, a row still holds the date-time, the 16 bytes and the newline.
                If gblnInitStatus(intHdWk) = True Then intUnitNum += 1
            Next intHdWk

            Dim di As DriveInfo
            Dim intTerms As Integer
            Dim intColumnDataWidth As Integer
            Dim intColumnHeaderWidth As Integer
            Dim intFileLength As Integer

            '１行あたりのデータ幅をバイト単位で算出する
            Dim intDataHeaderWidth As Integer = System.Text.Encoding.Default.GetByteCount(gFileSamplingHeader) +
                                                System.Text.Encoding.Default.GetByteCount(Environment.NewLine)
            ' The unit info line is measured from the interval value and unit text, two date-time
            ' stamps, two fixed bytes and a newline.
            Dim intUnitInfoWidth As Integer = System.Text.Encoding.Default.GetByteCount(intOutInt.ToString()) +
                                              System.Text.Encoding.Default.GetByteCount(strOutIntUnit) +
                                              intDateTimeWidth * 2 + 2 +
                                              System.Text.Encoding.Default.GetByteCount(Environment.NewLine)
            intColumnHeaderWidth = System.Text.Encoding.Default.GetByteCount(gFileDetailHeader) +
                                   System.Text.Encoding.Default.GetByteCount(Environment.NewLine)
            ' One data row is the date-time, 16 bytes, 12 bytes per active unit, and a newline.
            ' For example, a 19-byte date format, 2 units and CRLF give 19 + 16 + 24 + 2 = 61
            ' bytes.
            intColumnDataWidth = intDateTimeWidth + intUnitWidth + intPvSvWidth * intUnitNum +
                                 System.Text.Encoding.Default.GetByteCount(Environment.NewLine)

            ' For example, a 60-second interval over 3600 seconds gives 60 terms, and so 61 data
            ' rows in the total below.
            intTerms = CInt(Fix(intValTime / intValInt))

            ' The total counts the headers, the unit info and the column header, plus intTerms + 1
            ' data rows.
            intFileLength = intDataHeaderWidth + intUnitInfoWidth + intColumnHeaderWidth + intColumnDataWidth +
                            (intColumnDataWidth * intTerms)

            '対象のファイルが存在するドライブの空き状況をみる
            di = New DriveInfo(path.Substring(0, 3))
            ' The drive root is the first three characters of path; for example, "D:\Data\log.csv"
            ' gives "D:\". A path shorter than three characters throws in Substring.
            If di.AvailableFreeSpace < intFileLength Then
                Return blnRet
            End If

            blnRet = True

        Catch ex As Exception
            Throw ex
        End Try

        Return blnRet

    End Function
    ''' <summary>
    ''' Shows in lblCalcMaxSampleTime the longest period that the current interval allows under the
    ''' 65000-row limit, capped at 999 days. It depends only on the interval, so only changes to the
    ''' interval or its unit trigger it.
    ''' </summary>
    Private Sub GetMaxTerms()

        ' The label is cleared first so that any early exit below leaves it empty rather than
        ' stale.
        lblCalcMaxSampleTime.Text = ""

        Dim strValInt As String = txtSampleInterval.Text.Trim()
        Dim intValInt As Integer = 0

        '採集間隔をチェック
        If Integer.TryParse(strValInt, intValInt) = False Then
            ' TryParse fails on empty text or on a value beyond the Integer range, such as
            ' "3000000000", and the label then stays blank.
            Exit Sub
        End If
        ' With no unit chosen, as right after the unit list is cleared, there is nothing to
        ' convert.
        If cboUnitInterval.SelectedIndex = -1 Then
            Exit Sub
        End If

        ' Intervals under 2 seconds get no estimate, so the label stays blank.
        If Integer.Parse(txtSampleInterval.Text.Trim) < 2 And cboUnitInterval.SelectedIndex = 0 Then
            ' For example, "1" with seconds exits here, but "1" with minutes goes on.
            Exit Sub
        End If

        '採集最大秒数を算出する

        Dim lngValInt As Long = Long.Parse(txtSampleInterval.Text)
        ' Long holds the largest case: the largest Integer input in hours gives about 5.0 × 10^17
        ' seconds, which stays within Long.
        Dim lngValMaxTime As Long

        '値を秒にする
        Select Case cboUnitInterval.SelectedIndex
            ' 64996 is the 65000-row limit in ChkMaxRow minus its 4 extra rows. For example, 5
            ' minutes gives 5 × 60 × 64996 = 19,498,800 s, shown as 225 days 16 h 20 min 0 s.
            Case 0 : lngValMaxTime = lngValInt * 64996
            Case 1 : lngValMaxTime = lngValInt * 60 * 64996
            Case 2 : lngValMaxTime = lngValInt * 60 * 60 * 64996
        End Select

        ' 86313600 seconds is exactly 999 days (999 × 86400), so the day count never needs more
        ' than the four columns given to it below.
        If lngValMaxTime > 86313600 Then
            ' For example, 1 hour gives 3600 × 64996 = 233,985,600 seconds, which is above the
            ' cap, so the label shows 999 days 0 h 0 min 0 s.
            lngValMaxTime = 86313600
        End If

        Dim span As TimeSpan

        ' For example, 2 seconds gives 129,992 seconds, shown as 1 day 12 h 6 min 32 s. Days takes
        ' the whole days, so Hours stays below 24.
        span = System.TimeSpan.FromSeconds(lngValMaxTime)
        ' The width specifiers right-align each part, so 5 days becomes "   5" and the labels line
        ' up for any value under the cap.
        lblCalcMaxSampleTime.Text = gLblSamplingMaxTermsText1 & _
                                    String.Format("{0,4}", span.Days) & gLblSamplingMaxTermsText2 & _
                                    String.Format("{0,3}", span.Hours) & gLblSamplingMaxTermsText3 & _
                                    String.Format("{0,3}", span.Minutes) & gLblSamplingMaxTermsText4 & _
                                    String.Format("{0,3}", span.Seconds) & gLblSamplingMaxTermsText5

    End Sub
    ''' <summary>
    ''' Recomputes the estimate whenever the interval unit changes, including when SetValue sets the
    ''' index during loading.
    ''' </summary>
    Private Sub cboUnitInterval_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboUnitInterval.SelectedIndexChanged

        Call GetMaxTerms()

    End Sub

    ''' <summary>
    ''' Recomputes when the user leaves the interval box, not on each keystroke, so a half-typed
    ''' value is never used.
    ''' </summary>
    Private Sub txtSampleInterval_LostFocus(sender As Object, e As EventArgs) Handles txtSampleInterval.LostFocus

        Call GetMaxTerms()

    End Sub
End Class
