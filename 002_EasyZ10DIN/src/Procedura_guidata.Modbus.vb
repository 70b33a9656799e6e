' Handles the wizard's Modbus RTU work with the instrument: loading default settings from an INI
' file into the form, writing the chosen configuration, reading it back, and polling live status
' on a timer. Every operation shares the form-level mCom serial port and mRtu Modbus master. Each
' one closes the port if it is open, reopens it from the cmbModbusCom, cmbModbusBaud,
' cmbModbusParity and numModbusAddr controls, binds mRtu to it, does its register transfers, and
' then closes the port. The configuration is written to holding registers 81–84 and read back from
' 17–20 using the same bit layout. The stato value plus nuovaTab choose which wizard page is shown
' after each step.
Imports System.Threading
Imports System.IO.Ports
Imports Controlli.Util_Seriale
Imports Controlli.ModbusRTU
Imports Controlli.Util_INI
Imports Controlli.Util_File

Partial Public Class Procedura_guidata
    Inherits System.Windows.Forms.Form

#Region "Menu"

    'carica file con parametri ini
    Private Sub loadCfgDefFromFile()
        ' Any read or conversion failure goes to the Catch block, so stato5 runs only when every
        ' key has been applied.
        Try
            Dim filename As String = default_ini

            ' Each key is read from the sezMain section of default_ini with "" as its default;
            ' decodeCmb turns the stored text into a combo selection.
            decodeCmb(cmbMBon, INI_LEGGI(filename, sezMain, keyMBon, ""))
            decodeCmb(cmbMBbaud, INI_LEGGI(filename, sezMain, keyMBbaud, ""))
            decodeCmb(cmbMBparity, INI_LEGGI(filename, sezMain, keyMBparity, ""))
            ' The INI text is implicitly converted to a number here and at the track bar below, so
            ' text that is not numeric throws and is reported through ErrLoadFileDef.
            numMBaddr.Value = INI_LEGGI(filename, sezMain, keyMBaddr, "")
            decodeCmb(ComboBoxDelay, INI_LEGGI(filename, sezMain, keyMBdelay, ""))
            decodeCmb(ComboBoxTipoIngressi, INI_LEGGI(filename, sezMain, keyTipoInput, ""))
            TrackBarTempoFiltro.Value = INI_LEGGI(filename, sezMain, KeyFilterTime, "")
            decodeCmb(ComboBoxTipoTotalizzatori18, INI_LEGGI(filename, sezMain, KeyTotalizers18Type, ""))
            decodeCmb(ComboBoxIngressoMisura1, INI_LEGGI(filename, sezMain, KeyInputMeasure1, ""))
            decodeCmb(ComboBoxIngressoMisura2, INI_LEGGI(filename, sezMain, KeyInputMeasure2, ""))
            decodeCmb(ComboBoxTipoMisura1, INI_LEGGI(filename, sezMain, KeyMeasureType1, ""))
            decodeCmb(ComboBoxTipoMisura2, INI_LEGGI(filename, sezMain, KeyMeasureType2, ""))
            decodeCmb(ComboBoxTotalizers910, INI_LEGGI(filename, sezMain, KeyTotalizers910Type, ""))
            stato5()
        Catch ex As Exception
            visualizzaMsgErrore(My.Resources.ErrLoadFileDef, ex)
        End Try
    End Sub

#End Region

    Private Sub btnTestCfg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTestCfg.Click
        ' Stato 13 is the live-test page; starting Timer4 begins the periodic status polling done
        ' in Timer4_Tick.
        stato = 13
        nuovaTab()
        btnAvanti.Enabled = False
        btnIndietro.Enabled = True
        Timer4.Start()
    End Sub

