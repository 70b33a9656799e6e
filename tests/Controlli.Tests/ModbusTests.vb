''' <summary>
''' clsModbus against a module the test plays itself on the other end of a pseudo-terminal pair.
''' </summary>
Public Class ModbusTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance for each test, so each test gets its own folder, socat pair and
    ''' ports, and Dispose removes them.
    ''' </summary>
    Private ReadOnly cartella As String = IO.Path.Combine(IO.Path.GetTempPath(), "mbtest" & Guid.NewGuid().ToString("N"))
    Private ReadOnly socat As Process
    Private ReadOnly modulo As SerialPort
    Private ReadOnly ser As New Controlli.clsSeriale
    Private ReadOnly rtu As New Controlli.clsModbus
    Private ReadOnly linea As String = IO.Path.Combine(cartella, "a")
    ''' <summary>
    ''' These are shared with Ascolta on the pool thread. Gioca sets them before Task.Run, which
    ''' makes the values visible there.
    ''' </summary>
    Private n As Integer, risposta As Byte(), silenzi As Integer

    Public Sub New()
        IO.Directory.CreateDirectory(cartella)
        Dim a As String = linea, b As String = IO.Path.Combine(cartella, "b")
        ' socat joins two raw pseudo-terminals without echo: a is the program's end and b is the
        ' end the test plays as the module.
        socat = Process.Start("socat", String.Format("pty,link={0},raw,echo=0 pty,link={1},raw,echo=0", a, b))
        ' This waits up to 5 s for both links. If they never appear, Serial_Open below throws.
        Dim limite As Date = Date.Now.AddSeconds(5)
        While Not (IO.File.Exists(a) AndAlso IO.File.Exists(b)) AndAlso Date.Now < limite
            Threading.Thread.Sleep(20)
        End While
        ser.Serial_Open(a, 9600, Parity.None, 8, StopBits.One, 300, Handshake.None)
        rtu.Modbus_setSerial(ser)
        rtu.Address = 1
        rtu.Timeout = 300
        ' The retry theory below expects three requests on the line when no valid reply ever
        ' comes.
        rtu.nRetry = 3
        modulo = New SerialPort(b, 9600, Parity.None, 8, StopBits.One)
        modulo.Open()
    End Sub

    ''' <summary>Plays the module: reads each request of n bytes and answers risposta to it, after the first silenzi tries (Nothing = silence).</summary>
    Private Function Gioca(ByVal n As Integer, ByVal risposta As Byte(), Optional ByVal silenzi As Integer = 0) As Task(Of List(Of Byte()))
        Me.n = n
        Me.risposta = risposta
        Me.silenzi = silenzi
        ' The listener starts before the call under test, so no request is missed. Reading
        ' t.Result blocks until its 1.5 s window ends.
        Return Task.Run(AddressOf Ascolta)
    End Function

    Private Function Ascolta() As List(Of Byte())
        Dim richieste As New List(Of Byte())
        ' It listens for the whole window, whatever arrives, so late retries are counted as well.
        Dim limite As Date = Date.Now.AddSeconds(1.5)
        Dim buf As New List(Of Byte)
        While Date.Now < limite
            If modulo.BytesToRead > 0 Then
                buf.Add(CByte(modulo.ReadByte()))
                ' Requests are split only by count. A request of another length would be cut
                ' wrongly, and no CRC is checked.
                If buf.Count = n Then
                    richieste.Add(buf.ToArray())
                    buf.Clear()
                    ' With silenzi = 1, the first request goes unanswered and the second gets the
                    ' reply, so two requests are counted.
                    If richieste.Count > silenzi AndAlso risposta IsNot Nothing Then modulo.Write(risposta, 0, risposta.Length)
                End If
            Else
                Threading.Thread.Sleep(2)
            End If
        End While
        Return richieste
    End Function

    Private Shared Function ConCRC(ByVal ParamArray b As Byte()) As Byte()
        ' This CRC comes from the code under test. The fixed bytes asserted below (C4 0B, 98 0B,
        ' 92 30) check the CRC independently.
        Dim crc As Integer = Controlli.clsModbus.CRC16(b, b.Length)
        Return b.Concat(New Byte() {CByte(crc And 255), CByte(crc >> 8)}).ToArray()
    End Function

    <Fact>
    Public Sub Lettura03_FrameECRC_RestituisceIRegistri()
        ' A byte count of 4 is followed by 00 0A and 01 02, which read as 10 and 258.
        Dim t = Gioca(8, ConCRC(1, 3, 4, 0, 10, 1, 2))
        Assert.Equal(New Integer() {10, 258}, rtu.Read_Holding_Registers(0, 2))
        Assert.Equal(New Byte() {1, 3, 0, 0, 0, 2, &HC4, &HB}, t.Result(0))
    End Sub

    <Fact>
    Public Sub Scrittura06e16_FrameECRC_RestituisconoLaRisposta()
        Dim t = Gioca(8, New Byte() {1, 6, 0, 1, 0, 3, &H98, &HB})
        Assert.Equal(8, rtu.Write_Single_Register(1, 3).Length)
        Assert.Equal(New Byte() {1, 6, 0, 1, 0, 3, &H98, &HB}, t.Result(0))
        ' A function 16 request is 13 bytes: 7 header bytes, 4 data bytes and 2 CRC bytes. The
        ' reply echoes the address and the count.
        t = Gioca(13, ConCRC(1, 16, 0, 1, 0, 2))
        Assert.Equal(8, rtu.Write_Multiple_Register(1, 2, New Integer() {10, 258}).Length)
        Assert.Equal(New Byte() {1, 16, 0, 1, 0, 2, 4, 0, 10, 1, 2, &H92, &H30}, t.Result(0))
    End Sub

    <Fact>
    Public Sub Ripetizione_UnaRispostaMancataVieneRitentata()
        Dim t = Gioca(8, ConCRC(1, 3, 2, 0, 7), 1)
        Assert.Equal(New Integer() {7}, rtu.Read_Holding_Registers(5, 1))
        Assert.Equal(2, t.Result.Count)
    End Sub

    <Theory>
    <InlineData("silenzio", 3)>
    <InlineData("crc", 3)>
    <InlineData("eccezione", 1)>
    Public Sub RispostaMancataErrataOEccezione_DaArrayVuoto(ByVal caso As String, ByVal tentativi As Integer)
        Dim risposta As Byte() = Nothing
        Select Case caso
            ' A reply with a zero CRC fails the check and is retried like silence. An exception
            ' reply (83h) ends the call after one request.
            Case "crc" : risposta = New Byte() {1, 3, 2, 0, 7, 0, 0}
            Case "eccezione" : risposta = ConCRC(1, &H83, 2)
        End Select
        Dim t = Gioca(8, risposta)
        Assert.Empty(rtu.Read_Holding_Registers(5, 1))
        Assert.Equal(tentativi, t.Result.Count)
    End Sub

    <Fact>
    Public Sub PortaChiusa_SiRiapreConLeUltimeImpostazioni()
        ' The port is closed behind clsModbus, which must reopen it with the settings of the last
        ' Serial_Open.
        ser.Serial_Close()
        Dim t = Gioca(8, ConCRC(1, 6, 0, 21, 0, 1))
        Assert.NotEmpty(rtu.Write_Single_Register(21, 1))
        Assert.True(ser.Serial_isOpen())
    End Sub

    <Fact>
    Public Sub ParitaPariEDispari_LaLineaSiApreDueVolteELegge()
        ' Each parity is opened twice, so a reopen with unchanged settings after a close is also
        ' exercised.
        For Each p As Parity In New Parity() {Parity.Even, Parity.Even, Parity.Odd, Parity.Odd}
            ser.Serial_Close()
            ser.Serial_Open(linea, 9600, p, 8, StopBits.One, 300, Handshake.None)
            Dim t = Gioca(8, ConCRC(1, 3, 2, 0, 7))
            Assert.Equal(New Integer() {7}, rtu.Read_Holding_Registers(5, 1))
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Killing socat removes both pseudo-terminals and their links before the folder is
        ' deleted.
        socat.Kill()
        socat.WaitForExit()
        IO.Directory.Delete(cartella, True)
    End Sub
End Class
