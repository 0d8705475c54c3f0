''' <summary>
''' Wraps one SerialPort for derived classes, keeping every setting in a private field and copying
''' them all onto the port when Open runs; a few setters also push their value to a port that is
''' already open. Write and Read retry only after a TimeoutException, bounded by RetryCount, and
''' catch every exception instead of throwing. Every failure goes through SetError, including line
''' errors raised on the port's event thread. SetError keeps the first error until it is cleared
''' with NONE, so a caller clears it, runs Open, Write or Read, then checks ErrType.
''' </summary>
Public MustInherit Class clsRS232C
    ''' <summary>
    ''' WithEvents lets the Handles clause on comPort_ErrorReceived bind to this port; the one
    ''' object created in New is reused across every Open and Close.
    ''' </summary>
    Private WithEvents comPort As IO.Ports.SerialPort
    Private Event ErrorReceived As IO.Ports.SerialErrorReceivedEventHandler
    Private handler As IO.Ports.SerialErrorReceivedEventHandler

    ' 内部保有変数
    Private pPortName As String = "" ' Serial Port Name
    Private pBaudRate As Integer = 9600 ' Baud Rate
    Private pParity As IO.Ports.Parity = IO.Ports.Parity.None ' Parity Bits
    Private pDataBits As Integer = 8 ' Data Bits
    Private pStopBits As IO.Ports.StopBits = IO.Ports.StopBits.One ' Stop Bits
    Private pTimeoutmsec As Integer = 1000 'TimeOut 1000msec
    ''' <summary>
    ''' Extra attempts after the first timeout in Write: with 3, a write is tried four times before
    ''' ERR_TIMEOUT is recorded.
    ''' </summary>
    Private pRetryCount As Integer = 3 'retry count
    Private pErrType As clsCom.ErrorType = clsCom.ErrorType.NONE
    Private pErrCode As Integer = 0 'Err.No
    Private pErrDescription As String = "" 'Err.Description
    Private pSilentInterval As Integer = 20
    Private pHandShake As IO.Ports.Handshake = IO.Ports.Handshake.None
    Private pDtrEnable As Boolean = False
    Private pRtsEnable As Boolean = False
    Private pDiscardNull As Boolean = False
    Private pBufferSize As Integer = 1024
    Private pRecvThreshold As Integer = 1
    Private pEncoding As System.Text.Encoding = System.Text.Encoding.ASCII

    Public Sub New()
        comPort = New IO.Ports.SerialPort
        AddHandler comPort.ErrorReceived, handler
    End Sub

    ''' <summary>
    ''' PortName, BaudRate, ParityBits, DataBits, StopBits, HandShaking and BufferSize only store
    ''' the new value, which reaches the port at the next Open.
    ''' </summary>
    Public Property PortName() As String
        Get
            Return pPortName
        End Get
        Set(ByVal value As String)
            ' The name is stored as given: a device path such as /dev/ttyUSB0 is case-sensitive.
            pPortName = value
        End Set
    End Property

    Public Property BaudRate() As Integer
        Get
            Return pBaudRate
        End Get
        Set(ByVal value As Integer)
            pBaudRate = value
        End Set
    End Property

    Public Property ParityBits() As System.IO.Ports.Parity
        Get
            Return pParity
        End Get
        Set(ByVal value As System.IO.Ports.Parity)
            pParity = value
        End Set
    End Property

    Public Property DataBits() As Integer
        Get
            Return pDataBits
        End Get
        Set(ByVal value As Integer)
            pDataBits = value
        End Set
    End Property

    Public Property StopBits() As System.IO.Ports.StopBits
        Get
            Return pStopBits
        End Get
        Set(ByVal value As System.IO.Ports.StopBits)
            pStopBits = value
        End Set
    End Property

    Protected Property HandShaking() As System.IO.Ports.Handshake
        Get
            Return pHandShake
        End Get
        Set(ByVal value As System.IO.Ports.Handshake)
            pHandShake = value
        End Set
    End Property

    ''' <summary>
    ''' This setter and those of RtsEnable, DiscardNull, RecvThreshold, Encoding and TimeOut write
    ''' through to an open port at once; on a closed port they only store the value, and Open
    ''' applies it later.
    ''' </summary>
    Protected Property DtrEnable() As Boolean
        Get
            DtrEnable = pDtrEnable
        End Get
        Set(ByVal value As Boolean)
            pDtrEnable = value
            If comPort.IsOpen Then
                comPort.DtrEnable = pDtrEnable
            End If
        End Set
    End Property

    Protected Property RtsEnable() As Boolean
        Get
            RtsEnable = pRtsEnable
        End Get
        Set(ByVal value As Boolean)
            pRtsEnable = value
            If comPort.IsOpen Then
                comPort.RtsEnable = pRtsEnable
            End If
        End Set
    End Property

    Protected Property DiscardNull() As Boolean
        Get
            DiscardNull = pDiscardNull
        End Get
        Set(ByVal value As Boolean)
            pDiscardNull = value
            If comPort.IsOpen Then
                comPort.DiscardNull = pDiscardNull
            End If
        End Set
    End Property

    Protected Property BufferSize() As Integer
        Get
            Return pBufferSize
        End Get
        Set(ByVal value As Integer)
            pBufferSize = value
        End Set
    End Property

    Protected Property RecvThreshold() As Integer
        Get
            RecvThreshold = pRecvThreshold
        End Get
        Set(ByVal value As Integer)
            pRecvThreshold = value
            If comPort.IsOpen Then
                comPort.ReceivedBytesThreshold = pRecvThreshold
            End If
        End Set
    End Property

    Protected Property Encoding() As System.Text.Encoding
        Get
            Encoding = pEncoding
        End Get
        Set(ByVal value As System.Text.Encoding)
            pEncoding = value
            If comPort.IsOpen Then
                comPort.Encoding = pEncoding
            End If
        End Set
    End Property

    Public Property TimeOut() As Integer
        Get
            Return pTimeoutmsec
        End Get
        Set(ByVal value As Integer)
            pTimeoutmsec = value
            If comPort.IsOpen Then
                comPort.ReadTimeout = pTimeoutmsec
                comPort.WriteTimeout = pTimeoutmsec
            End If
        End Set
    End Property

    Public Property RetryCount() As Integer
        Get
            Return pRetryCount
        End Get
        Set(ByVal value As Integer)
            pRetryCount = value
        End Set
    End Property

    ''' <summary>
    ''' Any exception while querying the port is reported as False rather than raised.
    ''' </summary>
    Public ReadOnly Property IsOpen() As Boolean
        Get
            IsOpen = True
            Try
                IsOpen = comPort.IsOpen
            Catch ex As Exception
                IsOpen = False
            End Try
        End Get
    End Property

    ''' <summary>
    ''' False here covers a closed port, a low line and a failed query alike, so the result alone
    ''' cannot tell them apart; DsrStatus behaves the same way.
    ''' </summary>
    Protected ReadOnly Property CtsStatus() As Boolean
        Get
            CtsStatus = False
            Try
                If comPort.IsOpen Then
                    CtsStatus = comPort.CtsHolding
                Else
                    CtsStatus = False
                End If
            Catch ex As Exception
                CtsStatus = False
            End Try
        End Get
    End Property

    Protected ReadOnly Property DsrStatus() As Boolean
        Get
            DsrStatus = False
            Try
                If comPort.IsOpen Then
                    DsrStatus = comPort.DsrHolding
                Else
                    DsrStatus = False
                End If
            Catch ex As Exception
                DsrStatus = False
            End Try
        End Get
    End Property

    ''' <summary>
    ''' The setters of these three are Friend, so outside the assembly they are read-only; SetError
    ''' writes all three together under its lock.
    ''' </summary>
    Public Property ErrType() As clsCom.ErrorType
        Get
            Return pErrType
        End Get
        Friend Set(ByVal value As clsCom.ErrorType)
            pErrType = value
        End Set
    End Property

    Public Property ErrCode() As Integer
        Get
            Return pErrCode
        End Get
        Friend Set(ByVal value As Integer)
            pErrCode = value
        End Set
    End Property

    Public Property ErrDescription() As String
        Get
            Return pErrDescription
        End Get
        Friend Set(ByVal value As String)
            pErrDescription = value
        End Set
    End Property

    Public Property SilentInterval() As Integer
        Get
            Return pSilentInterval
        End Get
        Set(ByVal value As Integer)
            pSilentInterval = value
        End Set
    End Property

    ''' <summary>
    ''' Passes each argument through its property, so the values stay in the fields for later
    ''' reopening. TimeOut and RetryCount are not parameters and keep their current values.
    ''' Write-through setters may touch an open port here, but Open() then closes it and applies
    ''' everything again.
    ''' </summary>
    Protected Overloads Sub Open(
      ByVal PortName As String, _
      ByVal BaudRate As Integer, _
      ByVal ParityBits As System.IO.Ports.Parity, _
      ByVal DataBits As Integer, _
      ByVal StopBits As System.IO.Ports.StopBits, _
      ByVal HandShaking As System.IO.Ports.Handshake, _
      ByVal DtrEnable As Boolean, _
      ByVal RtsEnable As Boolean, _
      ByVal DiscardNull As Boolean, _
      ByVal BufferSize As Integer, _
      ByVal RecvThreshold As Integer, _
      ByVal Encoding As System.Text.Encoding)

        Me.PortName = PortName
        Me.BaudRate = BaudRate
        Me.ParityBits = ParityBits
        Me.DataBits = DataBits
        Me.StopBits = StopBits
        Me.HandShaking = HandShaking
        Me.DtrEnable = DtrEnable
        Me.RtsEnable = RtsEnable
        Me.DiscardNull = DiscardNull
        Me.BufferSize = BufferSize
        Me.RecvThreshold = RecvThreshold
        Me.Encoding = Encoding
        Me.Open()
    End Sub

    Protected Overloads Sub Open()

        Try
            With comPort
                ' Closing first lets settings such as PortName and the buffer sizes be changed,
                ' since SerialPort refuses some of them on an open port.
                If .IsOpen Then
                    .Close()
                End If
                .PortName = pPortName
                .BaudRate = pBaudRate
                .Parity = pParity
                .DataBits = pDataBits
                .StopBits = pStopBits
                .Handshake = pHandShake
                .DtrEnable = pDtrEnable
                .RtsEnable = pRtsEnable
                ' Mono's SerialPort implements neither DiscardNull nor ReceivedBytesThreshold and
                ' throws even for their defaults (False and 1), so they are passed on only when set
                ' to something else.
                If pDiscardNull <> False Then .DiscardNull = pDiscardNull
                .ReadBufferSize = pBufferSize
                .WriteBufferSize = pBufferSize
                If pRecvThreshold <> 1 Then .ReceivedBytesThreshold = pRecvThreshold
                .Encoding = pEncoding
                .ReadTimeout = pTimeoutmsec
                .WriteTimeout = pTimeoutmsec

                .Open()
            End With

            ' Discarding both buffers right after opening drops anything queued before this point,
            ' so the first Read starts from fresh data.
            Me.PurgeOutBuffer()
            Me.PurgeInBuffer()

        Catch ex As Exception
            ' Any failure, such as invalid settings or a busy port, is recorded as SYSTEM with the
            ' Err.Number VB derives from the exception. The port may be left closed or open
            ' depending on which step failed, so check ErrType or IsOpen.
            Me.SetError(clsCom.ErrorType.SYSTEM, Err.Number, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Closing a port that is already closed does nothing and records no error.
    ''' </summary>
    Protected Overloads Sub Close()
        Try
            If comPort.IsOpen Then
                comPort.Close()
            End If
        Catch ex As Exception
            Me.SetError(clsCom.ErrorType.SYSTEM, Err.Number, ex.Message)
        End Try
    End Sub

    Friend Sub PurgeOutBuffer()
        Try
            ' A closed port records APPLICATION ERR_OTHER but does not stop the method. The
            ' discard call then throws, and SetError drops that SYSTEM error because it keeps the
            ' first one. Write and Read follow the same pattern.
            If Not comPort.IsOpen Then
                Me.SetError(clsCom.ErrorType.APPLICATION, clsCom.ERR_OTHER, "")
            End If

            comPort.DiscardOutBuffer()

        Catch ex As Exception
            Me.SetError(clsCom.ErrorType.SYSTEM, Err.Number, ex.Message)
        End Try
    End Sub

    Friend Sub PurgeInBuffer()
        Try
            If Not comPort.IsOpen Then
                Me.SetError(clsCom.ErrorType.APPLICATION, clsCom.ERR_OTHER, "")
            End If

            comPort.DiscardInBuffer()

        Catch ex As Exception
            Me.SetError(clsCom.ErrorType.SYSTEM, Err.Number, ex.Message)
        End Try
    End Sub

    Protected Overloads Sub Write(ByVal Buffer() As Byte)
        ' retry starts at 1 and is checked before it is incremented. With RetryCount 3, attempts 1
        ' to 3 time out and retry reaches 4, so the fourth timeout records ERR_TIMEOUT: 1 +
        ' RetryCount attempts in all.
        Dim retry As Integer = 1

        Try
            If Not comPort.IsOpen Then
                Me.SetError(clsCom.ErrorType.APPLICATION, clsCom.ERR_OTHER, "")
            End If

            Do
                Try
                    ' Only TimeoutException is retried; any other exception leaves the loop for
                    ' the outer Catch and is recorded as SYSTEM without a retry.
                    comPort.Write(Buffer, 0, Buffer.Length)
                    Exit Do
                Catch tmoEx As TimeoutException
                    If retry > pRetryCount Then
                        SetError(clsCom.ErrorType.APPLICATION, clsCom.ERR_TIMEOUT, "")
                        Exit Sub
                    End If
                    retry += 1
                End Try
            Loop

        Catch ex As Exception
            Me.SetError(clsCom.ErrorType.SYSTEM, Err.Number, ex.Message)
        End Try
    End Sub

    Protected Overloads Sub Write(ByVal Buffer As String)
        Dim retry As Integer = 1

        Try
            If Not comPort.IsOpen Then
                Me.SetError(clsCom.ErrorType.APPLICATION, clsCom.ERR_OTHER, "")
            End If

            Do
                Try
                    comPort.Write(Buffer)
                    Exit Do
                Catch tmoEx As TimeoutException
                    If retry > pRetryCount Then
                        SetError(clsCom.ErrorType.APPLICATION, clsCom.ERR_TIMEOUT, "")
                        Exit Sub
                    End If
                    retry += 1
                End Try
            Loop

        Catch ex As Exception
            Me.SetError(clsCom.ErrorType.SYSTEM, Err.Number, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Reads only bytes already waiting: the loop stops once BytesToRead is 0 or expectBytes have
    ''' been read. It therefore never waits for late data and may return fewer bytes than asked.
    ''' </summary>
    Protected Overloads Function Read(ByRef Buffer() As Byte, ByVal ReadBytes As Integer) As Integer
        Dim expectBytes As Integer
        Dim readBytesCount As Integer = 0
        Dim retry As Integer = 1
        expectBytes = ReadBytes

        Try
            If Not comPort.IsOpen Then
                Me.SetError(clsCom.ErrorType.APPLICATION, clsCom.ERR_OTHER, "")
            End If

            ' ReadBytes 0 fixes the target at the count queued at this moment; bytes that arrive
            ' during the loop are read only while the count is still below that target.
            If ReadBytes = 0 Then
                expectBytes = comPort.BytesToRead
            Else
                expectBytes = ReadBytes
            End If

            ' retry is reset to 0 here and shared by every byte of the call rather than counted
            ' per byte, so with RetryCount 3 the fifth timeout anywhere in the call ends it.
            retry = 0
            Do While readBytesCount < expectBytes And comPort.BytesToRead > 0
                ' New bytes are appended one element at a time after whatever Buffer already
                ' holds: a 3-byte Buffer read with ReadBytes 2 ends with 5 elements, and the call
                ' returns 2. A Nothing Buffer becomes a one-element array first.
                If IsNothing(Buffer) Then
                    ReDim Buffer(0)
                Else
                    ReDim Preserve Buffer(UBound(Buffer) + 1)
                End If

                readBytesCount += 1
                Do
                    Try
                        Buffer(UBound(Buffer)) = CByte(comPort.ReadByte)

                        Exit Do
                    Catch tmoEx As TimeoutException
                        If retry > pRetryCount Then
                            SetError(clsCom.ErrorType.APPLICATION, clsCom.ERR_TIMEOUT, "")
                            ' Leaving here skips the final assignment, so the function returns 0
                            ' even though Buffer has already grown, and its last element is still
                            ' 0.
                            Exit Function
                        End If
                        retry += 1
                    End Try
                Loop
            Loop
        Catch ex As Exception
            Me.SetError(clsCom.ErrorType.SYSTEM, Err.Number, ex.Message)
        End Try

        Read = readBytesCount

    End Function

    ''' <summary>
    ''' Decodes with the port's Encoding and appends the text to Buffer instead of replacing it. The
    ''' result counts bytes, which equals characters only for single-byte encodings such as the
    ''' ASCII default.
    ''' </summary>
    Protected Overloads Function Read(ByRef Buffer As String, ByVal ReadBytes As Integer) As Integer
        Dim readBytesCount As Integer = 0
        Dim retry As Integer = 1
        Dim readBuf() As Byte = Nothing

        Try
            If Not comPort.IsOpen Then
                Me.SetError(clsCom.ErrorType.APPLICATION, clsCom.ERR_OTHER, "")
            End If

            Do
                Try
                    readBytesCount = Read(readBuf, ReadBytes)
                    Exit Do
                Catch tmoEx As TimeoutException
                    If retry > pRetryCount Then
                        SetError(clsCom.ErrorType.APPLICATION, clsCom.ERR_TIMEOUT, "")
                        Exit Function
                    End If
                    retry += 1
                End Try
            Loop

            If readBytesCount > 0 Then
                Buffer = Buffer & Me.comPort.Encoding.GetString(readBuf)
            End If

        Catch ex As Exception
            Me.SetError(clsCom.ErrorType.SYSTEM, Err.Number, ex.Message)
        End Try

        Return readBytesCount

    End Function

    ''' <summary>
    ''' Only the first error since the last clear is kept. Later calls are ignored until SetError is
    ''' called with NONE, so callers clear it before any operation whose result they check. The
    ''' lock keeps type, code and description together when the line error event sets them from
    ''' its own thread.
    ''' </summary>
    Friend Sub SetError(ByVal type As clsCom.ErrorType, ByVal code As Integer, ByVal message As String)

        SyncLock Me
            ' A NONE call ignores code and message and clears all three fields, even when no error
            ' was set.
            If type = clsCom.ErrorType.NONE Then
                ErrType = clsCom.ErrorType.NONE
                ErrCode = 0
                ErrDescription = ""
                Exit Sub
            ElseIf ErrType <> clsCom.ErrorType.NONE Then
                Exit Sub
            End If

            ErrType = type
            ErrCode = code
            ErrDescription = message
        End SyncLock

    End Sub

    ''' <summary>
    ''' Each line error becomes an APPLICATION code, and any other kind maps to ERR_OTHER. Only the
    ''' first error is kept, so a line error during a read can hide a later timeout, and an earlier
    ''' error hides the line error.
    ''' </summary>
    Private Sub comPort_ErrorReceived(ByVal sender As Object, ByVal e As System.IO.Ports.SerialErrorReceivedEventArgs) Handles comPort.ErrorReceived
        Select Case e.EventType
            Case IO.Ports.SerialError.Frame
                SetError(clsCom.ErrorType.APPLICATION, clsCom.ERR_FRAME, "")
            Case IO.Ports.SerialError.Overrun
                SetError(clsCom.ErrorType.APPLICATION, clsCom.ERR_OVERRUN, "")
            Case IO.Ports.SerialError.RXOver
                SetError(clsCom.ErrorType.APPLICATION, clsCom.ERR_RXOVER, "")
            Case IO.Ports.SerialError.RXParity
                SetError(clsCom.ErrorType.APPLICATION, clsCom.ERR_RXPARITY, "")
            Case IO.Ports.SerialError.TXFull
                SetError(clsCom.ErrorType.APPLICATION, clsCom.ERR_TXFULL, "")
            Case Else
                SetError(clsCom.ErrorType.APPLICATION, clsCom.ERR_OTHER, "")
        End Select
    End Sub

End Class