#Region "send config"

    'Invio configurazione a strumento
    'NB: anzichè fare una sola write_multiple_registers mando con più istruzioni separate write_single_register, perchè
    '    non è detto che lo strumento supporti tale funzione per numero elevato di registri e si rischiano stati transienti nel caso in cui
    'ci si blocca nell'esecuzione delle write modbus
    Public Function sendModbus(ByRef pBar1 As System.Windows.Forms.ProgressBar, Optional ByVal sh As Boolean = True) As Boolean
        ' Returns True only after the four configuration registers have been written and the apply
        ' command has been sent. With sh False, no success or error message is shown, so callers
        ' can handle the result silently.
        Try
            If mCom.Serial_isOpen Then
                mCom.Serial_Close()
            End If

            ' The baud text is cut at its first space, e.g. an item "9600 bps" becomes "9600". An
            ' item with no space makes IndexOf return -1, Substring throws, and the Catch block
            ' reports a send error.
            Dim baud As String = cmbModbusBaud.Items.Item(cmbModbusBaud.SelectedIndex)
            baud = baud.Substring(0, baud.IndexOf(" "))
            Dim par As Parity
            ' Connection parity map: index 0 is none, 1 is even, and any other index is odd.
            If (cmbModbusParity.SelectedIndex = 0) Then
                par = Parity.None
            ElseIf (cmbModbusParity.SelectedIndex = 1) Then
                par = Parity.Even
            Else
                par = Parity.Odd
            End If

            mCom.Serial_Open(cmbModbusCom.Items.Item(cmbModbusCom.SelectedIndex), baud, par, 8, StopBits.One, 300, Handshake.None)
            mRtu.Modbus_setSerial(mCom)
            mRtu.nRetry = 3
            mRtu.Address = numModbusAddr.Value
            ' Writes use an 800 ms timeout with 3 retries, longer than the 300 ms used when
            ' reading configuration.
            mRtu.Timeout = 800
            Dim values As Int32() = {}
            Dim reply As Byte() = {}
            Dim pb As Byte
            ' pb marks whether the instrument's own parity (cmbMBparity) is enabled. This is
            ' separate from the parity used for the current connection (cmbModbusParity).
            If (cmbMBparity.SelectedIndex = 0) Then
                pb = &H0
            Else
                pb = &H1
            End If

            Dim val As Int32

            'mando primi due registri (ingressi misura) (+1 perchè gli indici sono 0..3 qui, mentre strumento va da 1 a 4)
            val = ComboBoxIngressoMisura1.SelectedIndex + 1 + (ComboBoxTipoMisura1.SelectedIndex * 16) + ((ComboBoxIngressoMisura2.SelectedIndex + 1) * 256) + (ComboBoxTipoMisura2.SelectedIndex * 4096)
            reply = mRtu.Write_Single_Register(81, val)
            ' An empty reply means the write failed. The port is closed and the sequence stops, so
            ' later registers are not written.
            If (reply.Length = 0) Then
                sendModbusError(Nothing, sh)
                Return False
            End If

            'mando tempo di filtro
            val = TrackBarTempoFiltro.Value
            ' The track bar value is sent unchanged and is read back from register 18.
            reply = mRtu.Write_Single_Register(82, val)
            If (reply.Length = 0) Then
                sendModbusError(Nothing, sh)
                Return False
            End If

            'mando il quarto registro con parametri di input e delay
            val = ComboBoxTipoIngressi.SelectedIndex + (ComboBoxTipoTotalizzatori18.SelectedIndex * 2) + (ComboBoxDelay.SelectedIndex * 4) + (pb * 8)

            ' Bit 4 marks odd parity: index 1 (even) adds 0 and index 2 (odd) adds 16. So odd
            ' parity with everything else at 0 gives 8 + 16 = 24, which receiveModbus decodes as
            ' odd.
            If (cmbMBparity.SelectedIndex >= 1) Then
                val += (cmbMBparity.SelectedIndex - 1) * 16
            End If

            ' The totalizers 9–10 choice sets one bit from bits 8–12: index 1 gives 0x100, 2 gives
            ' 0x200, 3 gives 0x400, 4 gives 0x800, and any index above 4 gives 0x1000. Index 0
            ' sets none of them. Reading back checks the same 0x1F00 mask.
            If (ComboBoxTotalizers910.SelectedIndex = 0) Then
                val += 0
            ElseIf (ComboBoxTotalizers910.SelectedIndex = 1) Then
                val += 256
            ElseIf (ComboBoxTotalizers910.SelectedIndex = 2) Then
                val += 256 * 2
            ElseIf (ComboBoxTotalizers910.SelectedIndex = 3) Then
                val += 256 * 4
            ElseIf (ComboBoxTotalizers910.SelectedIndex = 4) Then
                val += 256 * 8
            Else
                val += 256 * 16
            End If

            reply = mRtu.Write_Single_Register(83, val)
            If (reply.Length = 0) Then
                sendModbusError(Nothing, sh)
                Return False
            End If

            'mando il baudrate e l'indirizzo modbus
            val = (cmbMBbaud.SelectedIndex * 256) + numMBaddr.Value
            reply = mRtu.Write_Single_Register(84, val)
            If (reply.Length = 0) Then
                sendModbusError(Nothing, sh)
                Return False
            End If

            pBar1.Value = 70

            'lancio l'applicazione della configurazione su file eeprom
            reply = mRtu.Write_Single_Register(21, 1) ' din rail

            pBar1.Value = 100

            mCom.Serial_Close()

            ' Success is only announced when sh is True, matching the silent mode used by
            ' sendModbusError.
            If sh Then
                visualizzaMsg(My.Resources.SendOk)
            End If

            Return True

        Catch ex As Exception
            sendModbusError(ex, sh)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Closes the port if it is still open, so a failed send leaves it closed for the next
    ''' operation. ex may be Nothing when the failure was an empty reply rather than an exception.
    ''' </summary>
    Private Sub sendModbusError(ByRef ex As Exception, ByVal sh As Boolean)
        If (mCom.Serial_isOpen()) Then
            mCom.Serial_Close()
        End If

        If sh Then
            visualizzaMsgErrore(My.Resources.SendErr, ex)
        End If
    End Sub

