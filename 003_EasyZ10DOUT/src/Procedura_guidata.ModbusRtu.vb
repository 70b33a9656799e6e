' Writes the instrument's configuration to Modbus RTU holding registers from the form's combo
' boxes and numeric controls, and reads the same registers back into those controls. Both
' directions open the serial port from the cmbModbusCom, cmbModbusBaud and cmbModbusParity
' selections, set the RTU client's address, retries and timeout, and exchange registers in a fixed
' order. On success they close the port; an empty reply or an exception goes to an error helper
' that closes the port if open and shows a message. The button handlers run these exchanges with a
' progress bar and set stato before calling nuovaTab. Register layout shared by both paths: 4 and
' 14 hold ten-bit masks, 9 to 12 and 15 pack two fields into high and low bytes, and 23 receives a
' fixed command word.
Imports Controlli
Imports System.IO.Ports

Partial Public Class Procedura_guidata
    Inherits System.Windows.Forms.Form

    '    stato=0            Premi home per:
    '                       testo1     carica config.
    '                                  cambia config.

    '    stato=1            Stato non connesso
    '                       testo1     errore
    '                       btnLoadStrum      Lettura strumento

    '   stato=3            Aggiornamento impostazioni
    '                      textoLettura     Prima di sostituire i dati assicurarsi di effettuarne un backup.
    '                      btnSalvaFile
    '                      btnAggiornaSend
    '                      btnChangeCfg     indietro

    '    stato=0            Premi home per:
    '                       testo1     carica config.
    '                                  cambia config.

    '    stato=3            Aggiornamento fw
    '                       funziona solo se strumento comandato da pc
    '                       testo1     Scarica ultima versione del fw dal sito web e seleziona il file
    '                                  interfaccia ricerca file
    '                                  btnCercaFile         Carica firmware
    '                                  btnAggiornaSend      aggiorna fw
    '                                  btnChangeCfg      indietro

    '    stato=4            Aggiorna firmware no PID
    '                       testo1     Fase 1 aggiornamento firmware.
    '                       pBar2

    '    stato=5            Aggiorna firmware con PID
    '                       testo1     Fase 2 aggiornamento firmware.
    '                       pBar3      modbusOffline

    '    stato=6            Aggiornamento firmware
    '                       testo1     Errore aggiornamento firmware
    '                       btnPartiAggiornaFW      Procedi con aggiornamento



    '    stato=9            Strumento configurato
    '                       testoLettura     Cambia configurazione.
    '                       btnChangeCfg      cambia config.
    '                       btnSendStrum      aggiorna dati
    '                       disabilita tutto il resto...
    '********************************************************************************************************************************************
    '                                               SEND RTU FUNCTIONS
    '********************************************************************************************************************************************
    ' This function sends the modbus configuration menu
    Public Function sendModbus(ByRef pBar1 As ProgressBar, Optional ByVal sh As Boolean = True) As Boolean
        ' regs is rebuilt as a one-element array before each register, so every write sends
        ' exactly one packed value.
        Dim regs() As Integer

        Dim tempByte() As Byte

        Dim baud As String
        Dim p As Parity

        Try
            ' Closes a port left open by an earlier exchange so that Serial_Open applies the
            ' current selections.
            If (mCom.Serial_isOpen = True) Then mCom.Serial_Close()
            baud = cmbModbusBaud.Items(cmbModbusBaud.SelectedIndex)
            ' Keeps only the text before the first space of the baud item. An item without a space
            ' makes IndexOf return -1, so Substring throws and the Catch reports a send error.
            baud = baud.Substring(0, baud.IndexOf(" "))
            ' Parity index 0 maps to None and 1 to Even; any other index maps to Odd.
            If (cmbModbusParity.SelectedIndex = 0) Then
                p = Parity.None
            ElseIf (cmbModbusParity.SelectedIndex = 1) Then
                p = Parity.Even
            Else
                p = Parity.Odd
            End If
            mCom.Serial_Open(cmbModbusCom.Items(cmbModbusCom.SelectedIndex), baud, p, 8, StopBits.One, 300, Handshake.None)
            mRtu.Modbus_setSerial(mCom)
            ' Each write may retry three times with a 1000 timeout; the final write lowers retries
            ' temporarily.
            mRtu.nRetry = 3
            mRtu.Address = numModbusAddr.Value
            mRtu.Timeout = 1000

            ReDim regs(-1)
            Dim reply() As Byte
            ReDim tempByte(-1)
            ReDim regs(0)
            regs(0) = 0
            ' Each of the ten combos sets one bit when it is at index 1. For example, combos 1 and
            ' 3 at index 1 with the rest at 0 give 1 Or 4 = 5.
            If (ComboBoxStatoSicurezza1.SelectedIndex = 1) Then regs(0) = regs(0) Or 1
            If (ComboBoxStatoSicurezza2.SelectedIndex = 1) Then regs(0) = regs(0) Or 2
            If (ComboBoxStatoSicurezza3.SelectedIndex = 1) Then regs(0) = regs(0) Or 4
            If (ComboBoxStatoSicurezza4.SelectedIndex = 1) Then regs(0) = regs(0) Or 8
            If (ComboBoxStatoSicurezza5.SelectedIndex = 1) Then regs(0) = regs(0) Or 16
            If (ComboBoxStatoSicurezza6.SelectedIndex = 1) Then regs(0) = regs(0) Or 32
            If (ComboBoxStatoSicurezza7.SelectedIndex = 1) Then regs(0) = regs(0) Or 64
            If (ComboBoxStatoSicurezza8.SelectedIndex = 1) Then regs(0) = regs(0) Or 128
            If (ComboBoxStatoSicurezza9.SelectedIndex = 1) Then regs(0) = regs(0) Or 256
            If (ComboBoxStatoSicurezza10.SelectedIndex = 1) Then regs(0) = regs(0) Or 512
            ' An empty reply counts as failure. The method then stops, so registers written
            ' earlier keep their new values while later ones are not sent.
            reply = mRtu.Write_Single_Register(4, regs(0))
            If (reply.Length = 0) Then
                sendModbusError(Nothing, sh)
                Return False
            End If
            ' Progress advances by about one eighth of 100 after each confirmed register.
            pBar1.Value = 12
            ReDim regs(0)
            ' Packs the new address into the high byte and the parity index into the low byte. For
            ' example, address 5 with parity index 2 gives 5*256 + 2 = 1282; index 0 leaves the
            ' low byte at 0.
            regs(0) = CInt((NumericUpDownModbusNewAddr.Value * 256))
            If (ComboBoxNewParity.SelectedIndex > 0) Then regs(0) = regs(0) + ComboBoxNewParity.SelectedIndex
            reply = mRtu.Write_Single_Register(9, regs(0))
            If (reply.Length = 0) Then
                sendModbusError(Nothing, sh)
                Return False
            End If
            pBar1.Value = 25
            ReDim regs(0)
            ' Packs the baud index into the high byte and the response delay into the low byte.
            ' For example, index 3 with delay 10 gives 778. The read path recovers the delay with
            ' And &HFF, so only delays 0–255 come back unchanged.
            regs(0) = ComboBoxNewBaud.SelectedIndex * 256
            regs(0) = (regs(0) + (NumericUpDownModbusDelayResponse.Value))
            reply = mRtu.Write_Single_Register(10, regs(0))
            If (reply.Length = 0) Then
                sendModbusError(Nothing, sh)
                Return False
            End If
            pBar1.Value = 38
            ReDim regs(0)
            regs(0) = 0
            ' Bit 0 and bit 1 hold the two on/off options, and the blink type index goes from bit
            ' 8 upward. The read path masks with &H300, so only indices 0–3 come back unchanged.
            If (ComboBoxTimeoutSicurezzaAggiornamento.SelectedIndex = 1) Then regs(0) = regs(0) Or 1
            If (ComboBoxDiagnosticaAlimentazione.SelectedIndex = 1) Then regs(0) = regs(0) Or 2
            regs(0) = (regs(0) + (ComboBoxTipoLampeggio.SelectedIndex * 256))

            reply = mRtu.Write_Single_Register(11, regs(0))
            If (reply.Length = 0) Then
                sendModbusError(Nothing, sh)
                Return False
            End If
            pBar1.Value = 50
            ReDim regs(0)
            ' Index 0 writes 0 to mark the timeout disabled. Otherwise the time is multiplied by
            ' 30; for example, 4 becomes 120, and the read path divides by 30 again.
            If (ComboBoxEnableTimeoutSicurezza.SelectedIndex = 0) Then
                regs(0) = 0
            Else
                regs(0) = NumericUpDownTempoSicurezza.Value * 30
            End If

            reply = mRtu.Write_Single_Register(12, regs(0))
            If (reply.Length = 0) Then
                sendModbusError(Nothing, sh)
                Return False
            End If
            pBar1.Value = 62
            ReDim regs(0)
            regs(0) = 0
            ' Same ten-bit mask scheme as register 4, taken from the diagnostics combos.
            If (ComboBoxEnableDiagnostica1.SelectedIndex = 1) Then regs(0) = regs(0) Or 1
            If (ComboBoxEnableDiagnostica2.SelectedIndex = 1) Then regs(0) = regs(0) Or 2
            If (ComboBoxEnableDiagnostica3.SelectedIndex = 1) Then regs(0) = regs(0) Or 4
            If (ComboBoxEnableDiagnostica4.SelectedIndex = 1) Then regs(0) = regs(0) Or 8
            If (ComboBoxEnableDiagnostica5.SelectedIndex = 1) Then regs(0) = regs(0) Or 16
            If (ComboBoxEnableDiagnostica6.SelectedIndex = 1) Then regs(0) = regs(0) Or 32
            If (ComboBoxEnableDiagnostica7.SelectedIndex = 1) Then regs(0) = regs(0) Or 64
            If (ComboBoxEnableDiagnostica8.SelectedIndex = 1) Then regs(0) = regs(0) Or 128
            If (ComboBoxEnableDiagnostica9.SelectedIndex = 1) Then regs(0) = regs(0) Or 256
            If (ComboBoxEnableDiagnostica10.SelectedIndex = 1) Then regs(0) = regs(0) Or 512
            reply = mRtu.Write_Single_Register(14, regs(0))
            If (reply.Length = 0) Then
                sendModbusError(Nothing, sh)
                Return False
            End If
            pBar1.Value = 75
            ReDim regs(0)
            ' The threshold in tenths goes into the low byte and the delay times 30 into the high
            ' byte. For example, a threshold of 12.5 gives 125 and a delay of 2 gives 60*256 =
            ' 15360, for a total of 15485.
            regs(0) = NumericUpDownTensioneSoglia.Value * 10
            regs(0) = regs(0) + (NumericUpDownRitardoRilevazioneCortocircuito.Value) * 256 * 30
            reply = mRtu.Write_Single_Register(15, regs(0))
            If (reply.Length = 0) Then
                sendModbusError(Nothing, sh)
                Return False
            End If
            pBar1.Value = 88
            ' Writes the fixed word to register 23 with a single try. The reply is not checked, so
            ' this write does not affect the result; retries return to 3 afterwards.
            mRtu.nRetry = 1
            reply = mRtu.Write_Single_Register(23, &HC1A0)
            mRtu.nRetry = 3
            pBar1.Value = 100
            mCom.Serial_Close()
            ' sh controls the messages. With sh False, a caller learns the outcome only from the
            ' return value.
            If (sh = True) Then visualizzaMsg(My.Resources.SendOk)
            Return True
        Catch ex As Exception
            sendModbusError(ex, sh)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Rebuilds a Single from two 16-bit registers, where register ind is the high word and ind+1
    ''' the low word. It orders the bytes as BitConverter expects on a little-endian machine. An
    ''' empty array returns 0, and a register outside 0–65535 makes CByte throw.
    ''' </summary>
    Private Function getFloat(ByRef reply() As Integer, ByVal ind As Integer) As Single
        Dim val(3) As Byte
        If (reply.Length = 0) Then Return 0
        val(1) = CByte(reply(ind + 1) \ 256)
        val(0) = CByte(reply(ind + 1) Mod 256)
        val(3) = CByte(reply(ind + 0) \ 256)
        val(2) = CByte(reply(ind + 0) Mod 256)
        Return (BitConverter.ToSingle(val, 0))
    End Function

    ''' <summary>
    ''' Splits s back into two registers in the order getFloat reads them: high word at ind and low
    ''' word at ind+1.
    ''' </summary>
    Private Sub setFloat(ByRef reply() As Integer, ByVal ind As Integer, ByVal s As Single)
        Dim val() As Byte = BitConverter.GetBytes(s)

        reply(ind + 1) = val(1) * 256 + val(0)
        reply(ind + 0) = val(3) * 256 + val(2)
    End Sub

    ''' <summary>
    ''' ex is Nothing when the failure is an empty reply rather than an exception.
    ''' </summary>
    Private Sub sendModbusError(ByRef ex As Exception, ByVal sh As Boolean)
        If (mCom.Serial_isOpen = True) Then mCom.Serial_Close()
        If (sh = True) Then visualizzaMsgErrore(My.Resources.SendErr, ex)
    End Sub
    '********************************************************************************************************************************************
    '                                               READ RTU FUNCTIONS
    '********************************************************************************************************************************************

    ' This function receives the modbus configuration menu 
    Private Sub btnLoadStrum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoadStrum.Click
        ' Disables both load buttons while the blocking read runs, so it cannot start twice.
        ' receiveModbus advances pBar2.
        btnLoadFile.Enabled = False
        btnLoadStrum.Enabled = False
        pBar2.Value = 0
        pBar2.Visible = True

        ' Success moves to stato 9, where the read values can be sent. Failure moves to stato 1
        ' and shows the not-connected text. In both cases nuovaTab runs after stato changes.
        If (receiveModbus() = True) Then
            stato = 9
            nuovaTab()
            btnIndietro.Enabled = True
            btnAvanti.Enabled = False
        Else
            stato = 1
            txtStato.Text = My.Resources.StNonConnesso
            nuovaTab()
            btnIndietro.Enabled = True
            btnAvanti.Enabled = False
        End If
        btnLoadFile.Enabled = True
        btnLoadStrum.Enabled = True
        pBar2.Value = 0
        pBar2.Visible = False
    End Sub

    ''' <summary>
    ''' Combines two registers with the high word first. For example, 1 and 2 give 65538.
    ''' </summary>
    Private Function getUnsignedLong(ByRef reply() As Integer, ByVal ind As Integer) As ULong
        Return (reply(ind) * 65536L + reply(ind + 1))
    End Function

    Private Function receiveModbus() As Boolean
        Dim bb() As Byte
        Dim reply() As Integer
        Dim baud As String
        Dim p As Parity

        Try
            If (mCom.Serial_isOpen = True) Then mCom.Serial_Close()
            baud = cmbModbusBaud.Items(cmbModbusBaud.SelectedIndex)
            baud = baud.Substring(0, baud.IndexOf(" "))
            If (cmbModbusParity.SelectedIndex = 0) Then
                p = Parity.None
            ElseIf (cmbModbusParity.SelectedIndex = 1) Then
                p = Parity.Even
            Else
                p = Parity.Odd
            End If
            mCom.Serial_Open(cmbModbusCom.Items(cmbModbusCom.SelectedIndex), baud, p, 8, StopBits.One, 300, Handshake.None)
            mRtu.Modbus_setSerial(mCom)
            mRtu.nRetry = 3
            mRtu.Address = numModbusAddr.Value
            ' This value is replaced by 600 before any exchange, so all reads use 600.
            mRtu.Timeout = 300

            ReDim reply(-1)

            pBar2.Value = 10

            'imposto il timeout a 600
            mRtu.Timeout = 600

            ReDim bb(-1)
            ' Sends a fixed word to register 23 before reading. A failure here goes through the
            ' send error helper with messages enabled.
            If (mRtu.Write_Single_Register(23, &HBDAC).Length = 0) Then
                sendModbusError(Nothing, True)
                Return False
            End If

            ' The nonzero result of each And converts to True, so each bit of register 4 selects
            ' index 1 of its combo.
            reply = mRtu.Read_Holding_Registers(4, 1)
            If (reply.Length = 0) Then
                rcvModbusError(Nothing)
                Return False
            End If

            If (reply(0) And 1) Then
                ComboBoxStatoSicurezza1.SelectedIndex = 1
            Else
                ComboBoxStatoSicurezza1.SelectedIndex = 0
            End If
            If (reply(0) And 2) Then
                ComboBoxStatoSicurezza2.SelectedIndex = 1
            Else
                ComboBoxStatoSicurezza2.SelectedIndex = 0
            End If
            If (reply(0) And 4) Then
                ComboBoxStatoSicurezza3.SelectedIndex = 1
            Else
                ComboBoxStatoSicurezza3.SelectedIndex = 0
            End If
            If (reply(0) And 8) Then
                ComboBoxStatoSicurezza4.SelectedIndex = 1
            Else
                ComboBoxStatoSicurezza4.SelectedIndex = 0
            End If
            If (reply(0) And 16) Then
                ComboBoxStatoSicurezza5.SelectedIndex = 1
            Else
                ComboBoxStatoSicurezza5.SelectedIndex = 0
            End If
            If (reply(0) And 32) Then
                ComboBoxStatoSicurezza6.SelectedIndex = 1
            Else
                ComboBoxStatoSicurezza6.SelectedIndex = 0
            End If
            If (reply(0) And 64) Then
                ComboBoxStatoSicurezza7.SelectedIndex = 1
            Else
                ComboBoxStatoSicurezza7.SelectedIndex = 0
            End If
            If (reply(0) And 128) Then
                ComboBoxStatoSicurezza8.SelectedIndex = 1
            Else
                ComboBoxStatoSicurezza8.SelectedIndex = 0
            End If
            If (reply(0) And 256) Then
                ComboBoxStatoSicurezza9.SelectedIndex = 1
            Else
                ComboBoxStatoSicurezza9.SelectedIndex = 0
            End If
            If (reply(0) And 512) Then
                ComboBoxStatoSicurezza10.SelectedIndex = 1
            Else
                ComboBoxStatoSicurezza10.SelectedIndex = 0
            End If

            ReDim reply(4)
            ' Reads registers 9–12 in one request, so reply(0) to reply(3) correspond to registers
            ' 9, 10, 11 and 12.
            reply = mRtu.Read_Holding_Registers(9, 4)
            If (reply.Length = 0) Then
                rcvModbusError(Nothing)
                Return False
            End If

            ' Parity comes from the low two bits and the address from the high byte; the mask
            ' makes the division by 256 exact.
            ComboBoxNewParity.SelectedIndex = reply(0) And 3
            NumericUpDownModbusNewAddr.Value = (reply(0) And &HFF00) / 256
            ComboBoxNewBaud.SelectedIndex = (reply(1) And &HFF00) / 256
            NumericUpDownModbusDelayResponse.Value = reply(1) And &HFF
            ComboBoxTimeoutSicurezzaAggiornamento.SelectedIndex = reply(2) And 1
            ' Dividing the masked bit by 2 yields 0 or 1 for the combo index.
            ComboBoxDiagnosticaAlimentazione.SelectedIndex = (reply(2) And 2) / 2
            ComboBoxTipoLampeggio.SelectedIndex = ((reply(2) And &H300) / 256)
            ' Zero means disabled; any other value enables the timeout and is shown divided by 30,
            ' so 120 becomes 4. A value outside the control's Minimum–Maximum makes the Value
            ' setter throw, and the Catch reports a read error.
            If (reply(3) = 0) Then
                ComboBoxEnableTimeoutSicurezza.SelectedIndex = 0
            Else
                ComboBoxEnableTimeoutSicurezza.SelectedIndex = 1
            End If
            NumericUpDownTempoSicurezza.Value = reply(3) / 30

            ReDim reply(2)
            ' Reads register 14, the diagnostics mask, and register 15, the packed threshold and
            ' delay.
            reply = mRtu.Read_Holding_Registers(14, 2)
            If (reply.Length = 0) Then
                rcvModbusError(Nothing)
                Return False
            End If

            If (reply(0) And 1) Then
                ComboBoxEnableDiagnostica1.SelectedIndex = 1
            Else
                ComboBoxEnableDiagnostica1.SelectedIndex = 0
            End If
            If (reply(0) And 2) Then
                ComboBoxEnableDiagnostica2.SelectedIndex = 1
            Else
                ComboBoxEnableDiagnostica2.SelectedIndex = 0
            End If
            If (reply(0) And 4) Then
                ComboBoxEnableDiagnostica3.SelectedIndex = 1
            Else
                ComboBoxEnableDiagnostica3.SelectedIndex = 0
            End If
            If (reply(0) And 8) Then
                ComboBoxEnableDiagnostica4.SelectedIndex = 1
            Else
                ComboBoxEnableDiagnostica4.SelectedIndex = 0
            End If
            If (reply(0) And 16) Then
                ComboBoxEnableDiagnostica5.SelectedIndex = 1
            Else
                ComboBoxEnableDiagnostica5.SelectedIndex = 0
            End If
            If (reply(0) And 32) Then
                ComboBoxEnableDiagnostica6.SelectedIndex = 1
            Else
                ComboBoxEnableDiagnostica6.SelectedIndex = 0
            End If
            If (reply(0) And 64) Then
                ComboBoxEnableDiagnostica7.SelectedIndex = 1
            Else
                ComboBoxEnableDiagnostica7.SelectedIndex = 0
            End If
            If (reply(0) And 128) Then
                ComboBoxEnableDiagnostica8.SelectedIndex = 1
            Else
                ComboBoxEnableDiagnostica8.SelectedIndex = 0
            End If
            If (reply(0) And 256) Then
                ComboBoxEnableDiagnostica9.SelectedIndex = 1
            Else
                ComboBoxEnableDiagnostica9.SelectedIndex = 0
            End If
            If (reply(0) And 512) Then
                ComboBoxEnableDiagnostica10.SelectedIndex = 1
            Else
                ComboBoxEnableDiagnostica10.SelectedIndex = 0
            End If
            ' Division with / gives a Double that is rounded when stored in the Integer. For
            ' example, 15485/256 is about 60.49, which becomes 60, and 60/30 gives a delay of 2.
            Dim val As Integer = reply(1) / 256
            val = val / 30
            NumericUpDownRitardoRilevazioneCortocircuito.Value = val
            ' The low byte is in tenths; for example, 125 gives 12.5.
            NumericUpDownTensioneSoglia.Value = ((reply(1) And &HFF) / (10))

            ReDim reply(0)
            ' A nonzero register 24 selects index 0 of cmbMBon, and zero selects index 1.
            reply = mRtu.Read_Holding_Registers(24, 1)
            If (reply.Length = 0) Then
                rcvModbusError(Nothing)
                Return False
            End If

            If (reply(0) <> 0) Then
                cmbMBon.SelectedIndex = 0
            Else
                cmbMBon.SelectedIndex = 1
            End If
            pBar2.Value = 100
            mCom.Serial_Close()
            ' Unlike sendModbus, the success message is shown on every successful read.
            visualizzaMsg(My.Resources.ReadOk)
            Return True
        Catch ex As Exception
            rcvModbusError(ex)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Shares the send helper's shape but always shows the read error message.
    ''' </summary>
    Private Sub rcvModbusError(ByVal ex As Exception)
        If (mCom.Serial_isOpen = True) Then mCom.Serial_Close()
        visualizzaMsgErrore(My.Resources.ReadErr, ex)
    End Sub

    Private Sub btnSendStrum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendStrum.Click

        ' scenario
        ' STATO=9     cmb impostati con dati el device, pronti per essere inviati.
        '             btnChangeCfg
        If (offline = True AndAlso ricercaOffline() = False) Then
            stato = 1
            txtStato.Text = My.Resources.StNonConnesso
            nuovaTab()
            btnIndietro.Enabled = False
            btnAvanti.Enabled = True
            cmbModbusParity.SelectedIndex = 0
            cmbModbusBaud.SelectedIndex = 0
            Timer2_action()
            Timer2.Start()
            Return
        End If

        ' Disables the buttons while the blocking send runs. sendModbus shows its own messages
        ' because sh is True, so its return value is not used here.
        btnChangeCfg.Enabled = False
        btnSendStrum.Enabled = False
        pBar3.Value = 0
        pBar3.Visible = True

        sendModbus(pBar3, True)

        btnChangeCfg.Enabled = True
        btnSendStrum.Enabled = True
        pBar3.Value = 0
        pBar3.Visible = False

        ' Redraws the current tab; stato is not changed by a send.
        nuovaTab()
    End Sub

    Private Sub btnChangeCfg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChangeCfg.Click
        ' Stato 3 is the settings-update screen described in the header; both navigation buttons
        ' are enabled there.
        stato = 3
        nuovaTab()
        btnIndietro.Enabled = True
        btnAvanti.Enabled = True
    End Sub

    ''' <summary>
    ''' Reads a 16-bit register as signed two's complement: 65535 becomes -1, and 32767 stays 32767.
    ''' </summary>
    Private Function getint(ByVal val As Integer) As Integer
        If (val And &H8000) Then
            Return (val - 65536)
        Else
            Return (val)
        End If
    End Function

End Class
