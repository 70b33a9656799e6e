' Lets the user switch ten outputs and clear the short-circuit diagnostics of a device reached
' through the Modbus RTU object mRtu, and keeps the safety-timeout controls consistent.
' ToggleUscita reads holding register 2, flips one bit, writes it back and repaints ten status
' LEDs from that value; the ten on/off buttons call it with bit indexes 0 to 9. The diagnostics
' reset writes 0 to register 3 and turns off ten short-circuit LEDs. Both Modbus paths stop Timer4
' before talking to the device and start it again at the end. The timeout value and the enable
' combo are tied so that a value of 0 and index 0 always go together.
Imports Controlli

Partial Public Class Procedura_guidata
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Index 0 of the enable combo means the safety timeout is off: the time is forced to 0 and
    ''' every related control is greyed out. Any other index re-enables them. Setting the value to 0
    ''' also raises NumericUpDownTempoSicurezza_ValueChanged, which selects index 0 again, a no-op
    ''' here.
    ''' </summary>
    Private Sub AggiornaTimeoutSicurezza()
        If ComboBoxEnableTimeoutSicurezza.SelectedIndex = 0 Then
            LabelStatoSicurezza.Enabled = False
            LabelStatoSicurezzaSecondi.Enabled = False
            NumericUpDownTempoSicurezza.Value = 0
            NumericUpDownTempoSicurezza.Enabled = False
            LabelStatoSicurezzaAggiornaTimeout.Enabled = False
            ComboBoxTimeoutSicurezzaAggiornamento.Enabled = False
        Else
            ' An enabled timeout may not stay at 0, since NumericUpDownTempoSicurezza_ValueChanged
            ' treats 0 as disabled; 1 second is the smallest enabled value.
            If NumericUpDownTempoSicurezza.Value = 0 Then
                NumericUpDownTempoSicurezza.Value = 1
            End If
            LabelStatoSicurezza.Enabled = True
            LabelStatoSicurezzaSecondi.Enabled = True
            NumericUpDownTempoSicurezza.Enabled = True
            LabelStatoSicurezzaAggiornaTimeout.Enabled = True
            ComboBoxTimeoutSicurezzaAggiornamento.Enabled = True
        End If
    End Sub

    Private Sub Button_ResetDiagnostica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_ResetDiagnostica.Click
        Dim risultato As Boolean = True
        Dim reg() As Byte, crc(0) As Byte

        Timer4.Stop()

        ' Writes 0 to holding register 3. An empty reply array signals a failed exchange, which is
        ' passed to sendModbusError.
        reg = mRtu.Write_Single_Register(3, 0)
        If reg.Length = 0 Then
            sendModbusError(Nothing, risultato)
        End If

        ' The ten short-circuit LEDs are turned off whether or not the write succeeded.
        PictureBoxCortocircuito1.BackgroundImage = My.Resources.led_spento
        PictureBoxCortocircuito2.BackgroundImage = My.Resources.led_spento
        PictureBoxCortocircuito3.BackgroundImage = My.Resources.led_spento
        PictureBoxCortocircuito4.BackgroundImage = My.Resources.led_spento
        PictureBoxCortocircuito5.BackgroundImage = My.Resources.led_spento
        PictureBoxCortocircuito6.BackgroundImage = My.Resources.led_spento
        PictureBoxCortocircuito7.BackgroundImage = My.Resources.led_spento
        PictureBoxCortocircuito8.BackgroundImage = My.Resources.led_spento
        PictureBoxCortocircuito9.BackgroundImage = My.Resources.led_spento
        PictureBoxCortocircuito10.BackgroundImage = My.Resources.led_spento

        Timer4.Start()
    End Sub

    ''' <summary>
    ''' uscita is the zero-based bit of register 2 that drives one output. Its valid range is 0 to
    ''' 9, the bits the LEDs below display.
    ''' </summary>
    Private Sub ToggleUscita(ByVal uscita As Integer)
        Timer4.Stop()

        Dim regs(0) As Integer, crc(0) As Byte
        Dim risultato As Boolean = True

        ' Reads one holding register starting at address 2, so the current state of every output
        ' is fetched before changing one of them.
        regs = mRtu.Read_Holding_Registers(2, 1)

        ' On a failed read, Timer4 must be restarted before the early return, or it would stay
        ' stopped after this call.
        If regs.Length = 0 Then
            rcvModbusError(Nothing)
            Timer4.Start()
            Return
        End If

        ' XOR flips only the chosen bit, e.g. register 0x0005 with uscita 3: 1 << 3 = 0x0008,
        ' result 0x000D, so output 4 turns on and outputs 1 and 3 stay on.
        regs(0) = regs(0) Xor (1 << uscita) 'ToggleUscita bit Outn

        ' The modified value is written back to the same register. The LEDs below are painted from
        ' this local value whether the write succeeded or not.
        If mRtu.Write_Single_Register(2, regs(0)).Length = 0 Then
            sendModbusError(Nothing, risultato)
        End If

        ' Each mask tests one bit: &H1 is bit 0 for PictureBoxStato1, up to &H200, bit 9, for
        ' PictureBoxStato10. A 0 bit shows the off image and a 1 bit shows the on image.
        If (regs(0) And &H1) = 0 Then
            PictureBoxStato1.BackgroundImage = My.Resources.led_spento
        Else
            PictureBoxStato1.BackgroundImage = My.Resources.led_acceso
        End If
        If (regs(0) And &H2) = 0 Then
            PictureBoxStato2.BackgroundImage = My.Resources.led_spento
        Else
            PictureBoxStato2.BackgroundImage = My.Resources.led_acceso
        End If
        If (regs(0) And &H4) = 0 Then
            PictureBoxStato3.BackgroundImage = My.Resources.led_spento
        Else
            PictureBoxStato3.BackgroundImage = My.Resources.led_acceso
        End If
        If (regs(0) And &H8) = 0 Then
            PictureBoxStato4.BackgroundImage = My.Resources.led_spento
        Else
            PictureBoxStato4.BackgroundImage = My.Resources.led_acceso
        End If
        If (regs(0) And &H10) = 0 Then
            PictureBoxStato5.BackgroundImage = My.Resources.led_spento
        Else
            PictureBoxStato5.BackgroundImage = My.Resources.led_acceso
        End If
        If (regs(0) And &H20) = 0 Then
            PictureBoxStato6.BackgroundImage = My.Resources.led_spento
        Else
            PictureBoxStato6.BackgroundImage = My.Resources.led_acceso
        End If
        If (regs(0) And &H40) = 0 Then
            PictureBoxStato7.BackgroundImage = My.Resources.led_spento
        Else
            PictureBoxStato7.BackgroundImage = My.Resources.led_acceso
        End If
        If (regs(0) And &H80) = 0 Then
            PictureBoxStato8.BackgroundImage = My.Resources.led_spento
        Else
            PictureBoxStato8.BackgroundImage = My.Resources.led_acceso
        End If
        If (regs(0) And &H100) = 0 Then
            PictureBoxStato9.BackgroundImage = My.Resources.led_spento
        Else
            PictureBoxStato9.BackgroundImage = My.Resources.led_acceso
        End If
        If (regs(0) And &H200) = 0 Then
            PictureBoxStato10.BackgroundImage = My.Resources.led_spento
        Else
            PictureBoxStato10.BackgroundImage = My.Resources.led_acceso
        End If

        Timer4.Start()
    End Sub


    ''' <summary>
    ''' Button_onoff_01 to Button_onoff_10 pass bit indexes 0 to 9, one less than the button number.
    ''' </summary>
    Private Sub Button_onoff_01_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_onoff_01.Click
        ToggleUscita(0)
    End Sub

    Private Sub Button_onoff_02_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_onoff_02.Click
        ToggleUscita(1)
    End Sub
    Private Sub Button_onoff_03_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_onoff_03.Click
        ToggleUscita(2)
    End Sub
    Private Sub Button_onoff_04_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_onoff_04.Click
        ToggleUscita(3)
    End Sub
    Private Sub Button_onoff_05_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_onoff_05.Click
        ToggleUscita(4)
    End Sub
    Private Sub Button_onoff_06_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_onoff_06.Click
        ToggleUscita(5)
    End Sub
    Private Sub Button_onoff_07_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_onoff_07.Click
        ToggleUscita(6)
    End Sub
    Private Sub Button_onoff_08_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_onoff_08.Click
        ToggleUscita(7)
    End Sub
    Private Sub Button_onoff_09_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_onoff_09.Click
        ToggleUscita(8)
    End Sub
    Private Sub Button_onoff_10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_onoff_10.Click
        ToggleUscita(9)
    End Sub


    ''' <summary>
    ''' A time of 0 is taken as a request to switch the timeout off, so the enable combo goes to
    ''' index 0.
    ''' </summary>
    Private Sub NumericUpDownTempoSicurezza_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownTempoSicurezza.ValueChanged
        If NumericUpDownTempoSicurezza.Value = 0 Then
            ComboBoxEnableTimeoutSicurezza.SelectedIndex = 0
        End If
    End Sub

    Private Sub TabPage6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage6.Click

    End Sub

    Private Sub TabPage10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage10.Click

    End Sub

    Private Sub DratefenGroupBox10_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DratefenGroupBox10.Enter

    End Sub

    Private Sub TabPage26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage26.Click

    End Sub

    ''' <summary>
    ''' The menu item only delegates to showHelp.
    ''' </summary>
    Private Sub HelpToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripMenuItem1.Click
        showHelp()
    End Sub

    ''' <summary>
    ''' Frees the designer components container only on explicit disposal (disposing True); base
    ''' disposal always runs afterwards.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
