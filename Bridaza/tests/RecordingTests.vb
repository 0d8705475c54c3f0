Imports System.IO
Imports Bridaza
Imports Xunit

''' <summary>
''' Recording, saving and the history window (jobs P8, P9).
''' </summary>
Public Class RecordingTests
    Inherits ProgramTest

    ''' <summary>
    ''' Recording writes to this work file; Save moves it to the chosen path.
    ''' </summary>
    Private Shared ReadOnly TempFile As String = Application.StartupPath & "/Work/BridazaTemp.csv"

    ''' <summary>Starts a recording of the given number of samples, one a second.</summary>
    Private Shared Sub Record(ByVal monitor As frmGraph, ByVal rows As Integer)
        ' These globals are read by the Open button: an interval of 1 in unit 0, one sample a
        ' second, and the number of rows to record.
        gintSelInt = 1
        gintSelIntUnit = 0
        gintCsvRowCnt = rows
        monitor.btnOpen.PerformClick()
        ' Recording has started once the Stop button (btnClose) is enabled.
        Assert.True(PumpUntil(Function() monitor.btnClose.Enabled))
    End Sub

    Private Shared Function Recorded() As String()
        ' Returns an empty array when the work file is absent, for example after Save has moved
        ' it.
        Return If(File.Exists(TempFile), File.ReadAllLines(TempFile), New String() {})
    End Function

    ''' <summary>
    ''' Opens the history window from the monitor, finds it among the open forms and reads the given
    ''' file into it.
    ''' </summary>
    Private Function OpenHistory(ByVal monitor As frmGraph, ByVal path As String) As frmHistory
        monitor.btnHistory.PerformClick()
        Dim history As frmHistory = Find(Of frmHistory)()
        history.txtFile.Text = path
        history.btnFileRead.PerformClick()
        Return history
    End Function

    ''' <summary>
    ''' Unlike the monitor helper, this keeps NaN points, so a gap stays at its own position in the
    ''' series.
    ''' </summary>
    Private Shared Function Values(ByVal series As DataVisualization.Charting.Series) As Double()
        Return series.Points.Select(Function(p) p.YValues(0)).ToArray()
    End Function

    <Fact>
    Public Sub RecordingIsWrittenSavedAndShownInHistory()
        Dim monitor As frmGraph = StartMonitor()
        ' With nothing recorded, Save only warns, and the queued OK answers that warning.
        Answer(DialogResult.OK)                 ' nothing recorded yet: Save warns
        monitor.btnSave.PerformClick()

        Answer(DialogResult.OK)                 ' the completion message
        Record(monitor, 3)
        ' Allows up to 30 seconds for three one-second samples. The end shows as monitor mode off
        ' and Open enabled again.
        Assert.True(PumpUntil(Function() Not gblnMonitorMode AndAlso monitor.btnOpen.Enabled, 30))
        Assert.Equal(100, monitor.ProgressBar.Value)
        Assert.NotEqual("", monitor.lblFrom.Text)
        Dim lines() As String = Recorded()
        ' The file has three header lines (title, interval and times, column header) and then the
        ' three samples.
        Assert.Equal(6, lines.Length)
        Assert.Equal("Bridaza recording", lines(0))
        Assert.Matches("^1sec,\d{4}/\d\d/\d\d \d\d:\d\d:\d\d,\d{4}/\d\d/\d\d \d\d:\d\d:\d\d$", lines(1))
        Assert.Equal(GetIniString("DATA_HOLD", "FILE_DETAIL_HEADER", ""), lines(2))
        Assert.EndsWith("Densi2 SV,Densi2 PV", lines(2))
        For Each row As String In lines.Skip(3)
            Dim fields() As String = row.Split(","c)
            ' Each row is a time and 16 values, the same count as the series history draws later.
            ' Fields 1 and 13 hold the SVs of thermostat 1 and density meter 1, written with a
            ' sign and three whole digits.
            Assert.Equal(17, fields.Length)
            Assert.Equal("+025.0", fields(1))
            Assert.Equal("+015.0", fields(13))
        Next

        Dim saved As String = Path.Combine(Path.GetTempPath(), "bridaza-test-record.csv")
        File.Delete(saved)
        ' The save dialog is handled as a plain Form. The exact-type check skips ComboBox
        ' subclasses, so the path goes into the empty plain combo box, and then Save is clicked.
        OnModal(Of Form)(Sub(dialog)
                             dialog.Controls.OfType(Of ComboBox)().First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.Text = "").Text = saved
                             dialog.Controls.OfType(Of Button)().First(Function(b) b.Text = "Save").PerformClick()
                         End Sub)
        monitor.btnSave.PerformClick()
        Assert.True(File.Exists(saved))
        ' Saving moves the work file, so it is gone afterwards.
        Assert.False(File.Exists(TempFile))
        ' The folder of the saved file is stored as FILE_PATH, without a trailing slash.
        Assert.Equal(Path.GetTempPath().TrimEnd("/"c), GetIniString("DATA_HOLD", "FILE_PATH", ""))

        Dim history As frmHistory = OpenHistory(monitor, saved)
        ' Thermostat 1's PV is field 2 of each data row, and history must draw exactly those
        ' values.
        Dim pv() As Double = lines.Skip(3).Select(Function(r) Double.Parse(r.Split(","c)(2))).ToArray()
        Assert.Equal(pv, Values(history.chtHistory.Series("Thermostat 1")))
        Assert.Equal(16, history.chtHistory.Series.Count)
    End Sub

    <Fact>
    Public Sub HistoryDrawsSlotsWithDataAndRefusesOtherFiles()
        Dim monitor As frmGraph = StartMonitor()
        Dim file As String = Path.Combine(Path.GetTempPath(), "bridaza-test-history.csv")
        ' Only the thermostat 1 and density meter 1 columns hold data, and the second row leaves
        ' density meter 1's PV empty.
        IO.File.WriteAllLines(file, {"Bridaza recording", "2sec,2026/12/14 10:00:00,2026/12/14 10:01:00", "Time,...",
                                     "2026/12/14 10:00:00,+025.0,+020.0,,,,,,,,,,,+015.0,+010.5,,",
                                     "2026/12/14 10:00:02,+025.0,+020.5,,,,,,,,,,,+015.0,,,"})
        Dim history As frmHistory = OpenHistory(monitor, file)
        Assert.Equal("2sec  2026/12/14 10:00:00 - 2026/12/14 10:01:00", history.lblDate.Text)
        ' Series are created only for slots that hold data, each unit's PV series before its SV
        ' series.
        Assert.Equal({"Thermostat 1", "Thermostat 1 SV", "Density meter 1", "Density meter 1 SV"},
                     history.chtHistory.Series.Select(Function(s) s.Name))
        Assert.Equal({20.0, 20.5}, Values(history.chtHistory.Series("Thermostat 1")))
        Assert.Equal(10.5, Values(history.chtHistory.Series("Density meter 1"))(0))
        ' An empty field becomes a NaN point, so the row keeps its time position.
        Assert.True(Double.IsNaN(Values(history.chtHistory.Series("Density meter 1"))(1)))
        ' Density meter series are drawn against the secondary Y axis.
        Assert.Equal(DataVisualization.Charting.AxisType.Secondary, history.chtHistory.Series("Density meter 1").YAxisType)

        IO.File.WriteAllLines(file, {"not", "a", "recording", "at all"})
        Answer(DialogResult.OK)
        history.btnFileRead.PerformClick()
        ' A file that is not a recording raises a warning and leaves the chart as it was, still
        ' with 4 series.
        Assert.Equal(4, history.chtHistory.Series.Count)
    End Sub

    <Fact>
    Public Sub StopEndsRecordingEarlyAndClosingWaits()
        Dim monitor As frmGraph = StartMonitor()
        ' Sixty rows keep the recording running well past the point where it is stopped.
        Record(monitor, 60)
        Assert.True(PumpUntil(Function() Recorded().Length >= 5))

        Answer(DialogResult.OK)                 ' closing is refused while recording
        monitor.Close()
        ' Closing is refused with a message while recording, so the form stays alive.
        Assert.False(monitor.IsDisposed)

        Answer(DialogResult.Yes)                ' Stop asks first
        monitor.btnClose.PerformClick()
        Assert.True(PumpUntil(Function() Not gblnMonitorMode AndAlso monitor.btnOpen.Enabled))
        Dim count As Integer = Recorded().Length
        ' The count is header lines plus the samples taken before Stop took effect, and it must
        ' not grow afterwards.
        Assert.InRange(count, 5, 12)
        PumpUntil(Function() False, 2)
        Assert.Equal(count, Recorded().Length)
    End Sub
End Class
