Imports GARVETIA.clsCom
Imports Xunit

''' <summary>
''' The driver library against the controllers stand-in: unit 1 is an E5CC, unit 2 an E5CN,
''' unit 7 an SDC15 density meter; unit 3 does not answer.
''' </summary>
Public Class MainTests
    Implements IClassFixture(Of Units), IDisposable

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test opens its own connection here and
    ''' Dispose closes it.
    ''' </summary>
    Private ReadOnly mMain As New Main()

    Public Sub New(ByVal units As Units)
        mMain.PortName = Units.Port
        mMain.TimeOut = 300
        ' The short timeout and single retry keep the test that waits on the silent unit 3 quick.
        mMain.RetryCount = 1
        Assert.Equal(ErrorType.NONE, mMain.Open())
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        mMain.Close()
    End Sub

    <Fact>
    Public Sub OpenAndClose()
        Assert.True(mMain.IsOpen)
        Assert.Equal(ErrorType.NONE, mMain.Close())
        Assert.False(mMain.IsOpen)

        ' A port path that does not exist gives a SYSTEM error with a description.
        Dim other As New Main() With {.PortName = Units.Dir & "/no-such-port"}
        Assert.Equal(ErrorType.SYSTEM, other.Open())
        Assert.NotEqual("", other.ErrDescription)
    End Sub

    <Fact>
    Public Sub PvAndSvOfThermostatAndDensityMeter()
        Dim pv, sv As Double
        Assert.Equal(ErrorType.NONE, mMain.SetSv(UnitType.THERMOSTAT, 1, 25))
        Assert.Equal(ErrorType.NONE, mMain.GetSv(UnitType.THERMOSTAT, 1, sv))
        Assert.Equal(25.0, sv)
        Assert.Equal(ErrorType.NONE, mMain.GetPv(UnitType.THERMOSTAT, 1, pv))
        Assert.InRange(pv, 20.0, 25.0)

        Assert.Equal(ErrorType.NONE, mMain.GetPv(UnitType.DENSIMETER, 7, pv))
        Assert.InRange(pv, 10.0, 15.0)
        ' The density meter's PV is read from register 238D as one register.
        Assert.Contains("7 03 238D 00-01", Units.Log())

        ' Two threads calling at once take turns on the line: each reads its own unit's value.
        Assert.Equal(ErrorType.NONE, mMain.SetSv(UnitType.THERMOSTAT, 2, 30))
        ' Both threads increment the counter, so it uses Interlocked.
        Dim wrong As Integer = 0
        Dim reader As Action(Of Integer) = Sub(unit)
                                              Dim value As Double
                                              For i As Integer = 1 To 20
                                                  ' Unit n's SV must read 20 + 5n: 25 for unit 1, set
                                                  ' earlier, and 30 for unit 2.
                                                  If mMain.GetSv(UnitType.THERMOSTAT, unit, value) <> ErrorType.NONE OrElse value <> 20 + 5 * unit Then
                                                      Threading.Interlocked.Increment(wrong)
                                                  End If
                                              Next
                                          End Sub
        Dim other As New Threading.Thread(Sub() reader(2))
        other.Start()
        reader(1)
        other.Join()
        Assert.Equal(0, wrong)
    End Sub

    <Fact>
    Public Sub SetSvWritesThermostatAndDensityMeter()
        Dim sv As Double
        Assert.Equal(ErrorType.NONE, mMain.SetSv(UnitType.THERMOSTAT, 2, -12.5))
        Assert.Equal(ErrorType.NONE, mMain.GetSv(UnitType.THERMOSTAT, 2, sv))
        Assert.Equal(-12.5, sv)

        ' The density meter is written at 638E and read back at 238E.
        Assert.Equal(ErrorType.NONE, mMain.SetSv(UnitType.DENSIMETER, 7, 42.5))
        Assert.Equal(ErrorType.NONE, mMain.GetSv(UnitType.DENSIMETER, 7, sv))
        Assert.Equal(42.5, sv)
        ' 42.5 goes in tenths: 425 = &H1A9, seen as 01-A9.
        Assert.Contains("7 10 638E 00-01-02-01-A9", Units.Log())
    End Sub

    <Fact>
    Public Sub ProtectOnAndOff()
        Assert.Equal(ErrorType.NONE, mMain.ProtectOn(UnitType.THERMOSTAT, 1))
        Assert.Equal(ErrorType.NONE, mMain.ProtectOff(UnitType.THERMOSTAT, 1))
        Assert.Equal(ErrorType.NONE, mMain.ProtectOn(UnitType.DENSIMETER, 7))
        Dim log() As String = Units.Log()
        ' A thermostat is switched to setting mode around the three protect registers.
        Dim at As Integer = Array.LastIndexOf(log, "1 10 2500 00-03-06-00-03-00-02-00-01")
        Assert.Equal("1 06 0000 08-00", log(at - 1))
        Assert.Equal("1 06 0000 06-00", log(at + 1))
        ' ProtectOff writes zeros to the same three registers.
        Assert.Contains("1 10 2500 00-03-06-00-00-00-00-00-00", log)
        Assert.Contains("7 10 1389 00-01-02-00-03", log)

        ' A refused protect write is reported although the mode switch after it succeeds.
        Assert.Equal(ErrorType.PROTOCOL, mMain.ProtectOn(UnitType.THERMOSTAT, 7))
        Assert.Equal(2, mMain.ErrCode)
        Assert.Equal("7 06 0000 06-00", Units.Log().Last())
    End Sub

    <Fact>
    Public Sub AutoTuningShowsInStatus()
        Dim status As Double
        Assert.Equal(ErrorType.NONE, mMain.Run100AT(1))
        Assert.Equal(ErrorType.NONE, mMain.GetStatus(1, status))
        Assert.NotEqual(0L, CLng(status) And &H800000L)
        Assert.Equal(ErrorType.NONE, mMain.StopAT(1))
        Assert.Equal(ErrorType.NONE, mMain.GetStatus(1, status))
        Assert.Equal(0L, CLng(status) And &H800000L)
    End Sub

    <Fact>
    Public Sub RevisionInTenths()
        Dim rev As Double
        Assert.Equal(ErrorType.NONE, mMain.SetRev(1, ThermoModel.E5CC, 2.5))
        ' 2.5 is written in tenths: 25 = &H19.
        Assert.Contains("1 10 2723 00-01-02-00-19", Units.Log())
        Assert.Equal(ErrorType.NONE, mMain.GetRev(1, ThermoModel.E5CC, rev))
        Assert.Equal(2.5, rev)
    End Sub

    <Fact>
    Public Sub PIAndDFollowTheDecimalPoint()
        Dim value As Double
        Assert.Equal(ErrorType.NONE, mMain.SetP(2, 12.3))
        Assert.Equal(ErrorType.NONE, mMain.GetP(2, value))
        Assert.Equal(12.3, value)
        ' The E5CN stand-in has one decimal place (RT 1): I and D travel in tenths.
        Assert.Equal(ErrorType.NONE, mMain.SetI(2, ThermoModel.E5CN, 45.6))
        Assert.Equal(ErrorType.NONE, mMain.GetI(2, ThermoModel.E5CN, value))
        Assert.Equal(45.6, value)
        Assert.Equal(ErrorType.NONE, mMain.SetD(2, ThermoModel.E5CN, 7.8))
        Assert.Equal(ErrorType.NONE, mMain.GetD(2, ThermoModel.E5CN, value))
        Assert.Equal(7.8, value)
        Assert.Equal(ErrorType.NONE, mMain.SetI(1, ThermoModel.E5CC, 30))
        Assert.Equal(ErrorType.NONE, mMain.GetI(1, ThermoModel.E5CC, value))
        Assert.Equal(30.0, value)
    End Sub

    <Fact>
    Public Sub PidAsOneBlock()
        Dim values(2) As Double
        Assert.Equal(ErrorType.NONE, mMain.SetPID(1, ThermoModel.E5CC, {10.5, 12.5, 3.5}))
        ' All three values go in one block, in tenths: 105, 125 and 35, seen as 69, 7D and 23.
        Assert.Contains("1 10 2A00 00-03-06-00-69-00-7D-00-23", Units.Log())
        Assert.Equal(ErrorType.NONE, mMain.GetPID(1, ThermoModel.E5CC, values))
        Assert.Equal({10.5, 12.5, 3.5}, values)
    End Sub

    <Fact>
    Public Sub ModelDecimalPointAndDisplay()
        Dim model As ThermoModel, rt, disp As Integer
        Assert.Equal(ErrorType.NONE, mMain.GetThermoModel(1, model))
        Assert.Equal(ThermoModel.E5CC, model)
        Assert.Equal(ErrorType.NONE, mMain.GetThermoModel(2, model))
        Assert.Equal(ThermoModel.E5CN, model)
        Assert.Equal(ErrorType.NONE, mMain.GetRT(2, ThermoModel.E5CN, rt))
        Assert.Equal(1, rt)
        ' The decimal-point register differs by model: 3322 on the E5CN, 3309 on the E5CC.
        Assert.Contains("2 03 3322 00-01", Units.Log())
        Assert.Equal(ErrorType.NONE, mMain.GetRT(1, ThermoModel.E5CC, rt))
        Assert.Contains("1 03 3309 00-01", Units.Log())
        Assert.Equal(ErrorType.NONE, mMain.GetDispChar(1, disp))
        Assert.Equal(0, disp)
    End Sub

    <Fact>
    Public Sub NoReplyAndExceptionReplies()
        Dim value As Double, rt As Integer
        ' Unit 3 never replies, which gives APPLICATION with code 9000.
        Assert.Equal(ErrorType.APPLICATION, mMain.GetPv(UnitType.THERMOSTAT, 3, value))
        Assert.Equal(9000, mMain.ErrCode)

        ' An E5CC has no register 3322: the read gets exception 02.
        Assert.Equal(ErrorType.PROTOCOL, mMain.GetRT(1, ThermoModel.E5CN, rt))
        Assert.Equal(2, mMain.ErrCode)
        ' A density meter has no PID registers: the write gets exception 02 too.
        Assert.Equal(ErrorType.PROTOCOL, mMain.SetP(7, 1))
        Assert.Equal(2, mMain.ErrCode)

        ' The next call starts clean.
        Assert.Equal(ErrorType.NONE, mMain.GetSv(UnitType.THERMOSTAT, 1, value))
        ' The error code is reset at the start of each call, so a success reports 0.
        Assert.Equal(0, mMain.ErrCode)
    End Sub
End Class
