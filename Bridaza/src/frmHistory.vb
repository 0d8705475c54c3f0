Imports System.IO
Imports System.Windows.Forms.DataVisualization.Charting

''' <summary>
''' Shows a saved recording on one chart. A recording holds three header lines (the sampling
''' header; the interval with its unit, the start and the end; the detail header), then one row
''' per sample: the time, then SV and PV of each of the eight slots (thermostats 1 to 6, density
''' meters 1 and 2), empty for a slot that was off.
''' </summary>
Public Class frmHistory

    Private Sub frmHistory_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetCaption()
    End Sub

    Private Sub SetCaption()
        Me.Text = gFormHistory & " Ver" & My.Application.Info.Version.Major.ToString & "." & _
                    My.Application.Info.Version.Minor.ToString & "." & My.Application.Info.Version.Build.ToString
        lblTargetFile.Text = gLblTargetFile
        lblTargetDate.Text = gLblTargetDate
        lblDate.Text = ""
        btnDialog.Text = gBtnDialog
        btnFileRead.Text = gBtnFileRead
        btnReturn.Text = gBtnReturn
    End Sub

    Private Sub btnDialog_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDialog.Click
        Using ofd As New OpenFileDialog
            ofd.Title = gDialogFile
            ofd.Filter = "CSV(*.csv)|*.csv"
            ofd.InitialDirectory = GetIniString("DATA_HOLD", "FILE_PATH", "")
            If ofd.ShowDialog() = DialogResult.OK Then
                txtFile.Text = ofd.FileName
            End If
        End Using
    End Sub

    Private Sub btnFileRead_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFileRead.Click
        Dim strMessage As String = ReadHistory(txtFile.Text.Trim())
        If strMessage <> "" Then
            MessageBox.Show(strMessage, gErrTtl01, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    Private Sub btnReturn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReturn.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reads the recording and draws it. Returns "" when drawn, otherwise the message to show.
    ''' </summary>
    Private Function ReadHistory(ByVal path As String) As String
        Dim lines() As String
        If path = "" Then Return gErrMesH01
        If File.Exists(path) = False Then Return gErrMesH02
        Try
            lines = File.ReadAllLines(path, System.Text.Encoding.Default)
        Catch ex As Exception
            Return gErrMesH05
        End Try
        If lines.Length < 3 OrElse lines(1).Split(","c).Length <> 3 Then Return gErrMesH03
        If lines.Length = 3 Then Return gErrMesH04

        ' values(2 * slot) holds the slot's SV and values(2 * slot + 1) its PV, NaN where empty.
        Dim times As New List(Of String)
        Dim values(15) As List(Of Double)
        Dim hasData(7) As Boolean
        For intCnt As Integer = 0 To 15
            values(intCnt) = New List(Of Double)
        Next
        For intRow As Integer = 3 To lines.Length - 1
            Dim fields() As String = lines(intRow).Split(","c)
            If fields.Length <> 17 Then Return gErrMesH03
            times.Add(fields(0))
            For intCnt As Integer = 0 To 15
                Dim dblValue As Double = Double.NaN
                If fields(intCnt + 1) <> "" Then
                    If Double.TryParse(fields(intCnt + 1), dblValue) = False Then Return gErrMesH03
                    hasData(intCnt \ 2) = True
                End If
                values(intCnt).Add(dblValue)
            Next
        Next

        Dim head() As String = lines(1).Split(","c)
        lblDate.Text = head(0) & "  " & head(1) & " - " & head(2)

        Dim names() As String = {gThermoStat1, gThermoStat2, gThermoStat3, gThermoStat4, gThermoStat5, gThermoStat6, gDensiMeter1, gDensiMeter2}
        Dim pvColors() As String = {gSrsThr1PvLiColor, gSrsThr2PvLiColor, gSrsThr3PvLiColor, gSrsThr4PvLiColor, gSrsThr5PvLiColor, gSrsThr6PvLiColor, gSrsDen1PvLiColor, gSrsDen2PvLiColor}
        Dim svColors() As String = {gSrsThr1SvLiColor, gSrsThr2SvLiColor, gSrsThr3SvLiColor, gSrsThr4SvLiColor, gSrsThr5SvLiColor, gSrsThr6SvLiColor, gSrsDen1SvLiColor, gSrsDen2SvLiColor}
        Dim thicks() As String = {gSrsThr1PvLiThick, gSrsThr2PvLiThick, gSrsThr3PvLiThick, gSrsThr4PvLiThick, gSrsThr5PvLiThick, gSrsThr6PvLiThick, gSrsDen1PvLiThick, gSrsDen2PvLiThick}

        ' Thermostats are drawn on Y and density meters on Y2. The PV series is named after the
        ' unit, as on the monitor's combined chart, and the SV series after the unit and the SV
        ' caption.
        InitChart(chtHistory, "chtHistory")
        AddChartArea(chtHistory, New ChartArea, "chtAreaHistory", 100, True, False, False)
        For intSlot As Integer = 0 To 7
            If hasData(intSlot) Then
                Dim strSvName As String = names(intSlot) & " " & gLblSettingValue
                AddSeries(chtHistory, New Series, names(intSlot), pvColors(intSlot), intSlot >= 6, True, Integer.Parse(thicks(intSlot)))
                AddSeries(chtHistory, New Series, strSvName, svColors(intSlot), intSlot >= 6, True, 2)
                chtHistory.Series(names(intSlot)).Points.DataBindXY(times, New IEnumerable() {values(intSlot * 2 + 1)})
                chtHistory.Series(strSvName).Points.DataBindXY(times, New IEnumerable() {values(intSlot * 2)})
            End If
        Next
        AddLegends(chtHistory, New Legend)
        chtHistory.Refresh()

        Return ""
    End Function

End Class
