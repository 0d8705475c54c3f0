Imports Bridaza
Imports Xunit

''' <summary>
''' The monitor screen: live values and unit switches, the set value dialog, the scales, the
''' enlarged view and leaving (jobs P4-P7, P11).
''' </summary>
Public Class MonitorTests
    Inherits ProgramTest

    ''' <summary>
    ''' Collects a series' Y values without the NaN points, which are gaps in the chart.
    ''' </summary>
    Private Shared Function Values(ByVal series As DataVisualization.Charting.Series) As Double()
        Return series.Points.Select(Function(p) p.YValues(0)).Where(Function(y) Not Double.IsNaN(y)).ToArray()
    End Function

    <Fact>
    Public Sub MonitorPollsUnitsThatAreOn()
        Dim monitor As frmGraph = StartMonitor()
        Assert.True(PumpUntil(Function() Values(monitor.chtThr1.Series("chtSerThrPv1")).Length >= 3))
        ' The stand-in moves PV 0.5 toward SV on each read; the chart holds what was read.
        Dim pv() As Double = Values(monitor.chtThr1.Series("chtSerThrPv1"))
        Assert.Equal(0.5, pv(2) - pv(1))
        Assert.All(Values(monitor.chtThr1.Series("chtSerThrSv1")), Sub(sv) Assert.Equal(25.0, sv))
        ' The value label shows the latest PV with one decimal place.
        Assert.Equal(pv.Last().ToString("0.0"), monitor.lblValThrPv1.Text)
        ' The combined chart's thermostat 1 series holds the same read values as the single chart.
        Assert.Equal(Values(monitor.chtBoth.Series("Thermostat 1")), pv)
        Assert.Equal("15.0", monitor.lblValDenSv1.Text)

        ' Off sends nothing to the unit; On reads it again.
        monitor.rdoThrOff2.Checked = True
        ' PumpUntil with a condition that never holds just runs the message loop for the given
        ' seconds. The first second lets a poll already under way for unit 2 finish before its log
        ' lines are counted.
        PumpUntil(Function() False, 1)
        Dim before As Integer = Units.Log().Count(Function(l) l.StartsWith("2 "))
        PumpUntil(Function() False, 4)
        ' Log lines start with the unit number. While unit 2 is Off, four more seconds add no line
        ' for it.
        Assert.Equal(before, Units.Log().Count(Function(l) l.StartsWith("2 ")))
        Assert.Equal("", monitor.lblValThrPv2.Text)
        monitor.rdoThrOn2.Checked = True
        ' Turning unit 2 On fills its label at once, without waiting for a poll, since no pumping
        ' happens before this check.
        Assert.NotEqual("", monitor.lblValThrPv2.Text)
        Assert.True(Units.Log().Count(Function(l) l.StartsWith("2 ")) > before)

        ' The visibility boxes hide combined series, but the last one shown stays.
        Click(monitor.chkThr1Visible)
        ' Hiding a unit disables its series on the combined chart, not on the unit's own chart.
        Assert.False(monitor.chtBoth.Series("Thermostat 1").Enabled)
        For Each chk As CheckBox In {monitor.chkThr2Visible, monitor.chkThr3Visible, monitor.chkThr4Visible, monitor.chkThr5Visible,
                                     monitor.chkThr6Visible, monitor.chkDen1Visible, monitor.chkDen2Visible}
            ' Every other box is clicked off in turn. The last one, density meter 2, will not
            ' uncheck, so the combined chart always keeps at least this series.
            Click(chk)
        Next
        Assert.True(monitor.chkDen2Visible.Checked)
        Assert.True(monitor.chtBoth.Series("Density meter 2").Enabled)
    End Sub

    <Fact>
    Public Sub SetValueDialogWritesAndReadsBack()
        Dim monitor As frmGraph = StartMonitor()
        ' The handler is registered before the click that opens frmSetSv modally. It then runs
        ' inside the dialog, types the value and saves.
        OnModal(Of frmSetSv)(Sub(dialog)
                                 dialog.txtValueSv.Text = "30.5"
                                 dialog.btnSave.PerformClick()
                             End Sub)
        monitor.btnThrSv1.PerformClick()
        ' 30.5 goes to unit 1 register 2103 in tenths: 305 = &H131, seen as 01-31.
        Assert.Contains("1 10 2103 00-01-02-01-31", Units.Log())
        Assert.Equal("30.5", monitor.lblValThrSv1.Text)
        ' Both the unit's SV label and lblValSv1 show the new value without waiting for a poll.
        Assert.Equal("30.5", monitor.lblValSv1.Text)
    End Sub

    <Fact>
    Public Sub ManualAndAutomaticScale()
        Dim monitor As frmGraph = StartMonitor()
        ' Index 2 is the scale tab. The thermostat max box is filled once the automatic scale has
        ' copied the chart's range.
        monitor.tabCtrl.SelectedIndex = 2
        Assert.True(PumpUntil(Function() monitor.txtThrMaxScale.Text <> ""))
        Dim axis As DataVisualization.Charting.Axis = monitor.chtBoth.ChartAreas(0).AxisY

        monitor.rdoThrManuScale.Checked = True
        ' The max shown on switching to manual is the bound that an out-of-range entry later falls
        ' back to.
        Dim shownMax As String = monitor.txtThrMaxScale.Text
        monitor.txtThrMinScale.Text = "10"
        monitor.txtThrMaxScale.Text = "40"
        monitor.btnThrScale.PerformClick()
        ' Manual bounds are set directly on the combined chart's Y axis.
        Assert.Equal(10.0, axis.Minimum)
        Assert.Equal(40.0, axis.Maximum)

        ' A maximum out of range falls back to the one shown before.
        monitor.txtThrMaxScale.Text = "1200"
        monitor.btnThrScale.PerformClick()
        Assert.Equal(shownMax, monitor.txtThrMaxScale.Text)
        Assert.Equal(Double.Parse(shownMax), axis.Maximum)
        ' The density scale, still automatic, follows its chart meanwhile.
        monitor.txtDenMaxScale.Text = ""
        Assert.True(PumpUntil(Function() monitor.txtDenMaxScale.Text <> ""))
        ' With no bound kept (an axis not drawn yet) an entry out of range is left as typed.
        monitor.txtDenMinScale.Text = "-5"
        ' ScaleChange is called directly with empty kept bounds. With nothing to fall back to, the
        ' out-of-range -5 is left in the box.
        ScaleChange(monitor.chtBoth, monitor.txtDenMinScale, "", monitor.txtDenMaxScale, "", True)
        Assert.Equal("-5", monitor.txtDenMinScale.Text)

        ' Auto: the boxes show the range the chart draws again.
        monitor.rdoThrAutoScale.Checked = True
        Assert.False(monitor.txtThrMaxScale.Enabled)
        ' Back on automatic, the boxes are disabled and refilled from the chart, so the typed 10
        ' is replaced.
        Assert.True(PumpUntil(Function() monitor.txtThrMinScale.Text <> "10"))
        Dim drawn() As Double = Values(monitor.chtBoth.Series("Thermostat 1"))
        ' The automatic minimum lies between 19 and the lowest thermostat 1 value drawn, so it is
        ' at or below the data.
        Assert.InRange(Double.Parse(monitor.txtThrMinScale.Text), 19.0, drawn.Min())
    End Sub

    <Fact>
    Public Sub DoubleClickOpensEnlargedChart()
        Dim monitor As frmGraph = StartMonitor()
        ' At least two points are needed so the enlarged copy has a series to compare.
        Assert.True(PumpUntil(Function() Values(monitor.chtThr1.Series("chtSerThrPv1")).Length >= 2))
        Dim shown() As Double = Nothing
        Dim ownAxis As DataVisualization.Charting.Axis = Nothing
        ' The handler runs while frmLarge is modal. It keeps the enlarged PV values, scales that
        ' chart to 0-50 on its own, and then cancels so the dialog closes and the click returns.
        OnModal(Of frmLarge)(Sub(large)
                                 shown = Values(large.chtLarge.Series("chtSerPv"))
                                 large.rdoManuScale.Checked = True
                                 large.txtMinScale.Text = "0"
                                 large.txtMaxScale.Text = "50"
                                 large.btnScale.PerformClick()
                                 ownAxis = large.chtLarge.ChartAreas(0).AxisY
                                 large.btnCancel.PerformClick()
                             End Sub)
        ' OnDoubleClick is protected, so it is invoked through reflection to raise the chart's
        ' DoubleClick as a user would.
        GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(monitor.chtThr1, {EventArgs.Empty})

        Dim pv() As Double = Values(monitor.chtThr1.Series("chtSerThrPv1"))
        ' The enlarged chart copied the series when it opened, and the monitor may have polled
        ' since, so only that many leading points are compared.
        Assert.Equal(pv.Take(shown.Length), shown)
        Assert.Equal(50.0, ownAxis.Maximum)
        ' Scaling the enlarged chart leaves the monitor chart's own axis untouched.
        Assert.NotEqual(50.0, monitor.chtThr1.ChartAreas(0).AxisY.Maximum)
    End Sub

    <Fact>
    Public Sub SettingsButtonStopsPollingAndClosesThePort()
        Dim monitor As frmGraph = StartMonitor()
        ' The driver object is kept in a local so its port state can still be checked after the
        ' monitor has been disposed.
        Dim main As GARVETIA.Main = TkhMain
        monitor.btnSetIni.PerformClick()
        Assert.True(PumpUntil(Function() monitor.IsDisposed))
        ' Polling has stopped and the port is closed by the time the settings screen is shown.
        Assert.False(monitor.bgWorker_Normal.IsBusy)
        Assert.False(main.IsOpen)
        Assert.True(Find(Of frmSetIniEx)().Visible)
        Dim count As Integer = Units.Log().Length
        ' Two seconds with no new log lines shows polling does not start again after leaving.
        PumpUntil(Function() False, 2)
        Assert.Equal(count, Units.Log().Length)
    End Sub
End Class
