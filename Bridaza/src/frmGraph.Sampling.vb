' Samples eight measuring units (six temperature, two humidity), shows the values on the form's
' charts and records them to a CSV file. A polling worker reads every unit that is On once a
' second until it is cancelled. Its completion handler then calls CommStart, and the recording
' worker takes over. The recording worker writes a three-line header and then a fixed number of
' timed rows. Both workers call GetSample, which reads each unit on the UI thread into shared
' buffers indexed by mintCntX; SetValue and WriteCsv read those same buffers after each sample.
' The remaining handlers manage the combined chart's axis scaling, series visibility, the enlarge
' dialogs, the clock and progress display, and two direct device commands.
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Windows.Forms.DataVisualization.Charting
Imports GARVETIA

Partial Public Class frmGraph
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' From - To 라벨에 사용될 시작/종료 시간 생성
    ''' </summary>
    Private Sub SetStartEnd(ByVal dteNow As DateTime)
        ' The window starts at dteNow and lasts gintSelTim units of gintSelTimUnit: 0 is minutes,
        ' 1 is hours, 2 is days. For example, a start of 10:00 with 30 and unit 0 ends at 10:30.
        ' Any other unit value leaves mdteCommEnd unchanged. bgWorker_DoWork invokes this before
        ' it writes the file header, and the header's second line reads both fields, so this call
        ' must come first.
        mdteCommStart = dteNow
        Select Case gintSelTimUnit
            Case 0
                mdteCommEnd = DateAdd(DateInterval.Minute, gintSelTim, mdteCommStart)
            Case 1
                mdteCommEnd = DateAdd(DateInterval.Hour, gintSelTim, mdteCommStart)
            Case 2
                mdteCommEnd = DateAdd(DateInterval.Day, gintSelTim, mdteCommStart)
        End Select
        ' Replacing yyyy with yy gives a two-digit year on the labels only; the CSV header and
        ' rows keep the full gDateTimeFormat.
        lblFrom.Text = mdteCommStart.ToString(gDateTimeFormat.Replace("yyyy", "yy"))
        lblFromTo.Text = "-"
        lblTo.Text = mdteCommEnd.ToString(gDateTimeFormat.Replace("yyyy", "yy"))
    End Sub

    ''' <summary>
    ''' .csv 파일 생성
    ''' </summary>
    Private Sub WriteCsv(ByVal dteNow As DateTime)

        ' A row is the timestamp followed by an SV field and then a PV field for each of the eight
        ' units, in gblnUnitStatus order. That makes 17 comma-separated fields, so every row has
        ' the same column count whichever units are On.
        Dim s As String = ""

        Try
            ' dteNow is the time bgWorker_DoWork took just before GetSample, so the stamp marks
            ' the start of the read, not the moment the row is written.
            s += dteNow.ToString(gDateTimeFormat)
            For i As Integer = 0 To 7
                If gblnUnitStatus(i) = True Then
                    Select Case i
                        Case 0
                            ' While mintCntX is below gThrDrawPointX, the sample just taken is
                            ' read at index mintCntX. From that count on, the value is taken from
                            ' the last slot, which is where PutSample places the newest value once
                            ' a buffer is full.
                            If mintCntX < gThrDrawPointX Then
                                If Double.IsNaN(chtDatThr1Sv(mintCntX)) = True Then
                                    s += ","
                                Else
                                    ' The format gives a sign, three integer digits and one
                                    ' decimal. For example, 12.34 becomes +012.3, -5 becomes
                                    ' -005.0, and zero becomes 000.0 with no sign.
                                    s += "," + chtDatThr1Sv(mintCntX).ToString("+000.0;-000.0;000.0")
                                End If
                                ' A NaN, which ReadUnit returns when a read fails, is written as
                                ' an empty field, so the column still lines up.
                                If Double.IsNaN(chtDatThr1Pv(mintCntX)) = True Then
                                    s += ","
                                Else
                                    s += "," + chtDatThr1Pv(mintCntX).ToString("+000.0;-000.0;000.0")
                                End If
                            Else
                                If Double.IsNaN(chtDatThr1Sv(UBound(chtDatThr1Sv))) = True Then
                                    s += ","
                                Else
                                    s += "," + chtDatThr1Sv(UBound(chtDatThr1Sv)).ToString("+000.0;-000.0;000.0")
                                End If
                                If Double.IsNaN(chtDatThr1Pv(UBound(chtDatThr1Pv))) = True Then
                                    s += ","
                                Else
                                    s += "," + chtDatThr1Pv(UBound(chtDatThr1Pv)).ToString("+000.0;-000.0;000.0")
                                End If
                            End If

                        Case 1
                            If mintCntX < gThrDrawPointX Then
                                If Double.IsNaN(chtDatThr2Sv(mintCntX)) = True Then
                                    s += ","
                                Else
                                    s += "," + chtDatThr2Sv(mintCntX).ToString("+000.0;-000.0;000.0")
                                End If
                                If Double.IsNaN(chtDatThr2Pv(mintCntX)) = True Then
                                    s += ","
                                Else
                                    s += "," + chtDatThr2Pv(mintCntX).ToString("+000.0;-000.0;000.0")
                                End If
                            Else
                                If Double.IsNaN(chtDatThr2Sv(UBound(chtDatThr2Sv))) = True Then
                                    s += ","
                                Else
                                    s += "," + chtDatThr2Sv(UBound(chtDatThr2Sv)).ToString("+000.0;-000.0;000.0")
                                End If
                                If Double.IsNaN(chtDatThr2Pv(UBound(chtDatThr2Pv))) = True Then
                                    s += ","
                                Else
                                    s += "," + chtDatThr2Pv(UBound(chtDatThr2Pv)).ToString("+000.0;-000.0;000.0")
                                End If
                            End If

                        Case 2
                            If mintCntX < gThrDrawPointX Then
                                If Double.IsNaN(chtDatThr3Sv(mintCntX)) = True Then
                                    s += ","
                                Else
                                    s += "," + chtDatThr3Sv(mintCntX).ToString("+000.0;-000.0;000.0")
                                End If
                                If Double.IsNaN(chtDatThr3Pv(mintCntX)) = True Then
                                    s += ","
                                Else
                                    s += "," + chtDatThr3Pv(mintCntX).ToString("+000.0;-000.0;000.0")
                                End If
                            Else
                                If Double.IsNaN(chtDatThr3Sv(UBound(chtDatThr3Sv))) = True Then
                                    s += ","
                                Else
                                    s += "," + chtDatThr3Sv(UBound(chtDatThr3Sv)).ToString("+000.0;-000.0;000.0")
                                End If
                                If Double.IsNaN(chtDatThr3Pv(UBound(chtDatThr3Pv))) = True Then
                                    s += ","
                                Else
                                    s += "," + chtDatThr3Pv(UBound(chtDatThr3Pv)).ToString("+000.0;-000.0;000.0")
                                End If
                            End If

                        Case 3
                            If mintCntX < gThrDrawPointX Then
                                If Double.IsNaN(chtDatThr4Sv(mintCntX)) = True Then
                                    s += ","
                                Else
                                    s += "," + chtDatThr4Sv(mintCntX).ToString("+000.0;-000.0;000.0")
                                End If
                                If Double.IsNaN(chtDatThr4Pv(mintCntX)) = True Then
                                    s += ","
                                Else
                                    s += "," + chtDatThr4Pv(mintCntX).ToString("+000.0;-000.0;000.0")
                                End If
                            Else
                                If Double.IsNaN(chtDatThr4Sv(UBound(chtDatThr4Sv))) = True Then
                                    s += ","
                                Else
                                    s += "," + chtDatThr4Sv(UBound(chtDatThr4Sv)).ToString("+000.0;-000.0;000.0")
                                End If
                                If Double.IsNaN(chtDatThr4Pv(UBound(chtDatThr4Pv))) = True Then
                                    s += ","
                                Else
                                    s += "," + chtDatThr4Pv(UBound(chtDatThr4Pv)).ToString("+000.0;-000.0;000.0")
                                End If
                            End If

                        Case 4
                            If mintCntX < gThrDrawPointX Then
                                If Double.IsNaN(chtDatThr5Sv(mintCntX)) = True Then
                                    s += ","
                                Else
                                    s += "," + chtDatThr5Sv(mintCntX).ToString("+000.0;-000.0;000.0")
                                End If
                                If Double.IsNaN(chtDatThr5Pv(mintCntX)) = True Then
                                    s += ","
                                Else
                                    s += "," + chtDatThr5Pv(mintCntX).ToString("+000.0;-000.0;000.0")
                                End If
                            Else
                                If Double.IsNaN(chtDatThr5Sv(UBound(chtDatThr5Sv))) = True Then
                                    s += ","
                                Else
                                    s += "," + chtDatThr5Sv(UBound(chtDatThr5Sv)).ToString("+000.0;-000.0;000.0")
                                End If
                                If Double.IsNaN(chtDatThr5Pv(UBound(chtDatThr5Pv))) = True Then
                                    s += ","
                                Else
                                    s += "," + chtDatThr5Pv(UBound(chtDatThr5Pv)).ToString("+000.0;-000.0;000.0")
                                End If
                            End If

                        Case 5
                            If mintCntX < gThrDrawPointX Then
                                If Double.IsNaN(chtDatThr6Sv(mintCntX)) = True Then
                                    s += ","
                                Else
                                    s += "," + chtDatThr6Sv(mintCntX).ToString("+000.0;-000.0;000.0")
                                End If
                                If Double.IsNaN(chtDatThr6Pv(mintCntX)) = True Then
                                    s += ","
                                Else
                                    s += "," + chtDatThr6Pv(mintCntX).ToString("+000.0;-000.0;000.0")
                                End If
                            Else
                                If Double.IsNaN(chtDatThr6Sv(UBound(chtDatThr6Sv))) = True Then
                                    s += ","
                                Else
                                    s += "," + chtDatThr6Sv(UBound(chtDatThr6Sv)).ToString("+000.0;-000.0;000.0")
                                End If
                                If Double.IsNaN(chtDatThr6Pv(UBound(chtDatThr6Pv))) = True Then
                                    s += ","
                                Else
                                    s += "," + chtDatThr6Pv(UBound(chtDatThr6Pv)).ToString("+000.0;-000.0;000.0")
                                End If
                            End If

                        Case 6
                            ' The two humidity units use gDenDrawPointX as their fill limit
                            ' instead of gThrDrawPointX.
                            If mintCntX < gDenDrawPointX Then
                                If Double.IsNaN(chtDatDen1Sv(mintCntX)) = True Then
                                    s += ","
                                Else
                                    s += "," + chtDatDen1Sv(mintCntX).ToString("+000.0;-000.0;000.0")
                                End If
                                If Double.IsNaN(chtDatDen1Pv(mintCntX)) = True Then
                                    s += ","
                                Else
                                    s += "," + chtDatDen1Pv(mintCntX).ToString("+000.0;-000.0;000.0")
                                End If
                            Else
                                If Double.IsNaN(chtDatDen1Sv(UBound(chtDatDen1Sv))) = True Then
                                    s += ","
                                Else
                                    s += "," + chtDatDen1Sv(UBound(chtDatDen1Sv)).ToString("+000.0;-000.0;000.0")
                                End If
                                If Double.IsNaN(chtDatDen1Pv(UBound(chtDatDen1Pv))) = True Then
                                    s += ","
                                Else
                                    s += "," + chtDatDen1Pv(UBound(chtDatDen1Pv)).ToString("+000.0;-000.0;000.0")
                                End If
                            End If

                        Case 7
                            If mintCntX < gDenDrawPointX Then
                                If Double.IsNaN(chtDatDen2Sv(mintCntX)) = True Then
                                    s += ","
                                Else
                                    s += "," + chtDatDen2Sv(mintCntX).ToString("+000.0;-000.0;000.0")
                                End If
                                If Double.IsNaN(chtDatDen2Pv(mintCntX)) = True Then
                                    s += ","
                                Else
                                    s += "," + chtDatDen2Pv(mintCntX).ToString("+000.0;-000.0;000.0")
                                End If
                            Else
                                If Double.IsNaN(chtDatDen2Sv(UBound(chtDatDen2Sv))) = True Then
                                    s += ","
                                Else
                                    s += "," + chtDatDen2Sv(UBound(chtDatDen2Sv)).ToString("+000.0;-000.0;000.0")
                                End If
                                If Double.IsNaN(chtDatDen2Pv(UBound(chtDatDen2Pv))) = True Then
                                    s += ","
                                Else
                                    s += "," + chtDatDen2Pv(UBound(chtDatDen2Pv)).ToString("+000.0;-000.0;000.0")
                                End If
                            End If

                        ' The loop only runs 0 to 7, so no unit index reaches this branch.
                        Case Else


                    End Select
                Else
                    ' A unit that is Off still contributes two empty fields, keeping its SV and PV
                    ' columns in place.
                    s += ","
                    s += ","
                End If
            Next

            ' The file is opened in append mode and closed again for every row. Each finished row
            ' is therefore on disk before the next wait. bgWorker_DoWork has already created the
            ' file and written the header lines.
            mstWriter = New System.IO.StreamWriter(My.Computer.FileSystem.CombinePath(gstrWriteFilePath, gstrWriteFileName + ".csv"), True, System.Text.Encoding.Default)
            mstWriter.WriteLine(s)
            mstWriter.Flush()
            mstWriter.Close()
            mstWriter.Dispose()
            mstWriter = Nothing

        Catch ex As Exception
            ' The error is printed and passed on. Because WriteCsv runs through Me.Invoke from
            ' bgWorker_DoWork, the exception comes back to that worker and ends its recording
            ' loop.
            Console.WriteLine(ex.Message)
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' 온도축 스케일 버튼을 터치 했을 경우
    ''' </summary>
    Private Sub btnThrScale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThrScale.Click

        ' Applies the typed temperature limits to chtBoth; mstrKeepThrMin and mstrKeepThrMax are
        ' the limits read from AxisY when the combined tab was opened. False is passed for the
        ' temperature pair.
        ScaleChange(chtBoth, txtThrMinScale, mstrKeepThrMin, txtThrMaxScale, mstrKeepThrMax, False)

    End Sub

    ''' <summary>
    ''' 습도축 스케일 버튼을 터치 했을 경우
    ''' </summary>
    Private Sub btnDenScale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDenScale.Click

        ' Same as the temperature button, but for the humidity pair, whose kept limits come from
        ' AxisY2; True is passed here.
        ScaleChange(chtBoth, txtDenMinScale, mstrKeepDnsMin, txtDenMaxScale, mstrKeepDnsMax, True)

    End Sub

    ''' <summary>
    ''' 온도축 오토선택
    ''' </summary>
    Private Sub rdoThrAutoScale_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoThrAutoScale.CheckedChanged

        ' CheckedChanged also fires when the button loses its check, so only the button that
        ' became checked acts.
        If rdoThrAutoScale.Checked = True Then
            ScaleReset(chtBoth, txtThrMinScale, mstrKeepThrMin, txtThrMaxScale, mstrKeepThrMax, False)
            btnThrScale.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' 온도축 수동선택
    ''' </summary>
    Private Sub rdoThrManuScale_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoThrManuScale.CheckedChanged

        If rdoThrManuScale.Checked = True Then
            ' An empty box is refilled with the limit last read from the chart, so manual mode
            ' starts from the current scale rather than from nothing.
            If txtThrMaxScale.Text.Equals("") = True Then txtThrMaxScale.Text = mstrKeepThrMax
            If txtThrMinScale.Text.Equals("") = True Then txtThrMinScale.Text = mstrKeepThrMin

            txtThrMaxScale.Enabled = True
            txtThrMinScale.Enabled = True
            btnThrScale.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' 습도축 오토선택
    ''' </summary>
    Private Sub rdoDenAutoScale_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoDenAutoScale.CheckedChanged

        If rdoDenAutoScale.Checked = True Then
            ScaleReset(chtBoth, txtDenMinScale, mstrKeepDnsMin, txtDenMaxScale, mstrKeepDnsMax, True)
            btnDenScale.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' 습도축 수동선택
    ''' </summary>
    Private Sub rdoDenManuScale_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoDenManuScale.CheckedChanged

        If rdoDenManuScale.Checked = True Then

            If txtDenMaxScale.Text.Equals("") = True Then txtDenMaxScale.Text = mstrKeepDnsMax
            If txtDenMinScale.Text.Equals("") = True Then txtDenMinScale.Text = mstrKeepDnsMin

            txtDenMaxScale.Enabled = True
            txtDenMinScale.Enabled = True
            btnDenScale.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' 탭 선택 변경
    ''' </summary>
    Private Sub tabCtrl_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabCtrl.SelectedIndexChanged
        ' Index 2 is the tab handled as the combined chart. The PV/SV legend labels are hidden
        ' there and shown again on every other tab.
        If tabCtrl.SelectedIndex = 2 Then
            lblPv.Visible = False
            lblSv.Visible = False
            lblBlue.Visible = False
            lblRed.Visible = False

            ' Without a chart area there is no axis to read, so nothing below runs and the labels
            ' stay hidden.
            If chtBoth.ChartAreas.Count = 0 Then Exit Sub

            ' Each scale group is usable only while at least one of its series is checked. The
            ' chart area is hidden when neither group is, matching the rule in chkSelected.
            If chkThr1Visible.Checked = False And chkThr2Visible.Checked = False And chkThr3Visible.Checked = False And _
                chkThr4Visible.Checked = False And chkThr5Visible.Checked = False And chkThr6Visible.Checked = False Then
                grpThrScale.Enabled = False
            Else
                grpThrScale.Enabled = True
            End If

            If chkDen1Visible.Checked = False And chkDen2Visible.Checked = False Then
                grpDenScale.Enabled = False
            Else
                grpDenScale.Enabled = True
            End If

            If grpThrScale.Enabled = False And grpDenScale.Enabled = False Then
                chtBoth.ChartAreas(0).Visible = False
            Else
                chtBoth.ChartAreas(0).Visible = True
            End If
            ' The form is repainted before the axis limits are read, so the values come from the
            ' chart as just drawn.
            Me.Refresh()


            If grpThrScale.Enabled = True Then

                ' An axis limit of NaN is kept as an empty string. The kept strings later refill
                ' empty boxes when manual mode is chosen.
                If Double.IsNaN(chtBoth.ChartAreas("chtAreaBoth").AxisY.Maximum) Then
                    mstrKeepThrMax = ""
                Else
                    mstrKeepThrMax = chtBoth.ChartAreas("chtAreaBoth").AxisY.Maximum.ToString
                End If

                If Double.IsNaN(chtBoth.ChartAreas("chtAreaBoth").AxisY.Minimum) Then
                    mstrKeepThrMin = ""
                Else
                    mstrKeepThrMin = chtBoth.ChartAreas("chtAreaBoth").AxisY.Minimum.ToString
                End If

                ' In automatic mode the boxes simply mirror the chart's current limits.
                If rdoThrAutoScale.Checked = True Then
                    txtThrMaxScale.Text = mstrKeepThrMax
                    txtThrMinScale.Text = mstrKeepThrMin
                End If
            End If

            If grpDenScale.Enabled = True Then
                If Double.IsNaN(chtBoth.ChartAreas("chtAreaBoth").AxisY2.Maximum) Then
                    mstrKeepDnsMax = ""
                Else
                    mstrKeepDnsMax = chtBoth.ChartAreas("chtAreaBoth").AxisY2.Maximum.ToString
                End If

                If Double.IsNaN(chtBoth.ChartAreas("chtAreaBoth").AxisY2.Minimum) Then
                    mstrKeepDnsMin = ""
                Else
                    mstrKeepDnsMin = chtBoth.ChartAreas("chtAreaBoth").AxisY2.Minimum.ToString
                End If

                If rdoDenAutoScale.Checked = True Then
                    txtDenMaxScale.Text = mstrKeepDnsMax
                    txtDenMinScale.Text = mstrKeepDnsMin
                End If
            End If
        Else
            lblPv.Visible = True
            lblSv.Visible = True
            lblBlue.Visible = True
            lblRed.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' 온도1 더블클릭
    ''' </summary>
    Private Sub chtThr1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles chtThr1.DoubleClick
        ' Thr1 to Thr6 open mfrmLarge(0) to (5) and Den1 and Den2 open (6) and (7), the same unit
        ' order used by gblnUnitStatus and GetSample. A chart with no area opens nothing.
        If chtThr1.ChartAreas.Count > 0 Then mfrmLarge(0).ShowDialog()
    End Sub

    ''' <summary>
    ''' 온도2 더블클릭
    ''' </summary>
    Private Sub chtThr2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles chtThr2.DoubleClick
        If chtThr2.ChartAreas.Count > 0 Then mfrmLarge(1).ShowDialog()
    End Sub

    ''' <summary>
    ''' 온도3 더블클릭
    ''' </summary>
    Private Sub chtThr3_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles chtThr3.DoubleClick
        If chtThr3.ChartAreas.Count > 0 Then mfrmLarge(2).ShowDialog()
    End Sub
    ''' <summary>
    ''' 온도4 더블클릭
    ''' </summary>
    Private Sub chtThr4_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles chtThr4.DoubleClick
        If chtThr4.ChartAreas.Count > 0 Then mfrmLarge(3).ShowDialog()
    End Sub
    ''' <summary>
    ''' 온도5 더블클릭
    ''' </summary>
    Private Sub chtThr5_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles chtThr5.DoubleClick
        If chtThr5.ChartAreas.Count > 0 Then mfrmLarge(4).ShowDialog()
    End Sub
    ''' <summary>
    ''' 온도6 더블클릭
    ''' </summary>
    Private Sub chtThr6_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles chtThr6.DoubleClick
        If chtThr6.ChartAreas.Count > 0 Then mfrmLarge(5).ShowDialog()
    End Sub
    ''' <summary>
    ''' 습도1 더블클릭
    ''' </summary>
    Private Sub chtDen1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles chtDen1.DoubleClick
        If chtDen1.ChartAreas.Count > 0 Then mfrmLarge(6).ShowDialog()
    End Sub
    ''' <summary>
    ''' 습도2 더블클릭
    ''' </summary>
    Private Sub chtDen2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles chtDen2.DoubleClick
        If chtDen2.ChartAreas.Count > 0 Then mfrmLarge(7).ShowDialog()
    End Sub

    ''' <summary>
    ''' 화면에 날짜시각 표시
    ''' </summary>
    Private Sub TimNow_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimNow.Tick
        ' The title shows the form name, the current time with a two-digit year, and the
        ' application's major.minor.build version.
        Me.Text = gFormMain + " (" + Now.ToString(gDateTimeFormat.Replace("yyyy", "yy")) + ") Ver" + My.Application.Info.Version.Major.ToString + "." + My.Application.Info.Version.Minor.ToString + "." + My.Application.Info.Version.Build.ToString
        ' Elapsed time is shown only while Start is disabled and Cancel enabled, and only after
        ' timRunning has been set to a non-zero value.
        If btnStart.Enabled = False And btnCancel.Enabled = True And timRunning.Ticks <> 0 Then
            ' DateDiff gives whole seconds, and a TimeSpan tick is 100 ns, so one second is
            ' 10,000,000 ticks. For example, 3725 s becomes 37,250,000,000 ticks, shown as
            ' 01:02:05.
            lblTime.Text = New System.TimeSpan(DateDiff(DateInterval.Second, timRunning, Now) * 10000000.0).ToString
        End If

    End Sub
    ''' <summary>
    ''' ProgressBar 업데이트
    ''' </summary>
    Private Sub bgWorker_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles bgWorker.ProgressChanged

        ' The percentage comes from bgWorker_DoWork as row * 100 \ rows. For example, row 3 of 8
        ' gives 37, and the last row always gives 100.
        ProgressBar.Value = e.ProgressPercentage
        ToolTip.SetToolTip(ProgressBar, ProgressBar.Value.ToString + "%")

    End Sub

    ''' <summary>
    ''' 백그라운드 통신 종료
    ''' </summary>
    Private Sub bgWorker_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgWorker.RunWorkerCompleted

        ' Cancelled is true when bgWorker_DoWork set e.Cancel after seeing CancellationPending.
        ' That leads to CommEnd(False), while a loop that ran through leads to CommEnd(True).
        If e.Cancelled = True Then
            Call CommEnd(False)
        Else
            Call CommEnd(True)
        End If

    End Sub

