Imports Xunit

''' <summary>
''' The controllers stand-in on the port the shipped INI names, serving the INI's eight units.
''' </summary>
Public Class ProgramUnits
    Inherits Units

    Public Const Models As String = "1:E5CC 2:E5CN 3:E5CC 4:E5CC 5:E5CN 6:E5CC 7:SDC15 8:SDC15"

    Public Sub New()
        MyBase.New("/tmp/bridaza-tests", "/dev/ttyUSB0", Models)
    End Sub
End Class

<CollectionDefinition("Program")>
Public Class ProgramCollection
    Implements ICollectionFixture(Of ProgramUnits)
End Class

''' <summary>
''' Drives the program's forms from a test: pumps their messages, answers its message boxes and
''' closes what is left open. Each test starts from the shipped INI and fresh units.
''' </summary>
<Collection("Program")>
Public MustInherit Class ProgramTest
    Implements IDisposable

    Private Shared ReadOnly mIni As Byte() = IO.File.ReadAllBytes(Bridaza.comModule.GetIniFilePath().Replace("\", "/"))
    Private ReadOnly mAnswers As New Queue(Of DialogResult)
    Private ReadOnly mUnexpected As New List(Of String)
    Private WithEvents mTimer As New Timer With {.Interval = 200}

    Protected Sub New()
        Units.Run("start " & ProgramUnits.Models)
        IO.File.WriteAllBytes(Bridaza.comModule.GetIniFilePath().Replace("\", "/"), mIni)
        IO.File.Delete(Application.StartupPath & "/Work/BridazaTemp.csv")
        mTimer.Start()
    End Sub

    ''' <summary>
    ''' Runs a message loop until the condition holds or the time runs out. DoEvents is not used: it
    ''' does not return while the workers keep the queue busy.
    ''' </summary>
    Public Shared Function PumpUntil(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Double = 20) As Boolean
        Dim until As DateTime = Now.AddSeconds(seconds)
        Using context As New ApplicationContext, tick As New Timer With {.Interval = 20}
            ' Within a dialog's own loop the exit does nothing, so it is asked for again on each tick.
            AddHandler tick.Tick, Sub()
                                      If condition() OrElse Now >= until Then context.ExitThread()
                                  End Sub
            tick.Start()
            Application.Run(context)
        End Using
        Return condition()
    End Function

    Public Shared Function Find(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().LastOrDefault()
    End Function

    ''' <summary>Clicks the control as the user does (a check box toggles first).</summary>
    Public Shared Sub Click(ByVal control As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(control, {EventArgs.Empty})
    End Sub

    ''' <summary>The next message box the program shows is answered with this result.</summary>
    Protected Sub Answer(ByVal result As DialogResult)
        mAnswers.Enqueue(result)
    End Sub

    ''' <summary>Runs the action on the next modal form of this type, from inside its modal loop.</summary>
    Protected Sub OnModal(Of T As Form)(ByVal action As Action(Of T))
        mModal.Add(Function(f As Form) As Boolean
                       If TypeOf f IsNot T Then Return False
                       action(DirectCast(f, T))
                       Return True
                   End Function)
    End Sub
    Private ReadOnly mModal As New List(Of Func(Of Form, Boolean))

    Private Sub mTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles mTimer.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If f.GetType().Name = "MessageBoxForm" Then
                ' A message box no test step asked for is closed and reported.
                If mAnswers.Count = 0 Then mUnexpected.Add(f.Text)
                f.DialogResult = If(mAnswers.Count > 0, mAnswers.Dequeue(), DialogResult.Cancel)
            ElseIf f.Modal AndAlso mModal.Count > 0 AndAlso mModal(0)(f) Then
                mModal.RemoveAt(0)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Settings screen, Connect, Exec: the monitor as the program opens it, once it shows values.
    ''' </summary>
    Protected Function StartMonitor() As Bridaza.frmGraph
        ' The monitor's workers report back through this thread's context, as in the program.
        Threading.SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
        Dim settings As New Bridaza.frmSetIniEx
        settings.Show()
        Assert.True(PumpUntil(Function() settings.Visible))
        settings.btnSave.PerformClick()
        Dim connection As Bridaza.frmSetCon = Find(Of Bridaza.frmSetCon)()
        connection.btnSave.PerformClick()
        Dim monitor As Bridaza.frmGraph = Nothing
        Assert.True(PumpUntil(Function()
                                  monitor = Find(Of Bridaza.frmGraph)()
                                  Return monitor IsNot Nothing AndAlso monitor.lblValPv1.Text <> ""
                              End Function))
        Return monitor
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f As Form In Application.OpenForms.Cast(Of Form)().Reverse().ToList()
            If f.IsDisposed Then Continue For
            Answer(DialogResult.Yes)
            f.Close()
            PumpUntil(Function() f.IsDisposed OrElse Not f.Visible, 10)
        Next
        mTimer.Dispose()
        Bridaza.comModule.TkhMain?.Close()
        Assert.Empty(mUnexpected)
    End Sub
End Class
