''' <summary>The jobs on a module: search, read, send, offset calibration, live test, DIP switches.</summary>
Public Class LavoriConModulo

    ''' <summary>
    ''' modello is kept in a field because Tag is passed with AddressOf and cannot capture the
    ''' test's argument; letto holds the offset that the Offset callback reads from frmOffset.
    ''' </summary>
    Private modello As String, letto As Decimal
    ''' <summary>
    ''' These fields are read by the predicates passed to Dialoghi.Attendi (Letti, MisuraCambiata,
    ''' Manuale, Uscita12mA, ScalaLetta, NonConnesso), which take no arguments. Each test sets them
    ''' before it waits.
    ''' </summary>
    Private d As Dialoghi, c As Control(), primo As String

    <Theory>
    <InlineData("T121")>
    <InlineData("T120")>
    <InlineData("K120")>
    <InlineData("K121")>
    Public Sub RicercaAutomaticaRiconosceIlModello(ByVal modello As String)
        Using l As LineaModulo = Linea(modello), d As New Dialoghi
            ' The serial number is read from registers 35 and 36 before the form exists, so the
            ' test's own line is not competing with the form for the port.
            Dim sn As Integer() = Leggi(l.Porta, 35, 2)
            Dim frm As FormProceduraGuidata = NuovoForm()
            Try
                Connetti(frm)
                Assert.Equal(l.Porta, frm.cmbModbusCom.SelectedItem)
                Assert.Equal({R.ResourceManager.GetString("Connesso" & modello)}, d.Testi.ToArray())
                ' Each serial word is formatted as four hex digits. For example, sn = {18, 171}
                ' gives " SN : 001200AB" after the model's status text.
                Assert.StartsWith(R.ResourceManager.GetString("StConnesso" & modello) & String.Format(" SN : {0:X4}{1:X4}", sn(0), sn(1)), frm.txtStato.Text)
                Assert.True(frm.btnTestCfg.Enabled)
            Finally
                frm.Dispose()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub RicercaSenzaModulo()
        Using d As New Dialoghi
            Dim frm As FormProceduraGuidata = NuovoForm()
            Try
                frm.btnAvanti.PerformClick()
                frm.btnRicercaAut.PerformClick()
                ' With no module line open, the search fails and the wizard stays at state 2. The
                ' only message shown is NonTrovato.
                Assert.Equal(2, frm.stato)
                Assert.Equal({R.NonTrovato}, d.Testi.ToArray())
                Assert.Equal(R.StNonConnesso, frm.txtStato.Text)
            Finally
                frm.Dispose()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub RicercaManualeSullaPortaScelta()
        Using l As LineaModulo = Linea("K120"), d As New Dialoghi
            Dim frm As FormProceduraGuidata = NuovoForm()
            Try
                frm.btnAvanti.PerformClick()
                ' A click gives the button the focus, then nuovaTab removes the page that holds it.
                frm.btnRicercaMan.Focus()
                frm.btnRicercaMan.PerformClick()
                ' A manual search stops at state 4 until a port is chosen. Next then connects and
                ' reaches state 5, the same as the automatic search.
                Assert.Equal(4, frm.stato)
                frm.cmbModbusCom.SelectedItem = l.Porta
                frm.btnAvanti.PerformClick()
                Assert.Equal(5, frm.stato)
                ' The message and the status name the model that answered.
                Assert.Equal({R.ConnessoK120}, d.Testi.ToArray())
                Assert.StartsWith(R.StConnessoK120, frm.txtStato.Text)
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
    Public Sub LeggeLaConfigurazioneDalModulo(ByVal modello As String)
        Using l As LineaModulo = Linea(modello), d As New Dialoghi
            ' The version is expected to be the low byte of register 0. For example, 0x0312 should
            ' show as "18".
            Dim id As Integer() = Leggi(l.Porta, 0, 1)
            Dim sn As Integer() = Leggi(l.Porta, 35, 2)
            ' The 120 models keep their configuration from register 37 and the others from 256.
            ' IIf returns an Object, which is converted to Leggi's Integer parameter.
            Dim cfg As Integer() = Leggi(l.Porta, IIf(modello.EndsWith("120"), 37, 256), 6)
            Dim sensore As Integer
            ' On the 120 models, bit 0x800 of the third register selects sensor index 0 or 1. On
            ' T121 and K121, the sensor id is the low byte of register 273, which NomeSensore maps
            ' to a name.
            If modello.EndsWith("120") Then sensore = (cfg(2) And &H800) \ &H800 Else sensore = Leggi(l.Porta, 273, 1)(0) Mod 256
            Dim frm As FormProceduraGuidata = NuovoForm()
            Try
                Connetti(frm)
                frm.btnModCfg.PerformClick()
                frm.btnLoadS311A.PerformClick()
                Assert.Equal(9, frm.stato)
                Assert.Equal(CStr(id(0) Mod 256), frm.txtVersione.Text)
                Assert.Equal(String.Format("{0:X4}{1:X4}", sn(0), sn(1)), frm.txtNumSerie.Text)
                Assert.Equal(R.noTAG, frm.txtTAG.Text)
                Dim c As Control() = Campi(frm, modello)
                If modello.EndsWith("120") Then
                    Assert.Equal(sensore, DirectCast(c(0), ComboBox).SelectedIndex)
                Else
                    Assert.Equal(NomeSensore(frm, sensore), DirectCast(c(0), ComboBox).SelectedItem)
                End If
                ' The scale registers are tenths. For example, 1500 must appear as "150.0" in the
                ' start or end scale box.
                Assert.Equal({(cfg(0) / 10).ToString("0.0"), (cfg(1) / 10).ToString("0.0")}, {c(4).Text, c(5).Text})
                ' Bit 0x400 of the third configuration register chooses item 0 or 1 of the
                ' output-mode list.
                Assert.Equal(DirectCast(c(7), ComboBox).Items((cfg(2) And &H400) \ &H400), DirectCast(c(7), ComboBox).SelectedItem)
                ' T121's resource key has no suffix ("rcvOk"), while the other models append their
                ' name, for example "rcvOkK120".
                Assert.Equal({R.ResourceManager.GetString("Connesso" & modello), R.ResourceManager.GetString("rcvOk" & IIf(modello = "T121", "", modello))}, d.Testi.ToArray())
            Finally
                frm.Dispose()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub LetturaSenzaRisposta()
        Using d As New Dialoghi
            Dim frm As FormProceduraGuidata = NuovoForm()
            Try
                ' Disposing the line right after connecting leaves the form holding a port that no
                ' longer answers, so the next read must fail.
                Using l As LineaModulo = Linea("T121")
                    Connetti(frm)
                End Using
                frm.btnModCfg.PerformClick()
                frm.btnLoadS311A.PerformClick()
                ' After a failed read, the wizard is at state 6 instead of 9, and the last message
                ' is rcvErr.
                Assert.Equal(6, frm.stato)
                Assert.Equal(R.rcvErr, d.Testi.Last())
            Finally
                frm.Dispose()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub FirmwareVecchioNonPrendeLaSceltaNuova()
        Using l As LineaModulo = Linea("T121"), d As New Dialoghi
            ' Register 1 is set to 1700 before connecting, so the form sees this value when it
            ' reads the module.
            Scrivi(l.Porta, 1, {1700})
            Dim frm As FormProceduraGuidata = NuovoForm()
            Try
                Connetti(frm)
                frm.btnNuovaCfg.PerformClick()
                frm.ComboBoxVersioneFW.SelectedIndex = 1
                ' With that value, choosing index 1 of the firmware-version list is undone, and
                ' the list returns to index 0.
                Assert.Equal(0, frm.ComboBoxVersioneFW.SelectedIndex)
            Finally
                frm.Dispose()
            End Try
        End Using
    End Sub

    <Theory>
    <InlineData("T121", "t121", 256)>
    <InlineData("T120", "t120", 37)>
    <InlineData("K120", "k120rtd", 37)>
    <InlineData("K121", "k121", 256)>
    Public Sub CaricaUnFileELoSpedisce(ByVal modello As String, ByVal estensione As String, ByVal primo As Integer)
        Using l As LineaModulo = Linea(modello), d As New Dialoghi
            Dim frm As FormProceduraGuidata = NuovoForm()
            ' The file is placed in the test's own settings folder, so every run starts from a
            ' fresh copy of the default.
            Dim file As String = Path.Combine(Path.GetDirectoryName(frm.inifile), "da-spedire." & estensione)
            IO.File.Copy(Path.Combine(Uscita, "default." & estensione), file)
            ' The file's scale is edited to -50.0..150.0 and its sensor to 1 or 8, so the
            ' registers written can be told apart from the defaults.
            EasyLP.clsINI.INI_SCRIVI(file, "GENERAL", "START SCALE", "-50.0")
            EasyLP.clsINI.INI_SCRIVI(file, "GENERAL", "END SCALE", "150.0")
            EasyLP.clsINI.INI_SCRIVI(file, "GENERAL", "SENSOR", IIf(primo = 37, "1", "8"))
            Try
                Connetti(frm)
                frm.btnModCfg.PerformClick()
                ' The next file dialog is answered with this path. The load must then leave the
                ' wizard at state 7.
                d.Altro = RispondiFile(file)
                frm.btnLoadFile.PerformClick()
                Assert.Equal(7, frm.stato)
                frm.btnSendS311A.PerformClick()
                Assert.Equal(R.ResourceManager.GetString("sendOk" & IIf(modello = "T121", "", modello)), d.Testi.Last())
                Dim cfg As Integer() = Leggi(l.Porta, primo, 3)
                ' The scale is sent in tenths as 16-bit two's complement: -50.0 becomes -500,
                ' stored as 65536 - 500 = 65036, and 150.0 becomes 1500.
                Assert.Equal({65536 - 500, 1500}, {cfg(0), cfg(1)})
                If primo = 37 Then
                    Assert.Equal(&H800, cfg(2) And &H800)
                Else
                    ' Register 273 must read 3 * 256 + 8 = 776: the low byte is the sensor 8 from
                    ' the file, and the high byte must read 3.
                    Assert.Equal(3 * 256 + 8, Leggi(l.Porta, 273, 1)(0))
                End If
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
    Public Sub ScriveLaConfigurazioneERileggendolaTorna(ByVal modello As String)
        Using l As LineaModulo = Linea(modello), d As New Dialoghi
            Dim frm As FormProceduraGuidata = NuovoForm()
            Try
                Connetti(frm)
                frm.btnNuovaCfg.PerformClick()
                ' The test stores the model in the field so that the Tag callback can write "TT-"
                ' plus the model.
                Me.modello = modello
                d.Altro = AddressOf Tag
                frm.btnEditTag.PerformClick()
                ' The serial's entry in the program's TAGS section is blanked, so the tag checked
                ' after the re-read is not one the INI still holds.
                EasyLP.clsINI.INI_SCRIVI(frm.inifile, "TAGS", frm.txtNumSerie.Text, "")
                frm.btnAvanti.PerformClick()
                Modifica(frm, modello)
                Dim attesi As String() = Valori(frm, modello)
                frm.btnAvanti.PerformClick()
                frm.btnAvanti.PerformClick()
                Assert.Equal(8, frm.stato)
                ' Earlier messages are cleared so that First is the reply to the send.
                d.Testi.Clear()
                frm.Btn_InviaCfg.PerformClick()
                Assert.Equal(R.ResourceManager.GetString("sendOk" & IIf(modello = "T121", "", modello)), d.Testi.First())
                frm.btnTornaMenuCfg.PerformClick()
                frm.btnModCfg.PerformClick()
                frm.btnLoadS311A.PerformClick()
                Assert.Equal(9, frm.stato)
                ' The values captured after Modifica must come back unchanged when read from the
                ' module. This covers sensor, wiring, offset, scale and output mode on every
                ' model.
                Assert.Equal(attesi, Valori(frm, modello))
                ' Only T121 and K121 are checked for the tag after the re-read.
                If Not modello.EndsWith("120") Then Assert.Equal("TT-" & modello, frm.txtTAG.Text.Trim())
            Finally
                frm.Dispose()
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' The callback is handed every form that opens; anything that is not frmTAG is ignored.
    ''' </summary>
    Private Sub Tag(ByVal f As Form)
        Dim t As frmTAG = TryCast(f, frmTAG)
        If t Is Nothing Then Return
        t.txtTAG.Text = "TT-" & modello
        t.btnOK.PerformClick()
    End Sub

    <Fact>
    Public Sub ScritturaSenzaRisposta()
        Using d As New Dialoghi
            Dim frm As FormProceduraGuidata = NuovoForm()
            Try
                Using l As LineaModulo = Linea("K120")
                    Connetti(frm)
                End Using
                frm.btnNuovaCfg.PerformClick()
                frm.btnAvanti.PerformClick()
                frm.btnAvanti.PerformClick()
                frm.btnAvanti.PerformClick()
                frm.Btn_InviaCfg.PerformClick()
                Assert.Equal(R.sendErrK120, d.Testi.Last())
            Finally
                frm.Dispose()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub CorrezioneOffsetConFrmOffset()
        Using l As LineaModulo = Linea("T121"), d As New Dialoghi
            ' Registers 41 and 42 start non-zero so that the final check shows that the correction
            ' cleared them.
            Scrivi(l.Porta, 41, {&H4000, 0})
            Dim frm As FormProceduraGuidata = NuovoForm()
            Try
                Connetti(frm)
                frm.btnNuovaCfg.PerformClick()
                frm.btnAvanti.PerformClick()
                ' Index 0 of the wiring list is the choice under which the offset correction is
                ' exercised, as in the two-wire tests below.
                frm.cmbNfili.SelectedIndex = 0
                d.Altro = AddressOf Offset
                frm.btnCorrezione.PerformClick()
                ' The offset the module reported must lie between 1 and 2, and the form must show
                ' it with two decimals.
                Assert.InRange(letto, 1D, 2D)
                Assert.Equal(letto.ToString("0.00"), frm.txtOffset.Text)
                Assert.Equal({R.ConnessoT121, R.ccRTD}, d.Testi.ToArray())
                Assert.Equal({0, 0}, Leggi(l.Porta, 41, 2))
            Finally
                frm.Dispose()
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' The callback does nothing until frmOffset shows a non-zero reading. It then keeps that value
    ''' in letto and closes the form with btnOutScale.
    ''' </summary>
    Private Sub Offset(ByVal f As Form)
        Dim o As frmOffset = TryCast(f, frmOffset)
        If o Is Nothing OrElse o.numOffset.Value = 0 Then Return
        letto = o.numOffset.Value
        o.btnOutScale.PerformClick()
    End Sub

    <Fact>
    Public Sub CorrezioneOffsetSenzaRisposta()
        Using d As New Dialoghi
            Dim frm As FormProceduraGuidata = NuovoForm()
            Try
                Using l As LineaModulo = Linea("T121")
                    Connetti(frm)
                End Using
                frm.btnNuovaCfg.PerformClick()
                frm.btnAvanti.PerformClick()
                frm.cmbNfili.SelectedIndex = 0
                ' A known offset is typed first so that the test can check the failed read leaves
                ' it untouched.
                frm.txtOffset.Text = "0.50"
                frm.btnCorrezione.PerformClick()
                Assert.Equal("0.50", frm.txtOffset.Text)
                Assert.Equal({R.ConnessoT121, R.ccRTD, R.errReadRRtd}, d.Testi.ToArray())
            Finally
                frm.Dispose()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub CorrezioneOffsetSenzaRispostaChiudeLaPorta()
        Using d As New Dialoghi
            Dim frm As FormProceduraGuidata = NuovoForm()
            Try
                Using l As LineaModulo = Linea("T121")
                    Connetti(frm)
                End Using
                ' The port is there, but the module now answers at another address only.
                Using l As LineaModulo = Linea("T121", 2)
                    frm.btnNuovaCfg.PerformClick()
                    frm.btnAvanti.PerformClick()
                    frm.cmbNfili.SelectedIndex = 0
                    ' The module answers only at address 2, so the form's request at address 1
                    ' gets no reply and ends in errReadRRtd.
                    frm.btnCorrezione.PerformClick()
                    Assert.Equal({R.ConnessoT121, R.ccRTD, R.errReadRRtd}, d.Testi.ToArray())
                    ' readlink -f resolves the port name to the real terminal device, so the fd
                    ' links can be matched against it.
                    Dim terminale As String = Comando("readlink", "-f " & l.Porta).Trim()
                    ' find prints one line for each file descriptor of this process that links to
                    ' the terminal. An empty result shows that the form closed its port after the
                    ' failed read.
                    Assert.Equal("", Comando("find", "/proc/" & Process.GetCurrentProcess().Id & "/fd -lname " & terminale))
                End Using
            Finally
                frm.Dispose()
            End Try
        End Using
    End Sub

    Private Function Comando(ByVal programma As String, ByVal argomenti As String) As String
        Dim p As Process = Process.Start(New ProcessStartInfo(programma, argomenti) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        ' Standard output is read to its end before WaitForExit, so a full pipe cannot block the
        ' child while the test waits.
        Dim uscita As String = p.StandardOutput.ReadToEnd()
        p.WaitForExit()
        Return uscita
    End Function

    <Theory>
    <InlineData("T121")>
    <InlineData("T120")>
    <InlineData("K120")>
    <InlineData("K121")>
    Public Sub ProvaDalVivoEUscitaManuale(ByVal modello As String)
        Using l As LineaModulo = Linea(modello), d As New Dialoghi
            Dim frm As FormProceduraGuidata = NuovoForm()
            Try
                Connetti(frm)
                frm.btnTestCfg.PerformClick()
                ' c receives the live-test controls in the order given by Prova, and the
                ' predicates below read them by index.
                c = Prova(frm, modello)
                Assert.True(Dialoghi.Attendi(AddressOf Letti))
                ' The first reading is stored so that MisuraCambiata can detect that the page
                ' keeps polling, not just showing one value.
                primo = c(0).Text
                Assert.True(Dialoghi.Attendi(AddressOf MisuraCambiata))
                Assert.Equal(R.outputAUT, c(3).Text)
                DirectCast(c(4), Button).PerformClick()
                Assert.True(Dialoghi.Attendi(AddressOf Manuale))
                ' In manual mode, an output of 50 % is expected to show as 12.00 mA.
                c(1).Text = "50"
                Assert.True(Dialoghi.Attendi(AddressOf Uscita12mA))
                frm.btnIndietro.PerformClick()
                Assert.Equal(5, frm.stato)
                ' Register 24 must hold the 12.00 mA as 12000. Bit 0x200 of register 27 must still
                ' be set after Back has left the test page.
                Dim reg As Integer() = Leggi(l.Porta, 24, 4)
                Assert.Equal(12000, reg(0))
                Assert.Equal(&H200, reg(3) And &H200)
                Assert.Equal({R.ResourceManager.GetString("Connesso" & modello)}, d.Testi.ToArray())
            Finally
                frm.Dispose()
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' The first reading is complete once both the measurement and the mA output have text.
    ''' </summary>
    Private Function Letti() As Boolean
        Return c(0).Text <> "" AndAlso c(2).Text <> ""
    End Function

    Private Function MisuraCambiata() As Boolean
        Return c(0).Text <> primo
    End Function

    Private Function Manuale() As Boolean
        Return c(3).Text = R.outputMAN
    End Function

    Private Function Uscita12mA() As Boolean
        Return c(2).Text = "12.00"
    End Function

    <Fact>
    Public Sub ProvaDalVivoSenzaRisposta()
        Using d As New Dialoghi
            ' The test stores its Dialoghi in the field so that NonConnesso can search its
            ' messages while Attendi waits.
            Me.d = d
            Dim frm As FormProceduraGuidata = NuovoForm()
            Try
                Using l As LineaModulo = Linea("K121")
                    Connetti(frm)
                End Using
                frm.btnTestCfg.PerformClick()
                ' The line is closed, so the polling of the live-test page must end in the
                ' NonConnessoK121 message.
                Assert.True(Dialoghi.Attendi(AddressOf NonConnesso))
                frm.btnIndietro.PerformClick()
            Finally
                frm.Dispose()
            End Try
        End Using
    End Sub

    Private Function NonConnesso() As Boolean
        Return d.Testi.Contains(R.NonConnessoK121)
    End Function

    <Fact>
    Public Sub DipSwitchDelK120ComeLiRiportaIlModulo()
        Using l As LineaModulo = Linea("K120"), d As New Dialoghi
            ' 0x5A0F is written to register 28. The high byte must appear on dip1 (0x5A) and the
            ' low byte on dip2 (0x0F).
            Scrivi(l.Porta, 28, {&H5A0F})
            Dim frm As FormProceduraGuidata = NuovoForm()
            Try
                Connetti(frm)
                frm.btnModCfg.PerformClick()
                frm.btnLoadS311A.PerformClick()
                Assert.Equal({&H5A, &HF}, {frm.dip1.value, frm.dip2.value})
            Finally
                frm.Dispose()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub DueFiliConOffsetZeroSpedisceUnMillesimo()
        Using l As LineaModulo = Linea("K121"), d As New Dialoghi
            Dim frm As FormProceduraGuidata = NuovoForm()
            Try
                Connetti(frm)
                frm.btnNuovaCfg.PerformClick()
                frm.btnAvanti.PerformClick()
                ' This sets two-wire wiring and leaves the offset at its default, expected to be
                ' zero.
                frm.cmbNfiliK121.SelectedIndex = 0
                frm.btnAvanti.PerformClick()
                frm.btnAvanti.PerformClick()
                frm.Btn_InviaCfg.PerformClick()
                Assert.Equal(R.sendOkK121, d.Testi.Last())
                ' The offset sent is a float at registers 260 and 261, high word first. With two
                ' wires and a zero offset, it must be 0.001 rather than 0.
                Assert.Equal(0.001F, Virgola(Leggi(l.Porta, 260, 2), 0))
            Finally
                frm.Dispose()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub DueFiliInFahrenheitSpedisceLOffsetInOhm()
        Using l As LineaModulo = Linea("T121"), d As New Dialoghi
            Dim frm As FormProceduraGuidata = NuovoForm()
            Try
                Connetti(frm)
                frm.btnNuovaCfg.PerformClick()
                frm.btnAvanti.PerformClick()
                frm.cmbNfili.SelectedIndex = 0
                ' Fahrenheit with two wires and a 1.8 offset is set.
                frm.cmbTempUnit.SelectedItem = "°F"
                frm.txtOffset.Text = "1.8"
                frm.btnAvanti.PerformClick()
                frm.btnAvanti.PerformClick()
                frm.Btn_InviaCfg.PerformClick()
                Assert.Equal(R.sendOk, d.Testi.Last())
                ' The float at 260–261 must equal the typed 1.8 exactly.
                Assert.Equal(1.8F, Virgola(Leggi(l.Porta, 260, 2), 0))
            Finally
                frm.Dispose()
            End Try
        End Using
    End Sub

    <Theory>
    <InlineData("T121")>
    <InlineData("K121")>
    Public Sub ProvaDalVivoMostraLaScalaInMillivoltConSegnoEDecimi(ByVal modello As String)
        Using l As LineaModulo = Linea(modello), d As New Dialoghi
            Dim frm As FormProceduraGuidata = NuovoForm()
            Try
                Connetti(frm)
                frm.btnNuovaCfg.PerformClick()
                frm.btnAvanti.PerformClick()
                c = Campi(frm, modello)
                ' A voltage input whose scale is in mV, entered with a sign and tenths.
                DirectCast(c(0), ComboBox).SelectedItem = "Voltage -150..150 mV"
                c(4).Text = "-12.5"
                c(5).Text = "100.5"
                frm.btnAvanti.PerformClick()
                frm.btnAvanti.PerformClick()
                frm.Btn_InviaCfg.PerformClick()
                ' The mV scale is sent in tenths: -12.5 becomes 65536 - 125 = 65411, and 100.5
                ' becomes 1005.
                Assert.Equal({65536 - 125, 1005}, Leggi(l.Porta, 256, 2))
                frm.btnTornaMenuCfg.PerformClick()
                frm.btnTestCfg.PerformClick()
                ' c now points at the scale labels of the test page, the controls that ScalaLetta
                ' watches.
                If modello = "T121" Then c = {frm.lblTestInizioScala, frm.lblTestFondoScala} Else c = {frm.lblTestInizioScalaK121, frm.lblTestFondoScalaK121}
                Assert.True(Dialoghi.Attendi(AddressOf ScalaLetta))
                Assert.EndsWith(" : -12.5 mV", c(0).Text)
                Assert.EndsWith(" : 100.5 mV", c(1).Text)
                frm.btnIndietro.PerformClick()
            Finally
                frm.Dispose()
            End Try
        End Using
    End Sub

    Private Function ScalaLetta() As Boolean
        Return c(0).Text.EndsWith("mV") AndAlso c(1).Text.EndsWith("mV")
    End Function

    <Fact>
    Public Sub UnaCorrenteVaAlT121InMicroampereETorna()
        Using l As LineaModulo = Linea("T121"), d As New Dialoghi
            Dim frm As FormProceduraGuidata = NuovoForm()
            Try
                Connetti(frm)
                frm.btnNuovaCfg.PerformClick()
                frm.btnAvanti.PerformClick()
                ' A current input whose scale is in whole uA.
                frm.Inpt_type.SelectedItem = "Current -2400..2400 uA"
                frm.txtInizioScala.Text = "-1000.0"
                frm.txtFondoScala.Text = "1500.0"
                frm.btnAvanti.PerformClick()
                frm.btnAvanti.PerformClick()
                frm.Btn_InviaCfg.PerformClick()
                Assert.Equal(R.sendOk, d.Testi.Last())
                ' Unlike the mV scale, the uA values are sent without tenths: -1000.0 becomes
                ' 65536 - 1000 = 64536, and 1500.0 becomes 1500.
                Assert.Equal({65536 - 1000, 1500}, Leggi(l.Porta, 256, 2))
                frm.btnTornaMenuCfg.PerformClick()
                frm.btnModCfg.PerformClick()
                frm.btnLoadS311A.PerformClick()
                Assert.Equal(9, frm.stato)
                ' Reading back must restore the uA unit label and the same scale text.
                Assert.Equal({"uA", "-1000.0", "1500.0"}, {frm.lblUnitInizioScala.Text, frm.txtInizioScala.Text, frm.txtFondoScala.Text})
            Finally
                frm.Dispose()
            End Try
        End Using
    End Sub

    ''' <summary>The live-test page of a model: measurement, output %, output mA, auto/manual label, its button.</summary>
    Private Function Prova(ByVal f As FormProceduraGuidata, ByVal modello As String) As Control()
        ' The order is fixed by the uses in the tests: 0 measurement, 1 output %, 2 output mA, 3
        ' the auto/manual label, 4 the button that toggles it.
        Select Case modello
            Case "T121" : Return {f.txtValMis, f.txtOutPerc, f.txtOutmA, f.lblTestAutMan, f.btnAutMan}
            Case "T120" : Return {f.txtMisuraTT120, f.txtUscitaPercTT120, f.txtUscitamATT120, f.lblAutManTT120, f.btnAutManTT120}
            Case "K120" : Return {f.txtMisuraTK120, f.txtUscitaPercTK120, f.txtUscitamATK120, f.lblAutManTK120, f.btnAutManTK120}
            Case Else : Return {f.txtValMisK121, f.txtOutPercK121, f.txtOutmAK121, f.lblTestAutManK121, f.btnAutManK121}
        End Select
    End Function
End Class
