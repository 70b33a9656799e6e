' Stand-in for the field modules the three programs configure: a Modbus RTU slave on standard
' input/output (socat's EXEC: peer of the pseudo-terminal that plays the serial line).
'   mono ModuleSim.exe <T121|T120|K120|K121|DIN|DOUT> [address]
' It answers functions 03, 06 and 16 at its own address (default 1) from its own register state,
' keeps every write, carries out the command registers the programs write and moves the live
' values with time. Frames with a bad CRC or for another address get no reply.
Module ModuleSim
    Private modello As String
    Private indirizzo As Integer = 1
    Private reg(65535) As Integer
    Private eeprom(65535) As Integer
    Private orologio As Stopwatch = Stopwatch.StartNew()
    Private passo As Long = 0

    Sub Main(ByVal args() As String)
        If args.Length = 0 Then
            Console.Error.WriteLine("uso: ModuleSim <T121|T120|K120|K121|DIN|DOUT> [indirizzo]")
            Environment.Exit(2)
        End If
        modello = args(0).ToUpperInvariant()
        If args.Length > 1 Then indirizzo = CInt(args(1))
        Inizializza()
        Console.Error.WriteLine("ModuleSim " & modello & " " & indirizzo & " pronto")
        Dim ingresso As IO.Stream = Console.OpenStandardInput()
        Dim uscita As IO.Stream = Console.OpenStandardOutput()
        Dim buf As New List(Of Byte)
        Dim blocco(511) As Byte
        Dim ultimo As Long = 0
        Do
            Dim n As Integer = ingresso.Read(blocco, 0, blocco.Length)
            If n <= 0 Then Exit Do
            ' A silence longer than a frame gap ends whatever came before: a new frame starts.
            If orologio.ElapsedMilliseconds - ultimo > 30 Then buf.Clear()
            ultimo = orologio.ElapsedMilliseconds
            For i As Integer = 0 To n - 1
                buf.Add(blocco(i))
            Next
            Do
                Dim lung As Integer = LunghezzaTrama(buf)
                If lung = 0 OrElse buf.Count < lung Then Exit Do
                Dim trama As Byte() = buf.GetRange(0, lung).ToArray()
                If Crc16(trama, lung - 2) <> trama(lung - 2) + 256 * trama(lung - 1) Then
                    buf.RemoveAt(0)
                    Continue Do
                End If
                buf.RemoveRange(0, lung)
                If trama(0) = indirizzo Then
                    Dim risposta As Byte() = Rispondi(trama)
                    uscita.Write(risposta, 0, risposta.Length)
                    uscita.Flush()
                End If
            Loop
            If buf.Count > 300 Then buf.Clear()
        Loop
    End Sub

    ''' <summary>Length of the request at the head of buf (0 while it cannot be told yet).</summary>
    Private Function LunghezzaTrama(ByVal buf As List(Of Byte)) As Integer
        If buf.Count < 2 Then Return 0
        Select Case buf(1)
            Case 3, 6
                Return 8
            Case 16
                If buf.Count < 7 Then Return 0
                Return 9 + buf(6)
            Case Else
                ' Unknown function: the frame ends where a CRC fits.
                For n As Integer = 4 To buf.Count
                    If Crc16(buf.ToArray(), n - 2) = buf(n - 2) + 256 * buf(n - 1) Then Return n
                Next
                Return 0
        End Select
    End Function

    Private Function Rispondi(ByVal t As Byte()) As Byte()
        Avanza()
        Dim r As New List(Of Byte)(New Byte() {t(0), t(1)})
        Dim primo As Integer = t(2) * 256 + t(3)
        Dim quanti As Integer = t(4) * 256 + t(5)
        Select Case t(1)
            Case 3
                If quanti < 1 OrElse quanti > 125 OrElse primo + quanti > 65536 Then Return Eccezione(t, 3)
                r.Add(CByte(2 * quanti))
                For i As Integer = primo To primo + quanti - 1
                    r.Add(CByte((reg(i) >> 8) And 255))
                    r.Add(CByte(reg(i) And 255))
                Next
            Case 6, 16
                Dim valori As New List(Of Integer)
                If t(1) = 6 Then
                    valori.Add(quanti)
                Else
                    If quanti < 1 OrElse quanti > 123 OrElse t(6) <> 2 * quanti OrElse primo + quanti > 65536 Then Return Eccezione(t, 3)
                    For i As Integer = 0 To quanti - 1
                        valori.Add(t(7 + 2 * i) * 256 + t(8 + 2 * i))
                    Next
                End If
                Dim prima(valori.Count - 1) As Integer
                Array.Copy(reg, primo, prima, 0, valori.Count)
                valori.CopyTo(reg, primo)
                Dim rifiuto As Byte = Rifiuta(primo, valori.Count)
                If rifiuto <> 0 Then
                    prima.CopyTo(reg, primo)
                    Return Eccezione(t, rifiuto)
                End If
                Scritto(primo, valori.Count)
                r.AddRange(New Byte() {t(2), t(3), t(4), t(5)})
            Case Else
                Return Eccezione(t, 1)
        End Select
        Return ConCrc(r)
    End Function

    Private Function Eccezione(ByVal t As Byte(), ByVal codice As Byte) As Byte()
        Return ConCrc(New List(Of Byte)(New Byte() {t(0), CByte(t(1) Or 128), codice}))
    End Function

    Private Function ConCrc(ByVal r As List(Of Byte)) As Byte()
        Dim crc As Integer = Crc16(r.ToArray(), r.Count)
        r.Add(CByte(crc And 255))
        r.Add(CByte(crc >> 8))
        Return r.ToArray()
    End Function

    Private Function Crc16(ByVal b As Byte(), ByVal n As Integer) As Integer
        Dim crc As Integer = &HFFFF
        For i As Integer = 0 To n - 1
            crc = crc Xor b(i)
            For j As Integer = 1 To 8
                crc = IIf((crc And 1) <> 0, (crc >> 1) Xor &HA001, crc >> 1)
            Next
        Next
        Return crc
    End Function

    ''' <summary>Starting state: identity, firmware, a valid configuration, serial number.</summary>
    Private Sub Inizializza()
        Select Case modello
            Case "DIN"
                reg(0) = &HA00                      ' identity 10
                reg(2) = 65530                      ' totalizer 1 close to its overflow
                reg(17) = &H201                     ' measure 1 on input 1, measure 2 on input 2, frequency
                reg(18) = 10                        ' filter time
                reg(19) = 0                         ' flags
                reg(20) = 5 * 256 + indirizzo       ' baud code 5, address
                reg(22) = 1                         ' Modbus settings from the DIP switches
                reg(23) = 1800                      ' firmware release (>= 1741)
                For i As Integer = 0 To 3
                    reg(81 + i) = reg(17 + i)
                Next
            Case "DOUT"
                reg(0) = &HD00                      ' identity 13
                reg(3) = &H200                      ' short circuit latched on output 10
                reg(8) = 240                        ' supply 24.0 V
                reg(9) = indirizzo * 256            ' address, parity None
                reg(10) = 4 * 256 + 5               ' baud code 4, response delay 5
                reg(11) = 2                         ' supply diagnostic on
                reg(14) = &H3FF                     ' diagnostics on for every output
                reg(15) = 30 * 256 + 200            ' short-circuit delay 1 (x30), threshold 20.0 V
                reg(22) = 800                       ' firmware release (> 745)
                reg(24) = 1                         ' Modbus settings from the DIP switches
            Case "T121", "K121", "T120", "K120"
                reg(0) = IIf(modello = "T121", &H3803, IIf(modello = "K121", &H3E03, IIf(modello = "T120", &H2703, &H2403)))
                reg(1) = 1750                       ' firmware (T121: >= 1722 is the new firmware)
                reg(35) = &H12                      ' serial number
                reg(36) = &H3400 + Array.IndexOf(New String() {"T121", "T120", "K120", "K121"}, modello)
                SetFloat(18, 1.25F)                 ' lead resistance seen by the 2-wire calibration
                reg(47) = 25 * 256                  ' cold junction 25.0 C
                If modello = "K120" Then reg(28) = &H2481 ' DIP switches: dip1 = 24h, dip2 = 81h
                If modello.EndsWith("120") Then
                    reg(37) = 0 : reg(38) = 1000    ' scale 0.0 .. 100.0
                Else
                    reg(256) = 0 : reg(257) = 1000  ' scale 0.0 .. 100.0
                    reg(258) = IIf(modello = "T121", &H20, 0) ' configuration bits (20h: new firmware)
                    reg(262) = CrcConfigurazione()  ' CRC16 of 256-261
                    reg(263) = 3600 : reg(49) = 3600 ' mA on fail (read back at 31h)
                    reg(272) = &H101 : reg(273) = &H100 ' linearisation table: Pt100 (type 1, id 0)
                    For i As Integer = &H185 To &H1A4
                        reg(i) = &HFFFF                 ' no tag
                    Next
                End If
            Case Else
                Console.Error.WriteLine("modello sconosciuto: " & modello)
                Environment.Exit(2)
        End Select
        Array.Copy(reg, eeprom, reg.Length)
    End Sub

    ''' <summary>Moves the live values: one step every 250 ms since the start.</summary>
    Private Sub Avanza()
        Dim ora As Long = orologio.ElapsedMilliseconds \ 250
        While passo < ora
            passo += 1
            Select Case modello
                Case "DIN"
                    ' Input i (0-9) toggles every i+1 steps; a rising edge counts on its totalizer.
                    Dim prima As Integer = reg(1)
                    Dim stato As Integer = 0
                    For i As Integer = 0 To 9
                        If (passo \ (i + 1)) Mod 2 = 1 Then stato = stato Or (1 << i)
                    Next
                    reg(1) = stato
                    Dim fronti As Integer = stato And Not prima
                    For i As Integer = 0 To 7
                        If (fronti And (1 << i)) <> 0 Then
                            reg(2 + i) = (reg(2 + i) + 1) And &HFFFF
                            If reg(2 + i) = 0 Then reg(14) = reg(14) Or (1 << i)
                        End If
                    Next
                    For i As Integer = 8 To 9
                        If (fronti And (1 << i)) <> 0 Then
                            Dim b As Integer = 10 + 2 * (i - 8)
                            Dim v As Long = (reg(b) + 65536L * reg(b + 1) + 1) And &HFFFFFFFFL
                            reg(b) = CInt(v And &HFFFF)
                            reg(b + 1) = CInt(v >> 16)
                        End If
                    Next
                    ' Measures 1 and 2 on the input and type chosen in register 17 (input k has
                    ' a period of 500*k ms): frequency in mHz, period, TON, TOFF in ms.
                    For m As Integer = 0 To 1
                        Dim campo As Integer = (reg(17) >> (8 * m)) And &HFF
                        Dim k As Integer = Math.Max(1, campo And &HF)
                        Dim valore As Integer
                        Select Case campo >> 4
                            Case 0 : valore = 2000 \ k
                            Case 1 : valore = 500 * k
                            Case Else : valore = 250 * k
                        End Select
                        reg(15 + m) = valore + CInt(passo Mod 3)
                    Next
                Case "DOUT"
                    ' Supply swings between 18.0 and 25.0 V; bit 6 of the status reports it below
                    ' the threshold (low byte of register 15) while the supply diagnostic is on.
                    Dim fase As Integer = CInt(passo Mod 28)
                    reg(8) = 180 + 5 * IIf(fase < 14, fase, 28 - fase)
                    If (reg(11) And 2) <> 0 AndAlso reg(8) < (reg(15) And &HFF) Then
                        reg(1) = reg(1) Or &H40
                    Else
                        reg(1) = reg(1) And Not &H40
                    End If
                Case Else
                    ' The measurement (22-23) sweeps the configured scale and 10% beyond it
                    ' (status 26: 100h below, 200h above), plus the configured offset; the output
                    ' (24, uA) follows it unless 27 bit 200h (manual output) holds the written one.
                    ' Scales are in tenths, but in units for a T121/K121 input of type 6 or 7 (273 high byte).
                    Dim cfg As Integer = IIf(modello.EndsWith("120"), 37, 256)
                    Dim decimi As Double = IIf(cfg = 256 AndAlso (reg(273) \ 256 = 6 OrElse reg(273) \ 256 = 7), 1, 10)
                    Dim min As Double = Segno(reg(cfg)) / decimi, max As Double = Segno(reg(cfg + 1)) / decimi
                    Dim frazione As Double = 0.5 + 0.6 * Math.Sin(passo * Math.PI / 80)
                    SetFloat(22, CSng(min + (max - min) * frazione + GetFloat(cfg + 4)))
                    reg(26) = IIf(frazione < 0, &H100, 0) Or IIf(frazione > 1, &H200, 0)
                    If (reg(cfg + 2) And &H400) <> 0 Then frazione = 1 - frazione
                    If (reg(27) And &H200) = 0 Then reg(24) = CInt(4000 + 16000 * Math.Max(-0.0125, Math.Min(1.03, frazione)))
                    reg(47) = 25 * 256 + CInt(64 * Math.Sin(passo * Math.PI / 40))
                    SetFloat(18, CSng(1.25 + 0.01 * (passo Mod 3) - GetFloat(41)))
            End Select
        End While
    End Sub

    ''' <summary>What a write asks beyond storing the values: command registers.</summary>
    Private Sub Scritto(ByVal primo As Integer, ByVal quanti As Integer)
        Dim ultimo As Integer = primo + quanti - 1
        Select Case modello
            Case "DIN"
                ' A preset totalizer starts over without its overflow flag.
                For i As Integer = Math.Max(primo, 2) To Math.Min(ultimo, 13)
                    reg(14) = reg(14) And Not (1 << IIf(i <= 9, i - 2, 8 + (i - 10) \ 2))
                Next
                ' 21 = 1: the configuration written at 81-84 is applied and read back at 17-20.
                If primo <= 21 AndAlso ultimo >= 21 AndAlso reg(21) = 1 Then
                    For i As Integer = 0 To 3
                        reg(17 + i) = reg(81 + i)
                    Next
                    reg(21) = 0
                End If
            Case "DOUT"
                ' 23 = C1A0h stores the configuration (4, 9-12, 14-15), BDACh loads it back.
                If primo <= 23 AndAlso ultimo >= 23 Then
                    For Each r As Integer In New Integer() {4, 9, 10, 11, 12, 14, 15}
                        If reg(23) = &HC1A0 Then eeprom(r) = reg(r)
                        If reg(23) = &HBDAC Then reg(r) = eeprom(r)
                    Next
                End If
            Case "T121", "K121"
                ' 263 (mA on fail) is read back at 31h; 27 bit 8000h applies the configuration
                ' and ends the configuration mode that 64 = AAAAh opened.
                If primo <= 263 AndAlso ultimo >= 263 Then reg(49) = reg(263)
                If primo <= 27 AndAlso ultimo >= 27 AndAlso (reg(27) And &H8000) <> 0 Then
                    reg(27) = reg(27) And &H7FFF
                    reg(64) = 0
                End If
            Case "T120", "K120"
                ' 64 = CCCCh stores the configuration 37-42; 27 bit 8000h restarts with the stored one.
                If primo <= 64 AndAlso ultimo >= 64 AndAlso reg(64) = &HCCCC Then
                    Array.Copy(reg, 37, eeprom, 37, 6)
                    reg(64) = 0
                End If
                If primo <= 27 AndAlso ultimo >= 27 AndAlso (reg(27) And &H8000) <> 0 Then
                    reg(27) = reg(27) And &H7FFF
                    Array.Copy(eeprom, 37, reg, 37, 6)
                End If
        End Select
    End Sub

    ''' <summary>Exception code for a write the module refuses (0 = kept).</summary>
    Private Function Rifiuta(ByVal primo As Integer, ByVal quanti As Integer) As Byte
        Dim ultimo As Integer = primo + quanti - 1
        If modello = "T121" OrElse modello = "K121" Then
            ' Configuration, table and tag (256-420) only in configuration mode (64 = AAAAh),
            ' and the configuration block only with its CRC16 at 262.
            If primo <= &H1A4 AndAlso ultimo >= 256 AndAlso reg(64) <> &HAAAA Then Return 4
            If primo <= 262 AndAlso ultimo >= 262 AndAlso reg(262) <> CrcConfigurazione() Then Return 3
        End If
        Return 0
    End Function

    ''' <summary>CRC16 of registers 256-261, each register high byte first, as EasyLP computes it.</summary>
    Private Function CrcConfigurazione() As Integer
        Dim b(11) As Byte
        For i As Integer = 0 To 5
            b(2 * i) = CByte(reg(256 + i) >> 8)
            b(2 * i + 1) = CByte(reg(256 + i) And 255)
        Next
        Return Crc16(b, 12)
    End Function

    ''' <summary>A register read as a signed 16-bit number.</summary>
    Private Function Segno(ByVal v As Integer) As Integer
        Return IIf(v > 32767, v - 65536, v)
    End Function

    ''' <summary>Floats take two registers, high word first.</summary>
    Private Function GetFloat(ByVal r As Integer) As Single
        Return BitConverter.ToSingle(New Byte() {CByte(reg(r + 1) And 255), CByte(reg(r + 1) >> 8), CByte(reg(r) And 255), CByte(reg(r) >> 8)}, 0)
    End Function

    Private Sub SetFloat(ByVal r As Integer, ByVal v As Single)
        Dim b As Byte() = BitConverter.GetBytes(v)
        reg(r) = b(3) * 256 + b(2)
        reg(r + 1) = b(1) * 256 + b(0)
    End Sub
End Module
