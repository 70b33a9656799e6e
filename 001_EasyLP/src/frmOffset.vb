' Lets the user edit a single offset value in a numeric field bounded by a caller-supplied minimum
' and maximum, returning OK or Cancel through DialogResult. In mode 1 with the device online, the
' constructor shows a message, writes a zero float to the device, and starts Timer1, which then
' keeps reading a float from the device into the field. Every device access reopens the serial
' port on mCom, configures mModbus on it, and closes the port afterwards. setFloat and getFloat
' convert between a Single and the pair of 16-bit register values the Modbus calls exchange.
Imports System.IO.Ports
Imports System.ComponentModel
Public Class frmOffset
    Private mCom As String
    Private mSer As New Controlli.clsSeriale
    Private mModbus As New Controlli.clsModbus
    Private offline As Boolean
    ''' <summary>
    ''' The offset is clamped before it is assigned because the NumericUpDown Value setter throws
    ''' when the value lies outside Minimum..Maximum, so Minimum and Maximum must also be set first.
    ''' </summary>
    Public Sub New(ByVal mode As Integer, ByVal com As String, ByVal offset As Single, ByVal unit As String, ByVal offmax As Single, ByVal offmin As Single, ByVal offl As Boolean)

        ' This call is required by the designer.
        InitializeComponent()
        mCom = com
        If mode = 1 Then
            btnReadT121.Visible = False
            lblUnitOffset.Text = unit
            numOffset.DecimalPlaces = 2
            ' The increment is 1 scaled by 10^-2, giving steps of 0.01; the other branch uses
            ' scale 1 for steps of 0.1.
            numOffset.Increment = New Decimal(1, 0, 0, False, 2)
            numOffset.Minimum = offmin
            numOffset.Maximum = offmax
            If offset < offmin Then offset = offmin
            If offset > offmax Then offset = offmax
            numOffset.Value = offset
            offline = offl
            If offline Then
                numOffset.ReadOnly = False
                numOffset.Enabled = True
            Else
                numOffset.ReadOnly = False
                numOffset.Enabled = True
                ' The message is modal, so the zeroing write and the start of polling both wait
                ' until the user dismisses it.
                visualizzaMsg(My.Resources.ccRTD)
                azzeraRTD()
                Timer1.Start()
            End If
        Else
            btnReadT121.Visible = False
            lblUnitOffset.Text = unit
            numOffset.DecimalPlaces = 1
            numOffset.Increment = New Decimal(1, 0, 0, False, 1)
            numOffset.Minimum = offmin
            numOffset.Maximum = offmax
            If offset < offmin Then offset = offmin
            If offset > offmax Then offset = offmax
            numOffset.Value = offset
            numOffset.ReadOnly = False
            numOffset.Enabled = True
        End If


    End Sub

    Public Sub visualizzaMsg(ByVal s As String)
        Dim ff As New frmVisualizzaMessaggio(frmVisualizzaMessaggio.btn_bbox.Info, s, Location, Size)

        ff.ShowDialog()
    End Sub

    ''' <summary>
    ''' Splits the Single's little-endian bytes into two words with the high word at ind. For
    ''' example, 1.0 has bytes 00 00 80 3F, so reply(ind) becomes &amp;H3F80 and reply(ind+1)
    ''' becomes 0.
    ''' </summary>
    Private Sub setFloat(ByRef reply() As Integer, ByVal ind As Integer, ByVal s As Single)
        Dim ss() As Byte
        ss = BitConverter.GetBytes(s)
        reply(ind + 1) = ss(1) * &H100 + ss(0)
        reply(ind + 0) = ss(3) * &H100 + ss(2)
    End Sub

    ''' <summary>
    ''' Inverse of setFloat, and it relies on each entry being in 0..65535. With
    ''' reply(ind)=&amp;H3F80 and reply(ind+1)=0 it returns 1.0.
    ''' </summary>
    Private Function getFloat(ByRef reply() As Integer, ByVal ind As Integer) As Single
        Dim a2(0 To 3) As Byte
        a2(1) = reply(ind + 1) \ &H100
        a2(0) = reply(ind + 1) Mod &H100
        a2(3) = reply(ind) \ &H100
        a2(2) = reply(ind) Mod &H100
        Return BitConverter.ToSingle(a2, 0)
    End Function

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim b As Single
        ' Stopping the timer during the bus exchange keeps ticks from overlapping. It is restarted
        ' only after a successful read, so one failure ends polling and cancels the dialog.
        Timer1.Stop()

        Try
            If mSer.Serial_isOpen Then mSer.Serial_Close()
            mSer.Serial_Open(mCom, 9600, Parity.None, 8, StopBits.One, 300, Handshake.None)
            mModbus.Modbus_setSerial(mSer)
            mModbus.Address = 1
            mModbus.nRetry = 3
            mModbus.Timeout = 300
            Dim reply() As Integer = New Integer() {}
            reply = mModbus.Read_Holding_Registers(18, 2)
            b = getFloat(reply, 0)

            ' The clamp is needed here as well, because a device value outside the range would
            ' make the Value setter throw and route the tick into the error branch.
            If b < numOffset.Minimum Then b = numOffset.Minimum
            If b > numOffset.Maximum Then b = numOffset.Maximum
            numOffset.Value = b

            mSer.Serial_Close()

            Timer1.Start()
        Catch ex As Exception
            mSer.Serial_Close()
            visualizzaMsg(My.Resources.errReadRRtd)
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.Hide()
        End Try

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The timer is stopped before the form is hidden so that no further reads reach the port.
        Timer1.Stop()
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Hide()
    End Sub

    Private Sub btnOutScale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOutScale.Click
        Timer1.Stop()
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Writes 0.0 as two registers starting at 41. Any failure is swallowed, so the dialog still
    ''' opens and polling still starts.
    ''' </summary>
    Private Sub azzeraRTD()

        Try
            If mSer.Serial_isOpen Then mSer.Serial_Close()
            mSer.Serial_Open(mCom, 9600, Parity.None, 8, StopBits.One, 300, Handshake.None)
            mModbus.Modbus_setSerial(mSer)
            mModbus.Address = 1
            mModbus.nRetry = 3
            mModbus.Timeout = 300

            Dim prove(1) As Integer
            setFloat(prove, 0, 0)
            Dim a As [Byte]() = New [Byte]() {}

            mModbus.Write_Multiple_Register(41, 2, prove)

            mSer.Serial_Close()

        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Performs the same read as a timer tick, but a failure only closes the port, without a
    ''' message and without closing the dialog.
    ''' </summary>
    Private Sub leggiRTD()
        Dim b As Single

        Try
            If mSer.Serial_isOpen Then mSer.Serial_Close()
            mSer.Serial_Open(mCom, 9600, Parity.None, 8, StopBits.One, 300, Handshake.None)
            mModbus.Modbus_setSerial(mSer)
            mModbus.Address = 1
            mModbus.nRetry = 3
            mModbus.Timeout = 300

            Dim reply() As Integer = New Integer() {}
            reply = mModbus.Read_Holding_Registers(18, 2)
            b = getFloat(reply, 0)

            If b < numOffset.Minimum Then b = numOffset.Minimum
            If b > numOffset.Maximum Then b = numOffset.Maximum
            numOffset.Value = b

            mSer.Serial_Close()

        Catch ex As Exception
            mSer.Serial_Close()
        End Try

    End Sub

    Private Sub btnReadT121_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReadT121.Click
        leggiRTD()
    End Sub
End Class