#End Region

#Region "read from modbus"

    ''' <summary>
    ''' Both load buttons stay disabled while the blocking read runs and are re-enabled afterwards
    ''' whatever the result. Success moves to stato 11, and failure returns to stato 2 and shows the
    ''' not-connected status.
    ''' </summary>
    Private Sub btnLoadStrum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoadStrum.Click
        btnLoadFile.Enabled = False
        btnLoadStrum.Enabled = False
        pBar2.Value = 0
        pBar2.Visible = True

        If receiveModbus() Then
            stato = 11
            nuovaTab()
            btnIndietro.Enabled = True
            btnAvanti.Enabled = False
        Else
            stato = 2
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
    ''' Reads registers 17–20 (the read-back of what sendModbus writes to 81–84) and register 22,
    ''' then sets the form controls from them. Returns False after rcvModbusError when a read
    ''' returns nothing or throws.
    ''' </summary>
    Private Function receiveModbus() As Boolean
        Try
            'apro la seriale
            If (mCom.Serial_isOpen()) Then
                mCom.Serial_Close()
            End If

            Dim baud As String = cmbModbusBaud.Items.Item(cmbModbusBaud.SelectedIndex)
            baud = baud.Substring(0, baud.IndexOf(" "))
            Dim par As Parity
            If (cmbModbusParity.SelectedIndex = 0) Then
                par = Parity.None
            ElseIf (cmbModbusParity.SelectedIndex = 1) Then
                par = Parity.Even
            Else
                par = Parity.Odd
            End If

            mCom.Serial_Open(cmbModbusCom.Items.Item(cmbModbusCom.SelectedIndex), baud, par, 8, StopBits.One, 300, Handshake.None)
            mRtu.Modbus_setSerial(mCom)
            mRtu.nRetry = 3
            mRtu.Address = numModbusAddr.Value
            ' Reads use a 300 ms timeout, shorter than the 800 ms used for writes.
            mRtu.Timeout = 300
            Dim values As Int32() = {}
            Dim reply As Byte() = {}

            ReDim values(3)

            'leggo 4 registri a partire da 17
            values = mRtu.Read_Holding_Registers(17, 4)

            If (values.Length = 0) Then
                rcvModbusError(Nothing)
                Return False
            End If

            'assegno i valori alla form
            cmbMBon.SelectedIndex = 1
            ' This reverses the register 84 packing. For 785, (785 And &HFF00) / 256 = 3 and 785
            ' And &HFF = 17. The masked value is a multiple of 256, so the division is exact.
            cmbMBbaud.SelectedIndex = (values(3) And &HFF00) / 256
            numMBaddr.Value = (values(3) And &HFF)

            ' Bit 3 says whether parity is enabled and bit 4 chooses odd over even, the inverse of
            ' the register 83 packing in sendModbus.
            If ((values(2) And &H8) <> 0) Then
                'parity 
                If ((values(2) And &H10) <> 0) Then
                    cmbMBparity.SelectedIndex = 2 'odd
                Else
                    cmbMBparity.SelectedIndex = 1 'even
                End If
            Else
                cmbMBparity.SelectedIndex = 0 'none
            End If

            If ((values(2) And &H4) <> 0) Then
                ComboBoxDelay.SelectedIndex = 1
            Else
                ComboBoxDelay.SelectedIndex = 0
            End If

            If ((values(2) And &H1) <> 0) Then
                ComboBoxTipoIngressi.SelectedIndex = 1
            Else
                ComboBoxTipoIngressi.SelectedIndex = 0
            End If

            If ((values(2) And &H2) <> 0) Then
                ComboBoxTipoTotalizzatori18.SelectedIndex = 1
            Else
                ComboBoxTipoTotalizzatori18.SelectedIndex = 0
            End If

            ' Only the six exact patterns written by sendModbus are recognised; any other
            ' combination of bits 8–12 leaves the current selection unchanged.
            If ((values(2) And &H1F00) = 0) Then
                ComboBoxTotalizers910.SelectedIndex = 0
            ElseIf ((values(2) And &H1F00) = &H100) Then
                ComboBoxTotalizers910.SelectedIndex = 1
            ElseIf ((values(2) And &H1F00) = &H200) Then
                ComboBoxTotalizers910.SelectedIndex = 2
            ElseIf ((values(2) And &H1F00) = &H400) Then
                ComboBoxTotalizers910.SelectedIndex = 3
            ElseIf ((values(2) And &H1F00) = &H800) Then
                ComboBoxTotalizers910.SelectedIndex = 4
            ElseIf ((values(2) And &H1F00) = &H1000) Then
                ComboBoxTotalizers910.SelectedIndex = 5
            End If

            TrackBarTempoFiltro.Value = values(1)

            ' The instrument numbers inputs 1–4 and the combo indices run 0–3. So for 0x3122,
            ' input 1 becomes index 1, and (0x100 / 256) - 1 gives 0 for input 2.
            ComboBoxIngressoMisura1.SelectedIndex = (values(0) And &HF) - 1 ' -1 perchè a front-end 0..3, ma strumento accetta 1..4
            ComboBoxIngressoMisura2.SelectedIndex = ((values(0) And &HF00) / 256) - 1
            ComboBoxTipoMisura1.SelectedIndex = (values(0) And &HF0) / 16
            ' Dividing by 16 and then by 256 moves bits 12–15 down, e.g. 0x3000 gives type index
            ' 3.
            ComboBoxTipoMisura2.SelectedIndex = ((values(0) And &HF000) / 16) / 256

            pBar2.Value = 30

            'leggo 1 registro a partire da 22 -> MB_IMM_enable
            values = mRtu.Read_Holding_Registers(22, 1)

            If (values.Length = 0) Then
                rcvModbusError(Nothing)
                Return False
            End If

            'assegno i valori alla form
            If (values(0) <> 0) Then
                cmbMBon.SelectedIndex = 0
            Else
                cmbMBon.SelectedIndex = 1
            End If

            pBar2.Value = 50

            pBar2.Value = 90

            pBar2.Value = 100

            'chiudo la seriale
            mCom.Serial_Close()

            visualizzaMsg(My.Resources.ReadOk)

            Return True

        Catch ex As Exception
            rcvModbusError(ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Unlike sendModbusError, this always shows the read error message.
    ''' </summary>
    Private Sub rcvModbusError(ByVal ex As Exception)
        If (mCom.Serial_isOpen) Then
            mCom.Serial_Close()
        End If

        visualizzaMsgErrore(My.Resources.ReadErr, ex)
    End Sub

