''' <summary>
''' Defines the shared vocabulary for talking to attached units over a serial line. It covers
''' command kinds, unit and model kinds, function codes, register addresses as four-digit hex
''' strings, element counts and byte lengths. It also holds the setting values for the protect and
''' auto-tuning commands, and the error categories and codes that clsRS232C records through
''' SetError. Nothing here runs; other code looks these values up.
''' </summary>
Public Class clsCom
    ''' <summary>
    ''' Only GetPv has an explicit value, and each later member takes the previous value plus one,
    ''' so SetCoolingFactor is 22. Inserting a member renumbers every member after it.
    ''' </summary>
    Friend Enum CmdType
        GetPv = &H0
        GetSv
        SetSv
        ProtectOff
        ProtectOn
        ModeOff
        ModeOn
        GetRev
        GetP
        GetI
        GetD
        GetPID
        GetRT
        SetRev
        SetP
        SetI
        SetD
        SetPID
        Run100AT
        StopAT
        GetStatus
        GetDispChar
        SetCoolingFactor
    End Enum

    ''' <summary>
    ''' Numbering starts at 1, so a UnitType variable that was never assigned holds 0, which matches
    ''' no named member.
    ''' </summary>
    Public Enum UnitType
        THERMOSTAT = 1
        DENSIMETER
    End Enum

    Public Enum ThermoModel
        E5CN = 0
        E5CC
    End Enum

    Friend Const FUNC_READ As String = "03"
    Friend Const FUNC_DIRECTIVE As String = "06"
    Friend Const FUNC_WRITE As String = "10"
    ''' <summary>
    ''' Each error code is its request code plus &amp;H80: 03 gives 83, 06 gives 86 and 10 gives 90.
    ''' </summary>
    Friend Const FUNC_READ_ERR As String = "83"
    Friend Const FUNC_DIRECTIVE_ERR As String = "86"
    Friend Const FUNC_WRITE_ERR As String = "90"

    Friend Const E5CN_ADRESS_DUMMY As String = "0000"
    Friend Const E5CN_ADRESS_PV As String = "2000"
    Friend Const E5CN_ADRESS_SV As String = "2103"
    Friend Const E5CN_ADRESS_PROTECT_1 As String = "2500"
    Friend Const E5CN_ADRESS_PROTECT_2 As String = "2501"
    Friend Const E5CN_ADRESS_PROTECT_3 As String = "2502"
    Friend Const E5CN_ADRESS_REVISION As String = "2723"
    Friend Const E5CN_ADRESS_P As String = "2A00"
    Friend Const E5CN_ADRESS_I As String = "2A01"
    Friend Const E5CN_ADRESS_D As String = "2A02"
    Friend Const E5CN_ADRESS_PFSET As String = "3200"
    Friend Const E5CN_ADRESS_RT As String = "3322"
    Friend Const E5CC_ADRESS_RT As String = "3309"
    Friend Const E5CN_ADRESS_STATUS As String = "2406"
    Friend Const E5CN_ADRESS_DISPCHAR As String = "3010"
    Friend Const E5CN_ADRESS_COOLING_FACTOR As String = "2700"

    Friend Const SDC15_ADRESS_PV As String = "238D"
    Friend Const SDC15_ADRESS_SV_R As String = "238E"
    Friend Const SDC15_ADRESS_SV_W As String = "638E"
    Friend Const SDC15_ADRESS_PROTECT As String = "1389"

    Friend Const COMMAND_ELEMENT_1 = "0001"
    Friend Const COMMAND_ELEMENT_2 = "0002"
    Friend Const COMMAND_ELEMENT_3 = "0003"

    ''' <summary>
    ''' Each byte count is twice its element count, written as hex text: one element takes 02 bytes
    ''' and three take 06.
    ''' </summary>
    Friend Const WRITE_BYTE_LENGTHE_01 As String = "02"
    Friend Const WRITE_BYTE_LENGTHE_03 As String = "06"

    Friend Const E5CN_PROTECT_MODE_OFF As Integer = 6
    Friend Const E5CN_PROTECT_MODE_ON As Integer = 8
    Friend Const E5CN_PROTECT_OFF As Integer = 0
    Friend Const E5CN_PROTECT_ON_1 As Integer = 1
    Friend Const E5CN_PROTECT_ON_2 As Integer = 2
    Friend Const E5CN_PROTECT_ON_3 As Integer = 3

    Friend Const SDC15_PROTECT_OFF As Integer = 0
    Friend Const SDC15_PROTECT_ON As Integer = 3

    Friend Const E5CN_COMMAND_AT As Integer = 3
    Friend Const E5CN_COMMAND_STOPAT As Integer = 0
    Friend Const E5CN_COMMAND_100AT As Integer = 1
    Friend Const E5CN_COMMAND_40AT As Integer = 2
    Friend Const E5CN_PFSET_100AT As Integer = 4

    Public Enum ErrorType
        NONE = 0
        SYSTEM
        PROTOCOL
        APPLICATION
    End Enum

    'Protocol Error
    Friend Const ERR_NOT_FOUND_FUNC As Integer = 1
    Friend Const ERR_OUT_OF_ADRESS As Integer = 2
    Friend Const ERR_ABNORMAL_BUFFER As Integer = 3
    Friend Const ERR_NON_OPERATION As Integer = 4

    'Application Error
    Friend Const ERR_TIMEOUT As Integer = 9000
    Friend Const ERR_RXPARITY As Integer = 9001
    Friend Const ERR_FRAME As Integer = 9002
    Friend Const ERR_OVERRUN As Integer = 9003
    Friend Const ERR_NOT_FOUND_UNIT As Integer = 9004
    Friend Const ERR_CRC As Integer = 9005
    Friend Const ERR_RXOVER As Integer = 9006
    Friend Const ERR_TXFULL As Integer = 9007
    Friend Const ERR_NOT_SUPPORT As Integer = 9008
    Friend Const ERR_OTHER As Integer = 9999

End Class
