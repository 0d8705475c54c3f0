' Controls units of type THERMOSTAT or DENSIMETER over a serial line using Modbus-style RTU
' frames, and reports each outcome through the inherited ErrType, ErrCode and ErrDescription. Each
' public call builds a request as hex text in ReadModbus or WriteModbus. MakeCommand turns that
' text into bytes and appends a CRC. ExecCommand sends the frame through ProcWrite and collects
' the reply through GetRcvdata, repeating until a reply arrives or the retries run out. ProcResult
' then checks the reply's CRC and exception code and turns register words into scaled Double
' values. Every public command first takes the shared Exclusive flag and releases it in Finally;
' the private helpers ModeChange and PrvGetRT run inside that held lock, and the constructor must
' fill the CRC table before any frame is built.
Imports System.IO.Ports

''' <summary>
''' Registers the class with COM under the three GUIDs given here. ClassId, InterfaceId and EventsId
''' below must keep the same values, in the same order as the attribute's arguments.
''' </summary>
<Microsoft.VisualBasic.ComClass("bc76cdb3-ad8c-4680-bfe2-dbd89667aa22", "31fe2a26-0105-48f7-824f-ddc5c1e8603f", "0fd7542b-509f-4882-8597-6e4b8c9c9205")> _
Public Class Main
    Inherits clsRS232C
    Public Const ClassId As String = "bc76cdb3-ad8c-4680-bfe2-dbd89667aa22"
    Public Const InterfaceId As String = "31fe2a26-0105-48f7-824f-ddc5c1e8603f"
    Public Const EventsId As String = "0fd7542b-509f-4882-8597-6e4b8c9c9205"

    ' 1 while a call holds the line, 0 when it is free; taken with Interlocked so that two threads
    ' cannot both pass the test.
    Dim Exclusive As Integer = 0
    ''' <summary>
    ''' Lookup table read by GetCrc16, with 256 entries indexed by the low byte of the running CRC.
    ''' InitCrcTable fills it once in the constructor, and nothing writes to it afterwards.
    ''' </summary>
    Dim crc_table() As UInt16

    ''' <summary>
    ''' ComClass creation goes through this parameterless constructor. It only fills crc_table; port
    ''' settings are left to the properties below and to Open.
    ''' </summary>
    Public Sub New()

        InitCrcTable()
    End Sub

    ''' <summary>
    ''' Does nothing but call the base finalizer, so any cleanup of the port stays with clsRS232C.
    ''' </summary>
    Protected Overrides Sub Finalize()

        MyBase.Finalize()

    End Sub

    'シリアルポート設定プロパティ
    Public Shadows Property PortName() As String
        Get
            Return MyBase.PortName
        End Get
        Set(ByVal Value As String)
            ' The name is stored as given: a device path such as /dev/ttyUSB0 is case-sensitive.
            MyBase.PortName = Value
        End Set
    End Property
    ''' <summary>
    ''' Like the other settings in this block, this only forwards to the same-named base property.
    ''' No range check or conversion happens here, so the accepted values are whatever clsRS232C
    ''' accepts.
    ''' </summary>
    Public Shadows Property BaudRate() As Integer
        Get
            Return MyBase.BaudRate
        End Get
        Set(ByVal Value As Integer)
            MyBase.BaudRate = Value
        End Set
    End Property
    Public Shadows Property ParityBits() As Integer
        Get
            Return MyBase.ParityBits
        End Get
        Set(ByVal Value As Integer)
            MyBase.ParityBits = Value
        End Set
    End Property
    Public Shadows Property DataBits() As Integer
        Get
            Return MyBase.DataBits
        End Get
        Set(ByVal Value As Integer)
            MyBase.DataBits = Value
        End Set
    End Property
    Public Shadows Property StopBits() As Integer
        Get
            Return MyBase.StopBits
        End Get
        Set(ByVal Value As Integer)
            MyBase.StopBits = Value
        End Set
    End Property
    ''' <summary>
    ''' The line-control settings from HandShaking through Encoding are declared Protected. Through
    ''' these declarations only this class and its subclasses reach them, and they still forward
    ''' unchanged to the base.
    ''' </summary>
    Protected Shadows Property HandShaking() As Handshake
        Get
            Return MyBase.HandShaking
        End Get
        Set(ByVal Value As Handshake)
            MyBase.HandShaking = Value
        End Set
    End Property
    Protected Shadows Property DtrEnable() As Boolean
        Get
            Return MyBase.DtrEnable
        End Get
        Set(ByVal value As Boolean)
            MyBase.DtrEnable = value
        End Set
    End Property
    Protected Shadows Property RtsEnable() As Boolean
        Get
            Return MyBase.RtsEnable
        End Get
        Set(ByVal value As Boolean)
            MyBase.RtsEnable = value
        End Set
    End Property
    Protected Shadows Property DiscardNull() As Boolean
        Get
            Return MyBase.DiscardNull
        End Get
        Set(ByVal value As Boolean)
            MyBase.DiscardNull = value
        End Set
    End Property
    Protected Shadows Property BufferSize() As Integer
        Get
            Return MyBase.BufferSize
        End Get
        Set(ByVal value As Integer)
            MyBase.BufferSize = value
        End Set
    End Property
    Protected Shadows Property RecvThreshold() As Integer
        Get
            Return MyBase.RecvThreshold
        End Get
        Set(ByVal value As Integer)
            MyBase.RecvThreshold = value
        End Set
    End Property
    Protected Shadows Property Encoding() As System.Text.Encoding
        Get
            Return MyBase.Encoding
        End Get
        Set(ByVal value As System.Text.Encoding)
            MyBase.Encoding = value
        End Set
    End Property
    ''' <summary>
    ''' GetRcvdata compares this value with Stopwatch milliseconds. The limit applies to each send
    ''' attempt separately, not to the whole call.
    ''' </summary>
    Public Shadows Property TimeOut() As Integer
        Get
            Return MyBase.TimeOut
        End Get
        Set(ByVal Value As Integer)
            MyBase.TimeOut = Value
        End Set
    End Property
    ''' <summary>
    ''' ExecCommand treats this as the number of extra sends after the first: 0 means one send, 2
    ''' means up to three sends.
    ''' </summary>
    Public Shadows Property RetryCount() As Integer
        Get
            Return MyBase.RetryCount
        End Get
        Set(ByVal Value As Integer)
            MyBase.RetryCount = Value
        End Set
    End Property
    Public ReadOnly Property IsOpen() As Boolean
        Get
            ' Any exception from the base check is reported as a closed port rather than raised,
            ' so callers can poll the property without a Try block.
            Try
                Return MyBase.IsOpen
            Catch ex As System.Exception
                Return False
            End Try
        End Get
    End Property

    Protected Shadows ReadOnly Property CtsStatus() As Boolean
        Get
            ' Returns False both when the port is closed and when the base read throws. A closed
            ' port therefore reads the same as an inactive CTS line.
            Try
                If MyBase.IsOpen = True Then
                    Return MyBase.CtsStatus
                Else
                    Return False
                End If
            Catch ex As System.Exception
                Return False
            End Try
        End Get
    End Property
    Protected Shadows ReadOnly Property DsrStatus() As Boolean
        Get
            ' Same rule as CtsStatus: a closed port or a failed read both give False.
            Try
                If MyBase.IsOpen = True Then
                    Return MyBase.DsrStatus
                Else
                    Return False
                End If
            Catch ex As System.Exception
                Return False
            End Try
        End Get
    End Property
    ''' <summary>
    ''' Code in this assembly sets the error triple through SetError or these Friend setters, while
    ''' outside callers can only read it. Each public command clears it before its first exchange,
    ''' so it describes the most recent call only.
    ''' </summary>
    Public Shadows Property ErrType() As ErrorType
        Get
            Return MyBase.ErrType
        End Get
        Friend Set(ByVal value As ErrorType)
            MyBase.ErrType = value
        End Set
    End Property
    Public Shadows Property ErrCode() As Integer
        Get
            Return MyBase.ErrCode
        End Get
        Friend Set(ByVal value As Integer)
            MyBase.ErrCode = value
        End Set

    End Property
    Public Shadows Property ErrDescription() As String
        Get
            Return MyBase.ErrDescription
        End Get
        Friend Set(ByVal value As String)
            MyBase.ErrDescription = value
        End Set
    End Property
    ''' <summary>
    ''' ProcWrite sleeps for this many milliseconds before every send, retries included.
    ''' </summary>
    Public Shadows Property SilentInterval() As Integer
        Get
            Return MyBase.SilentInterval
        End Get
        Set(ByVal value As Integer)
            MyBase.SilentInterval = value
        End Set
    End Property

    '-----------------------------------------------------------------------
    '機能名：Open
    '内　容：RS232Cポートをオープンする
    '引　数：
    '戻り値：エラー種別
    '説　明：
    '-----------------------------------------------------------------------
    Public Shadows Function Open() As ErrorType

        ' Clearing first means a successful open returns NONE. Any exception from the base call is
        ' swallowed, so the result is only what ErrType holds after the base call returns.
        SetError(ErrorType.NONE, 0, "")
        Try
            MyBase.Open()
        Catch ex As System.Exception
        End Try
        Return ErrType

    End Function

    '-----------------------------------------------------------------------
    '機能名：Close 
    '内　容：RS232Cポートをクローズする
    '引　数：
    '戻り値：エラー種別
    '説　明：
    '-----------------------------------------------------------------------
    Public Shadows Function Close() As ErrorType


        ' Same pattern as Open: clear the error, call the base, ignore exceptions and report
        ' ErrType.
        SetError(ErrorType.NONE, 0, "")
        Try
            MyBase.Close()
        Catch ex As System.Exception
        End Try
        Return ErrType

    End Function

    '-----------------------------------------------------------------------
    '機能名：GetSv　設定値を読み出す
    '内　容：
    '引　数：
    '戻り値：
    '説　明：
    '-----------------------------------------------------------------------
    Public Function GetSv(ByVal UnitType As UnitType, ByVal UnitNo As Integer, _
                        ByRef Value As Double) As ErrorType

        Dim Command() As Byte = {}
        ' Rcvdata stays empty when every attempt times out, and ProcResult reports that case as
        ' ERR_TIMEOUT.
        Dim Rcvdata As String = ""

        Try
            ' Spins without sleeping until this thread changes Exclusive from 0 to 1. The lock is
            ' not reentrant, so a public method that called another public method would wait
            ' forever; for that reason ModeChange and PrvGetRT take no lock of their own.
            While Threading.Interlocked.CompareExchange(Exclusive, 1, 0) <> 0 '排他制御
            End While
            SetError(ErrorType.NONE, 0, "")

            'コマンド電文作成
            Command = ReadModbus(UnitType, UnitNo, CmdType.GetSv)

            '送信・受信
            ExecCommand(CmdType.GetSv, Command, Rcvdata)

            'CRCチェック・データ変換
            ProcResult(UnitType, CmdType.GetSv, Rcvdata, Value)

            '戻り値設定
            Return ErrType

        Catch ex As System.Exception
            ' Exceptions such as a Substring that runs past a short reply end up here. Err.Number
            ' takes the numeric code of the caught exception.
            SetError(ErrorType.SYSTEM, Err.Number, ex.Message)
            Return ErrType
        Finally
            ' Runs on every exit path, including the Return statements in Try and Catch, so the
            ' flag goes back to 0 however the call ends.
            Exclusive = 0
        End Try

    End Function

    '-----------------------------------------------------------------------
    '機能名：SetSv　設定値を書き込む。
    '内　容：
    '引　数：
    '戻り値：
    '説　明：
    '-----------------------------------------------------------------------
    Public Function SetSv(ByVal UnitType As UnitType, ByVal UnitNo As Integer, _
                            ByVal Value As Double) As ErrorType

        Dim Command() As Byte = {}
        Dim Rcvdata As String = ""
        ' ProcResult needs a ByRef Double even for writes. For write commands it never assigns it,
        ' so the value is ignored.
        Dim dummy As Double = 0

        Try
            While Threading.Interlocked.CompareExchange(Exclusive, 1, 0) <> 0 '排他制御
            End While
            SetError(ErrorType.NONE, 0, "")

            'コマンド電文作成
            Command = WriteModbus(UnitType, UnitNo, CmdType.SetSv, Value)

            '送信・受信
            ExecCommand(CmdType.SetSv, Command, Rcvdata)

            'CRCチェック・データ変換
            ProcResult(UnitType, CmdType.SetSv, Rcvdata, dummy)

            '戻り値設定
            Return ErrType

        Catch ex As System.Exception
            SetError(ErrorType.SYSTEM, Err.Number, ex.Message)
            Return ErrType
        Finally
            Exclusive = 0
        End Try

    End Function

    '-----------------------------------------------------------------------
    '機能名：GetPv　測定値を読み出す。
    '内　容：
    '引　数：
    '戻り値：
    '説　明：
    '-----------------------------------------------------------------------
    Public Function GetPv(ByVal UnitType As UnitType, ByVal UnitNo As Integer, _
                                ByRef value As Double) As ErrorType

        Dim Command() As Byte = {}
        Dim Rcvdata As String = ""

        Try
            ' For GetPv, ReadModbus picks the register address from UnitType. THERMOSTAT and
            ' DENSIMETER units read different addresses with the same reply format.
            While Threading.Interlocked.CompareExchange(Exclusive, 1, 0) <> 0 '排他制御
            End While
            SetError(ErrorType.NONE, 0, "")

            'コマンド電文作成
            Command = ReadModbus(UnitType, UnitNo, CmdType.GetPv)

            '送信・受信
            ExecCommand(CmdType.GetPv, Command, Rcvdata)

            'CRCチェック・データ変換
            ProcResult(UnitType, CmdType.GetPv, Rcvdata, value)

            '戻り値設定
            Return ErrType


        Catch ex As System.Exception
            SetError(ErrorType.SYSTEM, Err.Number, ex.Message)
            Return ErrType
        Finally
            Exclusive = 0
        End Try

    End Function

    '-----------------------------------------------------------------------
    '機能名：制御機器に対し、データ保護（書き込み禁止）をセットする。
    '内　容：
    '引　数：
    '戻り値：
    '説　明：
    '-----------------------------------------------------------------------
    Public Function ProtectOn(ByVal UnitType As UnitType, ByVal UnitNo As Integer) As ErrorType

        Dim Command() As Byte = {}
        Dim Rcvdata As String = ""
        Dim dummy As Double = 0

        Try
            While Threading.Interlocked.CompareExchange(Exclusive, 1, 0) <> 0 '排他制御
            End While
            SetError(ErrorType.NONE, 0, "")

            ' For THERMOSTAT units the protect write is wrapped between ModeOn and ModeOff. Other
            ' unit types get the write alone.
            If UnitType = UnitType.THERMOSTAT Then
                '現在の状態を取得
                Dim mode As ErrorType
                mode = ModeChange(UnitType, UnitNo, True)
                If mode <> ErrorType.NONE Then
                    ' If ModeOn fails, the protect write is never sent and the ModeOn error is
                    ' returned unchanged.
                    Return mode
                End If
            End If

            'コマンド電文作成
            Command = WriteModbus(UnitType, UnitNo, CmdType.ProtectOn)

            '送信・受信
            ExecCommand(CmdType.ProtectOn, Command, Rcvdata)

            'CRCチェック・データ変換
            ProcResult(UnitType, CmdType.ProtectOn, Rcvdata, dummy)

            If UnitType = UnitType.THERMOSTAT Then
                ' ModeOff is sent even when the protect write failed. Its return value is not
                ' checked, so the caller sees the protect write's error unless ModeOff fails too
                ' and overwrites it.
                ModeChange(UnitType, UnitNo, False)
            End If

            '戻り値設定
            Return ErrType

        Catch ex As System.Exception
            SetError(ErrorType.SYSTEM, Err.Number, ex.Message)
            Return ErrType
        Finally
            Exclusive = 0
        End Try

    End Function

    '-----------------------------------------------------------------------
    '機能名： 制御機器に対し、データ保護（書き込み禁止）を解除する。
    '内　容：
    '引　数：
    '戻り値：
    '説　明：
    '-----------------------------------------------------------------------
    Public Function ProtectOff(ByVal UnitType As UnitType, ByVal unitno As Integer) As ErrorType


        Dim Command() As Byte = {}
        Dim Rcvdata As String = ""
        Dim dummy As Double = 0

        Try
            While Threading.Interlocked.CompareExchange(Exclusive, 1, 0) <> 0 '排他制御
            End While

            ' Here the mode change comes before the error reset. ModeChange(True) clears the error
            ' itself, so a failing ModeOn is still reported.
            If UnitType = UnitType.THERMOSTAT Then
                '現在の状態を取得
                Dim mode As ErrorType
                mode = ModeChange(UnitType, unitno, True)
                If mode <> ErrorType.NONE Then
                    Return mode
                End If
            End If

            ' For DENSIMETER units this is the first reset. For THERMOSTAT units it clears again
            ' after a successful ModeOn.
            SetError(ErrorType.NONE, 0, "")
            'コマンド電文作成
            Command = WriteModbus(UnitType, unitno, CmdType.ProtectOff)


            '送信・受信
            ExecCommand(CmdType.ProtectOff, Command, Rcvdata)

            'CRCチェック・データ変換
            ProcResult(UnitType, CmdType.ProtectOff, Rcvdata, dummy)

            If UnitType = UnitType.THERMOSTAT Then
                ModeChange(UnitType, unitno, False)
            End If

            '戻り値設定
            Return ErrType
        Catch ex As System.Exception
            SetError(ErrorType.SYSTEM, Err.Number, ex.Message)
            Return ErrType
        Finally
            Exclusive = 0
        End Try

    End Function
    ''' <summary>
    ''' Always addresses a THERMOSTAT unit. WriteModbus sends a directive frame whose two data bytes
    ''' are the AT code followed by the 100AT code.
    ''' </summary>
    Public Function Run100AT(ByVal UnitNo As Integer) As ErrorType

        Dim Command() As Byte = {}
        Dim Rcvdata As String = ""
        Dim dummy As Double = 0

        Try
            While Threading.Interlocked.CompareExchange(Exclusive, 1, 0) <> 0 '排他制御
            End While
            SetError(ErrorType.NONE, 0, "")

            'コマンド電文作成
            Command = WriteModbus(UnitType.THERMOSTAT, UnitNo, CmdType.Run100AT)

            '送信・受信
            ExecCommand(CmdType.Run100AT, Command, Rcvdata)

            'CRCチェック・データ変換
            ProcResult(UnitType.THERMOSTAT, CmdType.Run100AT, Rcvdata, dummy)

            '戻り値設定
            Return ErrType

        Catch ex As System.Exception
            SetError(ErrorType.SYSTEM, Err.Number, ex.Message)
            Return ErrType
        Finally
            Exclusive = 0
        End Try

    End Function

    ''' <summary>
    ''' Same frame shape as Run100AT, with the STOPAT code as the second data byte.
    ''' </summary>
    Public Function StopAT(ByVal UnitNo As Integer) As ErrorType

        Dim Command() As Byte = {}
        Dim Rcvdata As String = ""
        Dim dummy As Double = 0

        Try
            While Threading.Interlocked.CompareExchange(Exclusive, 1, 0) <> 0 '排他制御
            End While
            SetError(ErrorType.NONE, 0, "")

            'コマンド電文作成
            Command = WriteModbus(UnitType.THERMOSTAT, UnitNo, CmdType.StopAT)

            '送信・受信
            ExecCommand(CmdType.StopAT, Command, Rcvdata)

            'CRCチェック・データ変換
            ProcResult(UnitType.THERMOSTAT, CmdType.StopAT, Rcvdata, dummy)

            '戻り値設定
            Return ErrType

        Catch ex As System.Exception
            SetError(ErrorType.SYSTEM, Err.Number, ex.Message)
            Return ErrType
        Finally
            Exclusive = 0
        End Try

    End Function

    '-----------------------------------------------------------------------
    '機能名：GetRev　回転数比例制御時の比例帯補正介数を読み出す。
    '内　容：
    '引　数：
    '戻り値：
    '説　明：※通信では0.1倍の値で通信仕様書に使用可能レンジの記載はない
    '　　　　　　　レンジ：約0.5～100
    '-----------------------------------------------------------------------
    Public Function GetRev(ByVal UnitNo As Integer, ByVal Model As ThermoModel, ByRef Value As Double) As ErrorType

        Dim Command() As Byte = {}
        Dim Rcvdata As String = ""

        Try
            While Threading.Interlocked.CompareExchange(Exclusive, 1, 0) <> 0 '排他制御
            End While

            SetError(ErrorType.NONE, 0, "")

            ' Zeroed first so that a timeout, a CRC failure or an exception leaves 0 rather than
            ' the caller's earlier value.
            Value = 0

            'コマンド電文作成
            Command = ReadModbus(UnitType.THERMOSTAT, UnitNo, CmdType.GetRev)

            '送信・受信
            ExecCommand(CmdType.GetRev, Command, Rcvdata)

            'CRCチェック・データ変換
            ProcResult(UnitType.THERMOSTAT, CmdType.GetRev, Rcvdata, Value)
            ' The register holds tenths as a whole number. ProcResult decodes it as an integer, so
            ' 25 becomes 2.5 here. This division also runs after a failed exchange, while Value is
            ' still 0.
            Value = Value / 10

        Catch ex As System.Exception
            SetError(ErrorType.SYSTEM, Err.Number, ex.Message)
        Finally
            Exclusive = 0
            ' Assigning the function name in Finally sets the result on every path, including the
            ' Catch block, which has no Return.
            GetRev = ErrType
        End Try

    End Function

    '-----------------------------------------------------------------------
    '機能名：SetRev 　回転数比例制御時の比例帯補正係数を書き込む。
    '内　容：
    '引　数：
    '戻り値：
    '説　明：
    '-----------------------------------------------------------------------
    Public Function SetRev(ByVal UnitNo As Integer, ByVal Model As ThermoModel, ByVal Value As Double) As ErrorType

        Dim Command() As Byte = {}
        Dim Rcvdata As String = ""
        Dim dummy As Double = 0

        Try
            While Threading.Interlocked.CompareExchange(Exclusive, 1, 0) <> 0 '排他制御
            End While
            SetError(ErrorType.NONE, 0, "")

            'コマンド電文作成
            Command = WriteModbus(UnitType.THERMOSTAT, UnitNo, CmdType.SetRev, Fix(Value * 10))

            '送信・受信
            ExecCommand(CmdType.SetRev, Command, Rcvdata)

            'CRCチェック・データ変換
            ProcResult(UnitType.THERMOSTAT, CmdType.SetRev, Rcvdata, dummy)

            '戻り値設定
            Return ErrType

        Catch ex As System.Exception
            SetError(ErrorType.SYSTEM, Err.Number, ex.Message)
            Return ErrType
        Finally
            Exclusive = 0
        End Try


    End Function

    '-----------------------------------------------------------------------
    '機能名：GetP　PID設定の内部値Pを読み出す。
    '内　容：
    '引　数：    
    '戻り値：
    '説　明：
    '-----------------------------------------------------------------------
    Public Function GetP(ByVal UnitNo As Integer, ByRef Value As Double) As ErrorType

        Dim Command() As Byte = {}
        Dim Rcvdata As String = ""

        Try
            While Threading.Interlocked.CompareExchange(Exclusive, 1, 0) <> 0 '排他制御
            End While

            SetError(ErrorType.NONE, 0, "")

            ' Zeroed so that any failure leaves 0. ProcResult only assigns a value once the CRC
            ' and exception checks have passed.
            Value = 0
            'コマンド電文作成
            Command = ReadModbus(UnitType.THERMOSTAT, UnitNo, CmdType.GetP)

            '送信・受信
            ExecCommand(CmdType.GetP, Command, Rcvdata)

            'CRCチェック・データ変換
            ProcResult(UnitType.THERMOSTAT, CmdType.GetP, Rcvdata, Value)

        Catch ex As System.Exception
            SetError(ErrorType.SYSTEM, Err.Number, ex.Message)
        Finally
            Exclusive = 0
            GetP = ErrType
        End Try


    End Function

    '-----------------------------------------------------------------------
    '機能名：SetP
    '内　容：
    '引　数：
    '戻り値：
    '説　明：PID設定の内部値Pを書き込む。
    '-----------------------------------------------------------------------
    Public Function SetP(ByVal UnitNo As Integer, ByVal Value As Double) As ErrorType

        Dim Command() As Byte = {}
        Dim Rcvdata As String = ""
        Dim dummy As Double = 0

        Try
            While Threading.Interlocked.CompareExchange(Exclusive, 1, 0) <> 0 '排他制御
            End While
            SetError(ErrorType.NONE, 0, "")

            'コマンド電文作成
            Command = WriteModbus(UnitType.THERMOSTAT, UnitNo, CmdType.SetP, Value)

            '送信・受信
            ExecCommand(CmdType.SetP, Command, Rcvdata)

            'CRCチェック・データ変換
            ProcResult(UnitType.THERMOSTAT, CmdType.SetP, Rcvdata, dummy)


        Catch ex As System.Exception
            SetError(ErrorType.SYSTEM, Err.Number, ex.Message)
        Finally
            Exclusive = 0
            SetP = ErrType
        End Try

    End Function

    '-----------------------------------------------------------------------
    '機能名：GetI　PID設定の内部値Ｉを読み出す。
    '内　容：
    '引　数：
    '戻り値：
    '説　明：
    '-----------------------------------------------------------------------
    Public Function GetI(ByVal UnitNo As Integer, ByVal Model As ThermoModel, ByRef Value As Double, Optional ByVal RTValue As Integer = -1) As ErrorType


        Dim Command() As Byte = {}
        Dim Rcvdata As String = ""

        Try
            '状態取得 E5CC以外のときに使用
            While Threading.Interlocked.CompareExchange(Exclusive, 1, 0) <> 0 '排他制御
            End While
            SetError(ErrorType.NONE, 0, "")
            ' Reset so that a failed exchange or a failed RT read leaves 0.
            Value = 0
            'コマンド電文作成
            Command = ReadModbus(UnitType.THERMOSTAT, UnitNo, CmdType.GetI)

            '送信・受信
            ExecCommand(CmdType.GetI, Command, Rcvdata)

            ' E5CC replies are decoded as integers through ProcResult's default RTValue of 0 and
            ' then always divided by 10, with no decimal-point read. Other models need the RT
            ' value first.
            If Model = ThermoModel.E5CC Then
                'CRCチェック・データ変換
                ProcResult(UnitType.THERMOSTAT, CmdType.GetI, Rcvdata, Value)
                Value = Value / 10
            Else
                If RTValue < 0 Then
                    '機種判定
                    If PrvGetRT(UnitNo, Model, RTValue) <> ErrorType.NONE Then
                        ' PrvGetRT has already set the error, and Value is still 0.
                        Return ErrType
                    End If
                End If
                'CRCチェック・データ変換
                ProcResult(UnitType.THERMOSTAT, CmdType.GetI, Rcvdata, Value, RTValue)
            End If
            Return ErrType

        Catch ex As System.Exception
            SetError(ErrorType.SYSTEM, Err.Number, ex.Message)
        Finally
            Exclusive = 0
            GetI = ErrType
        End Try


    End Function

    '-----------------------------------------------------------------------
    '機能名：SetI　PID設定の内部値Ｉを書き込む。
    '内　容：
    '引　数：
    '戻り値：
    '説　明：
    '-----------------------------------------------------------------------
    Public Function SetI(ByVal UnitNo As Integer, ByVal Model As ThermoModel, ByVal Value As Double, Optional ByVal RTValue As Integer = -1) As ErrorType

        Dim Command() As Byte = {}
        Dim Rcvdata As String = ""
        Dim dummy As Double = 0

        Try
            While Threading.Interlocked.CompareExchange(Exclusive, 1, 0) <> 0 '排他制御
            End While
            SetError(ErrorType.NONE, 0, "")

            If Model = ThermoModel.E5CC Then
                ' E5CC holds I in tenths, as GetI reads it back.
                'コマンド電文作成
                Command = WriteModbus(UnitType.THERMOSTAT, UnitNo, CmdType.SetI, Value, 1)
            Else
                ' Other models scale by the RT value: 0 writes the truncated value and any other
                ' value writes tenths. For example, 24.0 with RT 1 is sent as 240, which is 00F0.
                If RTValue < 0 Then
                    '機種判定
                    If PrvGetRT(UnitNo, Model, RTValue) <> ErrorType.NONE Then
                        Return ErrType
                    End If
                End If
                'コマンド電文作成
                Command = WriteModbus(UnitType.THERMOSTAT, UnitNo, CmdType.SetI, Value, RTValue)
            End If

            '送信・受信
            ExecCommand(CmdType.SetI, Command, Rcvdata)

            'CRCチェック・データ変換
            ProcResult(UnitType.THERMOSTAT, CmdType.SetI, Rcvdata, dummy)


        Catch ex As System.Exception
            SetError(ErrorType.SYSTEM, Err.Number, ex.Message)
        Finally
            Exclusive = 0
            SetI = ErrType
        End Try

    End Function

    '-----------------------------------------------------------------------
    '機能名：GetD　PID設定の内部値Ｄを読み出す。
    '内　容：
    '引　数：
    '戻り値：
    '説　明：
    '-----------------------------------------------------------------------
    Public Function GetD(ByVal UnitNo As Integer, ByVal Model As ThermoModel, ByRef Value As Double, Optional ByVal RTValue As Integer = -1) As ErrorType

        Dim Command() As Byte = {}
        Dim Rcvdata As String = ""

        Try
            While Threading.Interlocked.CompareExchange(Exclusive, 1, 0) <> 0 '排他制御
            End While
            SetError(ErrorType.NONE, 0, "")

            Value = 0

            'コマンド電文作成
            Command = ReadModbus(UnitType.THERMOSTAT, UnitNo, CmdType.GetD)

            '送信・受信
            ExecCommand(CmdType.GetD, Command, Rcvdata)

            ' Unlike GetI, every model goes through the RT value here. PrvGetRT picks the read
            ' address from Model.
            If RTValue < 0 Then
                '機種判定
                If PrvGetRT(UnitNo, Model, RTValue) <> ErrorType.NONE Then
                    Return ErrType
                End If
            End If

            'CRCチェック・データ変換
            ProcResult(UnitType.THERMOSTAT, CmdType.GetD, Rcvdata, Value, RTValue)

        Catch ex As System.Exception
            SetError(ErrorType.SYSTEM, Err.Number, ex.Message)
        Finally
            Exclusive = 0
            GetD = ErrType
        End Try


    End Function

    '-----------------------------------------------------------------------
    '機能名：SetD　PID設定の内部値Ｄを書き込む。
    '内　容：
    '引　数：
    '戻り値：
    '説　明：
    '-----------------------------------------------------------------------
    Public Function SetD(ByVal UnitNo As Integer, ByVal Model As ThermoModel, ByVal Value As Double, Optional ByVal RTValue As Integer = -1) As ErrorType

        Dim Command() As Byte = {}
        Dim Rcvdata As String = ""
        Dim dummy As Double = 0

        Try
            While Threading.Interlocked.CompareExchange(Exclusive, 1, 0) <> 0 '排他制御
            End While

            SetError(ErrorType.NONE, 0, "")

            ' Same RT rule as GetD: when the caller gives no RT value, one is read before the
            ' frame is built, and a failed read stops the write.
            If RTValue < 0 Then
                '機種判定
                If PrvGetRT(UnitNo, Model, RTValue) <> ErrorType.NONE Then
                    Return ErrType
                End If
            End If

            'コマンド電文作成
            Command = WriteModbus(UnitType.THERMOSTAT, UnitNo, CmdType.SetD, Value, RTValue)

            '送信・受信
            ExecCommand(CmdType.SetD, Command, Rcvdata)

            'CRCチェック・データ変換
            ProcResult(UnitType.THERMOSTAT, CmdType.SetD, Rcvdata, dummy)

        Catch ex As System.Exception
            SetError(ErrorType.SYSTEM, Err.Number, ex.Message)
        Finally
            Exclusive = 0
            SetD = ErrType
        End Try
    End Function

    '-----------------------------------------------------------------------
    '機能名：GetPID　一括データ(PID)を読み出す。
    '内　容：
    '引　数：
    '戻り値：
    '説　明：
    '-----------------------------------------------------------------------
    Public Function GetPID(ByVal UnitNo As Integer, ByVal Model As ThermoModel, ByRef Value() As Double, Optional ByVal RTValue As Integer = -1) As ErrorType

        ' Value must already have at least three elements. ProcResult and the scaling below index
        ' 0 to 2 without resizing.
        Dim Command() As Byte = {}
        Dim Rcvdata As String = ""

        Try
            While Threading.Interlocked.CompareExchange(Exclusive, 1, 0) <> 0 '排他制御
            End While
            SetError(ErrorType.NONE, 0, "")

            'コマンド電文作成
            Command = ReadModbus(UnitType.THERMOSTAT, UnitNo, CmdType.GetPID)

            '送信・受信
            ExecCommand(CmdType.GetPID, Command, Rcvdata)

            'CRCチェック・データ変換
            ProcResult(CmdType.GetPID, Rcvdata, Value)
            ' A failed PID exchange is returned before the decimal-point query clears its error.
            If ErrType <> ErrorType.NONE Then
                Return ErrType
            End If

            ' The RT value is read only after a good PID reply. Passing it in skips this second
            ' exchange.
            If RTValue < 0 Then
                '機種判定
                If PrvGetRT(UnitNo, Model, RTValue) <> ErrorType.NONE Then
                    Return ErrType
                End If
            End If

            ' ProcResult has already divided index 0 by 10 and left indexes 1 and 2 whole. With
            ' E5CC and RT 1, the words 100, 200 and 20 end as 10.0, 20.0 and 2.0; on another model
            ' index 1 stays 200.
            If Model = ThermoModel.E5CC Then
                If RTValue <> 0 Then
                    Value(1) = Value(1) / 10
                End If
            End If

            If RTValue <> 0 Then
                Value(2) = Value(2) / 10
            End If

            Return ErrType

        Catch ex As System.Exception
            SetError(ErrorType.SYSTEM, Err.Number, ex.Message)
        Finally
            Exclusive = 0
            GetPID = ErrType
        End Try

    End Function

    '-----------------------------------------------------------------------
    '機能名：SetPID　一括データ(PID)を書き込む。
    '内　容：
    '引　数：
    '戻り値：
    '説　明：
    '-----------------------------------------------------------------------
    Public Function SetPID(ByVal UnitNo As Integer, ByVal Model As ThermoModel, ByVal Value() As Double, Optional ByVal RTValue As Integer = -1) As ErrorType

        Dim Command() As Byte = {}
        Dim Rcvdata As String = ""
        Dim i As Integer
        ' Has four slots, but only indexes 0 to 2 are filled and sent. Entries missing from a
        ' short caller array are written as 0.
        Dim WriteVal(3) As Double
        Dim dummy As Double = 0

        Try
            While Threading.Interlocked.CompareExchange(Exclusive, 1, 0) <> 0 '排他制御
            End While
            SetError(ErrorType.NONE, 0, "")

            For i = 0 To 2
                If i <= UBound(Value) Then
                    WriteVal(i) = Value(i)
                Else
                    WriteVal(i) = 0
                End If

            Next

            If RTValue < 0 Then
                '機種判定
                If PrvGetRT(UnitNo, Model, RTValue) <> ErrorType.NONE Then
                    Return ErrType
                End If
            End If

            ' Mirrors GetPID's scaling so that a value read back writes back unchanged. Index 0 is
            ' always in tenths, index 1 only for E5CC with a nonzero RT, and index 2 for any
            ' nonzero RT. On E5CN with RT 1, {10.0, 200, 2.0} becomes {100, 200, 20}.
            WriteVal(0) = Fix(WriteVal(0) * 10)
            If Model = ThermoModel.E5CC Then
                If RTValue <> 0 Then
                    WriteVal(1) = Fix(WriteVal(1) * 10)
                End If
            End If
            If RTValue <> 0 Then
                WriteVal(2) = Fix(WriteVal(2) * 10)
            End If

            'コマンド電文作成
            Command = WriteModbus(UnitNo, CmdType.SetPID, WriteVal)

            '送信・受信
            ExecCommand(CmdType.SetPID, Command, Rcvdata)

            'CRCチェック・データ変換
            ProcResult(UnitType.THERMOSTAT, CmdType.SetPID, Rcvdata, dummy)

        Catch ex As System.Exception
            SetError(ErrorType.SYSTEM, Err.Number, ex.Message)
        Finally
            Exclusive = 0
            SetPID = ErrType
        End Try

    End Function


    '-----------------------------------------------------------------------
    '機能名：GetRT　小数点位置を読み出す。
    '内　容：
    '引　数：
    '戻り値：
    '説　明：
    '-----------------------------------------------------------------------
    Public Function GetRT(ByVal UnitNo As Integer, ByVal Model As ThermoModel, ByRef Value As Integer) As ErrorType

        Try
            While Threading.Interlocked.CompareExchange(Exclusive, 1, 0) <> 0 '排他制御
            End While
            ' Calls the unlocked PrvGetRT under this method's own lock. PrvGetRT clears the error
            ' itself, so this method needs no reset of its own.
            PrvGetRT(UnitNo, Model, Value)
        Catch ex As System.Exception
            SetError(ErrorType.SYSTEM, Err.Number, ex.Message)
        Finally
            Exclusive = 0
            GetRT = ErrType
        End Try

    End Function

    '-----------------------------------------------------------------------
    '機能名：GetStatus　コントロールセットアップ 設定状態読出読出し
    '内　容：
    '引　数：
    '戻り値：
    '説　明：
    '-----------------------------------------------------------------------
    Public Function GetStatus(ByVal UnitNo As Integer, ByRef Value As Double) As ErrorType

        Dim Command() As Byte = {}
        Dim Rcvdata As String = ""

        Try
            While Threading.Interlocked.CompareExchange(Exclusive, 1, 0) <> 0 '排他制御
            End While
            SetError(ErrorType.NONE, 0, "")

            ' The status reply carries two registers. ProcResult joins them into one number with
            ' the second register in the high 16 bits.
            Value = 0
            Console.WriteLine("No={0},", UnitNo)
            'コマンド電文作成
            Command = ReadModbus(UnitType.THERMOSTAT, UnitNo, CmdType.GetStatus)

            '送信・受信
            ExecCommand(CmdType.GetStatus, Command, Rcvdata)

            'CRCチェック・データ変換
            ProcResult(UnitType.THERMOSTAT, CmdType.GetStatus, Rcvdata, Value)

        Catch ex As System.Exception
            SetError(ErrorType.SYSTEM, Err.Number, ex.Message)
        Finally
            Exclusive = 0
            GetStatus = ErrType
        End Try


    End Function

    '-----------------------------------------------------------------------
    '機能名：GetDispChar　E5CCのときトロとイデータ読出し
    '内　容：
    '引　数：
    '戻り値：
    '説　明：
    '-----------------------------------------------------------------------
    Public Function GetDispChar(ByVal UnitNo As Integer, ByRef Value As Integer) As ErrorType

        Dim Command() As Byte = {}
        Dim Rcvdata As String = ""
        Dim ret As Double

        Try
            While Threading.Interlocked.CompareExchange(Exclusive, 1, 0) <> 0 '排他制御
            End While
            SetError(ErrorType.NONE, 0, "")

            Value = 0

            'コマンド電文作成
            Command = ReadModbus(UnitType.THERMOSTAT, UnitNo, CmdType.GetDispChar)

            '送信・受信
            ExecCommand(CmdType.GetDispChar, Command, Rcvdata)

            'CRCチェック・データ変換
            ProcResult(UnitType.THERMOSTAT, CmdType.GetDispChar, Rcvdata, ret)
            ' The reply is decoded as a signed whole number, so Fix only changes the type. A reply
            ' word of FFFE gives -2.
            Value = Fix(ret)

        Catch ex As System.Exception
            SetError(ErrorType.SYSTEM, Err.Number, ex.Message)
        Finally
            Exclusive = 0
            GetDispChar = ErrType
        End Try


    End Function

    '-----------------------------------------------------------------------
    '機能名：GetThermoModel
    '内　容：
    '引　数：unitno 機番
    '引　数：Model  機種コード
    '戻り値：
    '説　明：機種取得
    '-----------------------------------------------------------------------
    Public Function GetThermoModel(ByVal UnitNo As Integer, ByRef Model As ThermoModel) As ErrorType

        Dim Command() As Byte = {}
        Dim Rcvdata As String = ""
        ' dummy is 0 both as the value written and as the ignored result. A unit that accepts the
        ' write is therefore sent 0 for that address.
        Dim dummy As Double = 0

        Try
            While Threading.Interlocked.CompareExchange(Exclusive, 1, 0) <> 0 '排他制御
            End While
            SetError(ErrorType.NONE, 0, "")

            '存在しないアドレスへの書き込みにより判定
            'コマンド電文作成
            Command = WriteModbus(UnitType.THERMOSTAT, UnitNo, CmdType.SetCoolingFactor, dummy)

            '送信・受信
            ExecCommand(CmdType.SetCoolingFactor, Command, Rcvdata)

            ProcResult(UnitType.THERMOSTAT, CmdType.SetCoolingFactor, Rcvdata, dummy)

            ' An accepted write means E5CC. A protocol exception with ERR_ABNORMAL_BUFFER means
            ' E5CN and is not an error for this call. Any other protocol code, a timeout or a CRC
            ' failure gives -1 and keeps the error.
            If ErrType = ErrorType.NONE Then
                Model = ThermoModel.E5CC
            ElseIf ErrType = ErrorType.PROTOCOL Then
                If ErrCode = ERR_ABNORMAL_BUFFER Then
                    Model = ThermoModel.E5CN
                    SetError(ErrorType.NONE, 0, "")
                Else
                    Model = -1
                End If
            Else
                Model = -1
            End If

        Catch ex As System.Exception
            SetError(ErrorType.SYSTEM, Err.Number, ex.Message)
        Finally
            Exclusive = 0
            GetThermoModel = ErrType
        End Try

    End Function

    '****************************************************************
    '機能　：設定モードの切り替えを行うルーチン
    '****************************************************************
    Private Function ModeChange(ByVal UnitType As UnitType, ByVal unitno As Integer, ByVal Mode As Boolean) As ErrorType

        Dim Command() As Byte = {}
        Dim Rcvdata As String = ""
        Dim dummy As Double = 0

        ' ModeChange does not take Exclusive. Only callers that already hold it use it. Only ModeOn
        ' clears the error state: ModeOff follows the protect write and keeps its error.
        If Mode = True Then
            SetError(ErrorType.NONE, 0, "")
            'コマンド電文作成
            Command = WriteModbus(UnitType, unitno, CmdType.ModeOn)
            '送信・受信
            ExecCommand(CmdType.ModeOn, Command, Rcvdata)
            'CRCチェック・データ変換
            ProcResult(UnitType, CmdType.ModeOn, Rcvdata, dummy)

        Else
            'コマンド電文作成
            Command = WriteModbus(UnitType, unitno, CmdType.ModeOff)
            '送信・受信
            ExecCommand(CmdType.ModeOff, Command, Rcvdata)
            'CRCチェック・データ変換
            ProcResult(UnitType, CmdType.ModeOff, Rcvdata, dummy)

        End If

        ' Returns the shared ErrType, which holds the latest failure recorded since the last
        ' reset.
        Return ErrType
    End Function

    '****************************************************************
    '機能　：読出しコマンド電文を作成するルーチン
    '****************************************************************
    Private Function ReadModbus(ByVal UnitType As UnitType, ByVal UnitNo As Integer, ByVal CmdType As CmdType) As Byte()
        Dim UnitAddr, Adress, Element As String
        Dim Command() As Byte
        Dim Value1 As String

        UnitAddr = ""
        Adress = ""
        Element = ""
        Value1 = ""

        'ユニット番号
        Value1 = "00" & Hex(UnitNo)
        ' Keeps two hex digits of the unit number: 1 gives 01 and 10 gives 0A. Above 255 only the
        ' low two digits survive, so 300, which is 12C, becomes 2C.
        UnitAddr = Value1.Substring(Value1.Length - 2)

        ' Most reads ask for one register. GetPID asks for COMMAND_ELEMENT_3 and GetStatus for
        ' COMMAND_ELEMENT_2, matching the 11-byte and 9-byte replies that GetRcvdata waits for.
        Element = COMMAND_ELEMENT_1

        If UnitType = UnitType.THERMOSTAT Then
            Select Case CmdType
                Case CmdType.GetSv '設定値
                    Adress = E5CN_ADRESS_SV
                Case CmdType.GetPv '測定値
                    Adress = E5CN_ADRESS_PV
                Case CmdType.GetRev
                    Adress = E5CN_ADRESS_REVISION
                Case CmdType.GetP
                    Adress = E5CN_ADRESS_P
                Case CmdType.GetI
                    Adress = E5CN_ADRESS_I
                Case CmdType.GetD
                    Adress = E5CN_ADRESS_D
                Case CmdType.GetPID
                    Adress = E5CN_ADRESS_P
                    Element = COMMAND_ELEMENT_3
                Case CmdType.GetStatus
                    Adress = E5CN_ADRESS_STATUS
                    Element = COMMAND_ELEMENT_2
                Case CmdType.GetDispChar
                    Adress = E5CN_ADRESS_DISPCHAR
            End Select

        ElseIf UnitType = UnitType.DENSIMETER Then
            ' The DENSIMETER branch has addresses only for GetSv and GetPv. Any other command
            ' leaves Adress empty, and the frame goes out without an address field.
            Select Case CmdType
                Case CmdType.GetSv '設定値
                    Adress = SDC15_ADRESS_SV_R
                Case CmdType.GetPv '測定値
                    Adress = SDC15_ADRESS_PV
            End Select
        End If

        ' Read frames carry no byte count or data, so MakeCommand's optional len and setvalue stay
        ' empty.
        Command = MakeCommand(UnitAddr, FUNC_READ, Adress, Element)

        Return Command

    End Function

    ''' <summary>
    ''' Builds one write or directive frame as hex text. Each number gets zeros in front and then
    ''' Hex, and only the last four digits are kept; this pads short values and turns negatives into
    ''' 16-bit two's complement. For example, Hex(-50) ends in FFCE.
    ''' </summary>
    Private Function WriteModbus(ByVal UnitType As UnitType, ByVal UnitNo As Integer, _
                                    ByVal CmdType As CmdType, Optional ByVal SetValue As Double = 0, Optional ByVal RTValue As Integer = 0) As Byte()
        Dim Command() As Byte
        Dim UnitAddr As String = ""
        Dim Func As String = ""
        Dim Adress1 As String = ""
        Dim Element1 As String = ""
        Dim Len1 As String = ""
        Dim SetValue1 As String = ""
        Dim Value1, Value2 As String

        Value1 = ""
        Value2 = ""

        Value1 = "00" & Hex(UnitNo)
        UnitAddr = Value1.Substring(Value1.Length - 2)

        ' Write commands use FUNC_WRITE unless their case switches to FUNC_DIRECTIVE. Directive
        ' frames carry no element count and no byte length.
        Func = FUNC_WRITE

        If UnitType = UnitType.THERMOSTAT Then
            Select Case CmdType
                Case CmdType.SetSv
                    'SV設定
                    Element1 = COMMAND_ELEMENT_1
                    Len1 = WRITE_BYTE_LENGTHE_01
                    Adress1 = E5CN_ADRESS_SV
                    ' The set value goes out in tenths. For example, 25.37 becomes 253 and is sent
                    ' as 00FD.
                    Value1 = "0000" & Hex(Fix(SetValue * 10))
                    SetValue1 = Value1.Substring(Value1.Length - 4)

                Case CmdType.ProtectOn
                    'ProtectON
                    Element1 = COMMAND_ELEMENT_3
                    Len1 = WRITE_BYTE_LENGTHE_03
                    Adress1 = E5CN_ADRESS_PROTECT_1
                    ' Three consecutive registers starting at E5CN_ADRESS_PROTECT_1 are written.
                    ' The first register gets ON_3 and the last gets ON_1.
                    Value1 = "0000" & Hex(E5CN_PROTECT_ON_3)
                    Value2 = Value1.Substring(Value1.Length - 4)
                    SetValue1 = Value2
                    Value1 = "0000" & Hex(E5CN_PROTECT_ON_2)
                    Value2 = Value1.Substring(Value1.Length - 4)
                    SetValue1 = SetValue1 & Value2
                    Value1 = "0000" & Hex(E5CN_PROTECT_ON_1)
                    Value2 = Value1.Substring(Value1.Length - 4)
                    SetValue1 = SetValue1 & Value2

                Case CmdType.ProtectOff
                    'ProtectOFF
                    Element1 = COMMAND_ELEMENT_3
                    Len1 = WRITE_BYTE_LENGTHE_03
                    Adress1 = E5CN_ADRESS_PROTECT_1
                    Value1 = "0000" & Hex(E5CN_PROTECT_OFF)
                    Value2 = Value1.Substring(Value1.Length - 4)
                    ' The same OFF word goes into all three protect registers.
                    SetValue1 = Value2 & Value2 & Value2

                Case CmdType.ModeOn
                    'ModeON
                    Func = FUNC_DIRECTIVE
                    Element1 = ""
                    Len1 = ""
                    Adress1 = E5CN_ADRESS_DUMMY
                    Value1 = "00" & Hex(E5CN_PROTECT_MODE_ON)
                    ' The directive data is two bytes: the mode code followed by 00.
                    SetValue1 = Value1.Substring(Value1.Length - 2) & "00"

                Case CmdType.ModeOff
                    'ModeOFF
                    Func = FUNC_DIRECTIVE
                    Element1 = ""
                    Len1 = ""
                    Adress1 = E5CN_ADRESS_DUMMY
                    Value1 = "00" & Hex(E5CN_PROTECT_MODE_OFF)
                    SetValue1 = Value1.Substring(Value1.Length - 2) & "00"

                Case CmdType.Run100AT
                    'AT実行
                    Func = FUNC_DIRECTIVE
                    Element1 = ""
                    Len1 = ""
                    Adress1 = E5CN_ADRESS_DUMMY
                    Value1 = "00" & Hex(E5CN_COMMAND_AT)
                    ' The data is two bytes: the AT command code, then the 100AT code. StopAT
                    ' below puts STOPAT in the second byte instead.
                    SetValue1 = Value1.Substring(Value1.Length - 2)
                    Value1 = "00" & Hex(E5CN_COMMAND_100AT)
                    SetValue1 = SetValue1 & Value1.Substring(Value1.Length - 2)

                Case CmdType.StopAT
                    'AT停止
                    Func = FUNC_DIRECTIVE
                    Element1 = ""
                    Len1 = ""
                    Adress1 = E5CN_ADRESS_DUMMY
                    Value1 = "00" & Hex(E5CN_COMMAND_AT)
                    SetValue1 = Value1.Substring(Value1.Length - 2)
                    Value1 = "00" & Hex(E5CN_COMMAND_STOPAT)
                    SetValue1 = SetValue1 & Value1.Substring(Value1.Length - 2)

                Case CmdType.SetRev
                    '補正係数
                    Element1 = COMMAND_ELEMENT_1
                    Len1 = WRITE_BYTE_LENGTHE_01
                    Adress1 = E5CN_ADRESS_REVISION
                    ' No scaling happens here, because SetRev has already multiplied by 10 and
                    ' truncated.
                    Value1 = "0000" & Hex(Fix(SetValue))
                    SetValue1 = Value1.Substring(Value1.Length - 4)

                Case CmdType.SetP
                    'Pデータ設定
                    Element1 = COMMAND_ELEMENT_1
                    Len1 = WRITE_BYTE_LENGTHE_01
                    Adress1 = E5CN_ADRESS_P
                    Value1 = "0000" & Hex(Fix(SetValue * 10))
                    SetValue1 = Value1.Substring(Value1.Length - 4)

                Case CmdType.SetI
                    'Iデータ設定
                    Element1 = COMMAND_ELEMENT_1
                    Len1 = WRITE_BYTE_LENGTHE_01
                    Adress1 = E5CN_ADRESS_I
                    ' An RTValue of 0 writes whole units, and any other value writes tenths. SetI
                    ' passes 1 for E5CC, so E5CC always gets tenths.
                    If RTValue = 0 Then
                        Value1 = "0000" & Hex(Fix(SetValue))
                    Else
                        Value1 = "0000" & Hex(Fix(SetValue * 10))
                    End If
                    SetValue1 = Value1.Substring(Value1.Length - 4)

                Case CmdType.SetD
                    'Dデータ設定
                    Element1 = COMMAND_ELEMENT_1
                    Len1 = WRITE_BYTE_LENGTHE_01
                    Adress1 = E5CN_ADRESS_D
                    If RTValue = 0 Then
                        Value1 = "0000" & Hex(Fix(SetValue))
                    Else
                        Value1 = "0000" & Hex(Fix(SetValue * 10))
                    End If
                    SetValue1 = Value1.Substring(Value1.Length - 4)

                Case CmdType.SetPID
                    'PIDデータ設定
                    Element1 = COMMAND_ELEMENT_3
                    Len1 = WRITE_BYTE_LENGTHE_03
                    ' Only the header is set for SetPID in this overload. SetPID calls the array
                    ' overload, which also adds the three data words.
                    Adress1 = E5CN_ADRESS_P

                Case CmdType.SetCoolingFactor
                    Element1 = COMMAND_ELEMENT_1
                    Len1 = WRITE_BYTE_LENGTHE_01
                    Adress1 = E5CN_ADRESS_COOLING_FACTOR
                    ' Fix(0) gives 0000. GetThermoModel is the only caller that uses this case.
                    Value1 = "0000" & Hex(Fix(SetValue))
                    SetValue1 = Value1.Substring(Value1.Length - 4)
            End Select

        ElseIf UnitType = UnitType.DENSIMETER Then
            ' For DENSIMETER every write covers one register. The element count and byte length
            ' are shared, and only the address and value differ between cases.
            Element1 = COMMAND_ELEMENT_1
            Len1 = WRITE_BYTE_LENGTHE_01
            Select Case CmdType
                Case CmdType.SetSv
                    'SV設定
                    Adress1 = SDC15_ADRESS_SV_W
                    Value1 = "0000" & Hex(Fix(SetValue * 10))
                    SetValue1 = Value1.Substring(Value1.Length - 4)

                Case CmdType.ProtectOn
                    'ProtectON
                    Adress1 = SDC15_ADRESS_PROTECT
                    Value1 = "0000" & Hex(SDC15_PROTECT_ON)
                    SetValue1 = Value1.Substring(Value1.Length - 4)

                Case CmdType.ProtectOff
                    'ProtectOFF
                    Adress1 = SDC15_ADRESS_PROTECT
                    Value1 = "0000" & Hex(SDC15_PROTECT_OFF)
                    SetValue1 = Value1.Substring(Value1.Length - 4)
            End Select
        End If

        Command = MakeCommand(UnitAddr, Func, Adress1, Element1, Len1, SetValue1)

        Return Command

    End Function
    ''' <summary>
    ''' Array form used only by SetPID. It takes three words already scaled and truncated by the
    ''' caller and appends them in index order after the header.
    ''' </summary>
    Private Function WriteModbus(ByVal UnitNo As Integer, _
                ByVal CmdType As CmdType, ByVal SetValue() As Double) As Byte()
        Dim Command() As Byte
        Dim UnitAddr As String = ""
        Dim Func As String = ""
        Dim Adress1 As String = ""
        Dim Element1 As String = ""
        Dim Len1 As String = ""
        Dim SetValue1 As String = ""
        Dim Value1, Value2 As String

        Value1 = ""
        Value2 = ""

        Value1 = "00" & Hex(UnitNo)
        UnitAddr = Value1.Substring(Value1.Length - 2)

        Func = FUNC_WRITE

        Select Case CmdType
            Case CmdType.SetPID
                'PIDデータ設定
                Element1 = COMMAND_ELEMENT_3
                Len1 = WRITE_BYTE_LENGTHE_03
                Adress1 = E5CN_ADRESS_P
                ' The array must have at least indexes 0 to 2. Index 3 of SetPID's four-slot array
                ' is never sent.
                Value1 = "0000" & Hex(SetValue(0))
                Value2 = Value1.Substring(Value1.Length - 4)
                SetValue1 = Value2
                Value1 = "0000" & Hex(SetValue(1))
                Value2 = Value1.Substring(Value1.Length - 4)
                SetValue1 = SetValue1 & Value2
                Value1 = "0000" & Hex(SetValue(2))
                Value2 = Value1.Substring(Value1.Length - 4)
                SetValue1 = SetValue1 & Value2

        End Select

        Command = MakeCommand(UnitAddr, Func, Adress1, Element1, Len1, SetValue1)

        Return Command

    End Function

    '****************************************************************
    '機能　：CRC付きのコマンド電文を作成するルーチン
    '****************************************************************
    Private Function MakeCommand(ByVal unitno As String, ByVal func As String, _
                                    ByVal adress As String, ByVal elem As String, _
                                    Optional ByVal len As String = "", _
                                    Optional ByVal setvalue As String = "") As Byte()

        Dim command As String = ""
        Dim send() As Byte

        ' Fields are joined in the order unit, function, address, element count, byte count and
        ' data, all as hex digits. The total must have even length, because HexStringToByteArray
        ' takes two digits per byte.
        command = unitno & func & adress & elem & len & setvalue
        ' The CRC goes on as the last two bytes, computed over everything before it.
        send = AddCrc(HexStringToByteArray(command))

        Return send

    End Function
    '****************************************************************
    '機能　：コマンドの送信・受信を行うルーチン
    '****************************************************************
    Private Sub ExecCommand(ByVal CmdType As CmdType, _
                            ByVal Command() As Byte, ByRef RcvData As String)

        ' i counts send attempts. With RetryCount 2, an empty reply after sends 1, 2 and 3 ends
        ' the loop because 3 > 2, so at most three frames are sent.
        Dim i As Integer = 1
        Do
            '１．送信
            ProcWrite(Command)
            '２．受信
            GetRcvdata(RcvData, CmdType)
            ' Only an empty reply counts as a failure here. A reply with a bad CRC or an exception
            ' code is not resent; ProcResult deals with it.
            If RcvData.Equals("") Then
            Else
                Exit Do
            End If
            If i > MyBase.RetryCount Then
                ' Makes sure the caller sees an empty string after the last attempt, which
                ' ProcResult turns into ERR_TIMEOUT.
                RcvData = ""
                Exit Sub
            End If
            i += 1
        Loop
    End Sub

    '****************************************************************
    '機能　：受信データを取得するルーチン
    '****************************************************************
    Private Sub GetRcvdata(ByRef readdata As String, ByVal CmdType As CmdType)

        Dim getlen As Integer = 0
        Dim readstring As String
        Dim Length As Integer
        Dim errFunc As String
        Dim errLength, replyLength As Integer
        ' The function byte is read from buf and all of buf becomes readdata, so buf must hold the
        ' reply starting at its first byte.
        Dim buf(-1) As Byte

        Length = 0
        errLength = 0
        replyLength = 0
        readstring = ""
        errFunc = ""

        ' Each attempt times itself from zero. The worst case for one call is about (RetryCount +
        ' 1) × (SilentInterval + TimeOut); for example, 3 × (10 + 500) = 1530 ms with RetryCount
        ' 2.
        Dim sw As New System.Diagnostics.Stopwatch

        Select Case CmdType
            ' Expected reply sizes in bytes: a one-register read is address, function, byte count,
            ' two data bytes and two CRC bytes, 7 in all. Three registers make 11 and two make 9.
            ' Writes with 06 or 10 are echoed in 8 bytes. errLength is the exception reply's length
            ' (address, function, code and CRC: 5 bytes), used when byte 1 equals errFunc.
            Case CmdType.GetPv, CmdType.GetSv, CmdType.GetRev, CmdType.GetP, CmdType.GetI, _
                  CmdType.GetD, CmdType.GetRT, CmdType.GetDispChar
                errFunc = FUNC_READ_ERR
                replyLength = 7
                errLength = 5

            Case CmdType.GetPID
                errFunc = FUNC_READ_ERR
                replyLength = 11
                errLength = 5

            Case CmdType.GetStatus
                errFunc = FUNC_READ_ERR
                replyLength = 9
                errLength = 5

            Case CmdType.ModeOff, _
            CmdType.ModeOn, _
            CmdType.Run100AT, _
            CmdType.StopAT

                errFunc = FUNC_DIRECTIVE_ERR
                replyLength = 8
                errLength = 5

            Case Else
                errFunc = FUNC_WRITE_ERR
                replyLength = 8
                errLength = 5

        End Select
        sw.Start()           ' ストップウォッチスタート
        While (True)
            ' Read's result is added to the running count. A negative count is treated as nothing
            ' received yet, and only the timeout ends that wait.
            getlen = Read(buf, 0) + getlen
            If getlen < 0 Then                 'データ未着信処理
                ' On timeout readdata is never assigned, so it keeps the empty string that
                ' ExecCommand passed in. Both buffers are purged so that late bytes do not start
                ' the next reply.
                If sw.ElapsedMilliseconds >= MyBase.TimeOut Then
                    sw.Stop()        ' ストップウォッチストップ
                    PurgeOutBuffer()
                    PurgeInBuffer()
                    Exit Sub
                End If
            Else
                If Length = 0 Then

                    ' The expected length is decided once at least four bytes have arrived. Hex
                    ' digits 2 and 3 are byte 1, the function code, and an exception function
                    ' there selects the shorter errLength.
                    If buf.Length >= 4 Then
                        readstring = ByteArrayToHexString(buf)
                        If errFunc.Equals(readstring.Substring(2, 2)) Then  'データチェック1
                            Length = errLength
                        Else
                            Length = replyLength
                        End If
                    End If
                Else
                    ' Checked only on a later pass after Length was set, so the loop runs at least
                    ' once more after the length is known. Stopping at >= also accepts extra
                    ' bytes, and they become part of readdata.
                    If getlen >= Length Then               'データ有無チェック２
                        Exit While
                    End If
                End If
                If sw.ElapsedMilliseconds >= MyBase.TimeOut Then
                    sw.Stop()           ' ストップウォッチストップ
                    PurgeOutBuffer()
                    PurgeInBuffer()
                    Exit Sub
                End If
            End If
        End While

        sw.Stop()           ' ストップウォッチストップ
        ' Converted to upper-case hex with two digits per byte, which is the form that
        ' ProcResult's string comparisons expect.
        readdata = ByteArrayToHexString(buf)

        ' The buffers are purged after a complete reply as well, so leftover bytes cannot be read
        ' as the start of the next reply.
        PurgeOutBuffer()
        PurgeInBuffer()

    End Sub

    '****************************************************************
    '機能　：コマンドの送信を行うルーチン
    '引数　：
    'in1   ：送信するコマンド電文
    '****************************************************************
    Private Sub ProcWrite(ByRef command() As Byte)


        ' Waits SilentInterval milliseconds before every frame, which keeps a quiet gap on the
        ' line between consecutive messages.
        System.Threading.Thread.Sleep(MyBase.SilentInterval)

        ' Stale input is discarded before sending, so the following read sees only the reply to
        ' this frame.
        PurgeOutBuffer()
        PurgeInBuffer()

        Write(command)

    End Sub

    '****************************************************************
    '機能　：受信データのチェック・データ変換を行うルーチン
    '****************************************************************
    Private Sub ProcResult(ByVal UnitType As UnitType, ByVal CmdType As CmdType, ByVal Result As String, Optional ByRef getvalue As Double = 0, Optional ByVal RTValue As Integer = 0)

        Dim isprotocolerror As Boolean = False
        Dim b() As Byte

        ' An empty Result is what ExecCommand leaves when the last attempt times out.
        If Result.Equals("") Then
            SetError(ErrorType.APPLICATION, ERR_TIMEOUT, "")
            Exit Sub
        End If

        'CRC CheckCode
        Dim recvcommand, recvcrc, crc As String

        ' Result is hex text, and its last four digits are the two CRC bytes in the order they
        ' arrived.
        recvcommand = Result.Substring(0, Result.Length - 4) 'CRCコード以外
        recvcrc = Result.Substring(Result.Length - 4, 4) 'CRCコード

        ' GetCrc16 returns the low byte first on a little-endian machine, which is the order
        ' AddCrc sends, so the two hex strings can be compared directly. A mismatch sets
        ' APPLICATION with code 9000, and nothing is decoded.
        b = GetCrc16(HexStringToByteArray(recvcommand))
        crc = ByteArrayToHexString(b)
        If Not crc.Equals(recvcrc) Then
            SetError(ErrorType.APPLICATION, 9000, "")
            Exit Sub
        End If

        ' Each group of commands has its own exception function code. When hex digits 2 and 3
        ' match it, digits 4 and 5 carry the exception code.
        Select Case CmdType


            Case CmdType.GetPv, CmdType.GetSv, CmdType.GetRev, CmdType.GetP, CmdType.GetI, _
            CmdType.GetD, CmdType.GetPID, CmdType.GetRT, CmdType.GetStatus, CmdType.GetDispChar
                If Result.Substring(2, 2).Equals(FUNC_READ_ERR) Then
                    isprotocolerror = True
                End If
            Case CmdType.SetSv, _
                CmdType.ProtectOff, CmdType.ProtectOn, CmdType.SetRev, CmdType.SetP, _
                CmdType.SetI, CmdType.SetD, CmdType.SetPID, CmdType.SetCoolingFactor
                If Result.Substring(2, 2).Equals(FUNC_WRITE_ERR) Then
                    isprotocolerror = True
                End If
            Case CmdType.ModeOff, _
                CmdType.ModeOn, _
                CmdType.Run100AT, _
                CmdType.StopAT
                If Result.Substring(2, 2).Equals(FUNC_DIRECTIVE_ERR) Then
                    isprotocolerror = True
                End If
        End Select
        If isprotocolerror = True Then
            Dim errcode As String = Result.Substring(4, 2)
            ' Codes 01 to 04 map to the four ERR_ constants. Any other code sets no error but
            ' still skips decoding, so ErrType stays NONE and the value is left as it was.
            Select Case errcode
                Case "01"
                    SetError(ErrorType.PROTOCOL, ERR_NOT_FOUND_FUNC, "")
                Case "02"
                    SetError(ErrorType.PROTOCOL, ERR_OUT_OF_ADRESS, "")
                Case "03"
                    SetError(ErrorType.PROTOCOL, ERR_ABNORMAL_BUFFER, "")
                Case "04"
                    SetError(ErrorType.PROTOCOL, ERR_NON_OPERATION, "")
            End Select
            Exit Sub
        End If

        Select Case CmdType
            Case CmdType.GetPv, CmdType.GetSv, CmdType.GetP
                ' Data starts at digit 6, after the address, function and byte count. A word whose
                ' first hex digit is F is treated as negative by subtracting 10000 hex, so FFCE
                ' gives -50 and then -5.0, while 00FA gives 25.0. Only a leading F counts as
                ' negative. Format yields text that converts back to Double on assignment.
                If Result.Substring(6, 1).Equals("F") Then
                    getvalue = Format(((CLng("&H" & Result.Substring(6, 4))) - &H10000) / 10, "##0.0")
                Else
                    getvalue = Format(CLng("&H" & Result.Substring(6, 4)) / 10, "##0.0")
                End If

            Case CmdType.GetRev, CmdType.GetI, CmdType.GetD, CmdType.GetRT
                ' GetRev and GetRT always decode as whole numbers. GetI and GetD depend on
                ' RTValue: 0 means whole numbers and anything else means tenths, so 00F0 gives 240
                ' or 24.0.
                If (CmdType = CmdType.GetRev) Or (CmdType = CmdType.GetRT) Then
                    '整数
                    If Result.Substring(6, 1).Equals("F") Then
                        getvalue = Format((CLng("&H" & Result.Substring(6, 4))) - &H10000, "###0")
                    Else
                        getvalue = Format((CLng("&H" & Result.Substring(6, 4))), "###0")
                    End If
                Else
                    If RTValue = 0 Then
                        '整数
                        If Result.Substring(6, 1).Equals("F") Then
                            getvalue = Format((CLng("&H" & Result.Substring(6, 4))) - &H10000, "###0")
                        Else
                            getvalue = Format((CLng("&H" & Result.Substring(6, 4))), "###0")
                        End If
                    Else

                        '少数あり
                        If Result.Substring(6, 1).Equals("F") Then
                            getvalue = Format(((CLng("&H" & Result.Substring(6, 4))) - &H10000) / 10, "##0.0")
                        Else
                            getvalue = Format((CLng("&H" & Result.Substring(6, 4))) / 10, "##0.0")
                        End If
                    End If

                End If

            Case CmdType.GetStatus
                ' The second register, at digits 10 to 13, goes into the high 16 bits and the
                ' first register into the low 16. For example, the words 0012 and 0003 give 30012
                ' hex, which is 196626.
                getvalue = Format((CLng("&H" & Result.Substring(10, 4))), "###0") << 16
                getvalue = getvalue Or Format(CLng("&H" & Result.Substring(6, 4)), "###0")
            Case CmdType.GetDispChar 'E5CC用トロとイ読み出し
                ' Uses the same signed rule as the other reads and keeps the result as a whole
                ' number with no scaling.
                If Result.Substring(6, 1).Equals("F") Then
                    getvalue = Format(((CLng("&H" & Result.Substring(6, 4))) - &H10000), "###0")
                Else
                    getvalue = Format((CLng("&H" & Result.Substring(6, 4))), "###0")
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Array form used only for GetPID. It applies the same empty-reply, CRC and exception checks
    ''' as the scalar version and then decodes three words.
    ''' </summary>
    Private Sub ProcResult(ByVal CmdType As CmdType, ByVal Result As String, ByRef GetValue() As Double)

        Dim isprotocolerror As Boolean = False
        Dim i As Integer
        Dim b() As Byte
        Dim divisor As Integer


        If Result.Equals("") Then
            SetError(ErrorType.APPLICATION, ERR_TIMEOUT, "")
            Exit Sub
        End If

        'CRC CheckCode
        Dim recvcommand, recvcrc, crc As String

        recvcommand = Result.Substring(0, Result.Length - 4) 'CRCコード以外
        recvcrc = Result.Substring(Result.Length - 4, 4) 'CRCコード

        b = GetCrc16(HexStringToByteArray(recvcommand))
        crc = ByteArrayToHexString(b)
        If Not crc.Equals(recvcrc) Then
            SetError(ErrorType.APPLICATION, 9000, "")
            Exit Sub
        End If

        Select Case CmdType
            Case CmdType.GetPID
                If Result.Substring(2, 2).Equals(FUNC_READ_ERR) Then
                    isprotocolerror = True
                End If
        End Select
        If isprotocolerror = True Then
            Dim errcode As String = Result.Substring(4, 2)
            Select Case errcode
                Case "01"
                    SetError(ErrorType.PROTOCOL, ERR_NOT_FOUND_FUNC, "")
                Case "02"
                    SetError(ErrorType.PROTOCOL, ERR_OUT_OF_ADRESS, "")
                Case "03"
                    SetError(ErrorType.PROTOCOL, ERR_ABNORMAL_BUFFER, "")
                Case "04"
                    SetError(ErrorType.PROTOCOL, ERR_NON_OPERATION, "")
            End Select
            Exit Sub
        End If

        Select Case CmdType
            Case CmdType.GetPID

                ' The words sit at digits 6, 10 and 14. Index 0 is divided by 10, and indexes 1
                ' and 2 stay whole for GetPID to scale, so 0064, 00C8 and 0014 give 10.0, 200 and
                ' 20. GetValue must already have indexes 0 to 2.
                For i = 0 To 2
                    If i = 0 Then
                        divisor = 10
                    Else
                        divisor = 1
                    End If
                    If Result.Substring(i * 4 + 6, 1).Equals("F") Then
                        GetValue(i) = Format((((CLng("&H" & Result.Substring(i * 4 + 6, 4))) - &H10000)) / divisor, "###0.0")
                    Else
                        GetValue(i) = Format(((CLng("&H" & Result.Substring(i * 4 + 6, 4)))) / divisor, "###0.0")
                    End If
                Next
        End Select

    End Sub

    'デジタルピッチ取得
    Private Function PrvGetRT(ByVal UnitNo As Integer, ByVal Model As ThermoModel, ByRef Value As Integer) As ErrorType

        Dim Command() As Byte
        Dim UnitAddr, Element, Rcvdata As String
        Dim Adress As String = ""
        Dim Value1 As String
        Dim ret As Double

        Command = {}
        Rcvdata = ""
        Adress = ""
        Value1 = ""


        Try
            ' Takes no lock and clears the error itself. It runs only inside callers that already
            ' hold Exclusive, either after another exchange or from GetRT.
            SetError(ErrorType.NONE, 0, "")
            'ユニット番号
            Value1 = "00" & Hex(UnitNo)
            UnitAddr = Value1.Substring(Value1.Length - 2)

            Element = COMMAND_ELEMENT_1

            ' Only E5CN reads its own address. Every other Model value, including -1 from
            ' GetThermoModel, reads the E5CC address.
            If Model = ThermoModel.E5CN Then
                Adress = E5CN_ADRESS_RT
            Else
                Adress = E5CC_ADRESS_RT
            End If

            Command = MakeCommand(UnitAddr, FUNC_READ, Adress, Element)
            ExecCommand(CmdType.GetRT, Command, Rcvdata)
            ProcResult(UnitType.THERMOSTAT, CmdType.GetRT, Rcvdata, ret)
            ' Decoded as a whole number, so Fix only converts the type to Integer. After a failed
            ' exchange ret is still 0, so Value becomes 0.
            Value = Fix(ret)
        Catch ex As System.Exception
            SetError(ErrorType.SYSTEM, Err.Number, ex.Message)
        Finally
            PrvGetRT = ErrType
        End Try
    End Function

    '-----------------------------------------------------------------------
    'CRC
    '-----------------------------------------------------------------------
    Private Sub InitCrcTable()
        ' Holds 256 precomputed entries, one for each value of the low byte. GetCrc16 indexes them
        ' by position, so the order and count must stay as they are.
        Dim tbl() As UShort = New UShort(0 To 255) {0, 49345, 49537, 320, 49921, 960, _
640, 49729, 50689, 1728, 1920, 51009, 1280, 50625, 50305, 1088, 52225, 3264, _
3456, 52545, 3840, 53185, 52865, 3648, 2560, 51905, 52097, 2880, 51457, 2496, _
2176, 51265, 55297, 6336, 6528, 55617, 6912, 56257, 55937, 6720, 7680, 57025, _
57217, 8000, 56577, 7616, 7296, 56385, 5120, 54465, 54657, 5440, 55041, 6080, _
5760, 54849, 53761, 4800, 4992, 54081, 4352, 53697, 53377, 4160, 61441, 12480, _
12672, 61761, 13056, 62401, 62081, 12864, 13824, 63169, 63361, 14144, 62721, 13760, _
13440, 62529, 15360, 64705, 64897, 15680, 65281, 16320, 16000, 65089, 64001, 15040, _
15232, 64321, 14592, 63937, 63617, 14400, 10240, 59585, 59777, 10560, 60161, 11200, _
10880, 59969, 60929, 11968, 12160, 61249, 11520, 60865, 60545, 11328, 58369, 9408, _
9600, 58689, 9984, 59329, 59009, 9792, 8704, 58049, 58241, 9024, 57601, 8640, _
8320, 57409, 40961, 24768, 24960, 41281, 25344, 41921, 41601, 25152, 26112, 42689, _
42881, 26432, 42241, 26048, 25728, 42049, 27648, 44225, 44417, 27968, 44801, 28608, _
28288, 44609, 43521, 27328, 27520, 43841, 26880, 43457, 43137, 26688, 30720, 47297, _
47489, 31040, 47873, 31680, 31360, 47681, 48641, 32448, 32640, 48961, 32000, 48577, _
48257, 31808, 46081, 29888, 30080, 46401, 30464, 47041, 46721, 30272, 29184, 45761, _
45953, 29504, 45313, 29120, 28800, 45121, 20480, 37057, 37249, 20800, 37633, 21440, _
21120, 37441, 38401, 22208, 22400, 38721, 21760, 38337, 38017, 21568, 39937, 23744, _
23936, 40257, 24320, 40897, 40577, 24128, 23040, 39617, 39809, 23360, 39169, 22976, _
22656, 38977, 34817, 18624, 18816, 35137, 19200, 35777, 35457, 19008, 19968, 36545, _
36737, 20288, 36097, 19904, 19584, 35905, 17408, 33985, 34177, 17728, 34561, 18368, _
18048, 34369, 33281, 17088, 17280, 33601, 16640, 33217, 32897, 16448}

        crc_table = tbl
    End Sub

    '****************************************************************
    Private Function HexStringToByteArray(ByVal Buffer As String) As Byte()
        ' Takes two hex digits per byte. The upper bound uses floating division, so the input must
        ' have even length; an odd length makes the last Substring run past the end and throw.
        Dim bytBuffer(Buffer.Length / 2 - 1) As Byte

        For i As Integer = 0 To Buffer.Length Step 2
            ' The loop runs up to Length inclusive, and this test ends it at the end of the text.
            ' An empty string therefore yields an empty array.
            If i >= Buffer.Length Then Exit For
            bytBuffer(i / 2) = Convert.ToByte(Buffer.Substring(i, 2), 16)
        Next

        Return bytBuffer
    End Function

    '****************************************************************
    Private Function ByteArrayToHexString(ByVal bytes() As Byte) As String
        Dim strHex As String = ""

        For Each b As Byte In bytes
            ' X2 produces upper-case digits. The comparisons with F, with the function codes and
            ' with the CRC digits all depend on that case.
            strHex += b.ToString("X2")
        Next

        Return strHex
    End Function

    '****************************************************************
    Private Function AddCrc(ByVal bytes() As Byte) As Byte()
        ' Returns a new array two bytes longer than the input, with the CRC in the last two slots
        ' in the order GetCrc16 returns.
        Dim retBytes(bytes.Length + 2 - 1) As Byte

        Dim crc() As Byte = GetCrc16(bytes)
        bytes.CopyTo(retBytes, 0)
        crc.CopyTo(retBytes, bytes.Length)

        Return retBytes
    End Function

    '****************************************************************
    Private Function GetCrc16(ByVal bytes() As Byte) As Byte()
        ' Starts from FFFF and processes one byte per pass. Each byte is XORed into the low byte,
        ' and the running value becomes the table entry for that low byte XORed with the high
        ' byte, which is table[low] XOR (crc >> 8).
        Dim crc As UInt16 = &HFFFF
        Dim i As Integer
        Dim crcTmp(1) As Byte

        For i = 0 To bytes.Length - 1
            crc = crc Xor (bytes(i))
            crcTmp = BitConverter.GetBytes(crc)
            crc = crc_table(crcTmp(0)) Xor crcTmp(1)
        Next
        ' Returns the final value's two bytes in BitConverter order, which puts the low byte first
        ' on a little-endian machine.
        Return BitConverter.GetBytes(crc)

    End Function


End Class