#End Region

    Private Sub btnSendStrum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendStrum.Click

        ' In offline mode the instrument must be found first. If ricercaOffline fails, the wizard
        ' goes back to stato 2, resets the connection to no parity and the default baud, runs one
        ' Timer2 pass at once, and then starts Timer2.
        If (offline) Then
            If Not ricercaOffline() Then
                stato = 2
                txtStato.Text = My.Resources.StNonConnesso
                nuovaTab()
                btnIndietro.Enabled = False
                btnAvanti.Enabled = True
                cmbModbusParity.SelectedIndex = 0
                cmbModbusBaud.SelectedIndex = defaultBaudRateIndex
                Timer2_action()
                Timer2.Start()
                Exit Sub
            End If
        End If

        btnChangeCfg.Enabled = False
        btnSendStrum.Enabled = False
        pBar3.Value = 0
        pBar3.Visible = True

        ' The Boolean result is not used here, because sendModbus reports success or failure
        ' itself with sh left at True.
        sendModbus(pBar3)

        btnChangeCfg.Enabled = True
        btnSendStrum.Enabled = True
        pBar3.Value = 0
        pBar3.Visible = False

        nuovaTab()
    End Sub

    Private Sub btnChangeCfg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChangeCfg.Click
        ' Goes back to the configuration page (stato 5) with both navigation buttons enabled, so
        ' settings can be edited and sent again.
        stato = 5
        stato5()
        nuovaTab()
        btnIndietro.Enabled = True
        btnAvanti.Enabled = True
    End Sub

    ''' <summary>
    ''' Runs on every Timer4 tick while the test page is active. It refreshes input LEDs, overflow
    ''' LEDs, totalizers, measurement settings and measured values, moving pBarReading forward as it
    ''' goes.
    ''' </summary>
    Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick
        Try
            Dim baud As String = cmbModbusBaud.Items.Item(cmbModbusBaud.SelectedIndex)
            baud = baud.Substring(0, baud.IndexOf(" "))
            pBarReading.Value = 0
            Dim par As Parity
            If (cmbModbusParity.SelectedIndex = 0) Then
                par = Parity.None
            ElseIf (cmbModbusParity.SelectedIndex = 1) Then
                par = Parity.Even
            Else
                par = Parity.Odd
            End If

            mCom.Serial_Open(cmbModbusCom.Items.Item(cmbModbusCom.SelectedIndex), baud, par, 8, StopBits.One, 300, Handshake.None)
            mRtu.Modbus_setSerial(mCom)
            mRtu.nRetry = 3
            mRtu.Address = numModbusAddr.Value
            ' Polling uses a 500 ms timeout.
            mRtu.Timeout = 500

            ' If the instrument does not answer with the current settings, polling stops and the
            ' wizard returns to stato 2 with both navigation buttons disabled, after a message
            ' that the Modbus parameters have changed.
            If Not checkConnected(cmbModbusCom.Items.Item(cmbModbusCom.SelectedIndex), baud, cmbModbusParity.SelectedIndex, numModbusAddr.Value) Then
                Timer4.Stop()
                visualizzaMsg(My.Resources.CambioParModbus)
                txtStato.Text = My.Resources.StNonConnesso
                stato = 2
                txtStato.Text = My.Resources.StNonConnesso
                btnAvanti.Enabled = False
                btnIndietro.Enabled = False
                nuovaTab()
                Return
            End If

            pBarReading.Value = 0

            If (mCom.Serial_isOpen()) Then
                mCom.Serial_Close()
            End If

            Dim values As Int32() = {}

            'leggo 1 registro a partire da 1
            values = {0, 0}
            values = mRtu.Read_Holding_Registers(1, 1)

            'stato ingressi
            If ((values(0) And &H1) <> 0) Then
                Led_IN1.BackgroundImage = My.Resources.led_acceso
            Else
                Led_IN1.BackgroundImage = My.Resources.led_spento
            End If
            If ((values(0) And &H2) <> 0) Then
                Led_IN2.BackgroundImage = My.Resources.led_acceso
            Else
                Led_IN2.BackgroundImage = My.Resources.led_spento
            End If
            If ((values(0) And &H4) <> 0) Then
                Led_IN3.BackgroundImage = My.Resources.led_acceso
            Else
                Led_IN3.BackgroundImage = My.Resources.led_spento
            End If
            If ((values(0) And &H8) <> 0) Then
                Led_IN4.BackgroundImage = My.Resources.led_acceso
            Else
                Led_IN4.BackgroundImage = My.Resources.led_spento
            End If
            If ((values(0) And &H10) <> 0) Then
                Led_IN5.BackgroundImage = My.Resources.led_acceso
            Else
                Led_IN5.BackgroundImage = My.Resources.led_spento
            End If
            If ((values(0) And &H20) <> 0) Then
                Led_IN6.BackgroundImage = My.Resources.led_acceso
            Else
                Led_IN6.BackgroundImage = My.Resources.led_spento
            End If
            If ((values(0) And &H40) <> 0) Then
                Led_IN7.BackgroundImage = My.Resources.led_acceso
            Else
                Led_IN7.BackgroundImage = My.Resources.led_spento
            End If
            If ((values(0) And &H80) <> 0) Then
                Led_IN8.BackgroundImage = My.Resources.led_acceso
            Else
                Led_IN8.BackgroundImage = My.Resources.led_spento
            End If
            If ((values(0) And &H100) <> 0) Then
                Led_IN9.BackgroundImage = My.Resources.led_acceso
            Else
                Led_IN9.BackgroundImage = My.Resources.led_spento
            End If
            If ((values(0) And &H200) <> 0) Then
                Led_IN10.BackgroundImage = My.Resources.led_acceso
            Else
                Led_IN10.BackgroundImage = My.Resources.led_spento
            End If

            pBarReading.Value = 20

            'leggo stato OFLW a partire da 14
            values = mRtu.Read_Holding_Registers(14, 1)

            ' Register 14 uses the same layout: bits 0–9 drive the ten overflow LEDs.
            If ((values(0) And &H1) <> 0) Then
                PictureBoxLedOFLW1.BackgroundImage = My.Resources.led_acceso
            Else
                PictureBoxLedOFLW1.BackgroundImage = My.Resources.led_spento
            End If
            If ((values(0) And &H2) <> 0) Then
                PictureBoxLedOFLW2.BackgroundImage = My.Resources.led_acceso
            Else
                PictureBoxLedOFLW2.BackgroundImage = My.Resources.led_spento
            End If
            If ((values(0) And &H4) <> 0) Then
                PictureBoxLedOFLW3.BackgroundImage = My.Resources.led_acceso
            Else
                PictureBoxLedOFLW3.BackgroundImage = My.Resources.led_spento
            End If
            If ((values(0) And &H8) <> 0) Then
                PictureBoxLedOFLW4.BackgroundImage = My.Resources.led_acceso
            Else
                PictureBoxLedOFLW4.BackgroundImage = My.Resources.led_spento
            End If
            If ((values(0) And &H10) <> 0) Then
                PictureBoxLedOFLW5.BackgroundImage = My.Resources.led_acceso
            Else
                PictureBoxLedOFLW5.BackgroundImage = My.Resources.led_spento
            End If
            If ((values(0) And &H20) <> 0) Then
                PictureBoxLedOFLW6.BackgroundImage = My.Resources.led_acceso
            Else
                PictureBoxLedOFLW6.BackgroundImage = My.Resources.led_spento
            End If
            If ((values(0) And &H40) <> 0) Then
                PictureBoxLedOFLW7.BackgroundImage = My.Resources.led_acceso
            Else
                PictureBoxLedOFLW7.BackgroundImage = My.Resources.led_spento
            End If
            If ((values(0) And &H80) <> 0) Then
                PictureBoxLedOFLW8.BackgroundImage = My.Resources.led_acceso
            Else
                PictureBoxLedOFLW8.BackgroundImage = My.Resources.led_spento
            End If
            If ((values(0) And &H100) <> 0) Then
                PictureBoxLedOFLW9.BackgroundImage = My.Resources.led_acceso
            Else
                PictureBoxLedOFLW9.BackgroundImage = My.Resources.led_spento
            End If
            If ((values(0) And &H200) <> 0) Then
                PictureBoxLedOFLW10.BackgroundImage = My.Resources.led_acceso
            Else
                PictureBoxLedOFLW10.BackgroundImage = My.Resources.led_spento
            End If

            Dim reply1(13) As Integer

            pBarReading.Value = 30

            'leggo 12 registri a partire da 2
            reply1 = mRtu.Read_Holding_Registers(2, 12)

            TextBoxTot1.Text = reply1(0)
            TextBoxTot2.Text = reply1(1)
            TextBoxTot3.Text = reply1(2)
            TextBoxTot4.Text = reply1(3)
            TextBoxTot5.Text = reply1(4)
            TextBoxTot6.Text = reply1(5)
            TextBoxTot7.Text = reply1(6)
            TextBoxTot8.Text = reply1(7)

            TextBoxTot9.Text = getLong(reply1, 8)

            TextBoxTot10.Text = getLong(reply1, 10)

            pBarReading.Value = 50

            'leggo 1 registro a partire da 17
            values = {0, 0}
            ' Register 17 is decoded again, this time for display. Input numbers are shown as
            ' stored (1–4) without the -1 used for the combo indices.
            values = mRtu.Read_Holding_Registers(17, 1)

            Dim mis As Int32
            mis = values(0) And &HF
            TextBoxIngressoMis1.Text = mis
            mis = (values(0) And &HF00) / 256
            TextBoxIngressoMis2.Text = mis

            mis = values(0) And &HF0
            ' Type nibble 0x00 is frequency, 0x10 period and 0x20 TON; any other value is shown as
            ' TOFF.
            If (mis = 0) Then
                TextBoxTipoMisura1.Text = My.Resources.Misura_Frequenza
                TextBoxUnitaMisura1.Text = My.Resources.Unita_Frequenza
            ElseIf (mis = &H10) Then
                TextBoxTipoMisura1.Text = My.Resources.Misura_Periodo
                TextBoxUnitaMisura1.Text = My.Resources.Unita_Periodo
            ElseIf (mis = &H20) Then
                TextBoxTipoMisura1.Text = My.Resources.Misura_TON
                TextBoxUnitaMisura1.Text = My.Resources.Unita_TON
            Else
                TextBoxTipoMisura1.Text = My.Resources.Misura_TOFF
                TextBoxUnitaMisura1.Text = My.Resources.Unita_TOFF
            End If

            mis = values(0) And &HF000
            If (mis = 0) Then
                TextBoxTipoMisura2.Text = My.Resources.Misura_Frequenza
                TextBoxUnitaMisura2.Text = My.Resources.Unita_Frequenza
            ElseIf (mis = &H1000) Then
                TextBoxTipoMisura2.Text = My.Resources.Misura_Periodo
                TextBoxUnitaMisura2.Text = My.Resources.Unita_Periodo
            ElseIf (mis = &H2000) Then
                TextBoxTipoMisura2.Text = My.Resources.Misura_TON
                TextBoxUnitaMisura2.Text = My.Resources.Unita_TON
            Else
                TextBoxTipoMisura2.Text = My.Resources.Misura_TOFF
                TextBoxUnitaMisura2.Text = My.Resources.Unita_TOFF
            End If

            pBarReading.Value = 80

            Dim reply2(2) As Integer

            ' Registers 15 and 16 hold the current values of measurements 1 and 2.
            reply2 = mRtu.Read_Holding_Registers(15, 2)

            TextBoxValoreMisura1.Text = reply2(0)
            TextBoxValoreMisura2.Text = reply2(1)

            pBarReading.Value = 100

            mCom.Serial_Close()


        Catch ex As Exception
            ' Errors during a poll are dropped after closing the port. Timer4 keeps running, so
            ' the next tick tries again.
            If (mCom.Serial_isOpen()) Then
                mCom.Serial_Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Combines reply(ind) as the low word and reply(ind + 1) as the high word into a signed 32-bit
    ''' value. High 2, low 5 gives 131077. When bit 15 of the high word is set, 2^32 is subtracted:
    ''' high 0xFFFF, low 1 gives 4294901761 - 4294967296 = -65535.
    ''' </summary>
    Private Function getLong(ByRef reply As Int32(), ByVal ind As Integer) As Long
        Dim ret As Long
        If (reply(ind + 1) And &H8000) Then
            ret = reply(ind + 1) * 65536L + reply(ind) - 4294967296L
        Else
            ret = reply(ind + 1) * 65536L + reply(ind)
        End If

        Return ret
    End Function

    ''' <summary>
    ''' Closing is cancelled unless the user confirms the end-of-program prompt.
    ''' </summary>
    Private Sub Procedura_guidata_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Not visualizzaConfermaMsg(My.Resources.FinePrg) Then
            e.Cancel = True
        End If
    End Sub

    'Inizializza le voci di menu
    Public Sub EasySetupInit()
        ' Clears the menu bar and leaves only the File menu item.
        MenuStrip1.Items.Clear()

        MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem1})
    End Sub

End Class
