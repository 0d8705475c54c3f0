''' <summary>
''' Runs the controllers stand-in (stubs/units.sh) on a pty pair of its own for the tests.
''' </summary>
Public Class Units
    Implements IDisposable

    Public Shared Dir As String
    Public Shared Port As String

    Public Sub New()
        Me.New("/tmp/garvetia-tests", "/tmp/garvetia-tests/port", "1:E5CC 2:E5CN 7:SDC15")
    End Sub

    Protected Sub New(ByVal unitsDir As String, ByVal unitsPort As String, ByVal models As String)
        Dir = unitsDir
        Port = unitsPort
        Run("start " & models)
    End Sub

    Public Shared Sub Run(ByVal args As String)
        Dim root As String = AppDomain.CurrentDomain.BaseDirectory
        Do Until IO.File.Exists(IO.Path.Combine(root, "stubs", "units.sh"))
            root = IO.Path.GetDirectoryName(root.TrimEnd("/"c))
        Loop
        Dim info As New ProcessStartInfo("bash", IO.Path.Combine(root, "stubs", "units.sh") & " " & args) With {.UseShellExecute = False}
        info.EnvironmentVariables("BRIDAZA_UNITS_DIR") = Dir
        info.EnvironmentVariables("BRIDAZA_PORT") = Port
        Process.Start(info).WaitForExit()
        If args.StartsWith("start") Then Threading.Thread.Sleep(1500)     ' the stand-in starts under Mono
    End Sub

    ''' <summary>The requests the stand-in has logged: "unit function address values".</summary>
    Public Shared Function Log() As String()
        Return IO.File.ReadAllLines(Dir & "/log")
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Run("stop")
    End Sub
End Class
