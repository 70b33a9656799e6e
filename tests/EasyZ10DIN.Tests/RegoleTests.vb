''' <summary>
''' The checks the jobs rest on, each error path tried once: a module that fails the firmware
''' check, the identity in the high byte of register 0, no module at the address, no module for
''' an offline send or clone, no default file, a module that is gone, a file that is not a
''' configuration, a lost live connection, and the answers a user can refuse.
''' </summary>
Public Class RegoleTests
    Private Const TTY As Integer = LavoriTests.TTY
    Private g As Guida

    ''' <summary>
    ''' Walks two pages with Next and then picks offline, the same start every offline test in this
    ''' class needs before its own clicks.
    ''' </summary>
    Private Shared Sub Offline(ByVal g As Guida)
        g.f.btnAvanti.PerformClick()
        g.f.btnAvanti.PerformClick()
        g.f.btnOffline.PerformClick()
    End Sub

    ''' <summary>
    ''' Dialoghi.Attendi calls these predicates while it pumps messages, and they read the field g.
    ''' A test that waits on them must assign Me.g first, or the first poll dereferences Nothing.
    ''' </summary>
    Private Function UnMessaggio() As Boolean
        Return g.dlg.Testi.Count > 0
    End Function

    Private Function DueMessaggi() As Boolean
        Return g.dlg.Testi.Count > 1
    End Function

    <Fact>
    Public Sub RicercaAutomatica_FirmwareNonAccettato()
        Using linea As New LineaModulo("DIN", 1, TTY), g As New Guida()
            Me.g = g
            ' Register 23 is rewritten before the search, so the module fails the firmware check.
            ' The automatic search must end with R.FwError as its only message, back on TabPage30,
            ' not connected and with Timer3 stopped.
            Guida.ScriviModulo(linea.Porta, 23, 1740)
            g.f.btnAvanti.PerformClick()
            g.f.btnAvanti.PerformClick()
            g.f.btnRicercaAut.PerformClick()
            Assert.True(Dialoghi.Attendi(AddressOf UnMessaggio))
            Assert.Equal({R.FwError}, g.dlg.Testi)
            Assert.Same(g.f.TabPage30, g.Pagina())
            Assert.Equal(R.StNonConnesso, g.f.txtStato.Text)
            Assert.False(g.f.Timer3.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub ConnessioneManuale_NessunModuloAllIndirizzo()
        Using linea As New LineaModulo("DIN", 1, TTY), g As New Guida()
            ' The simulated module answers only at address 1, so connecting at 7 gets no reply.
            ' The wizard stays on TabPage32 with R.NonConnessoaZ_10_D_IN as its only message.
            g.ConnettiManuale(linea.Porta, 7)
            Assert.Equal({R.NonConnessoaZ_10_D_IN}, g.dlg.Testi)
            Assert.Same(g.f.TabPage32, g.Pagina())
            Assert.Equal(R.StNonConnesso, g.f.txtStato.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ConnessioneManuale_IdentitaConByteBassoAlto()
        ' The identity is the high byte of register 0: 0x0AFF is a Z-10-D-IN.
        Using linea As New LineaModulo("DIN", 1, TTY), g As New Guida()
            ' The low byte 0xFF is filled in as well. Reaching TabPage27 proves that only the high
            ' byte decides the identity.
            Guida.ScriviModulo(linea.Porta, 0, &HAFF)
            g.ConnettiManuale(linea.Porta)
            Assert.True(g.Su(g.f.TabPage27))
        End Using
    End Sub

    <Fact>
    Public Sub Offline_InvioSenzaModulo_PortaAllaConnessioneManuale()
        Using g As New Guida()
            Offline(g)
            g.NuovaFinoAlRiepilogo()
            ' With no module connected, the send opens the manual connection page instead of
            ' showing a message. Timer2 is then running and the baud combo is at index 6.
            g.f.Btn_InviaCfg.PerformClick()
            Assert.Same(g.f.TabPage32, g.Pagina())
            Assert.True(g.f.Timer2.Enabled)
            Assert.Equal(6, g.f.cmbModbusBaud.SelectedIndex)
            Assert.Empty(g.dlg.Testi)
        End Using
    End Sub

    <Fact>
    Public Sub NuovaConfigurazione_SenzaFileDiDefault()
        Using g As New Guida()
            ' default_ini now points at a file that doesn't exist in the temp folder. The first
            ' message must be R.ErrLoadFileDef.
            Procedura_guidata.default_ini = IO.Path.Combine(g.cartella, "default.z10din")
            Offline(g)
            g.f.btnNuovaCfg.PerformClick()
            Assert.Equal(R.ErrLoadFileDef, g.dlg.Testi(0))
        End Using
    End Sub

    <Fact>
    Public Sub Lettura_ModuloAssente()
        Using g As New Guida()
            Using linea As New LineaModulo("DIN", 1, TTY)
                ' The line is disposed right after connecting, so the later read finds no module.
                ' Testi(1) is checked because the connection's own message comes first.
                g.ConnettiManuale(linea.Porta)
            End Using
            g.f.btnModCfg.PerformClick()
            g.f.btnLoadStrum.PerformClick()
            Assert.Equal(R.ReadErr, g.dlg.Testi(1))
            Assert.Same(g.f.TabPage30, g.Pagina())
            Assert.Equal(R.StNonConnesso, g.f.txtStato.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Scrittura_ModuloAssente()
        Using g As New Guida()
            Using linea As New LineaModulo("DIN", 1, TTY)
                g.ConnettiManuale(linea.Porta)
            End Using
            g.NuovaFinoAlRiepilogo()
            ' The same vanished module on a send gives R.SendErr as the second message, and the
            ' Send button is still enabled afterwards.
            g.f.Btn_InviaCfg.PerformClick()
            Assert.Equal(R.SendErr, g.dlg.Testi(1))
            Assert.True(g.f.Btn_InviaCfg.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub Caricamento_FileCheNonEUnaConfigurazione()
        Using g As New Guida()
            Dim file As String = IO.Path.Combine(g.cartella, "altro.z10din")
            ' The file is a valid INI but has only a GENERAL section. Loading it gives
            ' R.ErrLoadFile and leaves the wizard on TabPage28.
            IO.File.WriteAllText(file, "[GENERAL]" & vbLf & "LANGUAGE=en" & vbLf)
            Offline(g)
            g.f.btnModCfg.PerformClick()
            g.RispondiFile(file)
            g.f.btnLoadFile.PerformClick()
            Assert.Equal(R.ErrLoadFile, g.dlg.Testi(0))
            Assert.Same(g.f.TabPage28, g.Pagina())
        End Using
    End Sub

    <Fact>
    Public Sub Clonazione_OfflineSenzaModulo()
        Using g As New Guida()
            Offline(g)
            g.f.btnModCfg.PerformClick()
            g.RispondiFile(Procedura_guidata.default_ini)
            g.f.btnLoadFile.PerformClick()
            g.f.btnSendMultipleStrum.PerformClick()
            ' Cloning offline with no module asks for the Modbus address setting,
            ' R.impostaAddrModbus1, as its only message and stays on TabPage36.
            g.f.btn_sendClone.PerformClick()
            Assert.Equal({R.impostaAddrModbus1}, g.dlg.Testi)
            Assert.Same(g.f.TabPage36, g.Pagina())
        End Using
    End Sub

    <Fact>
    Public Sub ProvaDalVivo_ModuloNonRispondePiu()
        Using g As New Guida()
            Me.g = g
            Using linea As New LineaModulo("DIN", 1, TTY)
                g.ConnettiManuale(linea.Porta)
                g.f.btnTestCfg.PerformClick()
                ' Waits for the live test's first total reading (Tot1Letto) before the module line
                ' is closed.
                Assert.True(Dialoghi.Attendi(AddressOf g.Tot1Letto, 5000))
            End Using
            ' The module comes back at another address.
            Using linea As New LineaModulo("DIN", 2, TTY)
                ' The wizard keeps polling address 1, which no longer answers. Within 10 s the
                ' second message must be R.CambioParModbus, with the page back on TabPage30 and
                ' Timer4 stopped.
                Assert.True(Dialoghi.Attendi(AddressOf DueMessaggi, 10000))
                Assert.Equal(R.CambioParModbus, g.dlg.Testi(1))
                Assert.Same(g.f.TabPage30, g.Pagina())
                Assert.False(g.f.Timer4.Enabled)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub Lingua_SceltaAnnullata()
        Using g As New Guida()
            ' Annulla cancels only the language form and ignores any other form. LANGUAGE stays at
            ' the shipped "en" and no message is shown.
            g.dlg.Altro = AddressOf Annulla
            g.f.LinguaToolStripMenuItem2.PerformClick()
            Assert.Equal("en", clsINI.INI_LEGGI(g.ini, "GENERAL", "LANGUAGE", ""))
            Assert.Empty(g.dlg.Testi)
        End Using
    End Sub

    Private Shared Sub Annulla(ByVal d As Form)
        If TypeOf d Is frmSelezioneLinguaggio Then CType(d.CancelButton, Button).PerformClick()
    End Sub

    <Fact>
    Public Sub Aggiornamento_StessaVersione()
        Using g As New Guida()
            ' The feed's version is one the check treats as current. R.versioneAggiornata must be
            ' the only message.
            IO.File.WriteAllText(IO.Path.Combine(g.cartella, "feed.xml"), "<EasyZ10DIN><version>v108</version><url>http://localhost/x.zip</url></EasyZ10DIN>")
            clsINI.INI_SCRIVI(g.ini, "GENERAL", "UPDATE", IO.Path.Combine(g.cartella, "feed.xml"))
            g.f.VerificaAggiornamentoToolStripMenuItem.PerformClick()
            Assert.Equal({R.versioneAggiornata}, g.dlg.Testi)
        End Using
    End Sub

    <Fact>
    Public Sub Aggiornamento_FeedIrraggiungibile()
        Using g As New Guida()
            ' UPDATE points at a feed file that doesn't exist, so the first message is
            ' R.Aggiornamento.
            clsINI.INI_SCRIVI(g.ini, "GENERAL", "UPDATE", IO.Path.Combine(g.cartella, "manca.xml"))
            g.f.VerificaAggiornamentoToolStripMenuItem.PerformClick()
            Assert.Equal(R.Aggiornamento, g.dlg.Testi(0))
        End Using
    End Sub

    <Fact>
    Public Sub Uscita_NonConfermata()
        Using g As New Guida()
            ' The queued Cancel answers the exit confirmation. R.FinePrg is asked once and the
            ' form stays visible.
            g.dlg.Risposte.Enqueue(DialogResult.Cancel)
            g.f.ExitToolStripMenuItem1.PerformClick()
            Assert.Equal({R.FinePrg}, g.dlg.Testi)
            Assert.True(g.f.Visible)
        End Using
    End Sub
End Class
