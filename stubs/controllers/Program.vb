' Stand-in for the temperature controllers (E5CC, E5CN) and density meters (SDC15) on the
' serial line. It serves one end of a pty pair as Modbus RTU slaves: functions 03 (read), 06
' (write one) and 10 (write many), CRC-16, one register table per configured unit holding the
' addresses the driver library uses for that model. An address outside the table gets exception
' 02; a unit that is not configured gets no answer. Each request is logged on stdout as
' "unit function address values".
'   controllers <pty path> <unit>:<model> ...      e.g. controllers /tmp/units 1:E5CC 2:E5CN 7:SDC15
Imports System.IO

Module Program

    Private Class Unit
        Public Model As String
        Public Registers As New Dictionary(Of Integer, Integer)
    End Class

    Private ReadOnly mUnits As New Dictionary(Of Integer, Unit)

    Function Main(ByVal args() As String) As Integer
        If args.Length < 2 Then
            Console.Error.WriteLine("usage: controllers <pty path> <unit>:<E5CC|E5CN|SDC15> ...")
            Return 2
        End If
        For Each arg As String In args.Skip(1)
            Dim parts() As String = arg.Split(":"c)
            mUnits(Integer.Parse(parts(0))) = NewUnit(parts(1).ToUpperInvariant())
        Next

        Using port As New FileStream(args(0), FileMode.Open, FileAccess.ReadWrite, FileShare.ReadWrite, 1)
            Dim buffer As New List(Of Byte)
            Dim chunk(255) As Byte
            Do
                Dim n As Integer = port.Read(chunk, 0, chunk.Length)
                If n <= 0 Then Return 0
                buffer.AddRange(chunk.Take(n))
                Do While buffer.Count >= 8
                    Dim length As Integer = If(buffer(1) = &H10, 9 + buffer(6), 8)
                    If buffer.Count < length Then Exit Do
                    Dim frame() As Byte = buffer.Take(length).ToArray()
                    If Crc(frame, length - 2) <> (frame(length - 2) Or (CInt(frame(length - 1)) << 8)) Then
                        buffer.RemoveAt(0)        ' out of step: look for the next frame start
                        Continue Do
                    End If
                    buffer.RemoveRange(0, length)
                    Dim reply() As Byte = Answer(frame)
                    If reply IsNot Nothing Then
                        port.Write(reply, 0, reply.Length)
                        port.Flush()
                    End If
                Loop
            Loop
        End Using
    End Function

    Private Function NewUnit(ByVal model As String) As Unit
        Dim u As New Unit With {.Model = model}
        If model = "SDC15" Then
            u.Registers(&H238D) = 100          ' PV 10.0
            u.Registers(&H238E) = 150          ' SV 15.0
            u.Registers(&H1389) = 0            ' protect
        Else
            u.Registers(&H2000) = 200          ' PV 20.0
            u.Registers(&H2103) = 250          ' SV 25.0
            For a As Integer = &H2500 To &H2502
                u.Registers(a) = 0             ' protect
            Next
            u.Registers(&H2723) = 10           ' revision coefficient 1.0
            u.Registers(&H2A00) = 80           ' P 8.0
            u.Registers(&H2A01) = 233          ' I
            u.Registers(&H2A02) = 40           ' D
            u.Registers(&H2406) = 0            ' status, low word
            u.Registers(&H2407) = 0            ' status, high word (AT running: &H80)
            u.Registers(&H3010) = 0            ' display character
            u.Registers(If(model = "E5CN", &H3322, &H3309)) = 1     ' decimal point
            If model <> "E5CN" Then u.Registers(&H2700) = 0         ' cooling factor
        End If
        Return u
    End Function

    Private Function Answer(ByVal frame() As Byte) As Byte()
        Dim unitNo As Integer = frame(0), func As Integer = frame(1)
        If Not mUnits.ContainsKey(unitNo) Then Return Nothing
        Dim u As Unit = mUnits(unitNo)
        Dim address As Integer = (CInt(frame(2)) << 8) Or frame(3)
        Dim word As Integer = (CInt(frame(4)) << 8) Or frame(5)
        Console.WriteLine("{0} {1:X2} {2:X4} {3}", unitNo, func, address, BitConverter.ToString(frame, 4, frame.Length - 6))

        Select Case func
            Case &H3
                Dim data As New List(Of Byte) From {CByte(unitNo), CByte(func), CByte(word * 2)}
                For a As Integer = address To address + word - 1
                    If Not u.Registers.ContainsKey(a) Then Return Fault(unitNo, func, 2)
                Next
                For a As Integer = address To address + word - 1
                    If a = &H2000 OrElse a = &H238D Then StepPv(u, a)
                    data.Add(CByte(u.Registers(a) >> 8))
                    data.Add(CByte(u.Registers(a) And &HFF))
                Next
                Return WithCrc(data)
            Case &H6
                If address = 0 Then
                    ' Operation command: high byte 03 is auto-tuning, low byte 01 starts it, 00 stops.
                    If (word >> 8) = 3 AndAlso u.Registers.ContainsKey(&H2407) Then
                        u.Registers(&H2407) = If((word And &HFF) = 1, u.Registers(&H2407) Or &H80, u.Registers(&H2407) And Not &H80)
                    End If
                Else
                    Dim code As Integer = Store(u, address, {word})
                    If code <> 0 Then Return Fault(unitNo, func, code)
                End If
                Return WithCrc(New List(Of Byte)(frame.Take(6)))
            Case &H10
                Dim values(word - 1) As Integer
                For i As Integer = 0 To word - 1
                    values(i) = (CInt(frame(7 + i * 2)) << 8) Or frame(8 + i * 2)
                Next
                Dim code As Integer = Store(u, address, values)
                If code <> 0 Then Return Fault(unitNo, func, code)
                Return WithCrc(New List(Of Byte)(frame.Take(6)))
            Case Else
                Return Fault(unitNo, func, 1)
        End Select
    End Function

    ''' <summary>
    ''' Writes consecutive registers; returns the exception code, 0 when written. An SDC15 is
    ''' written at its read address + &amp;H4000; an E5CN refuses the cooling factor (2700) with 03.
    ''' </summary>
    Private Function Store(ByVal u As Unit, ByVal address As Integer, ByVal values() As Integer) As Integer
        If u.Model = "SDC15" AndAlso address >= &H4000 Then address -= &H4000
        If u.Model = "E5CN" AndAlso address = &H2700 Then Return 3
        For i As Integer = 0 To values.Length - 1
            If Not u.Registers.ContainsKey(address + i) Then Return 2
        Next
        For i As Integer = 0 To values.Length - 1
            u.Registers(address + i) = values(i)
        Next
        Return 0
    End Function

    ''' <summary>
    ''' PV moves 0.5 toward SV on each read, so a running monitor shows change.
    ''' </summary>
    Private Sub StepPv(ByVal u As Unit, ByVal pvAddress As Integer)
        Dim pv As Integer = Signed(u.Registers(pvAddress))
        Dim sv As Integer = Signed(u.Registers(If(pvAddress = &H2000, &H2103, &H238E)))
        pv += Math.Sign(sv - pv) * Math.Min(5, Math.Abs(sv - pv))
        u.Registers(pvAddress) = pv And &HFFFF
    End Sub

    Private Function Signed(ByVal word As Integer) As Integer
        Return If(word > &H7FFF, word - &H10000, word)
    End Function

    Private Function Fault(ByVal unitNo As Integer, ByVal func As Integer, ByVal code As Integer) As Byte()
        Return WithCrc(New List(Of Byte) From {CByte(unitNo), CByte(func Or &H80), CByte(code)})
    End Function

    Private Function WithCrc(ByVal data As List(Of Byte)) As Byte()
        Dim c As Integer = Crc(data.ToArray(), data.Count)
        data.Add(CByte(c And &HFF))
        data.Add(CByte(c >> 8))
        Return data.ToArray()
    End Function

    Private Function Crc(ByVal data() As Byte, ByVal length As Integer) As Integer
        Dim c As Integer = &HFFFF
        For i As Integer = 0 To length - 1
            c = c Xor data(i)
            For bit As Integer = 1 To 8
                c = If((c And 1) <> 0, (c >> 1) Xor &HA001, c >> 1)
            Next
        Next
        Return c
    End Function

End Module
