' SetValue refreshes the form's displays from chart data arrays that are filled elsewhere, using
' mintCntX as the current sample count. For each of the eight slots whose gblnUnitStatus flag is
' set, it does four things: it writes the newest Pv and Sv values to that slot's labels, rebinds
' the slot's own chart, updates the slot's series on the combined chtBoth chart, and hands the
' slot's arrays to its mfrmLarge form through SetLargeValue. Slots 0 to 5 are tagged THERMOSTAT
' and slots 6 and 7 DENSIMETER. After the loop it enables or disables tab page 3 depending on
' whether a feedback unit was seen, may call GetModel and GetMaxMin, and copies chtBoth's axis
' limits into the scale text boxes. Any exception is written to the console and rethrown.
Imports GARVETIA.clsCom

Imports System.Windows
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Data.OleDb
Imports System.Drawing.Drawing2D
Partial Public Class frmGraph
    Inherits System.Windows.Forms.Form

    Private Sub SetValue()
        ' Loop index over the eight unit slots; slot i selects which set of arrays, labels, charts
        ' and mfrmLarge entry is touched.
        Dim i As Integer = 0
        ' Becomes True only when an active thermostat slot's unit number equals gFeedBackUnit.
        ' After the loop, this flag decides whether tab page 3 is enabled and whether GetModel and
        ' GetMaxMin run.
        Dim blnUpdateFeedback As Boolean = False
        Try
            ' The combined chart only auto-scrolls in monitor mode with the auto-scroll box
            ' ticked; otherwise the user's current scroll position is left where it is.
            If gblnMonitorMode AndAlso chkAutoScroll.Checked Then
                ' Until gBothDrawPointX samples exist, the view stays pinned to the start at
                ' position 1, because the whole window still fits.
                If mintCntX < gBothDrawPointX Then
                    chtBoth.ChartAreas(0).AxisX.ScaleView.Position = 1
                Else
                    ' Once the window is full, the view start follows the newest sample. For
                    ' example, with gBothDrawPointX = 100 and mintCntX = 150 the position is 150 -
                    ' 100 + 2 = 52, and it moves forward by one for each new sample.
                    chtBoth.ChartAreas(0).AxisX.ScaleView.Position = mintCntX - gBothDrawPointX + 2
                End If

            End If


            ' Slots run 0 to 7 in ascending order. A slot whose status flag is False is skipped
            ' entirely, so its labels, charts and mfrmLarge form keep whatever they last showed.
            For i = 0 To 7
                ' Each Case below repeats the same pattern with its own arrays. Cases 0-5 use the
                ' thermostat arrays, gThrDrawPointX and chtDatThrX; cases 6-7 use the densimeter
                ' arrays, gDenDrawPointX and chtDatDenX.
                If gblnUnitStatus(i) Then
                    Select Case i
                        Case 0

                            ' While mintCntX is below gThrDrawPointX, it indexes the newest sample
                            ' directly. Otherwise the array's final element is read via UBound, so
                            ' mintCntX is no longer used as an index. Example: with gThrDrawPointX
                            ' = 60, mintCntX = 10 reads element 10, while mintCntX = 75 reads
                            ' element UBound.
                            If mintCntX < gThrDrawPointX Then
                                ' A NaN sample shows as an empty label instead of the text "NaN".
                                ' Other values are formatted with one decimal place, so 23.46
                                ' shows as "23.5".
                                If Double.IsNaN(chtDatThr1Pv(mintCntX)) Then
                                    lblValThrPv1.Text = ""
                                Else
                                    lblValThrPv1.Text = chtDatThr1Pv(mintCntX).ToString("0.0")
                                End If
                                If Double.IsNaN(chtDatThr1Sv(mintCntX)) Then
                                    lblValThrSv1.Text = ""
                                Else
                                    lblValThrSv1.Text = chtDatThr1Sv(mintCntX).ToString("0.0")
                                End If

                            Else
                                ' Full-window branch: the same NaN and formatting rules apply, but
                                ' the value comes from the last element of each array.
                                If Double.IsNaN(chtDatThr1Pv(UBound(chtDatThr1Pv))) Then
                                    lblValThrPv1.Text = ""
                                Else
                                    lblValThrPv1.Text = chtDatThr1Pv(UBound(chtDatThr1Pv)).ToString("0.0")
                                End If
                                If Double.IsNaN(chtDatThr1Sv(UBound(chtDatThr1Sv))) Then
                                    lblValThrSv1.Text = ""
                                Else
                                    lblValThrSv1.Text = chtDatThr1Sv(UBound(chtDatThr1Sv)).ToString("0.0")
                                End If

                            End If
                            ' The summary labels copy the already formatted thermostat label text,
                            ' so the NaN-to-empty rule and one-decimal format are decided in one
                            ' place.
                            lblValPv1.Text = lblValThrPv1.Text
                            lblValSv1.Text = lblValThrSv1.Text
                            ' If this slot's unit number matches gFeedBackUnit, the feedback
                            ' labels show the same text. If more than one active slot matched, the
                            ' highest-numbered one would be written last and win.
                            If gUnitThrmoStat1 = gFeedBackUnit Then
                                blnUpdateFeedback = True
                                lblRevPV.Text = lblValThrPv1.Text
                                lblRevSV.Text = lblValThrSv1.Text
                            End If
                            ' DataBindXY rebinds the whole Pv and Sv arrays on every call, so the
                            ' slot chart always redraws the full array rather than appending. All
                            ' thermostat charts share the X array chtDatThrX.
                            chtThr1.Series("chtSerThrPv1").Points.DataBindXY(chtDatThrX, New System.Collections.IEnumerable() {chtDatThr1Pv})
                            chtThr1.Series("chtSerThrSv1").Points.DataBindXY(chtDatThrX, New System.Collections.IEnumerable() {chtDatThr1Sv})
                            ' In monitor mode the combined chart is rebound in full while filling.
                            ' Once mintCntX reaches gBothDrawPointX, only the point at index
                            ' gBothDrawPointX - 1 (the last element of the window) is appended
                            ' with AddXY. The series is looked up by the value of gThermoStat1.
                            If gblnMonitorMode Then
                                If mintCntX < gBothDrawPointX Then
                                    chtBoth.Series(gThermoStat1).Points.DataBindXY(chtDatBothX, New System.Collections.IEnumerable() {chtDatBoth1Pv})
                                Else
                                    chtBoth.Series(gThermoStat1).Points.AddXY(chtDatBothX(gBothDrawPointX - 1), New Object() {chtDatBoth1Pv(gBothDrawPointX - 1)})
                                End If

                            Else
                                ' Outside monitor mode the combined series is always rebound from
                                ' the full chtDatBoth1Pv array.
                                chtBoth.Series(gThermoStat1).Points.DataBindXY(chtDatBothX, New System.Collections.IEnumerable() {chtDatBoth1Pv})
                            End If
                            ' The mfrmLarge form receives mintCntX as its count while below
                            ' gLargeDrawPointX, and after that the upper bound of chtDatLargeX,
                            ' mirroring the UBound switch used for the labels.
                            If mintCntX < gLargeDrawPointX Then
                                mfrmLarge(0).Cnt = mintCntX
                            Else
                                mfrmLarge(0).Cnt = UBound(chtDatLargeX)
                            End If
                            ' Cnt, UnitType and the three arrays are all assigned before
                            ' SetLargeValue is called, so that call runs with this pass's values
                            ' already in place.
                            mfrmLarge(0).UnitType = UnitType.THERMOSTAT
                            mfrmLarge(0).DataX = chtDatLargeX
                            mfrmLarge(0).DataPv = chtDatLarge1Pv
                            mfrmLarge(0).DataSv = chtDatLarge1Sv
                            mfrmLarge(0).SetLargeValue()
                        ' Slot 1: same steps as slot 0, using the second thermostat arrays,
                        ' lblValThrPv2/Sv2, chtThr2, gThermoStat2, gUnitThrmoStat2 and
                        ' mfrmLarge(1).
                        Case 1

                            ' Direct index while filling, UBound once mintCntX reaches
                            ' gThrDrawPointX, as in slot 0.
                            If mintCntX < gThrDrawPointX Then
                                If Double.IsNaN(chtDatThr2Pv(mintCntX)) Then
                                    lblValThrPv2.Text = ""
                                Else
                                    lblValThrPv2.Text = chtDatThr2Pv(mintCntX).ToString("0.0")
                                End If
                                If Double.IsNaN(chtDatThr2Sv(mintCntX)) Then
                                    lblValThrSv2.Text = ""
                                Else
                                    lblValThrSv2.Text = chtDatThr2Sv(mintCntX).ToString("0.0")
                                End If

                            Else
                                If Double.IsNaN(chtDatThr2Pv(UBound(chtDatThr2Pv))) Then
                                    lblValThrPv2.Text = ""
                                Else
                                    lblValThrPv2.Text = chtDatThr2Pv(UBound(chtDatThr2Pv)).ToString("0.0")
                                End If
                                If Double.IsNaN(chtDatThr2Sv(UBound(chtDatThr2Sv))) Then
                                    lblValThrSv2.Text = ""
                                Else
                                    lblValThrSv2.Text = chtDatThr2Sv(UBound(chtDatThr2Sv)).ToString("0.0")
                                End If

                            End If
                            lblValPv2.Text = lblValThrPv2.Text
                            lblValSv2.Text = lblValThrSv2.Text

                            ' A feedback match here overwrites any feedback text written by slot 0
                            ' in this pass.
                            If gUnitThrmoStat2 = gFeedBackUnit Then
                                blnUpdateFeedback = True
                                lblRevPV.Text = lblValThrPv2.Text
                                lblRevSV.Text = lblValThrSv2.Text
                            End If

                            chtThr2.Series("chtSerThrPv2").Points.DataBindXY(chtDatThrX, New System.Collections.IEnumerable() {chtDatThr2Pv})
                            chtThr2.Series("chtSerThrSv2").Points.DataBindXY(chtDatThrX, New System.Collections.IEnumerable() {chtDatThr2Sv})
                            ' Monitor mode: full rebind while filling, then a single AddXY of the
                            ' window's last point.
                            If gblnMonitorMode Then
                                If mintCntX < gBothDrawPointX Then
                                    chtBoth.Series(gThermoStat2).Points.DataBindXY(chtDatBothX, New System.Collections.IEnumerable() {chtDatBoth2Pv})
                                Else
                                    chtBoth.Series(gThermoStat2).Points.AddXY(chtDatBothX(gBothDrawPointX - 1), New Object() {chtDatBoth2Pv(gBothDrawPointX - 1)})

                                End If
                            Else
                                chtBoth.Series(gThermoStat2).Points.DataBindXY(chtDatBothX, New System.Collections.IEnumerable() {chtDatBoth2Pv})
                            End If
                            ' Count for mfrmLarge(1) follows the same switch on gLargeDrawPointX.
                            If mintCntX < gLargeDrawPointX Then
                                mfrmLarge(1).Cnt = mintCntX
                            Else
                                mfrmLarge(1).Cnt = UBound(chtDatLargeX)
                            End If
                            mfrmLarge(1).UnitType = UnitType.THERMOSTAT
                            mfrmLarge(1).DataX = chtDatLargeX
                            mfrmLarge(1).DataPv = chtDatLarge2Pv
                            mfrmLarge(1).DataSv = chtDatLarge2Sv
                            mfrmLarge(1).SetLargeValue()
                        ' Slot 2: third thermostat arrays, chtThr3, gThermoStat3, gUnitThrmoStat3
                        ' and mfrmLarge(2).
                        Case 2

                            ' NaN shows as empty and other values as "0.0"; the newest value is
                            ' taken from index mintCntX or from UBound.
                            If mintCntX < gThrDrawPointX Then
                                If Double.IsNaN(chtDatThr3Pv(mintCntX)) Then
                                    lblValThrPv3.Text = ""
                                Else
                                    lblValThrPv3.Text = chtDatThr3Pv(mintCntX).ToString("0.0")
                                End If
                                If Double.IsNaN(chtDatThr3Sv(mintCntX)) Then
                                    lblValThrSv3.Text = ""
                                Else
                                    lblValThrSv3.Text = chtDatThr3Sv(mintCntX).ToString("0.0")
                                End If

                            Else
                                If Double.IsNaN(chtDatThr3Pv(UBound(chtDatThr3Pv))) Then
                                    lblValThrPv3.Text = ""
                                Else
                                    lblValThrPv3.Text = chtDatThr3Pv(UBound(chtDatThr3Pv)).ToString("0.0")
                                End If
                                If Double.IsNaN(chtDatThr3Sv(UBound(chtDatThr3Sv))) Then
                                    lblValThrSv3.Text = ""
                                Else
                                    lblValThrSv3.Text = chtDatThr3Sv(UBound(chtDatThr3Sv)).ToString("0.0")
                                End If

                            End If
                            lblValPv3.Text = lblValThrPv3.Text
                            lblValSv3.Text = lblValThrSv3.Text

                            ' Feedback labels are copied from slot 2 when gUnitThrmoStat3 matches
                            ' gFeedBackUnit.
                            If gUnitThrmoStat3 = gFeedBackUnit Then
                                blnUpdateFeedback = True
                                lblRevPV.Text = lblValThrPv3.Text
                                lblRevSV.Text = lblValThrSv3.Text
                            End If
                            chtThr3.Series("chtSerThrPv3").Points.DataBindXY(chtDatThrX, New System.Collections.IEnumerable() {chtDatThr3Pv})
                            chtThr3.Series("chtSerThrSv3").Points.DataBindXY(chtDatThrX, New System.Collections.IEnumerable() {chtDatThr3Sv})
                            ' The combined series for gThermoStat3 is rebound or appended under
                            ' the same monitor-mode rules.
                            If gblnMonitorMode Then

                                If mintCntX < gBothDrawPointX Then
                                    chtBoth.Series(gThermoStat3).Points.DataBindXY(chtDatBothX, New System.Collections.IEnumerable() {chtDatBoth3Pv})
                                Else
                                    chtBoth.Series(gThermoStat3).Points.AddXY(chtDatBothX(gBothDrawPointX - 1), New Object() {chtDatBoth3Pv(gBothDrawPointX - 1)})
                                End If
                            Else
                                chtBoth.Series(gThermoStat3).Points.DataBindXY(chtDatBothX, New System.Collections.IEnumerable() {chtDatBoth3Pv})
                            End If
                            ' Count for mfrmLarge(2) is either mintCntX or the upper bound of
                            ' chtDatLargeX.
                            If mintCntX < gLargeDrawPointX Then
                                mfrmLarge(2).Cnt = mintCntX
                            Else
                                mfrmLarge(2).Cnt = UBound(chtDatLargeX)
                            End If
                            mfrmLarge(2).UnitType = UnitType.THERMOSTAT
                            mfrmLarge(2).DataX = chtDatLargeX
                            mfrmLarge(2).DataPv = chtDatLarge3Pv
                            mfrmLarge(2).DataSv = chtDatLarge3Sv
                            mfrmLarge(2).SetLargeValue()
                        ' Slot 3: fourth thermostat arrays, chtThr4, gThermoStat4, gUnitThrmoStat4
                        ' and mfrmLarge(3).
                        Case 3

                            ' Same index choice against gThrDrawPointX as the other thermostat
                            ' slots.
                            If mintCntX < gThrDrawPointX Then
                                If Double.IsNaN(chtDatThr4Pv(mintCntX)) Then
                                    lblValThrPv4.Text = ""
                                Else
                                    lblValThrPv4.Text = chtDatThr4Pv(mintCntX).ToString("0.0")
                                End If
                                If Double.IsNaN(chtDatThr4Sv(mintCntX)) Then
                                    lblValThrSv4.Text = ""
                                Else
                                    lblValThrSv4.Text = chtDatThr4Sv(mintCntX).ToString("0.0")
                                End If

                            Else
                                If Double.IsNaN(chtDatThr4Pv(UBound(chtDatThr4Pv))) Then
                                    lblValThrPv4.Text = ""
                                Else
                                    lblValThrPv4.Text = chtDatThr4Pv(UBound(chtDatThr4Pv)).ToString("0.0")
                                End If
                                If Double.IsNaN(chtDatThr4Sv(UBound(chtDatThr4Sv))) Then
                                    lblValThrSv4.Text = ""
                                Else
                                    lblValThrSv4.Text = chtDatThr4Sv(UBound(chtDatThr4Sv)).ToString("0.0")
                                End If

                            End If
                            lblValPv4.Text = lblValThrPv4.Text
                            lblValSv4.Text = lblValThrSv4.Text
                            ' A match on gUnitThrmoStat4 sets the feedback flag and labels.
                            If gUnitThrmoStat4 = gFeedBackUnit Then
                                blnUpdateFeedback = True
                                lblRevPV.Text = lblValThrPv4.Text
                                lblRevSV.Text = lblValThrSv4.Text
                            End If

                            chtThr4.Series("chtSerThrPv4").Points.DataBindXY(chtDatThrX, New System.Collections.IEnumerable() {chtDatThr4Pv})
                            chtThr4.Series("chtSerThrSv4").Points.DataBindXY(chtDatThrX, New System.Collections.IEnumerable() {chtDatThr4Sv})
                            ' The combined series for gThermoStat4 is rebound or appended under
                            ' the monitor-mode rules.
                            If gblnMonitorMode Then

                                If mintCntX < gBothDrawPointX Then
                                    chtBoth.Series(gThermoStat4).Points.DataBindXY(chtDatBothX, New System.Collections.IEnumerable() {chtDatBoth4Pv})
                                Else
                                    chtBoth.Series(gThermoStat4).Points.AddXY(chtDatBothX(gBothDrawPointX - 1), New Object() {chtDatBoth4Pv(gBothDrawPointX - 1)})

                                End If
                            Else
                                chtBoth.Series(gThermoStat4).Points.DataBindXY(chtDatBothX, New System.Collections.IEnumerable() {chtDatBoth4Pv})
                            End If
                            ' Count for mfrmLarge(3) is capped at the upper bound of chtDatLargeX
                            ' once the window is full.
                            If mintCntX < gLargeDrawPointX Then
                                mfrmLarge(3).Cnt = mintCntX
                            Else
                                mfrmLarge(3).Cnt = UBound(chtDatLargeX)
                            End If

                            mfrmLarge(3).UnitType = UnitType.THERMOSTAT
                            mfrmLarge(3).DataX = chtDatLargeX
                            mfrmLarge(3).DataPv = chtDatLarge4Pv
                            mfrmLarge(3).DataSv = chtDatLarge4Sv
                            mfrmLarge(3).SetLargeValue()
                        ' Slot 4: fifth thermostat arrays, chtThr5, gThermoStat5, gUnitThrmoStat5
                        ' and mfrmLarge(4).
                        Case 4

                            ' Newest Pv and Sv values come from index mintCntX or from UBound,
                            ' with NaN shown as empty.
                            If mintCntX < gThrDrawPointX Then
                                If Double.IsNaN(chtDatThr5Pv(mintCntX)) Then
                                    lblValThrPv5.Text = ""
                                Else
                                    lblValThrPv5.Text = chtDatThr5Pv(mintCntX).ToString("0.0")
                                End If
                                If Double.IsNaN(chtDatThr5Sv(mintCntX)) Then
                                    lblValThrSv5.Text = ""
                                Else
                                    lblValThrSv5.Text = chtDatThr5Sv(mintCntX).ToString("0.0")
                                End If

                            Else
                                If Double.IsNaN(chtDatThr5Pv(UBound(chtDatThr5Pv))) Then
                                    lblValThrPv5.Text = ""
                                Else
                                    lblValThrPv5.Text = chtDatThr5Pv(UBound(chtDatThr5Pv)).ToString("0.0")
                                End If
                                If Double.IsNaN(chtDatThr5Sv(UBound(chtDatThr5Sv))) Then
                                    lblValThrSv5.Text = ""
                                Else
                                    lblValThrSv5.Text = chtDatThr5Sv(UBound(chtDatThr5Sv)).ToString("0.0")
                                End If

                            End If
                            lblValPv5.Text = lblValThrPv5.Text
                            lblValSv5.Text = lblValThrSv5.Text
                            ' A match on gUnitThrmoStat5 sets the feedback flag and labels.
                            If gUnitThrmoStat5 = gFeedBackUnit Then
                                blnUpdateFeedback = True
                                lblRevPV.Text = lblValThrPv5.Text
                                lblRevSV.Text = lblValThrSv5.Text
                            End If

                            chtThr5.Series("chtSerThrPv5").Points.DataBindXY(chtDatThrX, New System.Collections.IEnumerable() {chtDatThr5Pv})
                            chtThr5.Series("chtSerThrSv5").Points.DataBindXY(chtDatThrX, New System.Collections.IEnumerable() {chtDatThr5Sv})
                            ' The combined series for gThermoStat5 is rebound or appended under
                            ' the monitor-mode rules.
                            If gblnMonitorMode Then
                                If mintCntX < gBothDrawPointX Then
                                    chtBoth.Series(gThermoStat5).Points.DataBindXY(chtDatBothX, New System.Collections.IEnumerable() {chtDatBoth5Pv})
                                Else
                                    chtBoth.Series(gThermoStat5).Points.AddXY(chtDatBothX(gBothDrawPointX - 1), New Object() {chtDatBoth5Pv(gBothDrawPointX - 1)})

                                End If

                            Else
                                chtBoth.Series(gThermoStat5).Points.DataBindXY(chtDatBothX, New System.Collections.IEnumerable() {chtDatBoth5Pv})
                            End If

                            ' Count for mfrmLarge(4) uses the same gLargeDrawPointX switch.
                            If mintCntX < gLargeDrawPointX Then
                                mfrmLarge(4).Cnt = mintCntX
                            Else
                                mfrmLarge(4).Cnt = UBound(chtDatLargeX)
                            End If

                            mfrmLarge(4).UnitType = UnitType.THERMOSTAT
                            mfrmLarge(4).DataX = chtDatLargeX
                            mfrmLarge(4).DataPv = chtDatLarge5Pv
                            mfrmLarge(4).DataSv = chtDatLarge5Sv
                            mfrmLarge(4).SetLargeValue()
                        ' Slot 5: sixth and last thermostat slot, using chtThr6, gThermoStat6,
                        ' gUnitThrmoStat6 and mfrmLarge(5).
                        Case 5

                            ' Same index choice and NaN handling as the other thermostat slots.
                            If mintCntX < gThrDrawPointX Then
                                If Double.IsNaN(chtDatThr6Pv(mintCntX)) Then
                                    lblValThrPv6.Text = ""
                                Else
                                    lblValThrPv6.Text = chtDatThr6Pv(mintCntX).ToString("0.0")
                                End If
                                If Double.IsNaN(chtDatThr6Sv(mintCntX)) Then
                                    lblValThrSv6.Text = ""
                                Else
                                    lblValThrSv6.Text = chtDatThr6Sv(mintCntX).ToString("0.0")
                                End If

                            Else
                                If Double.IsNaN(chtDatThr6Pv(UBound(chtDatThr6Pv))) Then
                                    lblValThrPv6.Text = ""
                                Else
                                    lblValThrPv6.Text = chtDatThr6Pv(UBound(chtDatThr6Pv)).ToString("0.0")
                                End If
                                If Double.IsNaN(chtDatThr6Sv(UBound(chtDatThr6Sv))) Then
                                    lblValThrSv6.Text = ""
                                Else
                                    lblValThrSv6.Text = chtDatThr6Sv(UBound(chtDatThr6Sv)).ToString("0.0")
                                End If

                            End If
                            lblValPv6.Text = lblValThrPv6.Text
                            lblValSv6.Text = lblValThrSv6.Text
                            ' A match on gUnitThrmoStat6 is the last feedback check in the loop,
                            ' so it has the final say if several slots matched.
                            If gUnitThrmoStat6 = gFeedBackUnit Then
                                blnUpdateFeedback = True
                                lblRevPV.Text = lblValThrPv6.Text
                                lblRevSV.Text = lblValThrSv6.Text
                            End If

                            chtThr6.Series("chtSerThrPv6").Points.DataBindXY(chtDatThrX, New System.Collections.IEnumerable() {chtDatThr6Pv})
                            chtThr6.Series("chtSerThrSv6").Points.DataBindXY(chtDatThrX, New System.Collections.IEnumerable() {chtDatThr6Sv})
                            ' The combined series for gThermoStat6 is rebound or appended under
                            ' the monitor-mode rules.
                            If gblnMonitorMode Then
                                If mintCntX < gBothDrawPointX Then
                                    chtBoth.Series(gThermoStat6).Points.DataBindXY(chtDatBothX, New System.Collections.IEnumerable() {chtDatBoth6Pv})
                                Else
                                    chtBoth.Series(gThermoStat6).Points.AddXY(chtDatBothX(gBothDrawPointX - 1), New Object() {chtDatBoth6Pv(gBothDrawPointX - 1)})

                                End If
                            Else
                                chtBoth.Series(gThermoStat6).Points.DataBindXY(chtDatBothX, New System.Collections.IEnumerable() {chtDatBoth6Pv})
                            End If
                            ' Count for mfrmLarge(5) uses the same gLargeDrawPointX switch.
                            If mintCntX < gLargeDrawPointX Then
                                mfrmLarge(5).Cnt = mintCntX
                            Else
                                mfrmLarge(5).Cnt = UBound(chtDatLargeX)
                            End If
                            mfrmLarge(5).UnitType = UnitType.THERMOSTAT
                            mfrmLarge(5).DataX = chtDatLargeX
                            mfrmLarge(5).DataPv = chtDatLarge6Pv
                            mfrmLarge(5).DataSv = chtDatLarge6Sv
                            mfrmLarge(5).SetLargeValue()
                        ' Slot 6: first densimeter slot. The threshold is gDenDrawPointX instead
                        ' of gThrDrawPointX. There is no gFeedBackUnit check, so densimeter slots
                        ' never set blnUpdateFeedback or touch the feedback labels.
                        Case 6

                            ' Example: with gDenDrawPointX = 60, mintCntX = 59 still indexes
                            ' directly, while mintCntX = 60 switches to the last element.
                            If mintCntX < gDenDrawPointX Then
                                If Double.IsNaN(chtDatDen1Pv(mintCntX)) Then
                                    lblValDenPv1.Text = ""
                                Else
                                    lblValDenPv1.Text = chtDatDen1Pv(mintCntX).ToString("0.0")
                                End If
                                If Double.IsNaN(chtDatDen1Sv(mintCntX)) Then
                                    lblValDenSv1.Text = ""
                                Else
                                    lblValDenSv1.Text = chtDatDen1Sv(mintCntX).ToString("0.0")
                                End If

                            Else
                                If Double.IsNaN(chtDatDen1Pv(UBound(chtDatDen1Pv))) Then
                                    lblValDenPv1.Text = ""
                                Else
                                    lblValDenPv1.Text = chtDatDen1Pv(UBound(chtDatDen1Pv)).ToString("0.0")
                                End If
                                If Double.IsNaN(chtDatDen1Sv(UBound(chtDatDen1Sv))) Then
                                    lblValDenSv1.Text = ""
                                Else
                                    lblValDenSv1.Text = chtDatDen1Sv(UBound(chtDatDen1Sv)).ToString("0.0")
                                End If

                            End If
                            ' Densimeter slot 6 feeds the seventh pair of summary labels,
                            ' lblValPv7 and lblValSv7.
                            lblValPv7.Text = lblValDenPv1.Text
                            lblValSv7.Text = lblValDenSv1.Text
                            ' The densimeter charts bind against their own X array chtDatDenX, not
                            ' the thermostat X array.
                            chtDen1.Series("chtSerDenPv1").Points.DataBindXY(chtDatDenX, New System.Collections.IEnumerable() {chtDatDen1Pv})
                            chtDen1.Series("chtSerDenSv1").Points.DataBindXY(chtDatDenX, New System.Collections.IEnumerable() {chtDatDen1Sv})
                            ' On the combined chart this slot is the series named by gDensiMeter1,
                            ' fed from chtDatBoth7Pv with the same full-rebind or AddXY rule.
                            If gblnMonitorMode Then
                                If mintCntX < gBothDrawPointX Then
                                    chtBoth.Series(gDensiMeter1).Points.DataBindXY(chtDatBothX, New System.Collections.IEnumerable() {chtDatBoth7Pv})
                                Else
                                    chtBoth.Series(gDensiMeter1).Points.AddXY(chtDatBothX(gBothDrawPointX - 1), New Object() {chtDatBoth7Pv(gBothDrawPointX - 1)})
                                End If
                            Else
                                chtBoth.Series(gDensiMeter1).Points.DataBindXY(chtDatBothX, New System.Collections.IEnumerable() {chtDatBoth7Pv})
                            End If


                            ' mfrmLarge(6) uses the seventh large arrays and is tagged DENSIMETER
                            ' rather than THERMOSTAT.
                            If mintCntX < gLargeDrawPointX Then
                                mfrmLarge(6).Cnt = mintCntX
                            Else
                                mfrmLarge(6).Cnt = UBound(chtDatLargeX)
                            End If
                            mfrmLarge(6).UnitType = UnitType.DENSIMETER
                            mfrmLarge(6).DataX = chtDatLargeX
                            mfrmLarge(6).DataPv = chtDatLarge7Pv
                            mfrmLarge(6).DataSv = chtDatLarge7Sv
                            mfrmLarge(6).SetLargeValue()
                        ' Slot 7: second densimeter slot, using chtDen2, gDensiMeter2,
                        ' chtDatBoth8Pv, the eighth summary labels and mfrmLarge(7).
                        Case 7
                            ' Same gDenDrawPointX switch between direct index and UBound as slot
                            ' 6.
                            If mintCntX < gDenDrawPointX Then
                                If Double.IsNaN(chtDatDen2Pv(mintCntX)) Then
                                    lblValDenPv2.Text = ""
                                Else
                                    lblValDenPv2.Text = chtDatDen2Pv(mintCntX).ToString("0.0")
                                End If
                                If Double.IsNaN(chtDatDen2Sv(mintCntX)) Then
                                    lblValDenSv2.Text = ""
                                Else
                                    lblValDenSv2.Text = chtDatDen2Sv(mintCntX).ToString("0.0")
                                End If

                            Else
                                If Double.IsNaN(chtDatDen2Pv(UBound(chtDatDen2Pv))) Then
                                    lblValDenPv2.Text = ""
                                Else
                                    lblValDenPv2.Text = chtDatDen2Pv(UBound(chtDatDen2Pv)).ToString("0.0")
                                End If
                                If Double.IsNaN(chtDatDen2Sv(UBound(chtDatDen2Sv))) Then
                                    lblValDenSv2.Text = ""
                                Else
                                    lblValDenSv2.Text = chtDatDen2Sv(UBound(chtDatDen2Sv)).ToString("0.0")
                                End If

                            End If
                            ' Densimeter slot 7 feeds lblValPv8 and lblValSv8.
                            lblValPv8.Text = lblValDenPv2.Text
                            lblValSv8.Text = lblValDenSv2.Text
                            chtDen2.Series("chtSerDenPv2").Points.DataBindXY(chtDatDenX, New System.Collections.IEnumerable() {chtDatDen2Pv})
                            chtDen2.Series("chtSerDenSv2").Points.DataBindXY(chtDatDenX, New System.Collections.IEnumerable() {chtDatDen2Sv})
                            ' The combined series for gDensiMeter2 is rebound while filling and
                            ' then appended one point per call in monitor mode.
                            If gblnMonitorMode Then
                                If mintCntX < gBothDrawPointX Then
                                    chtBoth.Series(gDensiMeter2).Points.DataBindXY(chtDatBothX, New System.Collections.IEnumerable() {chtDatBoth8Pv})
                                Else
                                    chtBoth.Series(gDensiMeter2).Points.AddXY(chtDatBothX(gBothDrawPointX - 1), New Object() {chtDatBoth8Pv(gBothDrawPointX - 1)})
                                End If
                            Else
                                chtBoth.Series(gDensiMeter2).Points.DataBindXY(chtDatBothX, New System.Collections.IEnumerable() {chtDatBoth8Pv})
                            End If

                            ' Count for mfrmLarge(7) follows the gLargeDrawPointX switch before
                            ' the form is updated.
                            If mintCntX < gLargeDrawPointX Then
                                mfrmLarge(7).Cnt = mintCntX
                            Else
                                mfrmLarge(7).Cnt = UBound(chtDatLargeX)
                            End If
                            mfrmLarge(7).UnitType = UnitType.DENSIMETER
                            mfrmLarge(7).DataX = chtDatLargeX
                            mfrmLarge(7).DataPv = chtDatLarge8Pv
                            mfrmLarge(7).DataSv = chtDatLarge8Sv
                            mfrmLarge(7).SetLargeValue()
                    End Select
                End If
            Next

            ' Tab page 3 is disabled when no active slot matched the feedback unit. It is
            ' re-enabled only when a match occurred and btnOpen is enabled. In any other
            ' combination, such as a match while btnOpen is disabled, the tab keeps its current
            ' state.
            If blnUpdateFeedback = False AndAlso tabCtrl.TabPages(3).Enabled = True Then

                tabCtrl.TabPages(3).Enabled = False
            ElseIf blnUpdateFeedback = True AndAlso tabCtrl.TabPages(3).Enabled = False AndAlso btnOpen.Enabled = True Then
                tabCtrl.TabPages(3).Enabled = True
            End If
            ' GetModel and then GetMaxMin run only when a feedback slot was active and mRT is
            ' negative; when mRT is zero or more, neither runs.
            If blnUpdateFeedback AndAlso mRT < 0 Then
                GetModel()
                GetMaxMin()
            End If
            ' Repaints the form after all labels and series have been updated, before the chart
            ' axis limits are read below.
            Me.Refresh()

            ' The Y-axis limits are captured only while the thermostat scale group is enabled. A
            ' NaN limit is stored as an empty string, otherwise its CStr text.
            If grpThrScale.Enabled Then
                If Double.IsNaN(chtBoth.ChartAreas.Item("chtAreaBoth").AxisY.Maximum) Then
                    mstrKeepThrMax = ""
                Else
                    mstrKeepThrMax = CStr(chtBoth.ChartAreas.Item("chtAreaBoth").AxisY.Maximum)

                End If

                If Double.IsNaN(chtBoth.ChartAreas.Item("chtAreaBoth").AxisY.Minimum) Then
                    mstrKeepThrMin = ""
                Else
                    mstrKeepThrMin = CStr(chtBoth.ChartAreas.Item("chtAreaBoth").AxisY.Minimum)

                End If
                ' The text boxes are overwritten only in auto-scale mode, so values typed for a
                ' manual scale are not replaced. mstrKeepThrMax and mstrKeepThrMin still hold the
                ' latest captured limits either way.
                If rdoThrAutoScale.Checked Then
                    txtThrMaxScale.Text = mstrKeepThrMax
                    txtThrMinScale.Text = mstrKeepThrMin
                End If
            End If

            ' The densimeter side reads AxisY2 of the same chtAreaBoth area, with the same rule of
            ' NaN to empty string and CStr otherwise.
            If grpDenScale.Enabled Then
                If Double.IsNaN(chtBoth.ChartAreas.Item("chtAreaBoth").AxisY2.Maximum) Then
                    mstrKeepDnsMax = ""
                Else
                    mstrKeepDnsMax = CStr(chtBoth.ChartAreas.Item("chtAreaBoth").AxisY2.Maximum)

                End If

                If Double.IsNaN(chtBoth.ChartAreas.Item("chtAreaBoth").AxisY2.Minimum) Then
                    mstrKeepDnsMin = ""
                Else
                    mstrKeepDnsMin = CStr(chtBoth.ChartAreas.Item("chtAreaBoth").AxisY2.Minimum)

                End If
                ' As with the thermostat group, the densimeter text boxes change only when
                ' rdoDenAutoScale is checked.
                If rdoDenAutoScale.Checked Then
                    txtDenMaxScale.Text = mstrKeepDnsMax
                    txtDenMinScale.Text = mstrKeepDnsMin
                End If
            End If

            ' A second repaint shows the scale text boxes just updated above.
            Me.Refresh()
        Catch ex As Exception
            ' The message goes to the console and the exception is rethrown to the caller. Labels
            ' and charts already updated earlier in this call keep their new values, because
            ' nothing is rolled back.
            Console.WriteLine(ex.Message)
            Throw ex
        End Try
    End Sub

End Class
