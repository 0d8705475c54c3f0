' Opens the port and prints PV and SV of one thermostat:  Example.exe [port] [unit]
Module Program
    Function Main(ByVal args() As String) As Integer
        Dim unit As New GARVETIA.Main()
        ' The port defaults to /dev/ttyUSB0 and the unit to 1 when no arguments are given.
        unit.PortName = If(args.Length > 0, args(0), "/dev/ttyUSB0")
        Dim unitNo As Integer = If(args.Length > 1, Integer.Parse(args(1)), 1)
        ' Only a failed open returns 1. A failed read is printed but still returns 0.
        If unit.Open() <> GARVETIA.clsCom.ErrorType.NONE Then
            Console.WriteLine("Open failed: " & unit.ErrDescription)
            Return 1
        End If
        Dim pv, sv As Double
        ' SV is read only if PV succeeded; the error line shows the type and code of whichever
        ' call failed.
        If unit.GetPv(GARVETIA.clsCom.UnitType.THERMOSTAT, unitNo, pv) = GARVETIA.clsCom.ErrorType.NONE AndAlso
           unit.GetSv(GARVETIA.clsCom.UnitType.THERMOSTAT, unitNo, sv) = GARVETIA.clsCom.ErrorType.NONE Then
            Console.WriteLine("Unit {0}: PV {1:0.0}  SV {2:0.0}", unitNo, pv, sv)
        Else
            Console.WriteLine("Unit {0}: error {1} {2}", unitNo, unit.ErrType, unit.ErrCode)
        End If
        unit.Close()
        Return 0
    End Function
End Module
