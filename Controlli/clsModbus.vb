''' <summary>
''' Modbus RTU master over a clsSeriale: functions 03, 06 and 16. Each request is tried nRetry
''' times, each try waiting up to Timeout ms for the reply; no reply, a bad CRC or an exception
''' reply give an empty array.
''' </summary>
Public Class clsModbus
    ''' <summary>
    ''' Builds Modbus RTU request frames from a function code and big-endian fields, appends the CRC
    ''' and exchanges them over the port held in ser, which Modbus_setSerial must set before any
    ''' request. Each public function only builds its PDU and the expected reply length, then hands
    ''' both to Richiesta. Richiesta does the framing, sending, waiting and checking.
    ''' Read_Holding_Registers then decodes the reply's data bytes into register values.
    ''' </summary>
    Private ser As clsSeriale
    Public Address As Byte = 1
    Public Timeout As Integer = 300
    Public nRetry As Integer = 1

    Public Sub Modbus_setSerial(ByVal s As clsSeriale)
        ser = s
    End Sub

    Public Function Read_Holding_Registers(ByVal start As Integer, ByVal count As Integer) As Integer()
        Dim r As Byte() = Richiesta(New Byte() {3, CByte(start >> 8), CByte(start And 255), CByte(count >> 8), CByte(count And 255)}, 5 + 2 * count)
        ' The element count is (reply length - 5) \ 2, so a 7-byte reply for one register gives
        ' one element. An empty reply gives Max(0, -5) \ 2 - 1 = -1, which is an empty array.
        Dim regs(Math.Max(0, r.Length - 5) \ 2 - 1) As Integer
        For i As Integer = 0 To regs.Length - 1
            ' Data starts after the address, function and byte count, and each register arrives
            ' high byte first.
            regs(i) = r(3 + 2 * i) * 256 + r(4 + 2 * i)
        Next
        Return regs
    End Function

    Public Function Write_Single_Register(ByVal reg As Integer, ByVal value As Integer) As Byte()
        Return Richiesta(New Byte() {6, CByte(reg >> 8), CByte(reg And 255), CByte((value >> 8) And 255), CByte(value And 255)}, 8)
    End Function

    Public Function Write_Multiple_Register(ByVal start As Integer, ByVal count As Integer, ByVal values As Integer()) As Byte()
        ' The sixth byte is the data byte count, two per register. values must hold at least count
        ' entries.
        Dim pdu As New List(Of Byte)(New Byte() {16, CByte(start >> 8), CByte(start And 255), CByte(count >> 8), CByte(count And 255), CByte(2 * count)})
        For i As Integer = 0 To count - 1
            pdu.Add(CByte((values(i) >> 8) And 255))
            pdu.Add(CByte(values(i) And 255))
        Next
        ' The normal reply echoes the address, function, start and count, plus the CRC: eight
        ' bytes.
        Return Richiesta(pdu.ToArray(), 8)
    End Function

    Public Shared Function CRC16(ByVal b As Byte(), ByVal n As Integer) As Integer
        ' Starts at &HFFFF, then for each bit shifts right, XORing &HA001 whenever the dropped bit
        ' was 1.
        Dim crc As Integer = &HFFFF
        For i As Integer = 0 To n - 1
            crc = crc Xor b(i)
            For j As Integer = 1 To 8
                crc = IIf((crc And 1) <> 0, (crc >> 1) Xor &HA001, crc >> 1)
            Next
        Next
        Return crc
    End Function

    ''' <summary>Sends address + pdu + CRC and returns the whole reply frame, or an empty array.</summary>
    Private Function Richiesta(ByVal pdu As Byte(), ByVal lungRisposta As Integer) As Byte()
        Dim frame(pdu.Length + 2) As Byte
        frame(0) = Address
        pdu.CopyTo(frame, 1)
        Dim crc As Integer = CRC16(frame, pdu.Length + 1)
        ' The CRC goes low byte first, the same order the reply check below expects.
        frame(pdu.Length + 1) = CByte(crc And 255)
        frame(pdu.Length + 2) = CByte(crc >> 8)
        ' At least one try runs even when nRetry is 0 or negative. An exception thrown during a
        ' try just moves on to the next try.
        For tentativo As Integer = 1 To Math.Max(1, nRetry)
            Try
                ser.Riapri()
                Dim p As SerialPort = ser.Porta
                ' Stale bytes are dropped so that the reply read starts with this frame's answer.
                p.DiscardInBuffer()
                p.Write(frame, 0, frame.Length)
                Dim r(lungRisposta - 1) As Byte
                Dim n As Integer = 0
                Dim limite As Date = Date.Now.AddMilliseconds(Timeout)
                While n < lungRisposta AndAlso Date.Now < limite
                    If p.BytesToRead > 0 Then
                        n += p.Read(r, n, Math.Min(p.BytesToRead, lungRisposta - n))
                        ' An exception reply is five bytes long: address, function + 128, code, CRC.
                        If n >= 5 AndAlso (r(1) And 128) <> 0 Then Exit While
                    Else
                        Threading.Thread.Sleep(2)
                    End If
                End While
                If n = lungRisposta AndAlso r(0) = Address AndAlso r(1) = pdu(0) AndAlso CRC16(r, n - 2) = r(n - 2) + 256 * r(n - 1) Then
                    Return r
                End If
                ' An exception reply ends the retries at once, unlike a timeout or a bad CRC.
                If n >= 5 AndAlso (r(1) And 128) <> 0 Then Return New Byte() {}
            Catch ex As Exception
            End Try
        Next
        Return New Byte() {}
    End Function
End Class
