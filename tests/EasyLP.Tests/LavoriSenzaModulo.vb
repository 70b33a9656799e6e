''' <summary>The jobs that need no module: offline work, files, edits, language, update, help, home and exit.</summary>
Public Class LavoriSenzaModulo

    ''' <summary>
    ''' The offline page for a hand-picked model is state 5. Its status line joins R.StOffline and
    ''' the model's R entry with one space. Testing a configuration stays disabled, while starting a
    ''' new one is enabled.
    ''' </summary>
    <Fact>
    Public Sub OfflineConModelloSceltoAMano()
        Using d As New Dialoghi
            Dim frm As FormProceduraGuidata = NuovoForm()
            Try
                Offline(frm, "T120")
                Assert.Equal(5, frm.stato)
                Assert.Equal(R.StOffline & " " & R.rpInfoTipoModuloT120, frm.txtStato.Text)
                Assert.False(frm.btnTestCfg.Enabled)
                Assert.True(frm.btnNuovaCfg.Enabled)
            Finally
                frm.Dispose()
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' From the new-configuration page (state 9), btnAvanti leads to a page number that differs per
    ''' model: 10, 13, 16 or 19. The values read there are checked against fixed expectations, and
    ''' no message may appear.
    ''' </summary>
    <Theory>
    <InlineData("T121", 10)>
    <InlineData("T120", 13)>
    <InlineData("K120", 16)>
    <InlineData("K121", 19)>
    Public Sub NuovaConfigurazioneDalFileDelModello(ByVal modello As String, ByVal pagina As Integer)
        Using d As New Dialoghi
            Dim frm As FormProceduraGuidata = NuovoForm()
            Try
                Offline(frm, modello)
                frm.btnNuovaCfg.PerformClick()
                Assert.Equal(9, frm.stato)
                frm.btnAvanti.PerformClick()
                Assert.Equal(pagina, frm.stato)
                Dim v As String() = Valori(frm, modello)
                ' Only models ending in "1" (T121 and K121) are checked for "Pt100" at index 0.
                ' The unit, index 2 and the 0.0 to 100.0 scale are checked for all four models.
                If modello.EndsWith("1") Then Assert.Equal("Pt100", v(0))
                Assert.Equal("°C", v(1))
                Assert.Equal(R.nfili3, v(2))
                Assert.Equal("0.0", v(4))
                Assert.Equal("100.0", v(5))
                Assert.Empty(d.Testi)
            Finally
                frm.Dispose()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub SensoriDelK121DallaLoroSezione()
        Using d As New Dialoghi
            ' NuovoForm is handed SensoreSoloK121, which writes a sensor into the ini path it
            ' receives. The sensor must then appear in the K121 list but not in Inpt_type.
            Dim frm As FormProceduraGuidata = NuovoForm(AddressOf SensoreSoloK121)
            Try
                Assert.Contains("Solo K121", frm.Inpt_typeK121.Items.Cast(Of String)())
                Assert.DoesNotContain("Solo K121", frm.Inpt_type.Items.Cast(Of String)())
                Assert.Empty(d.Testi)
            Finally
                frm.Dispose()
            End Try
        End Using
    End Sub

    Private Sub SensoreSoloK121(ByVal ini As String)
        ' Writes key "Solo K121" under section "SENSORS-K121"; the value is passed as it stands.
        EasyLP.clsINI.INI_SCRIVI(ini, "SENSORS-K121", "Solo K121", "18")
    End Sub

    <Fact>
    Public Sub NuovaConfigurazioneSenzaFileDiDefault()
        Using d As New Dialoghi
            Dim frm As FormProceduraGuidata = NuovoForm()
            Try
                ' defaultK121INI is Shared and is pointed at a name under Uscita that the test
                ' never creates. A new K121 configuration then finds no default file, stays on
                ' state 5 and shows R.ErrLoadFileDef once.
                FormProceduraGuidata.defaultK121INI = Path.Combine(Uscita, "assente.k121")
                Offline(frm, "K121")
                frm.btnNuovaCfg.PerformClick()
                Assert.Equal(5, frm.stato)
                Assert.Equal(New String() {R.ErrLoadFileDef}, d.Testi.ToArray())
            Finally
                frm.Dispose()
            End Try
        End Using
    End Sub

    <Theory>
    <InlineData("T121", "t121")>
    <InlineData("T120", "t120")>
    <InlineData("K120", "k120rtd")>
    <InlineData("K121", "k121")>
    Public Sub SalvaSuFileERicarica(ByVal modello As String, ByVal estensione As String)
        Using d As New Dialoghi
            Dim frm As FormProceduraGuidata = NuovoForm()
            ' The file sits beside the form's ini, with the extension that the data row pairs with
            ' the model.
            Dim file As String = Path.Combine(Path.GetDirectoryName(frm.inifile), "prova." & estensione)
            Try
                Offline(frm, modello)
                frm.btnNuovaCfg.PerformClick()
                Modifica(frm, modello)
                Dim attesi As String() = Valori(frm, modello)
                ' Confirms that Modifica changed indexes 2, 3 and 4 before saving. Without this,
                ' the reload comparison could pass on untouched defaults.
                Assert.Equal({R.nfili2, "1.25", "-10.0"}, {attesi(2), attesi(3), attesi(4)})
                ' Three steps from the input page reach state 8, the page that holds
                ' btnSaveCfgFile.
                frm.btnAvanti.PerformClick()
                frm.btnAvanti.PerformClick()
                frm.btnAvanti.PerformClick()
                Assert.Equal(8, frm.stato)
                d.Altro = RispondiFile(file)
                frm.btnSaveCfgFile.PerformClick()
                Assert.True(IO.File.Exists(file))

                ' Home and offline again clear the first pass, so the values read after the load
                ' come from the file. Loading lands on state 7.
                frm.btnHome.PerformClick()
                Offline(frm, modello)
                frm.btnModCfg.PerformClick()
                ' The file dialog answer is set again for the load dialog.
                d.Altro = RispondiFile(file)
                frm.btnLoadFile.PerformClick()
                Assert.Equal(7, frm.stato)
                Assert.Equal(attesi, Valori(frm, modello))
                Assert.Empty(d.Testi)
            Finally
                frm.Dispose()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub FileDiUnAltroModelloNonSiCarica()
        Using d As New Dialoghi
            Dim frm As FormProceduraGuidata = NuovoForm()
            Try
                Offline(frm, "T121")
                frm.btnModCfg.PerformClick()
                ' A T121 session given the T120 default file must refuse it: the state stays 6 and
                ' R.ErrLoadFile is shown once.
                d.Altro = RispondiFile(FormProceduraGuidata.defaultT120INI)
                frm.btnLoadFile.PerformClick()
                Assert.Equal(6, frm.stato)
                Assert.Equal(New String() {R.ErrLoadFile}, d.Testi.ToArray())
            Finally
                frm.Dispose()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub LinguaScrittaNellIniConAvviso()
        Using d As New Dialoghi
            Dim frm As FormProceduraGuidata = NuovoForm()
            Try
                ' Italiano answers the language dialog. The choice must land as "it" under
                ' GENERAL/LANGUAGE in the form's ini, with the restart notice as the only message.
                d.Altro = AddressOf Italiano
                frm.LinguaToolStripMenuItem.PerformClick()
                Assert.Equal("it", EasyLP.clsINI.INI_LEGGI(frm.inifile, "GENERAL", "LANGUAGE", ""))
                Assert.Equal(New String() {R.avvertimentoRestart}, d.Testi.ToArray())
            Finally
                frm.Dispose()
            End Try
        End Using
    End Sub

    Private Shared Sub Italiano(ByVal f As Form)
        Dim l As frmSelezioneLinguaggio = TryCast(f, frmSelezioneLinguaggio)
        ' Other forms reaching this callback are left untouched.
        If l Is Nothing Then Return
        l.cmbLingua.SelectedIndex = 1
        ' Picks the second language, then clicks the first Button among the form's direct
        ' controls.
        l.Controls.OfType(Of Button)().First().PerformClick()
    End Sub

    <Fact>
    Public Sub HomeEUscitaConConferma()
        ' There is no Try/Finally here because the confirmed exit disposes the form, which is what
        ' the test checks.
        Using d As New Dialoghi
            Dim frm As FormProceduraGuidata = NuovoForm()
            Offline(frm, "K120")
            frm.btnHome.PerformClick()
            ' btnHome returns to state 0, where btnIndietro is disabled.
            Assert.Equal(0, frm.stato)
            Assert.Equal(R.StNonConnesso, frm.txtStato.Text)
            Assert.False(frm.btnIndietro.Enabled)
            ' The first exit prompt is answered Cancel and must leave the form open. The second,
            ' answered OK, must close it. Both prompts show R.FinePrg.
            d.Risposte.Enqueue(DialogResult.Cancel)
            frm.EsciToolStripMenuItem.PerformClick()
            Assert.False(frm.IsDisposed)
            d.Risposte.Enqueue(DialogResult.OK)
            frm.EsciToolStripMenuItem.PerformClick()
            Assert.True(frm.IsDisposed)
            Assert.Equal(New String() {R.FinePrg, R.FinePrg}, d.Testi.ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub AiutoSuOgniPaginaEDalMenu()
        Using d As New Dialoghi
            Dim frm As FormProceduraGuidata = NuovoForm()
            Try
                ' Help is asked on the first page, on the offline page and from the T121 menu, and
                ' none of the three may raise a message.
                frm.btnHelp.PerformClick()
                Offline(frm, "T121")
                frm.btnHelp.PerformClick()
                frm.HelpT121ToolStripMenuItem.PerformClick()
                Assert.Empty(d.Testi)
            Finally
                frm.Dispose()
            End Try
        End Using
    End Sub

    <Theory>
    <InlineData("T121")>
    <InlineData("T120")>
    <InlineData("K120")>
    <InlineData("K121")>
    Public Sub UnitaEScalaConFrmScala(ByVal modello As String)
        Using d As New Dialoghi
            Dim frm As FormProceduraGuidata = NuovoForm()
            Try
                Offline(frm, modello)
                frm.btnNuovaCfg.PerformClick()
                frm.btnAvanti.PerformClick()
                Dim c As Control() = Campi(frm, modello)
                ' Unit index 1 is °F and converts the default 0 to 100 °C scale: 0×1.8+32 gives
                ' 32.0, and 100×1.8+32 gives 212.0.
                DirectCast(c(1), ComboBox).SelectedIndex = 1
                Assert.Equal({"°F", "32.0", "212.0"}, {CStr(DirectCast(c(1), ComboBox).SelectedItem), c(4).Text, c(5).Text})
                ' Each model has its own scale button. Scala answers frmScala with 50 and 150,
                ' which must reach the two scale fields as "50.0" and "150.0".
                d.Altro = AddressOf Scala
                Select Case modello
                    Case "T121" : frm.btnOutScale.PerformClick()
                    Case "T120" : frm.btnScalaT120.PerformClick()
                    Case "K120" : frm.btnScalaK120.PerformClick()
                    Case Else : frm.btnOutScaleK121.PerformClick()
                End Select
                Assert.Equal({"50.0", "150.0"}, {c(4).Text, c(5).Text})
                Assert.Empty(d.Testi)
            Finally
                frm.Dispose()
            End Try
        End Using
    End Sub

    Private Shared Sub Scala(ByVal f As Form)
        Dim s As frmScala = TryCast(f, frmScala)
        If s Is Nothing Then Return
        ' Sets the start and end of the scale, then confirms with frmScala's own btnOutScale.
        s.numInizioScala.Value = 50
        s.numFondoScala.Value = 150
        s.btnOutScale.PerformClick()
    End Sub

    <Theory>
    <InlineData("T121")>
    <InlineData("K121")>
    Public Sub UnaTermocoppiaMostraLaGiunzioneFredda(ByVal modello As String)
        Using d As New Dialoghi
            Dim frm As FormProceduraGuidata = NuovoForm()
            Try
                Offline(frm, modello)
                frm.btnNuovaCfg.PerformClick()
                frm.btnAvanti.PerformClick()
                Dim c As Control() = Campi(frm, modello)
                ' Picking a thermocouple shows index 6 and hides index 2. It also cuts the unit
                ' choices to °C and °F and sets the scale to -200.0 to 1372.0.
                DirectCast(c(0), ComboBox).SelectedItem = "Thermocouple K"
                Assert.True(c(6).Visible)
                Assert.False(c(2).Visible)
                Assert.Equal({"°C", "°F"}, DirectCast(c(1), ComboBox).Items.Cast(Of String)().ToArray())
                Assert.Equal({"-200.0", "1372.0"}, {c(4).Text, c(5).Text})
            Finally
                frm.Dispose()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub OffsetNonNumericoTornaAZero()
        Using d As New Dialoghi
            Dim frm As FormProceduraGuidata = NuovoForm()
            Try
                Offline(frm, "T121")
                frm.btnNuovaCfg.PerformClick()
                frm.btnAvanti.PerformClick()
                ' A non-numeric offset must be replaced by "0" as soon as it is set, with no other
                ' step in between.
                frm.txtOffset.Text = "abc"
                Assert.Equal("0", frm.txtOffset.Text)
            Finally
                frm.Dispose()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub TagConFrmTagTenutoNellIni()
        Using d As New Dialoghi
            Dim frm As FormProceduraGuidata = NuovoForm()
            Try
                Offline(frm, "T121")
                frm.btnNuovaCfg.PerformClick()
                ' The tag entered in frmTAG must show in txtTAG. It must also be stored under
                ' section TAGS, keyed by the serial number on screen.
                d.Altro = AddressOf Tag
                frm.btnEditTag.PerformClick()
                Assert.Equal("TT-101", frm.txtTAG.Text)
                Assert.Equal("TT-101", EasyLP.clsINI.INI_LEGGI(frm.inifile, "TAGS", frm.txtNumSerie.Text, ""))
            Finally
                frm.Dispose()
            End Try
        End Using
    End Sub

    Private Shared Sub Tag(ByVal f As Form)
        Dim t As frmTAG = TryCast(f, frmTAG)
        If t Is Nothing Then Return
        t.txtTAG.Text = "TT-101"
        t.btnOK.PerformClick()
    End Sub

    <Fact>
    Public Sub SceltaDelFirmware()
        Using d As New Dialoghi
            Dim frm As FormProceduraGuidata = NuovoForm()
            Try
                Offline(frm, "T121")
                frm.btnNuovaCfg.PerformClick()
                frm.btnAvanti.PerformClick()
                frm.btnAvanti.PerformClick()
                ' Two steps from the T121 input page reach state 11. Firmware index 0 hides
                ' mAOut_on_fail and shows cmbOutFault in its place.
                Assert.Equal(11, frm.stato)
                Assert.True(frm.mAOut_on_fail.Visible)
                frm.ComboBoxVersioneFW.SelectedIndex = 0
                Assert.False(frm.mAOut_on_fail.Visible)
                Assert.True(frm.cmbOutFault.Visible)
            Finally
                frm.Dispose()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub AggiornamentoDalFeed()
        Using d As New Dialoghi
            Dim frm As FormProceduraGuidata = NuovoForm()
            Try
                ' GENERAL/UPDATE points at the feed under the stubs folder. Two answers are
                ' queued, OK then Cancel, one for each of the two messages expected in that order.
                EasyLP.clsINI.INI_SCRIVI(frm.inifile, "GENERAL", "UPDATE", IO.Path.Combine(LineaModulo.Radice(), "stubs", "update-EasyLP.xml"))
                d.Risposte.Enqueue(DialogResult.OK)
                d.Risposte.Enqueue(DialogResult.Cancel)
                frm.VerificaAggiornamentoToolStripMenuItem.PerformClick()
                Assert.Equal({R.checkVersione, R.nuovaVersione}, d.Testi.ToArray())
            Finally
                frm.Dispose()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub AggiornamentoSenzaFeed()
        Using d As New Dialoghi
            Dim frm As FormProceduraGuidata = NuovoForm()
            Try
                ' With a feed path that does not exist, R.checkVersione still shows, followed by
                ' R.Aggiornamento instead of R.nuovaVersione.
                EasyLP.clsINI.INI_SCRIVI(frm.inifile, "GENERAL", "UPDATE", IO.Path.Combine(Uscita, "assente.xml"))
                frm.VerificaAggiornamentoToolStripMenuItem.PerformClick()
                Assert.Equal({R.checkVersione, R.Aggiornamento}, d.Testi.ToArray())
            Finally
                frm.Dispose()
            End Try
        End Using
    End Sub
End Class
