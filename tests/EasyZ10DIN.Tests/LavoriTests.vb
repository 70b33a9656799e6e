''' <summary>
''' One test per job of the wizard, driven as a user drives it: the form created and shown as the
''' program starts it, buttons clicked, the message loop pumped, its message boxes answered, and
''' the module stand-in read back through the line where the job writes to it.
''' </summary>
Public Class LavoriTests
    ' /dev/ttyUSB99 sorts first among the ports the automatic search takes in reverse order.
    Friend Const TTY As Integer = 99
    ''' <summary>
    ''' These fields are shared with the parameterless predicates below, which Dialoghi.Attendi
    ''' calls through AddressOf; a test must assign Me.g before waiting on them, and ingressi and
    ''' tot3 hold snapshots taken before a wait.
    ''' </summary>
    Private g As Guida, ingressi, tot3 As String

    <Fact>
    Public Sub RicercaAutomatica_StopETrovato()
        Using linea As New LineaModulo("DIN", 1, TTY), g As New Guida()
            ' The two Avanti clicks pass the welcome and intro pages, as in ConnettiManuale.
            g.f.btnAvanti.PerformClick()
            g.f.btnAvanti.PerformClick()
            g.f.btnRicercaAut.PerformClick()
            ' The search runs on TabPage31; stopping it must bring back TabPage30 and leave Timer3
            ' disabled.
            Assert.Same(g.f.TabPage31, g.Pagina())
            g.f.btnStopRicAut.PerformClick()
            Assert.Same(g.f.TabPage30, g.Pagina())
            Assert.False(g.f.Timer3.Enabled)

            ' The second search runs to the end; Su waits up to its default 15000 ms for the menu
            ' page of a connected module.
            g.f.btnRicercaAut.PerformClick()
            Assert.True(g.Su(g.f.TabPage27))
            ' The connection message is the last dialog text and names the port, address 1 and
            ' 38400 baud that the search settled on.
            Assert.Contains(R.ConnessoaZ_10_D_IN + " : " + linea.Porta + " Addr : 1 Baud : 38400", g.dlg.Testi.Last())
            Assert.Equal(R.StConnesso & "1800", g.f.txtStato.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ConnessioneManuale()
        Using linea As New LineaModulo("DIN", 1, TTY), g As New Guida()
            ' ConnettiManuale picks baud index 6 and parity index 0, which the message reports as
            ' 38400 and None.
            g.ConnettiManuale(linea.Porta)
            Assert.True(g.Su(g.f.TabPage27))
            Assert.Contains(R.ConnessoaZ_10_D_IN + " : " + linea.Porta + " Addr : 1 Baud : 38400 Parity : None", g.dlg.Testi.Last())
            ' The live test button is enabled once connected, unlike the offline case.
            Assert.True(g.f.btnTestCfg.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub PulsanteConIlFuoco_LaPaginaCambia()
        ' A click gives the button the focus, then nuovaTab removes the page that holds it.
        Using g As New Guida()
            g.f.btnAvanti.PerformClick()
            g.f.btnAvanti.PerformClick()
            ' The focus is set first so that the click happens on the focused button whose page is
            ' then removed; the test passes only if the menu page still appears.
            g.f.btnOffline.Focus()
            g.f.btnOffline.PerformClick()
            Assert.Same(g.f.TabPage27, g.Pagina())
        End Using
    End Sub

    <Fact>
    Public Sub Offline_PoiInvioTrovaIlModulo()
        Using linea As New LineaModulo("DIN", 1, TTY), g As New Guida()
            g.f.btnAvanti.PerformClick()
            g.f.btnAvanti.PerformClick()
            ' Offline reaches the same menu page, but without a module the live test button stays
            ' disabled.
            g.f.btnOffline.PerformClick()
            Assert.Same(g.f.TabPage27, g.Pagina())
            Assert.False(g.f.btnTestCfg.Enabled)
            g.f.btnNuovaCfg.PerformClick()
            g.f.TrackBarTempoFiltro.Value = 77
            ' Three Avanti clicks walk TabPage3, TabPage4 and TabPage25 to the summary page
            ' TabPage26.
            g.f.btnAvanti.PerformClick()
            g.f.btnAvanti.PerformClick()
            g.f.btnAvanti.PerformClick()
            ' Sending while offline connects first: the first dialog text is the connection
            ' message and the last one is SendOk.
            g.f.Btn_InviaCfg.PerformClick()
            Assert.Equal(R.SendOk, g.dlg.Testi.Last())
            Assert.Contains(R.ConnessoaZ_10_D_IN, g.dlg.Testi(0))
            Assert.Equal(77, Guida.LeggiModulo(linea.Porta, 18, 1)(0))
        End Using
    End Sub

    <Fact>
    Public Sub NuovaConfigurazione_DalDefaultAlRiepilogo()
        Using linea As New LineaModulo("DIN", 1, TTY), g As New Guida()
            g.ConnettiManuale(linea.Porta)
            g.f.btnNuovaCfg.PerformClick()
            Assert.Same(g.f.TabPage3, g.Pagina())
            ' These values come from default.z10din, which Guida points the wizard at.
            Assert.Equal("10", g.f.TextBoxTempoFiltro.Text)
            Assert.Equal("Input 2", g.f.ComboBoxIngressoMisura2.Text)
            Assert.Equal("Period", g.f.ComboBoxTipoMisura2.Text)
            g.f.btnAvanti.PerformClick()
            Assert.Same(g.f.TabPage4, g.Pagina())
            Assert.Equal(0, g.f.ComboBoxTotalizers910.SelectedIndex)
            g.f.btnAvanti.PerformClick()
            Assert.Same(g.f.TabPage25, g.Pagina())
            ' A new configuration leaves the Modbus group editable, unlike one read from a module.
            Assert.True(g.f.gboxModbus.Enabled)
            Assert.Equal("38400 baud", g.f.cmbMBbaud.Text)
            g.f.btnAvanti.PerformClick()
            Assert.Same(g.f.TabPage26, g.Pagina())
            Assert.True(g.f.Picture1_Dip.Visible)
            ' Skip(1) ignores the connection message, so no dialog may appear on the way to the
            ' summary.
            Assert.Empty(g.dlg.Testi.Skip(1))
        End Using
    End Sub

    <Fact>
    Public Sub LetturaDalModulo()
        Using linea As New LineaModulo("DIN", 1, TTY), g As New Guida()
            g.ConnettiManuale(linea.Porta)
            ' btnModCfg and then btnLoadStrum read the configuration from the module and show it
            ' on TabPage29.
            g.f.btnModCfg.PerformClick()
            g.f.btnLoadStrum.PerformClick()
            Assert.Same(g.f.TabPage29, g.Pagina())
            Assert.Equal(R.ReadOk, g.dlg.Testi.Last())
            ' The stand-in starts with measure 1 on input 1, measure 2 on input 2, filter 10, baud
            ' code 5, address 1, settings from the DIP switches.
            Assert.Equal({0, 0, 1, 0}, {g.f.ComboBoxIngressoMisura1.SelectedIndex, g.f.ComboBoxTipoMisura1.SelectedIndex, g.f.ComboBoxIngressoMisura2.SelectedIndex, g.f.ComboBoxTipoMisura2.SelectedIndex})
            Assert.Equal(10, g.f.TrackBarTempoFiltro.Value)
            Assert.Equal(5, g.f.cmbMBbaud.SelectedIndex)
            Assert.Equal(1D, g.f.numMBaddr.Value)
            Assert.Equal(0, g.f.cmbMBon.SelectedIndex)
        End Using
    End Sub

    <Fact>
    Public Sub ScritturaNelModulo_UnaLetturaLaRitrova()
        Using linea As New LineaModulo("DIN", 1, TTY), g As New Guida()
            g.ConnettiManuale(linea.Porta)
            ' Each field is moved away from its default so that the read-back proves the value
            ' travelled through the module.
            g.f.btnNuovaCfg.PerformClick()
            g.f.ComboBoxTipoIngressi.SelectedIndex = 1
            g.f.TrackBarTempoFiltro.Value = 200
            g.f.ComboBoxIngressoMisura1.SelectedIndex = 3
            g.f.ComboBoxTipoMisura1.SelectedIndex = 2
            g.f.ComboBoxIngressoMisura2.SelectedIndex = 9
            g.f.ComboBoxTipoMisura2.SelectedIndex = 3
            g.f.btnAvanti.PerformClick()
            g.f.ComboBoxTipoTotalizzatori18.SelectedIndex = 1
            g.f.ComboBoxTotalizers910.SelectedIndex = 5
            g.f.btnAvanti.PerformClick()
            g.f.cmbMBbaud.SelectedIndex = 7
            g.f.cmbMBparity.SelectedIndex = 2
            g.f.ComboBoxDelay.SelectedIndex = 1
            g.f.btnAvanti.PerformClick()
            g.f.Btn_InviaCfg.PerformClick()
            Assert.Equal(R.SendOk, g.dlg.Testi.Last())

            ' The return to the menu and the new read use the same connection, so the values can
            ' only come from the module.
            g.f.ButtonTornaMenuCfg.PerformClick()
            g.f.btnModCfg.PerformClick()
            g.f.btnLoadStrum.PerformClick()
            Assert.Same(g.f.TabPage29, g.Pagina())
            ' The eleven expected values follow the order in which the controls were set above.
            Assert.Equal({1, 200, 3, 2, 9, 3, 1, 5, 7, 2, 1}, {g.f.ComboBoxTipoIngressi.SelectedIndex, g.f.TrackBarTempoFiltro.Value,
                g.f.ComboBoxIngressoMisura1.SelectedIndex, g.f.ComboBoxTipoMisura1.SelectedIndex, g.f.ComboBoxIngressoMisura2.SelectedIndex,
                g.f.ComboBoxTipoMisura2.SelectedIndex, g.f.ComboBoxTipoTotalizzatori18.SelectedIndex, g.f.ComboBoxTotalizers910.SelectedIndex,
                g.f.cmbMBbaud.SelectedIndex, g.f.cmbMBparity.SelectedIndex, g.f.ComboBoxDelay.SelectedIndex})
        End Using
    End Sub

    <Fact>
    Public Sub SalvaSuFile_ERicarica()
        Dim file As String
        Using g As New Guida()
            ' The file goes in the temp folder itself, not in the Guida folder, because Dispose
            ' deletes that folder and the second wizard must still find the file.
            file = IO.Path.Combine(IO.Path.GetTempPath(), "din-" & Guid.NewGuid().ToString("N") & ".z10din")
            g.f.btnAvanti.PerformClick()
            g.f.btnAvanti.PerformClick()
            g.f.btnOffline.PerformClick()
            g.f.btnNuovaCfg.PerformClick()
            g.f.TrackBarTempoFiltro.Value = 123
            g.f.ComboBoxTipoMisura2.SelectedIndex = 3
            g.f.btnAvanti.PerformClick()
            g.f.ComboBoxTotalizers910.SelectedIndex = 4
            g.f.btnAvanti.PerformClick()
            g.f.numMBaddr.Value = 42
            g.f.btnAvanti.PerformClick()
            ' The answer is queued before the click so that the save dialog receives the path.
            g.RispondiFile(file)
            g.f.btnSaveCfgFile.PerformClick()
            Assert.Equal("123", clsINI.INI_LEGGI(file, "CONFIGURATION", "FILTER TIME", ""))
            ' The measure type is stored as its text followed by its index, here index 3.
            Assert.Equal("Time OFF,3", clsINI.INI_LEGGI(file, "CONFIGURATION", "MEASURE 2 TYPE", ""))
        End Using
        Try
            ' A fresh wizard with a fresh INI copy can get these values only from the file.
            Using g As New Guida()
                g.f.btnAvanti.PerformClick()
                g.f.btnAvanti.PerformClick()
                g.f.btnOffline.PerformClick()
                g.f.btnModCfg.PerformClick()
                g.RispondiFile(file)
                g.f.btnLoadFile.PerformClick()
                Assert.Same(g.f.TabPage29, g.Pagina())
                ' CInt is needed because a NumericUpDown value is Decimal.
                Assert.Equal({123, 3, 4, 42}, {g.f.TrackBarTempoFiltro.Value, g.f.ComboBoxTipoMisura2.SelectedIndex, g.f.ComboBoxTotalizers910.SelectedIndex, CInt(g.f.numMBaddr.Value)})
                ' btnChangeCfg carries the loaded values into the editing pages, where the filter
                ' text box shows them.
                g.f.btnChangeCfg.PerformClick()
                Assert.Equal("123", g.f.TextBoxTempoFiltro.Text)
            End Using
        Finally
            ' Finally removes the file even when an assertion in the second part fails.
            IO.File.Delete(file)
        End Try
    End Sub

    <Fact>
    Public Sub ModificaDiUnaConfigurazioneCaricata()
        Using linea As New LineaModulo("DIN", 1, TTY), g As New Guida()
            g.ConnettiManuale(linea.Porta)
            g.f.btnModCfg.PerformClick()
            g.f.btnLoadStrum.PerformClick()
            ' Changing a configuration read from the module opens TabPage3 with the module's
            ' filter value of 10.
            g.f.btnChangeCfg.PerformClick()
            Assert.Same(g.f.TabPage3, g.Pagina())
            Assert.Equal("10", g.f.TextBoxTempoFiltro.Text)
            g.f.TrackBarTempoFiltro.Value = 55
            g.f.btnAvanti.PerformClick()
            g.f.btnAvanti.PerformClick()
            ' Read from the module: settings from the DIP switches, so the Modbus group is locked.
            Assert.False(g.f.gboxModbus.Enabled)
            g.f.btnAvanti.PerformClick()
            ' With DIP switch settings, the summary shows the switch address label instead of the
            ' DIP picture shown for a new configuration.
            Assert.False(g.f.Picture1_Dip.Visible)
            Assert.True(g.f.Label_addr_sw.Visible)
            g.f.Btn_InviaCfg.PerformClick()
            Assert.Equal(R.SendOk, g.dlg.Testi.Last())
            ' Register 18 now holds the edited filter time.
            Assert.Equal(55, Guida.LeggiModulo(linea.Porta, 18, 1)(0))
        End Using
    End Sub

    <Fact>
    Public Sub ClonaSuPiuModuli()
        Using linea As New LineaModulo("DIN", 1, TTY), g As New Guida()
            g.ConnettiManuale(linea.Porta)
            g.f.btnModCfg.PerformClick()
            g.f.btnLoadStrum.PerformClick()
            ' The clone page sends the loaded configuration once for each address set in
            ' numAddrSendMult.
            g.f.btnSendMultipleStrum.PerformClick()
            Assert.Same(g.f.TabPage36, g.Pagina())
            For Each addr As Integer In {9, 10}
                g.f.numAddrSendMult.Value = addr
                g.f.btn_sendClone.PerformClick()
                Assert.Equal(R.SendOk, g.dlg.Testi.Last())
                ' Register 20 reads back what went to 84: baud code 5 read before, the new address.
                Assert.Equal(5 * 256 + addr, Guida.LeggiModulo(linea.Porta, 20, 1)(0))
            Next
            ' After cloning, the test expects index 1 here, where the read at the start gave 0.
            Assert.Equal(1, g.f.cmbMBon.SelectedIndex)
            Assert.Same(g.f.TabPage36, g.Pagina())
            ' Back from the clone page returns to the loaded summary, and Back stays enabled
            ' there.
            g.f.btnIndietro.PerformClick()
            Assert.Same(g.f.TabPage29, g.Pagina())
            Assert.True(g.f.btnIndietro.Enabled)
        End Using
    End Sub

    ''' <summary>
    ''' A LED counts as lit when the pixel at (8,8) of its bitmap has green above 150 and red below
    ''' 100: (40,200,40) is lit, (200,40,40) is not; the background image must be a Bitmap.
    ''' </summary>
    Private Shared Function Acceso(ByVal p As PictureBox) As Boolean
        Dim c As Drawing.Color = CType(p.BackgroundImage, Drawing.Bitmap).GetPixel(8, 8)
        Return c.G > 150 AndAlso c.R < 100
    End Function

    ''' <summary>
    ''' The result is a ten-character string for IN1 to IN10, such as "1000000001".
    ''' </summary>
    Private Function leds() As String
        Dim s As String = ""
        For Each p As PictureBox In {g.f.Led_IN1, g.f.Led_IN2, g.f.Led_IN3, g.f.Led_IN4, g.f.Led_IN5, g.f.Led_IN6, g.f.Led_IN7, g.f.Led_IN8, g.f.Led_IN9, g.f.Led_IN10}
            s &= IIf(Acceso(p), "1", "0")
        Next
        Return s
    End Function

    Private Function IngressiCambiati() As Boolean
        ' The comparison is against the snapshot taken before waiting, so any LED that toggles
        ' makes it true.
        Return leds() <> ingressi
    End Function

    Private Function Tot3Cambiato() As Boolean
        Return g.f.TextBoxTot3.Text <> tot3
    End Function

    Private Function Tot2Cambiato() As Boolean
        Return g.f.TextBoxTot2.Text <> "1234"
    End Function

    Private Function Overflow1() As Boolean
        ' This reads the overflow LED of totalizer 1.
        Return Acceso(g.f.PictureBoxLedOFLW1)
    End Function

    Private Function NoOverflow1() As Boolean
        Return Not Acceso(g.f.PictureBoxLedOFLW1)
    End Function

    <Fact>
    Public Sub ProvaDalVivo_SegueIlModulo()
        Using linea As New LineaModulo("DIN", 1, TTY), g As New Guida()
            ' The predicates read the field g, so it must point at this wizard before Attendi runs
            ' them.
            Me.g = g
            g.ConnettiManuale(linea.Porta)
            g.f.btnTestCfg.PerformClick()
            Assert.Same(g.f.TabPage33, g.Pagina())
            ' The first live reading fills totalizer 1; the checks below need the page populated.
            Assert.True(Dialoghi.Attendi(AddressOf g.Tot1Letto, 5000))
            Assert.Equal(R.Misura_Frequenza, g.f.TextBoxTipoMisura1.Text)
            Assert.Equal(R.Unita_Frequenza, g.f.TextBoxUnitaMisura1.Text)
            Assert.Equal("2", g.f.TextBoxIngressoMis2.Text)
            Assert.NotEqual("", g.f.TextBoxValoreMisura1.Text)
            ' Totalizer 2 is not expected to overflow, unlike totalizer 1.
            Assert.False(Acceso(g.f.PictureBoxLedOFLW2))
            ' The inputs toggle on the stand-in; totalizer 1 starts at 65530 and overflows.
            ingressi = leds()
            tot3 = g.f.TextBoxTot3.Text
            Assert.True(Dialoghi.Attendi(AddressOf IngressiCambiati, 5000))
            Assert.True(Dialoghi.Attendi(AddressOf Tot3Cambiato, 5000))
            ' The wait is longer because totalizer 1 must count from 65530 past its limit first.
            Assert.True(Dialoghi.Attendi(AddressOf Overflow1, 10000))
            ' Apart from the connection message, the live test must show no dialog.
            Assert.Empty(g.dlg.Testi.Skip(1))
        End Using
    End Sub

    <Fact>
    Public Sub PresetTotalizzatori()
        Using linea As New LineaModulo("DIN", 1, TTY), g As New Guida()
            Me.g = g
            g.ConnettiManuale(linea.Porta)
            g.f.btnTestCfg.PerformClick()
            Assert.True(Dialoghi.Attendi(AddressOf g.Tot1Letto, 5000))
            ' Each preset is written with its own button, after the first reading.
            g.f.SetTot2.Value = 1234
            g.f.ButtonSetTot2.PerformClick()
            ' Totalizers 9 and 10 are signed 32-bit, low word first.
            g.f.SetTot9.Value = -5
            g.f.ButtonSetTot9.PerformClick()
            g.f.SetTot10.Value = 100000
            g.f.ButtonSetTot10.PerformClick()
            Assert.True(Dialoghi.Attendi(AddressOf Tot2Cambiato, 5000))
            ' The ranges allow the totalizers to keep counting between the preset and the read:
            ' 1234 to 1260, -5 to 0, 100000 to 100005.
            Assert.InRange(CInt(g.f.TextBoxTot2.Text), 1234, 1260)
            Assert.InRange(CLng(g.f.TextBoxTot9.Text), -5L, 0L)
            Assert.InRange(CLng(g.f.TextBoxTot10.Text), 100000L, 100005L)
            ' Totalizer 1 overflows on the stand-in; a preset clears its overflow.
            Assert.True(Dialoghi.Attendi(AddressOf Overflow1, 10000))
            g.f.SetTot1.Value = 10
            ' Presetting totalizer 1 to 10 must turn off its overflow LED.
            g.f.ButtonSetTot1.PerformClick()
            Assert.True(Dialoghi.Attendi(AddressOf NoOverflow1, 5000))
        End Using
    End Sub

    <Fact>
    Public Sub SceltaDellaLingua()
        Using g As New Guida()
            ' Altro handles the dialogs that are not message boxes, here the language form.
            g.dlg.Altro = AddressOf Italiano
            g.f.LinguaToolStripMenuItem2.PerformClick()
            ' The choice is written to the INI copy in the Guida folder.
            Assert.Equal("it", clsINI.INI_LEGGI(g.ini, "GENERAL", "LANGUAGE", ""))
            ' The restart warning must be the only message shown.
            Assert.Equal({R.avvertimentoRestart}, g.dlg.Testi)
        End Using
    End Sub

    Private Shared Sub Italiano(ByVal d As Form)
        Dim l As frmSelezioneLinguaggio = TryCast(d, frmSelezioneLinguaggio)
        ' TryCast returns Nothing for any other form, which is left untouched.
        If l Is Nothing Then Return
        ' Index 1 is the entry that the test expects to be saved as "it".
        l.cmbLingua.SelectedIndex = 1
        l.AcceptButton.PerformClick()
    End Sub

    <Fact>
    Public Sub ControlloAggiornamento_NuovaVersione()
        Using g As New Guida()
            ' UPDATE as the start command installs it: the stand-in feed, a newer version.
            clsINI.INI_SCRIVI(g.ini, "GENERAL", "UPDATE", IO.Path.Combine(LineaModulo.Radice(), "stubs", "update-EasyZ10DIN.xml"))
            ' The user declines the download.
            g.dlg.Risposte.Enqueue(DialogResult.Cancel)
            ' The check reads the feed from UPDATE and asks about the download, which the queued
            ' Cancel answers.
            g.f.VerificaAggiornamentoToolStripMenuItem.PerformClick()
            ' Only the new version message appears, since the download is declined.
            Assert.Equal({R.nuovaVersione}, g.dlg.Testi)
        End Using
    End Sub

    <Fact>
    Public Sub Aiuto_PassoCorrente()
        Using g As New Guida()
            g.f.btnAvanti.PerformClick()
            ' Help is asked for on the step after the welcome, first from the button and then from
            ' the menu.
            g.f.btnHelp.PerformClick()
            g.f.HelpToolStripMenuItem2.PerformClick()
            ' Neither help request may show a message box, and the INI copy still holds the
            ' English help entry 1.
            Assert.Empty(g.dlg.Testi)
            Assert.Equal("Before you start", clsINI.INI_LEGGI(g.ini, "HELP-en", "1", ""))
        End Using
    End Sub

    <Fact>
    Public Sub HomeEUscita()
        Using linea As New LineaModulo("DIN", 1, TTY), g As New Guida()
            g.ConnettiManuale(linea.Porta)
            g.f.btnTestCfg.PerformClick()
            Assert.True(Dialoghi.Attendi(AddressOf g.Tot1Letto, 5000))
            ' Home from the live test must return to TabPage2, stop Timer4 and show the not
            ' connected status.
            g.f.ButtonHome.PerformClick()
            Assert.Same(g.f.TabPage2, g.Pagina())
            Assert.False(g.f.Timer4.Enabled)
            Assert.Equal(R.StNonConnesso, g.f.txtStato.Text)
            ' Exit shows FinePrg, hides the form and closes the serial port, which is read from
            ' the private field mCom by reflection; Dispose then skips Close because the form is
            ' hidden.
            g.f.ExitToolStripMenuItem1.PerformClick()
            Assert.Equal(R.FinePrg, g.dlg.Testi.Last())
            Assert.False(g.f.Visible)
            Assert.False(CType(g.Campo("mCom"), Controlli.clsSeriale).Serial_isOpen())
        End Using
    End Sub
End Class
