''' <summary>
''' One test per job of the wizard, driven as a user drives it (the form created and shown as the
''' program starts it, buttons clicked, the message loop pumped, its message boxes answered), then
''' the error path each job's code checks. Pages are wizard steps (stato): 1 connection choice,
''' 3/4 outputs, 5 safety timeout, 14 diagnostics, 12 Modbus, 6 send/save, 7 menu, 8 load,
''' 9 loaded, 10 live test, 11 manual connection, 17 clone.
''' </summary>
Public Class LavoriTests
    Private Const TTY As Integer = 9
    ''' <summary>
    ''' Set by the tests whose polling predicates read it. Those predicates run inside
    ''' Dialoghi.Attendi, so Me.b must be assigned before any wait that uses them.
    ''' </summary>
    Private b As Banco

    ''' <summary>
    ''' Step 7 is the menu; SullaScelta below checks step 1, the connection choice. Both rely on
    ''' Banco.Su, which needs the step number and the first tab page to agree.
    ''' </summary>
    Private Function SulMenu() As Boolean
        Return b.Su(7)
    End Function

    Private Function SullaScelta() As Boolean
        Return b.Su(1)
    End Function

    Private Function UnMessaggio() As Boolean
        Return b.dlg.Testi.Count > 0
    End Function

    <Fact>
    Public Sub RicercaAutomatica_TrovaIlModulo_StopLaFerma()
        Using linea As New LineaModulo("DOUT", 1, TTY), b As New Banco()
            Me.b = b
            b.f.btnAvanti.PerformClick()
            b.f.btnRicercaAut.PerformClick()
            Assert.True(b.Su(2))
            ' The first Search click shows step 2. Stop must return to step 1 with Timer3
            ' disabled, and a search started afterwards must still work.
            b.f.btnStopRicAut.PerformClick()
            Assert.True(b.Su(1))
            Assert.False(b.f.Timer3.Enabled)

            b.f.btnRicercaAut.PerformClick()
            ' The search runs on a timer, so the test pumps messages for up to 30 s until the menu
            ' shows. The port it picked must be the line's port, and the address must be 1.
            Assert.True(Dialoghi.Attendi(AddressOf SulMenu, 30000))
            Assert.Equal(linea.Porta, b.f.cmbModbusCom.SelectedItem)
            Assert.Equal(1D, b.f.numModbusAddr.Value)
            Assert.Contains(R.ConnessoaZ, b.dlg.Testi.Last())
            Assert.Equal(R.StConnesso & "800", b.f.txtStato.Text)
        End Using
    End Sub

    <Fact>
    Public Sub RicercaAutomatica_FirmwareVecchio_TornaAllaScelta()
        Using linea As New LineaModulo("DOUT", 1, TTY), b As New Banco()
            Me.b = b
            ' Register 22 is rewritten before connecting so the module fails the firmware check.
            ' The wizard reports R.FwError and falls back to step 1.
            b.Scrivi(linea.Porta, 22, 745)
            b.f.btnAvanti.PerformClick()
            b.f.btnRicercaAut.PerformClick()
            Assert.True(Dialoghi.Attendi(AddressOf UnMessaggio, 30000))
            Assert.Equal(R.FwError, b.dlg.Testi(0))
            Assert.True(b.Su(1))
        End Using
    End Sub

    <Fact>
    Public Sub ConnessioneManuale()
        Using linea As New LineaModulo("DOUT", 1, TTY), b As New Banco()
            ' A manual connection goes straight to the menu. Timer2 is left off, and the last
            ' message names the port.
            b.ConnettiManuale(linea.Porta)
            Assert.True(b.Su(7))
            Assert.Contains(R.ConnessoaZ & " : " & linea.Porta, b.dlg.Testi.Last())
            Assert.Equal(R.StConnesso & "800", b.f.txtStato.Text)
            Assert.False(b.f.Timer2.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub ConnessioneManuale_IndirizzoSenzaModulo_RestaSullaPagina()
        Using linea As New LineaModulo("DOUT", 1, TTY), b As New Banco()
            ' The simulated module answers at address 1, so address 5 gets no reply. The wizard
            ' shows R.NonConnessoaZ, stays on step 11 and shows the not-connected status.
            b.ConnettiManuale(linea.Porta, 5)
            Assert.Equal(R.NonConnessoaZ, b.dlg.Testi.Last())
            Assert.True(b.Su(11))
            Assert.Equal(R.StNonConnesso, b.f.txtStato.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ConnessioneManuale_IdentitaConByteBassoAlto()
        ' The identity is the high byte of register 0: 0x0D80 is a Z-10-D-OUT.
        Using linea As New LineaModulo("DOUT", 1, TTY), b As New Banco()
            ' Register 0 gets a nonzero low byte, 0x80, under the 0x0D high byte. The connection
            ' must still reach the menu, so only the high byte may decide the identity.
            b.Scrivi(linea.Porta, 0, &HD80)
            b.ConnettiManuale(linea.Porta)
            Assert.True(b.Su(7))
            Assert.Contains(R.ConnessoaZ & " : " & linea.Porta, b.dlg.Testi.Last())
        End Using
    End Sub

    <Fact>
    Public Sub Offline_PoiInvioCheTrovaIlModulo()
        Using linea As New LineaModulo("DOUT", 1, TTY), b As New Banco()
            Dim file As String = IO.Path.Combine(b.cartella, "offline.z10dout")
            IO.File.Copy(Procedura_guidata.default_ini, file)
            ' The copied default gets input 5's default state ON and MODBUS RESPONSE 9. Both show
            ' up in the registers read back at the end.
            clsINI.INI_SCRIVI(file, "CONFIGURATION", "DEFAULT STATE INPUT5", "ON,1")
            clsINI.INI_SCRIVI(file, "CONFIGURATION", "MODBUS RESPONSE", "9")

            b.f.btnAvanti.PerformClick()
            b.f.btnOffline.PerformClick()
            Assert.True(b.Su(7))
            ' Offline, the live test button and, on the load page, the read-from-module button are
            ' disabled.
            Assert.False(b.f.btnTestCfg.Enabled)
            b.f.btnModCfg.PerformClick()
            Assert.False(b.f.btnLoadStrum.Enabled)
            b.RispondiFile(file)
            b.f.btnLoadFile.PerformClick()
            Assert.True(b.Su(9))

            ' The offline send first looks for a module, finds it on the line's port, writes the
            ' configuration, reports R.SendOk and stays on step 9.
            b.f.btnSendStrum.PerformClick()
            Assert.Equal(R.SendOk, b.dlg.Testi.Last())
            Assert.True(b.Su(9))
            Assert.Equal(linea.Porta, b.f.cmbModbusCom.SelectedItem)
            ' Register 4 holds one bit per output's default state. Input 5 ON sets bit 4, and 2^4
            ' = 16.
            Assert.Equal(16, Banco.Leggi(linea.Porta, 4, 1)(0))
            ' Register 10 packs the baud index in the high byte and the response delay in the low
            ' byte. The default baud index 4 and MODBUS RESPONSE 9 give 4*256+9 = 1033.
            Assert.Equal(4 * 256 + 9, Banco.Leggi(linea.Porta, 10, 1)(0))
        End Using
    End Sub

    <Fact>
    Public Sub Offline_InvioSenzaModulo_TornaAllaScelta()
        ' With the module at address 2 instead of 1, the same offline send finds nothing. No
        ' message is shown, the wizard returns to step 1 not connected, and Timer2 runs.
        Using linea As New LineaModulo("DOUT", 2, TTY), b As New Banco()
            b.f.btnAvanti.PerformClick()
            b.f.btnOffline.PerformClick()
            b.f.btnModCfg.PerformClick()
            b.RispondiFile(Procedura_guidata.default_ini)
            b.f.btnLoadFile.PerformClick()
            Assert.True(b.Su(9))
            b.f.btnSendStrum.PerformClick()
            Assert.True(b.Su(1))
            Assert.Equal(R.StNonConnesso, b.f.txtStato.Text)
            Assert.True(b.f.Timer2.Enabled)
            Assert.Empty(b.dlg.Testi)
        End Using
    End Sub

    <Fact>
    Public Sub NuovaConfigurazione_DalDefaultFinoAllaPaginaDiInvio()
        Using linea As New LineaModulo("DOUT", 1, TTY), b As New Banco()
            b.ConnettiManuale(linea.Porta)
            b.f.btnNuovaCfg.PerformClick()
            ' A new configuration is filled from the default file on step 3. Each Next is then
            ' checked against the fixed order 4, 5, 14, 12, 6, together with one control the page
            ' sets up.
            Assert.True(b.Su(3))
            Assert.Equal(1, b.f.ComboBoxEnableDiagnostica1.SelectedIndex)
            Assert.Equal(0, b.f.ComboBoxStatoSicurezza10.SelectedIndex)
            For Each n As Integer In {4, 5, 14, 12, 6}
                b.f.btnAvanti.PerformClick()
                Assert.True(b.Su(n), "page " & n)
                ' On step 5 the time field starts disabled. The timeout test below shows that it
                ' follows the enable combo.
                If n = 5 Then Assert.False(b.f.NumericUpDownTempoSicurezza.Enabled)
                If n = 14 Then Assert.Equal(18D, b.f.NumericUpDownTensioneSoglia.Value)
                If n = 12 Then Assert.False(b.f.DratefenGroupBoxProtocol.Enabled)
            Next
            Assert.Equal(4, b.f.ComboBoxNewBaud.SelectedIndex)
            Assert.True(b.f.LabelAddr.Visible)
            Assert.False(b.f.picSwitchAddr1.Visible)
            ' On the send page, Next is disabled and Send is enabled. Skip(1) drops the connection
            ' message, so no other message may have appeared.
            Assert.False(b.f.btnAvanti.Enabled)
            Assert.True(b.f.Btn_InviaCfg.Enabled)
            Assert.Empty(b.dlg.Testi.Skip(1))
        End Using
    End Sub

    <Fact>
    Public Sub NuovaConfigurazione_SenzaFileDiDefault_Avvisa()
        Using b As New Banco()
            ' default_ini is shared and reset by every Banco constructor, so pointing it at a
            ' missing file only affects this test. The wizard warns with R.ErrLoadFileDef but
            ' still moves on to step 3.
            Procedura_guidata.default_ini = IO.Path.Combine(b.cartella, "manca.z10dout")
            b.f.btnAvanti.PerformClick()
            b.f.btnOffline.PerformClick()
            b.f.btnNuovaCfg.PerformClick()
            Assert.Equal(R.ErrLoadFileDef, b.dlg.Testi(0))
            Assert.True(b.Su(3))
        End Using
    End Sub

    <Fact>
    Public Sub LetturaDalModulo()
        Using linea As New LineaModulo("DOUT", 1, TTY), b As New Banco()
            ' 0x21 sets bits 0 and 5 of register 4. After the read they come back as safety state
            ' index 1 for outputs 1 and 6 and 0 for the other eight.
            b.Scrivi(linea.Porta, 4, &H21)
            b.Scrivi(linea.Porta, 23, &HC1A0)
            b.ConnettiManuale(linea.Porta)
            b.f.btnModCfg.PerformClick()
            Assert.True(b.Su(8))
            b.f.btnLoadStrum.PerformClick()
            Assert.Equal(R.ReadOk, b.dlg.Testi.Last())
            Assert.True(b.Su(9))
            Assert.Equal({1, 0, 0, 0, 0, 1, 0, 0, 0, 0}, {b.f.ComboBoxStatoSicurezza1, b.f.ComboBoxStatoSicurezza2, b.f.ComboBoxStatoSicurezza3,
                b.f.ComboBoxStatoSicurezza4, b.f.ComboBoxStatoSicurezza5, b.f.ComboBoxStatoSicurezza6, b.f.ComboBoxStatoSicurezza7,
                b.f.ComboBoxStatoSicurezza8, b.f.ComboBoxStatoSicurezza9, b.f.ComboBoxStatoSicurezza10}.Select(AddressOf Indice))
            Assert.Equal(1, b.f.ComboBoxEnableDiagnostica10.SelectedIndex)
            Assert.Equal(1D, b.f.NumericUpDownModbusNewAddr.Value)
            Assert.Equal(4, b.f.ComboBoxNewBaud.SelectedIndex)
            Assert.Equal(5D, b.f.NumericUpDownModbusDelayResponse.Value)
            Assert.Equal(1, b.f.ComboBoxDiagnosticaAlimentazione.SelectedIndex)
            Assert.Equal(0, b.f.ComboBoxEnableTimeoutSicurezza.SelectedIndex)
            Assert.Equal(20D, b.f.NumericUpDownTensioneSoglia.Value)
            Assert.Equal(1D, b.f.NumericUpDownRitardoRilevazioneCortocircuito.Value)
            Assert.Equal(0, b.f.cmbMBon.SelectedIndex)
        End Using
    End Sub

    ''' <summary>
    ''' Projection for Select, so the ten combos are compared by selected index in output order.
    ''' </summary>
    Private Shared Function Indice(ByVal c As ComboBox) As Integer
        Return c.SelectedIndex
    End Function

    <Fact>
    Public Sub LetturaDalModulo_SenzaRisposta_TornaAllaScelta()
        Using linea As New LineaModulo("DOUT", 1, TTY), b As New Banco()
            b.ConnettiManuale(linea.Porta)
            ' The address is changed after connecting, so the read goes to address 9, where
            ' nothing answers. The wizard shows R.SendErr, returns to step 1 and re-enables the
            ' read button.
            b.f.numModbusAddr.Value = 9
            b.f.btnModCfg.PerformClick()
            b.f.btnLoadStrum.PerformClick()
            Assert.Equal(R.SendErr, b.dlg.Testi.Last())
            Assert.True(b.Su(1))
            Assert.True(b.f.btnLoadStrum.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub ScritturaSulModulo_UnaLetturaMostraQuelloCheEStatoScritto()
        Using linea As New LineaModulo("DOUT", 1, TTY), b As New Banco()
            b.ConnettiManuale(linea.Porta)
            b.f.btnNuovaCfg.PerformClick()
            ' Each page gets at least one changed control, so most registers in the block read
            ' below have a known expected value.
            b.f.ComboBoxStatoSicurezza3.SelectedIndex = 1
            b.f.btnAvanti.PerformClick()
            b.f.ComboBoxEnableDiagnostica7.SelectedIndex = 0
            b.f.btnAvanti.PerformClick()
            b.f.ComboBoxEnableTimeoutSicurezza.SelectedIndex = 1
            b.f.NumericUpDownTempoSicurezza.Value = 10
            b.f.ComboBoxTimeoutSicurezzaAggiornamento.SelectedIndex = 1
            b.f.btnAvanti.PerformClick()
            b.f.NumericUpDownTensioneSoglia.Value = 19.5D
            b.f.NumericUpDownRitardoRilevazioneCortocircuito.Value = 2
            b.f.ComboBoxTipoLampeggio.SelectedIndex = 2
            b.f.btnAvanti.PerformClick()
            b.f.cmbMBon.SelectedIndex = 1
            b.f.NumericUpDownModbusNewAddr.Value = 3
            b.f.ComboBoxNewBaud.SelectedIndex = 2
            b.f.ComboBoxNewParity.SelectedIndex = 1
            b.f.NumericUpDownModbusDelayResponse.Value = 7
            b.f.btnAvanti.PerformClick()
            Assert.True(b.Su(6))
            b.f.Btn_InviaCfg.PerformClick()
            Assert.Equal(R.SendOk, b.dlg.Testi.Last())
            ' Registers 4 through 15 are read on the module's own port. Array.Clear zeroes entries
            ' 1 to 4 (registers 5 to 8), so those are left out of the comparison.
            Dim regs As Integer() = Banco.Leggi(linea.Porta, 4, 12)
            Array.Clear(regs, 1, 4)
            ' Register 4 = 4 because output 3 ON is bit 2. Register 9 has address 3 in its high
            ' byte. Register 10 = 2*256+7 for baud index 2 and delay 7. Register 12 = 300 for
            ' safety time 10 (30 per unit; 5 gives 150 later). Register 14 = 0x3BF, the ten-bit
            ' mask 0x3FF without bit 6 for output 7. Register 15's low byte is 195 for 19.5 V.
            Assert.Equal({4, 0, 0, 0, 0, 3 * 256 + 1, 2 * 256 + 7, 2 * 256 + 3, 300, 0, &H3BF, 60 * 256 + 195}, regs)

            ' These controls are changed without sending. The read that follows must overwrite
            ' them with what the module holds.
            b.f.ComboBoxStatoSicurezza3.SelectedIndex = 0
            b.f.NumericUpDownTempoSicurezza.Value = 0
            b.f.ButtonTornaMenuCfg.PerformClick()
            b.f.btnModCfg.PerformClick()
            b.f.btnLoadStrum.PerformClick()
            Assert.Equal(R.ReadOk, b.dlg.Testi.Last())
            Assert.Equal(1, b.f.ComboBoxStatoSicurezza3.SelectedIndex)
            Assert.Equal(0, b.f.ComboBoxEnableDiagnostica7.SelectedIndex)
            Assert.Equal(1, b.f.ComboBoxEnableTimeoutSicurezza.SelectedIndex)
            Assert.Equal(10D, b.f.NumericUpDownTempoSicurezza.Value)
            Assert.Equal(19.5D, b.f.NumericUpDownTensioneSoglia.Value)
            Assert.Equal(2D, b.f.NumericUpDownRitardoRilevazioneCortocircuito.Value)
            Assert.Equal(2, b.f.ComboBoxTipoLampeggio.SelectedIndex)
            Assert.Equal(3D, b.f.NumericUpDownModbusNewAddr.Value)
            Assert.Equal(2, b.f.ComboBoxNewBaud.SelectedIndex)
            Assert.Equal(1, b.f.ComboBoxNewParity.SelectedIndex)
            Assert.Equal(7D, b.f.NumericUpDownModbusDelayResponse.Value)
        End Using
    End Sub

    <Fact>
    Public Sub ScritturaSulModulo_SenzaRisposta_Avvisa()
        Using linea As New LineaModulo("DOUT", 1, TTY), b As New Banco()
            b.ConnettiManuale(linea.Porta)
            b.f.btnNuovaCfg.PerformClick()
            b.AvantiFinoAdInvio()
            ' Moving to address 9 after the pages are filled makes the send go unanswered. The
            ' wizard shows R.SendErr, stays on step 6 and hides the progress bar again.
            b.f.numModbusAddr.Value = 9
            b.f.Btn_InviaCfg.PerformClick()
            Assert.Equal(R.SendErr, b.dlg.Testi.Last())
            Assert.True(b.Su(6))
            Assert.False(b.f.pBar1.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub SalvaSuFile_ERicarica()
        Using b As New Banco()
            Dim file As String = IO.Path.Combine(b.cartella, "salvata.z10dout")
            b.f.btnAvanti.PerformClick()
            b.f.btnOffline.PerformClick()
            b.f.btnNuovaCfg.PerformClick()
            b.f.ComboBoxStatoSicurezza2.SelectedIndex = 1
            b.AvantiFinoAdInvio()
            b.f.NumericUpDownTensioneSoglia.Value = 21.5D
            b.f.NumericUpDownModbusNewAddr.Value = 12
            b.RispondiFile(file)
            ' The save dialog is answered with the path. The CONFIGURATION section read back from
            ' the file must have 31 entries.
            b.f.btnSaveCfgFile.PerformClick()
            Assert.True(IO.File.Exists(file))
            Assert.Equal(31, clsINI.INI_LEGGI(file, "CONFIGURATION").Length)

            ' The form is altered before reloading, so the assertions after the load pass only if
            ' the values come from the file.
            b.f.ComboBoxStatoSicurezza2.SelectedIndex = 0
            b.f.NumericUpDownTensioneSoglia.Value = 10
            b.f.NumericUpDownModbusNewAddr.Value = 1
            b.f.ButtonTornaMenuCfg.PerformClick()
            Assert.True(b.Su(7))
            b.f.btnModCfg.PerformClick()
            b.RispondiFile(file)
            b.f.btnLoadFile.PerformClick()
            Assert.True(b.Su(9))
            Assert.Equal(1, b.f.ComboBoxStatoSicurezza2.SelectedIndex)
            Assert.Equal(21.5D, b.f.NumericUpDownTensioneSoglia.Value)
            Assert.Equal(12D, b.f.NumericUpDownModbusNewAddr.Value)
            ' Neither the save nor the load of a valid file shows a message.
            Assert.Empty(b.dlg.Testi)
        End Using
    End Sub

    <Fact>
    Public Sub CaricaFile_NonUnaConfigurazione_Avvisa()
        Using b As New Banco()
            Dim file As String = IO.Path.Combine(b.cartella, "altro.z10dout")
            ' The file is a valid INI with only a GENERAL section. The load reports R.ErrLoadFile
            ' and stays on step 8.
            IO.File.WriteAllText(file, "[GENERAL]" & vbLf & "LANGUAGE=en" & vbLf)
            b.f.btnAvanti.PerformClick()
            b.f.btnOffline.PerformClick()
            b.f.btnModCfg.PerformClick()
            b.RispondiFile(file)
            b.f.btnLoadFile.PerformClick()
            Assert.Equal(R.ErrLoadFile, b.dlg.Testi(0))
            Assert.True(b.Su(8))
        End Using
    End Sub

    <Fact>
    Public Sub ModificaConfigurazioneCaricata()
        Using linea As New LineaModulo("DOUT", 1, TTY), b As New Banco()
            Dim file As String = IO.Path.Combine(b.cartella, "caricata.z10dout")
            IO.File.Copy(Procedura_guidata.default_ini, file)
            ' Input 4 ON comes from the file, and input 1 is turned on while modifying. Register 4
            ' must then be 8 + 1 = 9, and SAFETY DELAY 5 gives register 12 = 5*30 = 150.
            clsINI.INI_SCRIVI(file, "CONFIGURATION", "DEFAULT STATE INPUT4", "ON,1")
            clsINI.INI_SCRIVI(file, "CONFIGURATION", "SAFETY DELAY", "5")
            b.ConnettiManuale(linea.Porta)
            b.f.btnModCfg.PerformClick()
            b.RispondiFile(file)
            b.f.btnLoadFile.PerformClick()
            ' This button reopens the loaded values on step 3 for editing.
            b.f.btnChangeCfg.PerformClick()
            Assert.True(b.Su(3))
            Assert.Equal(1, b.f.ComboBoxStatoSicurezza4.SelectedIndex)
            b.f.ComboBoxStatoSicurezza1.SelectedIndex = 1
            b.f.btnAvanti.PerformClick()
            b.f.btnAvanti.PerformClick()
            Assert.Equal(1, b.f.ComboBoxEnableTimeoutSicurezza.SelectedIndex)
            Assert.Equal(5D, b.f.NumericUpDownTempoSicurezza.Value)
            b.f.btnAvanti.PerformClick()
            b.f.btnAvanti.PerformClick()
            b.f.btnAvanti.PerformClick()
            b.f.Btn_InviaCfg.PerformClick()
            Assert.Equal(R.SendOk, b.dlg.Testi.Last())
            Assert.Equal(9, Banco.Leggi(linea.Porta, 4, 1)(0))
            Assert.Equal(150, Banco.Leggi(linea.Porta, 12, 1)(0))
        End Using
    End Sub

    <Fact>
    Public Sub TimeoutDiSicurezza_AbilitatoConZeroDiventaUno_ZeroLoDisabilita()
        Using b As New Banco()
            b.f.btnAvanti.PerformClick()
            b.f.btnOffline.PerformClick()
            b.f.btnNuovaCfg.PerformClick()
            b.f.btnAvanti.PerformClick()
            b.f.btnAvanti.PerformClick()
            Assert.True(b.Su(5))
            ' Enabling the timeout while the time is 0 raises the time to 1 and enables the
            ' refresh combo. Setting the time back to 0 switches the enable combo off and disables
            ' the time field.
            b.f.ComboBoxEnableTimeoutSicurezza.SelectedIndex = 1
            Assert.Equal(1D, b.f.NumericUpDownTempoSicurezza.Value)
            Assert.True(b.f.ComboBoxTimeoutSicurezzaAggiornamento.Enabled)
            b.f.NumericUpDownTempoSicurezza.Value = 0
            Assert.Equal(0, b.f.ComboBoxEnableTimeoutSicurezza.SelectedIndex)
            Assert.False(b.f.NumericUpDownTempoSicurezza.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub ClonaSuPiuModuli_ConNuoviIndirizzi()
        Using linea As New LineaModulo("DOUT", 1, TTY), b As New Banco()
            b.ConnettiManuale(linea.Porta)
            b.f.btnModCfg.PerformClick()
            ' The clone starts from the configuration read from the connected module.
            b.f.btnLoadStrum.PerformClick()
            b.f.btnSendMultipleStrum.PerformClick()
            Assert.True(b.Su(17))
            For Each indirizzo As Integer In {7, 8}
                ' Each send reuses the same configuration with a new address. The address appears
                ' in the high byte of register 9 read on the line's port: 7*256, then 8*256. The
                ' page stays on step 17 between sends.
                b.f.numAddrSendMult.Value = indirizzo
                b.f.btn_sendClone.PerformClick()
                Assert.Equal(R.SendOk, b.dlg.Testi.Last())
                Assert.Equal(indirizzo * 256, Banco.Leggi(linea.Porta, 9, 1)(0))
            Next
            Assert.Equal(1, b.f.cmbMBon.SelectedIndex)
            Assert.True(b.f.DratefenGroupBoxProtocol.Enabled)
            Assert.True(b.Su(17))
        End Using
    End Sub

    <Fact>
    Public Sub ClonaSuPiuModuli_InvioFallito_TornaAllaScelta()
        Using linea As New LineaModulo("DOUT", 1, TTY), b As New Banco()
            b.ConnettiManuale(linea.Porta)
            b.f.btnModCfg.PerformClick()
            b.f.btnLoadStrum.PerformClick()
            b.f.btnSendMultipleStrum.PerformClick()
            ' Address 9 has no module, so the clone send gives R.SendErr. The wizard goes back to
            ' step 1 with Timer2 running and the connection baud at index 6.
            b.f.numModbusAddr.Value = 9
            b.f.btn_sendClone.PerformClick()
            Assert.Equal(R.SendErr, b.dlg.Testi.Last())
            Assert.True(b.Su(1))
            Assert.Equal(6, b.f.cmbModbusBaud.SelectedIndex)
            Assert.True(b.f.Timer2.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub TestDalVivo_IndicatoriSeguonoIlModulo_PulsantiEReset()
        Using linea As New LineaModulo("DOUT", 1, TTY), b As New Banco()
            Me.b = b
            b.ConnettiManuale(linea.Porta)
            b.f.btnTestCfg.PerformClick()
            Assert.True(b.Su(10))
            ' The first complete reading must show a voltage and a full reading bar. Until then
            ' the indicators checked below are not set.
            Assert.True(Dialoghi.Attendi(AddressOf TensioneLetta, 10000))
            Dim v As Double = CDbl(b.f.TextBoxTensione.Text)
            Assert.InRange(v, 18.0, 25.0)
            ' In the module's starting state, output 10's short-circuit LED is lit, output 9's is
            ' not, and output 3 is off.
            Assert.True(Banco.Acceso(b.f.PictureBoxCortocircuito10))
            Assert.False(Banco.Acceso(b.f.PictureBoxCortocircuito9))
            Assert.True(b.f.LabelCortocircuito1.Visible)
            Assert.True(b.f.PictureBoxTensioneBassa.Visible)
            Assert.False(Banco.Acceso(b.f.PictureBoxStato3))

            b.f.Button_onoff_03.PerformClick()
            b.f.Button_onoff_10.PerformClick()
            ' Acceso returns False when there is no image. Clearing it means the wait succeeds
            ' only after a fresh poll redraws output 3 as on.
            b.f.PictureBoxStato3.BackgroundImage = Nothing
            Assert.True(Dialoghi.Attendi(AddressOf Stato3Acceso, 5000))
            Assert.True(Banco.Acceso(b.f.PictureBoxStato10))
            Assert.False(Banco.Acceso(b.f.PictureBoxStato1))

            ' The reset turns the short-circuit LED off at once. The bar is zeroed so the wait
            ' covers one more full poll, after which the LED must still be off.
            b.f.Button_ResetDiagnostica.PerformClick()
            Assert.False(Banco.Acceso(b.f.PictureBoxCortocircuito10))
            b.f.pBarReading.Value = 0
            Assert.True(Dialoghi.Attendi(AddressOf b.Letto, 5000))
            Assert.False(Banco.Acceso(b.f.PictureBoxCortocircuito10))

            ' The supply swings between 18 and 25 V: below the 20 V threshold the low-supply LED lights.
            Assert.True(Dialoghi.Attendi(AddressOf TensioneBassa, 20000))
            Assert.True(Dialoghi.Attendi(AddressOf TensioneTornata, 20000))
        End Using
    End Sub

    ''' <summary>
    ''' Both conditions are needed: the text alone can appear before the reading bar reaches 100.
    ''' </summary>
    Private Function TensioneLetta() As Boolean
        Return b.f.TextBoxTensione.Text <> "" AndAlso b.f.pBarReading.Value = 100
    End Function

    Private Function Stato3Acceso() As Boolean
        Return Banco.Acceso(b.f.PictureBoxStato3)
    End Function

    ''' <summary>
    ''' CDbl expects a number in the text box. TensioneLetta has already guaranteed that when these
    ''' two run.
    ''' </summary>
    Private Function TensioneBassa() As Boolean
        Return CDbl(b.f.TextBoxTensione.Text) < 20 AndAlso Banco.Acceso(b.f.PictureBoxTensioneBassa)
    End Function

    Private Function TensioneTornata() As Boolean
        ' 21 V, not the 20 V threshold, must be exceeded while the low-supply LED is dark.
        Return CDbl(b.f.TextBoxTensione.Text) > 21 AndAlso Not Banco.Acceso(b.f.PictureBoxTensioneBassa)
    End Function

    <Fact>
    Public Sub TestDalVivo_ModuloCheNonRisponde_TornaAllaScelta()
        Using linea As New LineaModulo("DOUT", 1, TTY), b As New Banco()
            Me.b = b
            b.ConnettiManuale(linea.Porta)
            b.f.btnTestCfg.PerformClick()
            Assert.True(Dialoghi.Attendi(AddressOf b.Letto, 10000))
            ' Moving to address 9 while Timer4 polls leaves the polls unanswered, so the wizard
            ' returns to step 1. The extra 4 s pump lets any late message arrive, so exactly one,
            ' R.CambioParModbus, must follow the connection message.
            b.f.numModbusAddr.Value = 9
            Assert.True(Dialoghi.Attendi(AddressOf SullaScelta, 10000))
            Dialoghi.Attendi(AddressOf Dialoghi.Mai, 4000)
            Assert.Equal({R.CambioParModbus}, b.dlg.Testi.Skip(1))
            Assert.False(b.f.Timer4.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub TestDalVivo_PulsanteConModuloScollegato_AvvisaESiRiprende()
        Using linea As New LineaModulo("DOUT", 1, TTY), b As New Banco()
            b.ConnettiManuale(linea.Porta)
            b.f.btnTestCfg.PerformClick()
            Assert.True(Dialoghi.Attendi(AddressOf b.Letto, 10000))
            ' Timer4 is stopped and the line closed, so the button's own write is the first to
            ' fail. The wizard shows R.ReadErr and restarts Timer4.
            b.f.Timer4.Stop()
            linea.Dispose()
            b.f.Button_onoff_01.PerformClick()
            Assert.Equal(R.ReadErr, b.dlg.Testi.Last())
            Assert.True(b.f.Timer4.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub Lingua_ScriveLanguageEAvvisaDelRiavvio()
        Using b As New Banco()
            Me.b = b
            ' Italiano picks index 1 and confirms. LANGUAGE becomes "it" in the copied INI, and
            ' the restart warning is the only message.
            b.dlg.Altro = AddressOf Italiano
            b.f.LinguaToolStripMenuItem1.PerformClick()
            Assert.Equal("it", clsINI.INI_LEGGI(b.ini, "GENERAL", "LANGUAGE", ""))
            Assert.Equal({R.avvertimentoRestart}, b.dlg.Testi)
        End Using
    End Sub

    <Fact>
    Public Sub Lingua_Annullata_NonScriveNulla()
        Using b As New Banco()
            Me.b = b
            b.dlg.Altro = AddressOf ItalianoAnnullato
            b.f.LinguaToolStripMenuItem1.PerformClick()
            ' Cancelling after picking index 1 leaves the shipped "en" and shows no message.
            Assert.Equal("en", clsINI.INI_LEGGI(b.ini, "GENERAL", "LANGUAGE", ""))
            Assert.Empty(b.dlg.Testi)
        End Using
    End Sub

    Private Sub Italiano(ByVal d As Form)
        Dim s As frmSelezioneLinguaggio = TryCast(d, frmSelezioneLinguaggio)
        If s Is Nothing Then Return
        ' Altro is cleared first so this answer runs for the language form only, not for forms
        ' opened after it.
        b.dlg.Altro = Nothing
        s.cmbLingua.SelectedIndex = 1
        CType(s.AcceptButton, Button).PerformClick()
    End Sub

    Private Sub ItalianoAnnullato(ByVal d As Form)
        If Not TypeOf d Is frmSelezioneLinguaggio Then Return
        b.dlg.Altro = Nothing
        CType(d, frmSelezioneLinguaggio).cmbLingua.SelectedIndex = 1
        CType(d.CancelButton, Button).PerformClick()
    End Sub

    <Fact>
    Public Sub ControlloAggiornamento_ControIlFeed()
        Using b As New Banco()
            Dim feed As String = IO.Path.Combine(b.cartella, "feed.xml")
            IO.File.WriteAllText(feed, "<EasyZ10DOUT><version>v109</version><url>http://localhost/nuova</url></EasyZ10DOUT>")
            clsINI.INI_SCRIVI(b.ini, "GENERAL", "UPDATE", feed)
            ' The feed's v109 is reported with R.nuovaVersione, and the queued Cancel declines it.
            ' After the feed is rewritten to v100, the same menu item reports
            ' R.versioneAggiornata.
            b.dlg.Risposte.Enqueue(DialogResult.Cancel)
            b.f.ControllaAggiornamentoToolStripMenuItem1.PerformClick()
            Assert.Equal({R.nuovaVersione}, b.dlg.Testi)

            IO.File.WriteAllText(feed, "<EasyZ10DOUT><version>v100</version><url>http://localhost/nuova</url></EasyZ10DOUT>")
            b.f.ControllaAggiornamentoToolStripMenuItem1.PerformClick()
            Assert.Equal(R.versioneAggiornata, b.dlg.Testi.Last())
        End Using
    End Sub

    <Fact>
    Public Sub ControlloAggiornamento_FeedMancante_Avvisa()
        Using b As New Banco()
            clsINI.INI_SCRIVI(b.ini, "GENERAL", "UPDATE", IO.Path.Combine(b.cartella, "manca.xml"))
            b.f.ControllaAggiornamentoToolStripMenuItem1.PerformClick()
            ' A missing feed file produces two messages, with R.Aggiornamento first.
            Assert.Equal(2, b.dlg.Testi.Count)
            Assert.Equal(R.Aggiornamento, b.dlg.Testi(0))
        End Using
    End Sub

    <Fact>
    Public Sub Aiuto_DalPulsanteEDalMenu()
        Using b As New Banco()
            b.f.btnAvanti.PerformClick()
            b.f.btnHelp.PerformClick()
            b.f.HelpToolStripMenuItem1.PerformClick()
            ' Both help routes leave no message and keep the page on step 1. Key 1 of HELP-en in
            ' the copied INI reads "Connection".
            Assert.Equal("Connection", clsINI.INI_LEGGI(b.ini, "HELP-en", "1", ""))
            Assert.Empty(b.dlg.Testi)
            Assert.True(b.Su(1))
        End Using
    End Sub

    <Fact>
    Public Sub Home_EUscitaConConferma()
        Using linea As New LineaModulo("DOUT", 1, TTY), b As New Banco()
            b.ConnettiManuale(linea.Porta)
            b.f.btnTestCfg.PerformClick()
            Assert.True(Dialoghi.Attendi(AddressOf b.Letto, 10000))
            b.f.Button_onoff_02.PerformClick()
            ' mCom is a private field, so Banco.Campo reads it by reflection; the port state is
            ' checked after Home and after exit.
            Dim mCom As Controlli.clsSeriale = b.Campo("mCom")
            Assert.True(mCom.Serial_isOpen())

            ' Home returns to step 1, stops Timer4 and shows the not-connected status.
            b.f.ButtonHome.PerformClick()
            Assert.True(b.Su(1))
            Assert.False(b.f.Timer4.Enabled)
            Assert.Equal(R.StNonConnesso, b.f.txtStato.Text)

            ' The first exit is refused with the queued Cancel and the form stays. The second has
            ' no queued answer and closes the form. Both asked R.FinePrg, and the serial port is
            ' closed afterwards.
            b.dlg.Risposte.Enqueue(DialogResult.Cancel)
            b.f.ExitToolStripMenuItem.PerformClick()
            Assert.True(b.f.Visible)
            b.f.ExitToolStripMenuItem.PerformClick()
            Assert.True(Dialoghi.Attendi(AddressOf b.Chiusa, 5000))
            Assert.Equal({R.FinePrg, R.FinePrg}, b.dlg.Testi.Skip(1))
            Assert.False(mCom.Serial_isOpen())
        End Using
    End Sub
End Class
