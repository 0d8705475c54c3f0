Imports Bridaza
Imports Xunit

''' <summary>
''' The auto-tuning tab of the feedback unit (job P10): unit 1, an E5CC with one decimal place.
''' </summary>
Public Class FeedbackTests
    Inherits ProgramTest

    ''' <summary>
    ''' Reads the value column of the result grid's first three rows as text, so tests compare the
    ''' value as the grid shows it, decimal place included; rows 0 and 1 are labelled P and I.
    ''' </summary>
    Private Shared Function Results(ByVal monitor As frmGraph) As String()
        Return Enumerable.Range(0, 3).Select(Function(row) CStr(monitor.grdResult(1, row).Value)).ToArray()
    End Function

    ''' <summary>Ends an edit of the grid cell as the grid does once the user leaves it.</summary>
    Private Shared Sub Edit(ByVal grid As DataGridView, ByVal column As Integer, ByVal row As Integer, ByVal value As String)
        ' Making the cell current first puts the grid in the state it has when a user types there.
        ' OnCellEndEdit is protected, so it is called through reflection; that runs the form's
        ' end-edit handling, which checks and stores the value without a keyboard edit.
        grid.CurrentCell = grid(column, row)
        grid(column, row).Value = value
        GetType(DataGridView).GetMethod("OnCellEndEdit", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grid, {New DataGridViewCellEventArgs(column, row)})
    End Sub

    <Fact>
    Public Sub AutoTuningRunsUntilTheUnitEndsItThenReadsResults()
        Dim monitor As frmGraph = StartMonitor()
        ' Index 3 selects the auto-tuning tab. Its range labels follow the unit's decimal place,
        ' so one decimal gives 0.1-999.9.
        monitor.tabCtrl.SelectedIndex = 3
        Assert.Equal("P(0.1-999.9)", monitor.grdResult(0, 0).Value)
        Assert.Equal("I(0.0-999.9)", monitor.grdResult(0, 1).Value)

        monitor.btnStart.PerformClick()
        ' Start must send the unit-1 write ending 03-01. Cancel, in the next test, sends 03-00 to
        ' the same register.
        Assert.Contains("1 06 0000 03-01", Units.Log())
        Assert.Equal("Running", monitor.lblStatus.Text)
        ' A lamp without a border shows its colour over the whole circle.
        Using lamp As New clsLamp With {.Size = New Size(40, 40)}, picture As New Bitmap(40, 40)
            lamp.LampOn(Brushes.LightCoral)
            lamp.DrawToBitmap(picture, New Rectangle(0, 0, 40, 40))
            Assert.Equal(Color.LightCoral.ToArgb, picture.GetPixel(20, 20).ToArgb)
        End Using
        Assert.False(monitor.btnStart.Enabled)
        Assert.True(monitor.btnCancel.Enabled)
        ' The elapsed-time label reads 00:00:0x during the first ten seconds, so this waits for
        ' the timer to start showing time.
        Assert.True(PumpUntil(Function() monitor.lblTime.Text.StartsWith("00:00:0")))

        ' The unit ends tuning: the status poll sees it and takes Cancel's path.
        Dim status As Double
        ' Tuning is stopped on the unit itself, not through the form, so the form has to notice
        ' the end through its own status poll. The 10 widens the wait.
        TkhMain.StopAT(1)
        Assert.True(PumpUntil(Function() monitor.lblStatus.Text = "Stopped", 10))
        TkhMain.GetStatus(1, status)
        ' Bit &H800000 of the status is clear once tuning has ended, as in the driver's own
        ' AutoTuningShowsInStatus test.
        Assert.Equal(0L, CLng(status) And &H800000L)
        Assert.True(monitor.btnStart.Enabled)
        Assert.Equal({"8.0", "23.3", "4.0"}, Results(monitor))
    End Sub

    <Fact>
    Public Sub CancelStopsTuningAndResultsAreCheckedWrittenSavedAndRestored()
        Dim monitor As frmGraph = StartMonitor()
        monitor.tabCtrl.SelectedIndex = 3
        monitor.btnStart.PerformClick()
        monitor.btnCancel.PerformClick()
        Assert.Contains("1 06 0000 03-00", Units.Log())
        Assert.Equal({"8.0", "23.3", "4.0"}, Results(monitor))

        ' Each rejected entry raises a message box; one reply is queued before each of the two bad
        ' edits.
        Answer(DialogResult.OK)
        Edit(monitor.grdResult, 1, 0, "1000")           ' above the range
        ' A rejected entry leaves the cell empty rather than putting back the earlier value.
        Assert.Equal("", monitor.grdResult(1, 0).Value)
        Answer(DialogResult.OK)
        Edit(monitor.grdResult, 1, 1, "12.34")          ' one decimal at most
        Assert.Equal("", monitor.grdResult(1, 1).Value)
        Edit(monitor.grdResult, 1, 0, "12.5")
        Edit(monitor.grdResult, 1, 1, "30")
        Edit(monitor.grdResult, 1, 2, "5.5")
        ' "30" is stored reformatted as "30.0", with the unit's one decimal place.
        Assert.Equal({"12.5", "30.0", "5.5"}, Results(monitor))

        monitor.btnResWrite.PerformClick()
        ' Write sends all three values in one block at 2A00, in tenths: 12.5, 30.0 and 5.5 become
        ' 125, 300 and 55, seen as 00-7D, 01-2C and 00-37.
        Assert.Contains("1 10 2A00 00-03-06-00-7D-01-2C-00-37", Units.Log())

        monitor.btnResSave.PerformClick()
        ' Save stores the shown results in the settings file under keys numbered for slot 1,
        ' together with a date-time key.
        Assert.Equal("12.5", GetIniString("DATA_HOLD", "CAB_SAVE_P1", ""))
        Assert.NotEqual("", GetIniString("DATA_HOLD", "CAB_SAVE_DATETIME1", ""))
        ' Any edit still open on the save grid is ended first. The slot name is written to the
        ' settings file as soon as its own edit ends.
        monitor.grdSave.EndEdit()
        Edit(monitor.grdSave, 1, 0, "trial")
        Assert.Equal("trial", GetIniString("DATA_HOLD", "CAB_SAVE_NAME1", ""))

        monitor.btnResRead.PerformClick()
        Assert.Equal({"12.5", "30.0", "5.5"}, Results(monitor))
        ' One value is changed so the restore can be seen to overwrite it. Row 0 of the save grid
        ' is made current because Restore uses the selected slot.
        Edit(monitor.grdResult, 1, 0, "1.0")
        monitor.grdSave.CurrentCell = monitor.grdSave(0, 0)
        monitor.btnResRestore.PerformClick()
        Assert.Equal({"12.5", "30.0", "5.5"}, Results(monitor))
    End Sub

    <Fact>
    Public Sub RevisionReadAndWrittenOnAnE5CN()
        PutIniString("COM_INFO", "FEEDBACK_UNIT", "2")
        Dim monitor As frmGraph = StartMonitor()
        monitor.tabCtrl.SelectedIndex = 3
        Assert.Equal("I(0-3999)", monitor.grdResult(0, 1).Value)
        ' The revision tab's PV label copies thermostat 2's PV label, so this waits until polling
        ' has filled both.
        Assert.True(PumpUntil(Function() monitor.lblRevPV.Text = monitor.lblValThrPv2.Text AndAlso monitor.lblRevPV.Text <> ""))

        monitor.btnRevRead.PerformClick()
        Assert.Equal(1.0D, monitor.numRevision.Value)
        monitor.numRevision.Value = 2.5D
        monitor.btnRevWrite.PerformClick()
        ' Revision 2.5 is written in tenths, 25 = &H19, at register 2723, the same frame as in the
        ' driver's RevisionInTenths test.
        Assert.Contains("2 10 2723 00-01-02-00-19", Units.Log())
        ' The box is cleared first, so the 2.5 read afterwards can only have come from the unit.
        monitor.numRevision.Value = 0D
        monitor.btnRevRead.PerformClick()
        Assert.Equal(2.5D, monitor.numRevision.Value)
    End Sub
End Class
