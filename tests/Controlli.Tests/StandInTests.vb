''' <summary>
''' The module stand-in of each model through the line, with clsModbus set up as the programs set
''' it up: the identity the program checks, then a configuration written as the program writes it
''' (with the model's command registers) and read back.
''' </summary>
Public Class StandInTests
    <Theory>
    <InlineData("DIN", 10)>
    <InlineData("DOUT", 13)>
    <InlineData("T121", &H38)>
    <InlineData("T120", &H27)>
    <InlineData("K120", &H24)>
    <InlineData("K121", &H3E)>
    Public Sub IdentitaEConfigurazione(ByVal modello As String, ByVal id As Integer)
        Using linea As New LineaModulo(modello)
            Dim mCom As New Controlli.clsSeriale
            Dim mRtu As New Controlli.clsModbus
            mCom.Serial_Open(linea.Porta, "9600", Parity.None, 8, StopBits.One, 300, Handshake.None)
            mRtu.Modbus_setSerial(mCom)
            mRtu.nRetry = 3
            mRtu.Address = 1D
            mRtu.Timeout = 300
            Assert.Equal(id, mRtu.Read_Holding_Registers(0, 1)(0) \ 256)
            Dim cfg As Integer() = {}
            Select Case modello
                Case "DIN"
                    Assert.NotEmpty(mRtu.Write_Single_Register(81, &H3412))
                    Assert.NotEmpty(mRtu.Write_Single_Register(21, 1))
                    Assert.Equal(New Integer() {&H3412}, mRtu.Read_Holding_Registers(17, 1))
                Case "DOUT"
                    Assert.NotEmpty(mRtu.Write_Single_Register(12, 120))
                    Assert.NotEmpty(mRtu.Write_Single_Register(23, &HC1A0))
                    Assert.NotEmpty(mRtu.Write_Single_Register(23, &HBDAC))
                    Assert.Equal(New Integer() {120}, mRtu.Read_Holding_Registers(12, 1))
                Case "T121", "K121"
                    cfg = New Integer() {65336, 1505, &H100, 2, &H3F80, 0, 0}
                    Dim b As Byte() = cfg.Take(6).SelectMany(Function(v) New Byte() {CByte(v >> 8), CByte(v And 255)}).ToArray()
                    cfg(6) = Controlli.clsModbus.CRC16(b, 12)
                    Assert.NotEmpty(mRtu.Write_Single_Register(64, &HAAAA))
                    Assert.NotEmpty(mRtu.Write_Multiple_Register(256, 7, cfg))
                    Assert.NotEmpty(mRtu.Write_Single_Register(27, &H8000))
                    Assert.Equal(cfg, mRtu.Read_Holding_Registers(256, 7))
                Case Else
                    cfg = New Integer() {65336, 1505, &H900, 1, &H3F80, 0}
                    Assert.NotEmpty(mRtu.Write_Multiple_Register(37, 6, cfg))
                    Assert.NotEmpty(mRtu.Write_Single_Register(64, &HCCCC))
                    Assert.NotEmpty(mRtu.Write_Single_Register(27, &H8000))
                    Assert.Equal(cfg, mRtu.Read_Holding_Registers(37, 6))
            End Select
            mCom.Serial_Close()
        End Using
    End Sub
End Class