#Region "Check Box"

    ''' <summary>
    ''' The index picks this box's series in chtSerBothPv. Thr1 to Thr6 are 0 to 5 and Den1 and Den2
    ''' are 6 and 7.
    ''' </summary>
    Private Sub chkThr1Visible_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkThr1Visible.Click
        Dim i As Integer = 0
        ' chkSelected runs first because it may put the check back, and the series state below
        ' must follow the final Checked value. sender is an Object, so Checked is resolved at run
        ' time.
        chkSelected(sender)
        If sender.Checked = False Then
            chtSerBothPv(i).Enabled = False
        Else
            chtSerBothPv(i).Enabled = True
        End If
    End Sub


    Private Sub chkThr2Visible_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkThr2Visible.Click
        Dim i As Integer = 1
        chkSelected(sender)
        If sender.Checked = False Then
            chtSerBothPv(i).Enabled = False
        Else
            chtSerBothPv(i).Enabled = True
        End If
    End Sub

    Private Sub chkThr3Visible_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkThr3Visible.Click
        Dim i As Integer = 2
        chkSelected(sender)
        If sender.Checked = False Then
            chtSerBothPv(i).Enabled = False
        Else
            chtSerBothPv(i).Enabled = True
        End If
    End Sub

    Private Sub chkThr4Visible_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkThr4Visible.Click
        Dim i As Integer = 3
        chkSelected(sender)
        If sender.Checked = False Then
            chtSerBothPv(i).Enabled = False
        Else
            chtSerBothPv(i).Enabled = True
        End If
    End Sub

    Private Sub chkThr5Visible_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkThr5Visible.Click
        Dim i As Integer = 4
        chkSelected(sender)
        If sender.Checked = False Then
            chtSerBothPv(i).Enabled = False
        Else
            chtSerBothPv(i).Enabled = True
        End If
    End Sub

    Private Sub chkThr6Visible_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkThr6Visible.Click
        Dim i As Integer = 5
        chkSelected(sender)
        If sender.Checked = False Then
            chtSerBothPv(i).Enabled = False
        Else
            chtSerBothPv(i).Enabled = True
        End If
    End Sub

    Private Sub chkDen1Visible_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDen1Visible.Click
        Dim i As Integer = 6
        chkSelected(sender)
        If sender.Checked = False Then
            chtSerBothPv(i).Enabled = False
        Else
            chtSerBothPv(i).Enabled = True
        End If
    End Sub


    Private Sub chkDen2Visible_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDen2Visible.Click
        Dim i As Integer = 7
        chkSelected(sender)
        If sender.Checked = False Then
            chtSerBothPv(i).Enabled = False
        Else
            chtSerBothPv(i).Enabled = True
        End If
    End Sub

    Private Sub chkSelected(ByVal chk As CheckBox)
        ' Click fires after the box has toggled, so here chk is already unchecked. If no other box
        ' is still checked, the check is restored, so at least one series always stays shown.
        If chk.Checked = False Then
            If chkThr1Visible.Checked = True Then GoTo CheckDone
            If chkThr2Visible.Checked = True Then GoTo CheckDone
            If chkThr3Visible.Checked = True Then GoTo CheckDone
            If chkThr4Visible.Checked = True Then GoTo CheckDone
            If chkThr5Visible.Checked = True Then GoTo CheckDone
            If chkThr6Visible.Checked = True Then GoTo CheckDone

            If chkDen1Visible.Checked = True Then GoTo CheckDone
            If chkDen2Visible.Checked = True Then GoTo CheckDone

            ' The box is re-checked only when it was the last one checked.
            chk.Checked = True
        End If

