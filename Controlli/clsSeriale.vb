''' <summary>
''' The one serial port of a program: opens, closes and lists the ports. The settings of the last
''' Serial_Open are kept, so that clsModbus can open the port again when it finds it closed.
''' </summary>
Public Class clsSeriale
    Friend Porta As SerialPort

    Public Function Get_Serial() As String()
        Return SerialPort.GetPortNames()
    End Function

    Public Sub Serial_Open(ByVal porta As String, ByVal baud As Integer, ByVal parita As Parity, ByVal dataBits As Integer, ByVal stopBits As StopBits, ByVal timeout As Integer, ByVal hs As Handshake)
        Serial_Close()
        Me.Porta = New SerialPort(porta, baud, parita, dataBits, stopBits)
        Me.Porta.Handshake = hs
        Me.Porta.ReadTimeout = timeout
        Me.Porta.WriteTimeout = timeout
        Me.Porta.Open()
    End Sub

    ''' <summary>Opens the port again with the settings of the last Serial_Open.</summary>
    Friend Sub Riapri()
        If Porta IsNot Nothing AndAlso Not Porta.IsOpen Then Porta.Open()
    End Sub

    Public Sub Serial_Close()
        If Serial_isOpen() Then Porta.Close()
    End Sub

    Public Function Serial_isOpen() As Boolean
        Return Porta IsNot Nothing AndAlso Porta.IsOpen
    End Function
End Class