CheckDone:
        ' Both paths end here and rebuild the scale group and chart area states, using the same
        ' rule as tabCtrl_SelectedIndexChanged.
        If chkThr1Visible.Checked = False And chkThr2Visible.Checked = False And chkThr3Visible.Checked = False And _
            chkThr4Visible.Checked = False And chkThr5Visible.Checked = False And chkThr6Visible.Checked = False Then
            grpThrScale.Enabled = False
        Else
            grpThrScale.Enabled = True
        End If

        If chkDen1Visible.Checked = False And chkDen2Visible.Checked = False Then
            grpDenScale.Enabled = False
        Else
            grpDenScale.Enabled = True
        End If

        If grpThrScale.Enabled = False And grpDenScale.Enabled = False Then
            chtBoth.ChartAreas(0).Visible = False
        Else
            chtBoth.ChartAreas(0).Visible = True
        End If

    End Sub
#End Region

    ''' <summary>
    ''' Splits a second count into hours, minutes and seconds. For example, 3725 gives h = 1, m =
    ''' 125 \ 60 = 2 and s = 125 Mod 60 = 5, which becomes "01:02:05". Hours are not capped, so
    ''' 360000 gives "100:00:00". The result is returned through times.
    ''' </summary>
    Private Sub GetTimer(ByVal ss As Long, ByRef times As String)

        Dim h As Long, m As Long, s As Long

        h = ss \ 3600
        m = (ss - h * 3600) \ 60
        s = (ss - h * 3600) Mod 60

        times = h.ToString("00") + ":" + m.ToString("00") + ":" + s.ToString("00")

    End Sub

    ''' <summary>
    ''' 스레드 종료
    ''' </summary>
    Private Sub bgWorker_Normal_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgWorker_Normal.RunWorkerCompleted

        ' The polling worker stopping is the handover point. Unless the form is closing, recording
        ' begins only after this loop has exited, so the two workers do not sample at the same
        ' time.
        If mblnAppEndFlg = False Then
            CommStart()
        End If

    End Sub

    ''' <summary>
    ''' Normal polling: one sample of every unit that is On, shown through SetValue, until the
    ''' worker is cancelled (recording starts) or the form closes.
    ''' </summary>
    Private Sub bgWorker_Normal_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgWorker_Normal.DoWork

        ' Cancellation and form close are checked both here and inside WaitUntil. Either one ends
        ' the loop within about 100 ms.
        Do Until bgWorker_Normal.CancellationPending OrElse mblnAppEndFlg
            GetSample()
            Me.Invoke(New SetValueDelegate(AddressOf SetValue))
            ' mintCntX grows with every sample. Once it passes a buffer's length, PutSample
            ' scrolls that buffer instead of filling it.
            mintCntX += 1
            ' This mode has no interval of its own; a sample a second keeps the screen live.
            WaitUntil(Now.AddSeconds(1), bgWorker_Normal)
        Loop
        ' FormClosing waits for this flag before the form goes.
        If mblnAppEndFlg Then
            ' The flag is set only when the loop ended because the form is closing, not when
            ' recording took over.
            mblnComNormalEndFlg = True
        End If

    End Sub

    ''' <summary>
    ''' Recording: writes the three header lines that ChkDriveEmpty sizes, then e.Argument samples,
    ''' one every gintSelInt seconds, minutes or hours, each shown and appended by WriteCsv.
    ''' </summary>
    Private Sub bgWorker_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgWorker.DoWork
        ' e.Argument is the row count. With 0 rows the loop below never runs, but the file and its
        ' header are still written.
        Dim intRows As Integer = CInt(e.Argument)
        Dim dteStart As DateTime = Now
        ' The unit index selects seconds per unit: 0 is seconds, 1 is minutes, 2 is hours. For
        ' example, gintSelInt 5 with unit 1 gives 300 s. An index outside 0 to 2 throws.
        Dim dblInterval As Double = gintSelInt * {1, 60, 3600}(gintSelIntUnit)

        ' This must run before the header, because the second header line prints mdteCommStart and
        ' mdteCommEnd, which SetStartEnd sets.
        Me.Invoke(New SetStartEndDelegate(AddressOf SetStartEnd), dteStart)
        ' Append is False, so any existing file with this name is replaced. Rows are appended
        ' later by WriteCsv.
        Using sw As New System.IO.StreamWriter(My.Computer.FileSystem.CombinePath(gstrWriteFilePath, gstrWriteFileName + ".csv"), False, System.Text.Encoding.Default)
            sw.WriteLine(gFileSamplingHeader)
            sw.WriteLine(gintSelInt.ToString & gstrSelIntUnit & "," & mdteCommStart.ToString(gDateTimeFormat) & "," & mdteCommEnd.ToString(gDateTimeFormat))
            sw.WriteLine(gFileDetailHeader)
        End Using

        For intRow As Integer = 1 To intRows
            ' Cancellation is checked once per row, before any read, so a stopped run never writes
            ' a partial row.
            If bgWorker.CancellationPending Then
                e.Cancel = True
                Exit For
            End If
            ' The time is taken before GetSample, so the row stamp does not include the read time.
            Dim dteNow As DateTime = Now
            GetSample()
            Me.Invoke(New SetValueDelegate(AddressOf SetValue))
            ' WriteCsv takes a single DateTime like SetStartEnd, so the same delegate type carries
            ' it. It runs after SetValue, on the form's thread.
            Me.Invoke(New SetStartEndDelegate(AddressOf WriteCsv), dteNow)
            mintCntX += 1
            ' Integer division keeps the percentage whole.
            bgWorker.ReportProgress(intRow * 100 \ intRows)
            ' Each wait targets dteStart plus a multiple of the interval, so slow reads do not add
            ' up. Row n is due at start + (n-1) * interval, and an overrun makes WaitUntil return
            ' at once. No wait follows the last row.
            If intRow < intRows Then
                WaitUntil(dteStart.AddSeconds(dblInterval * intRow), bgWorker)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Reads PV and SV of every unit that is On, on the form's thread, into its chart buffers: at
    ''' index mintCntX while a buffer fills, else shifted one place left into the last slot. A
    ''' failed read leaves NaN.
    ''' </summary>
    Private Sub GetSample()
        ' The index order of all six arrays must match gblnUnitStatus: 0 to 5 are thermostats and
        ' 6 and 7 are densimeters.
        Dim intUnitNo() As Integer = {gUnitThrmoStat1, gUnitThrmoStat2, gUnitThrmoStat3, gUnitThrmoStat4, gUnitThrmoStat5, gUnitThrmoStat6, gUnitDensiMeter1, gUnitDensiMeter2}
        ' These arrays hold references to the form's buffer arrays, so PutSample writes straight
        ' into the buffers the charts and WriteCsv read.
        Dim dblPv()() As Double = {chtDatThr1Pv, chtDatThr2Pv, chtDatThr3Pv, chtDatThr4Pv, chtDatThr5Pv, chtDatThr6Pv, chtDatDen1Pv, chtDatDen2Pv}
        Dim dblSv()() As Double = {chtDatThr1Sv, chtDatThr2Sv, chtDatThr3Sv, chtDatThr4Sv, chtDatThr5Sv, chtDatThr6Sv, chtDatDen1Sv, chtDatDen2Sv}
        Dim dblBothPv()() As Double = {chtDatBoth1Pv, chtDatBoth2Pv, chtDatBoth3Pv, chtDatBoth4Pv, chtDatBoth5Pv, chtDatBoth6Pv, chtDatBoth7Pv, chtDatBoth8Pv}
        Dim dblLargePv()() As Double = {chtDatLarge1Pv, chtDatLarge2Pv, chtDatLarge3Pv, chtDatLarge4Pv, chtDatLarge5Pv, chtDatLarge6Pv, chtDatLarge7Pv, chtDatLarge8Pv}
        Dim dblLargeSv()() As Double = {chtDatLarge1Sv, chtDatLarge2Sv, chtDatLarge3Sv, chtDatLarge4Sv, chtDatLarge5Sv, chtDatLarge6Sv, chtDatLarge7Sv, chtDatLarge8Sv}

        For i As Integer = 0 To 7
            ' Units that are Off are skipped, so their buffers keep their old contents.
            If gblnUnitStatus(i) Then
                Dim unitType As clsCom.UnitType = If(i < 6, clsCom.UnitType.THERMOSTAT, clsCom.UnitType.DENSIMETER)
                ' PV and SV are separate reads, each with its own invoke, and either one can fail
                ' alone and give NaN.
                Dim dblValuePv As Double = ReadUnit(AddressOf GetPv, unitType, intUnitNo(i))
                Dim dblValueSv As Double = ReadUnit(AddressOf GetSv, unitType, intUnitNo(i))
                ' Each reading goes into five buffers: the unit's own PV and SV, the combined
                ' chart's PV, and the large view's PV and SV.
                PutSample(dblPv(i), dblValuePv)
                PutSample(dblSv(i), dblValueSv)
                PutSample(dblBothPv(i), dblValuePv)
                PutSample(dblLargePv(i), dblValuePv)
                PutSample(dblLargeSv(i), dblValueSv)
            End If
        Next
    End Sub

    Private Function ReadUnit(ByVal comm As GetCommDelegate, ByVal unitType As clsCom.UnitType, ByVal unitNo As Integer) As Double
        ' The third slot starts at NaN and is read back after the call. If the call leaves it
        ' untouched, the result is NaN.
        Dim args() As Object = {unitType, unitNo, Double.NaN}
        Try
            Me.Invoke(comm, args)
            ' The call runs on the form's thread through Invoke.
            Return CDbl(args(2))
        Catch ex As Exception
            ' Any exception becomes NaN, which shows as a gap in the charts and as an empty CSV
            ' field.
            Return Double.NaN
        End Try
    End Function

    Private Sub PutSample(ByVal buffer() As Double, ByVal value As Double)
        ' Fill mode writes at index mintCntX. Past the end, the buffer scrolls. For example, with
        ' length 5 and mintCntX 7, slots 1 to 4 move to 0 to 3, the oldest value is dropped, and
        ' the new one goes into slot 4.
        If mintCntX < buffer.Length Then
            buffer(mintCntX) = value
        Else
            Array.Copy(buffer, 1, buffer, 0, buffer.Length - 1)
            buffer(buffer.Length - 1) = value
        End If
    End Sub

    ''' <summary>
    ''' Waits until the given time, returning early once the worker is cancelled or the form closes.
    ''' </summary>
    Private Sub WaitUntil(ByVal dteUntil As DateTime, ByVal worker As System.ComponentModel.BackgroundWorker)
        ' Polling every 100 ms means a cancel or form close is noticed within roughly that time. A
        ' time already past returns immediately.
        Do While Now < dteUntil AndAlso Not worker.CancellationPending AndAlso Not mblnAppEndFlg
            System.Threading.Thread.Sleep(100)
        Loop
    End Sub

    ''' <summary>
    ''' 통신개시
    ''' </summary>
    Private Sub btnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click
        Dim RtnEC As clsCom.ErrorType
        Dim Ret As String

        ' Sends the command for gFeedBackUnit and gets back an error type rather than an
        ' exception.
        RtnEC = TkhMain.Run100AT(gFeedBackUnit)

        If RtnEC = clsCom.ErrorType.NONE Then
            ' On success, TimStatus is started with a 3000 ms interval.
            Call CabStatus(True)

            TimStatus.Interval = 3000
            TimStatus.Enabled = True
        Else

            ' A SYSTEM error shows TkhMain.ErrDescription; any other type is turned into text by
            ' GetCommErrMessage from the type and TkhMain.ErrCode.
            If RtnEC = clsCom.ErrorType.SYSTEM Then
                Ret = TkhMain.ErrDescription
            Else
                Ret = GetCommErrMessage(RtnEC, TkhMain.ErrCode)
            End If
            MessageBox.Show(Ret, gErrTtl02, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    ''' <summary>
    ''' REV취득
    ''' </summary>
    Private Sub btnRevRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRevRead.Click
        Dim RtnEC As clsCom.ErrorType
        Dim Ret As String
        Dim dblRev As Double

        ' dblRev is filled by the call and used only when no error was returned.
        RtnEC = TkhMain.GetRev(gFeedBackUnit, gFeedBackModel, dblRev)

        If RtnEC = clsCom.ErrorType.NONE Then
            ' numRevision.Value is a Decimal, so the Double is converted. A value outside the
            ' control's Minimum to Maximum range makes the assignment throw.
            numRevision.Value = dblRev
        Else
            If RtnEC = clsCom.ErrorType.SYSTEM Then
                Ret = TkhMain.ErrDescription
            Else
                Ret = GetCommErrMessage(RtnEC, TkhMain.ErrCode)
            End If
            MessageBox.Show(Ret, gErrTtl02, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
End Class
