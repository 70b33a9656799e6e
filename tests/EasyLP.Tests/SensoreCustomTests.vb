''' <summary>
''' The custom sensor jobs (frmSensorCustom, frmCustomCJC, frmPuntoXY, the sensor report, the
''' external tools) and the configuration report with its logo (frmReport). The modal forms the
''' program opens are answered from the dialog answerer's timer: each form's steps (passi) once,
''' frmPuntoXY with the next point, file dialogs with the next path (Nothing cancels).
''' </summary>
Public Class SensoreCustomTests

    ''' <summary>
    ''' Steps to run on each form type the program opens; each test fills in the ones it needs.
    ''' xUnit builds a new instance per test, so all of these collections start empty.
    ''' </summary>
    Private ReadOnly passi As New Dictionary(Of Type, Action(Of Form))
    ''' <summary>
    ''' Answers for frmPuntoXY as {x, y, segment}, taken in the order the point forms open.
    ''' </summary>
    Private ReadOnly punti As New Queue(Of Single())
    ''' <summary>
    ''' One path per file dialog, in order. A Nothing entry cancels that dialog.
    ''' </summary>
    Private ReadOnly file As New Queue(Of String)
    ''' <summary>
    ''' Type names of the answered forms in the order they were met. Several tests compare this list
    ''' whole.
    ''' </summary>
    Private ReadOnly visti As New List(Of String)
    ''' <summary>
    ''' Form instances already handled. The answerer may see an open form again, and this set makes
    ''' each instance get its answer only once.
    ''' </summary>
    Private ReadOnly fatti As New HashSet(Of Form)
    ' What the steps of a test see.
    Private ok, aggiornaPrimaDelCJC, reportPrimaDelFit, aperto, annullato As Boolean
    Private n As List(Of Integer), nPunti As Integer, righe As List(Of String()), righeLog() As String
    Private log, pdf, titolo As String, logo As List(Of Integer)

    Private Sub Rispondi(ByVal d As Form)
        ' Forms are dispatched by kind in a fixed order: point editor, file dialog, print preview,
        ' then forms with steps. A type matching an earlier branch never runs steps, and unmatched
        ' forms are left alone.
        If Not fatti.Add(d) Then Return
        visti.Add(d.GetType().Name)
        If TypeOf d Is frmPuntoXY Then
            ' Dequeue throws on an empty queue, so a test must queue one point for each frmPuntoXY
            ' it causes.
            Dim p() As Single = punti.Dequeue()
            Dim x As frmPuntoXY = d
            x.numX.Value = p(0)
            x.numY.Value = p(1)
            x.numSeg.Value = p(2)
            x.btnOK.PerformClick()
        ElseIf d.GetType().Name = "DialogForm" Then
            ' Mono's file dialog draws the folder's images from a thread of its own that calls back
            ' into the dialog: closed before that ends, it waits for that thread forever.
            Dialoghi.Attendi(AddressOf Dialoghi.Mai, 500)
            ' The same rule holds for file dialogs: one queued path for each dialog the test
            ' causes.
            Dim percorso As String = file.Dequeue()
            If percorso Is Nothing Then
                ' Cancelling means pressing the button captioned "Cancel" among all of the
                ' dialog's controls.
                Dialoghi.Tutti(d).OfType(Of Button)().First(AddressOf Annulla).PerformClick()
            Else
                RispondiFile(percorso)(d)
            End If
        ElseIf TypeOf d Is PrintPreviewDialog Then
            ' The preview is only closed; nothing is printed from it.
            d.Close()
        ElseIf passi.ContainsKey(d.GetType()) Then
            ' The steps run from the form's message queue: a timer does not tick again while its
            ' handler runs, and the steps open modal forms of their own.
            d.BeginInvoke(passi(d.GetType()), d)
        End If
    End Sub

    Private Shared Function Annulla(ByVal b As Button) As Boolean
        Return b.Text = "Cancel"
    End Function

    ''' <summary>A user's click on a point of the list.</summary>
    Private Shared Sub Clic(ByVal s As ucPunti, ByVal x As Single)
        ' The point is matched on exact Single equality, so x must equal a point the list holds.
        ' If none matches, p stays Nothing and the invoke fails.
        Dim p As ucPunto = Nothing
        For Each q As ucPunto In s.punti
            If q.x = x Then p = q : Exit For
        Next
        ' OnMouseClick is protected on Control, so it is reached through reflection. The call
        ' passes a single left click at (5, 5), as a user's click would.
        GetType(Control).GetMethod("OnMouseClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(p, {New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)})
    End Sub

    ''' <summary>The Single a table line's two hex words (high word first) stand for.</summary>
    Private Shared Function Coeff(ByVal riga As String) As Single
        ' Each comma part is read from its second character as four hex digits. The first part
        ' fills the top 16 bits and the second the bottom 16, and the 32 bits are read back as a
        ' Single. For example, 42C8 and 0000 make 42C80000, which is 100.0.
        Dim w() As String = riga.Split(","c)
        Return BitConverter.ToSingle(BitConverter.GetBytes((Convert.ToInt32(w(0).Substring(1, 4), 16) << 16) Or Convert.ToInt32(w(1).Substring(1, 4), 16)), 0)
    End Function

    Private Shared Function Polinomio(ByVal tab() As String, ByVal primo As Integer, ByVal n As Integer, ByVal x As Double) As Double
        Dim v As Double = 0
        For k As Integer = 0 To n - 1
            v += Coeff(tab(primo + k)) * x ^ k
        Next
        Return v
    End Function

    Private Shared Function Tabella(ByVal frm As FormProceduraGuidata, ByVal nome As String) As String
        ' Tables live in a "Tabelle" folder beside the form's ini.
        Return Path.Combine(Path.GetDirectoryName(frm.inifile), "Tabelle", nome)
    End Function

    ''' <summary>Offline, new configuration from the model's default, its input page, the sensor and its form.</summary>
    Private Shared Sub ApriSensore(ByVal frm As FormProceduraGuidata, ByVal modello As String, ByVal sensore As String, Optional ByVal cjc As Integer = 0)
        Offline(frm, modello)
        frm.btnNuovaCfg.PerformClick()
        frm.btnAvanti.PerformClick()
        ' Only T121 uses its own controls; every other model goes through the K121 ones. cjc is an
        ' index into the CJC combo.
        If modello = "T121" Then
            frm.Inpt_type.SelectedItem = sensore
            frm.cmbCJC.SelectedIndex = cjc
            frm.btnLinT121.PerformClick()
        Else
            frm.Inpt_typeK121.SelectedItem = sensore
            frm.cmbCJCK121.SelectedIndex = cjc
            frm.btnLinK121.PerformClick()
        End If
    End Sub

    <Fact>
    Public Sub SensoreCustomT121_PuntiFitScritturaEInvio()
        ' This test needs a module from Linea("T121") and Connetti, because the table must reach
        ' its registers.
        Using modulo As LineaModulo = Linea("T121"), d As New Dialoghi
            Dim frm As FormProceduraGuidata = NuovoForm()
            Try
                ' Beside the shipped point (0, 0): three points, the one at 20 then edited to 40.
                For Each p As Single() In {New Single() {50, 60, 1}, New Single() {100, 90, 1}, New Single() {20, 0, 1}, New Single() {40, 45, 1}}
                    punti.Enqueue(p)
                Next
                passi(GetType(frmSensorCustom)) = AddressOf TrePuntiUnoCorretto
                d.Altro = AddressOf Rispondi
                Connetti(frm)
                frm.btnNuovaCfg.PerformClick()
                frm.btnAvanti.PerformClick()
                frm.Inpt_type.SelectedItem = "Custom mV"
                frm.btnLinT121.PerformClick()
                ' Each btnAdd opens one frmPuntoXY: three adds, then a fourth after the point at
                ' 20 is removed. That uses all four queued points, and no other form opens.
                Assert.Equal({"frmSensorCustom", "frmPuntoXY", "frmPuntoXY", "frmPuntoXY", "frmPuntoXY"}, visti)

                ' FILE: the exact polynomial through the four points, after the header, the x range
                ' and the end of the segment; SCALEMIN/SCALEMAX and PUNTI as well.
                Dim tab() As String = IO.File.ReadAllLines(Tabella(frm, "100.lin"))
                ' 57 lines: the header, 55 lines of two words, and a last line of one word. The
                ' send check below walks all of them.
                Assert.Equal(57, tab.Length)
                Assert.Equal("""Custom mV"",100", tab(0))
                Assert.Equal(100.0F, Coeff(tab(4)))
                For Each p As Double() In {New Double() {0, 0}, New Double() {40, 45}, New Double() {50, 60}, New Double() {100, 90}}
                    Assert.InRange(Polinomio(tab, 5, 4, p(0)), p(1) - 0.01, p(1) + 0.01)
                Next
                ' SCALEMIN and SCALEMAX follow the smallest and largest y of the points, 0 and 90.
                Assert.Equal("0", EasyLP.clsINI.INI_LEGGI(frm.inifile, "Custom mV", "SCALEMIN", ""))
                Assert.Equal("90", EasyLP.clsINI.INI_LEGGI(frm.inifile, "Custom mV", "SCALEMAX", ""))
                ' Point files in this class start with two lines before the points, so six lines
                ' matches the four points.
                Assert.Equal(6, IO.File.ReadAllLines(Tabella(frm, "100.pnt")).Length)

                ' The next write sends that table to registers 272-382.
                frm.btnAvanti.PerformClick()
                frm.btnAvanti.PerformClick()
                frm.Btn_InviaCfg.PerformClick()
                ' Two reads, 100 registers from 272 and 11 from 372, form one list of 111 values
                ' in which index 0 is register 272.
                Dim regs As New List(Of Integer)(Leggi(modulo.Porta, 272, 100))
                regs.AddRange(Leggi(modulo.Porta, 372, 11))
                For i As Integer = 1 To 55
                    Dim w() As String = tab(i).Split(","c)
                    Assert.Equal(Convert.ToInt32(w(0).Substring(1, 4), 16), regs(2 * i - 2))
                    Assert.Equal(Convert.ToInt32(w(1).Substring(1, 4), 16), regs(2 * i - 1))
                Next
                Assert.Equal(Convert.ToInt32(tab(56).Substring(1, 4), 16), regs(110))
            Finally
                frm.Dispose()
            End Try
        End Using
    End Sub

    <Theory>
    <InlineData("T121")>
    <InlineData("K121")>
    Public Sub SensoreCustom_ScalaInFahrenheitControllataDopoLaCurva(ByVal modello As String)
        Using d As New Dialoghi
            Dim frm As FormProceduraGuidata = NuovoForm()
            Try
                ' Beside the shipped point (0, 0): 150 and 300 °C, so the curve spans 0..300 °C.
                For Each p As Single() In {New Single() {100, 150, 1}, New Single() {200, 300, 1}}
                    punti.Enqueue(p)
                Next
                passi(GetType(frmSensorCustom)) = AddressOf DuePunti
                d.Altro = AddressOf Rispondi
                Offline(frm, modello)
                frm.btnNuovaCfg.PerformClick()
                frm.btnAvanti.PerformClick()
                Dim c As Control() = Campi(frm, modello)
                DirectCast(c(0), ComboBox).SelectedItem = "Custom RTD 400 ohm"
                ' °F is chosen before the curve is made, so the form must recheck the scale once
                ' the curve changes the range.
                DirectCast(c(1), ComboBox).SelectedIndex = 1
                If modello = "T121" Then frm.btnLinT121.PerformClick() Else frm.btnLinK121.PerformClick()
                ' SCALEMAX is the largest y, 300, even though the screen shows °F.
                Assert.Equal("300", EasyLP.clsINI.INI_LEGGI(frm.inifile, "Custom RTD 400 ohm", "SCALEMAX", ""))
                ' The scale on screen (-328..1562 °F) lies outside the new 0..300 °C, that is 32..572 °F.
                Assert.Equal({"°F", "32.0", "572.0"}, {CStr(DirectCast(c(1), ComboBox).SelectedItem), c(4).Text, c(5).Text})
            Finally
                frm.Dispose()
            End Try
        End Using
    End Sub

    Private Shared Sub DuePunti(ByVal x As Form)
        ' Two adds take the two queued points; btnAggiorna fits them before btnOK confirms.
        Dim s As frmSensorCustom = x
        s.CheckBoxCustomSensoreAdvanced.Checked = True
        s.btnAdd.PerformClick()
        s.btnAdd.PerformClick()
        s.btnAggiorna.PerformClick()
        s.btnOK.PerformClick()
    End Sub

    Private Shared Sub TrePuntiUnoCorretto(ByVal x As Form)
        ' Three adds, then the point at x 20 is clicked and removed with btnDel. A fourth add then
        ' takes the next queued point.
        Dim s As frmSensorCustom = x
        s.CheckBoxCustomSensoreAdvanced.Checked = True
        For i As Integer = 1 To 3
            s.btnAdd.PerformClick()
        Next
        Clic(s.UcPunti1, 20)
        s.btnDel.PerformClick()
        s.btnAdd.PerformClick()
        s.btnAggiorna.PerformClick()
        s.btnOK.PerformClick()
    End Sub

    <Fact>
    Public Sub SensoreCustom_PolinomioNonCalcolabile()
        Using d As New Dialoghi
            Dim frm As FormProceduraGuidata = NuovoForm()
            Try
                ' ok starts True, so a False afterwards proves the step ran and found btnOK
                ' disabled.
                ok = True
                passi(GetType(frmSensorCustom)) = AddressOf AggiornaConUnPunto
                d.Altro = AddressOf Rispondi
                ApriSensore(frm, "T121", "Custom mV")
                Assert.Equal({R.errPoly}, d.Testi.ToArray())
                Assert.False(ok)
                Assert.False(IO.File.Exists(Tabella(frm, "100.pnt")))
                ' No 100.pnt exists and SCALEMIN reads -150: the failed fit writes neither the
                ' points nor the scale.
                Assert.Equal("-150", EasyLP.clsINI.INI_LEGGI(frm.inifile, "Custom mV", "SCALEMIN", ""))
            Finally
                frm.Dispose()
            End Try
        End Using
    End Sub

    Private Sub AggiornaConUnPunto(ByVal x As Form)
        Dim s As frmSensorCustom = x
        ' One point only: no polynomial.
        s.btnAggiorna.PerformClick()
        ' btnOK must stay disabled after the failed fit; btnErr then leaves the form.
        ok = s.btnOK.Enabled
        s.btnErr.PerformClick()
    End Sub

    <Fact>
    Public Sub PuntiSalvatiECaricati_UnFileErratoLiCancellaSenzaEccezione()
        Using d As New Dialoghi
            Dim frm As FormProceduraGuidata = NuovoForm()
            Dim salvato As String = Path.Combine(Path.GetDirectoryName(frm.inifile), "punti.txt")
            Dim errato As String = Path.Combine(Path.GetDirectoryName(frm.inifile), "errato.txt")
            ' A valid two-line header followed by a point whose y is "abc".
            IO.File.WriteAllLines(errato, {"1,1,0", "1", "0.00;0.00;1", "10.00;abc;1"})
            Try
                n = New List(Of Integer)
                punti.Enqueue(New Single() {10, 20, 1})
                ' The first path answers btnSave, the bad file answers the first btnLoad, and the
                ' saved file answers the second.
                For Each f As String In {salvato, errato, salvato}
                    file.Enqueue(f)
                Next
                passi(GetType(frmSensorCustom)) = AddressOf SalvaECarica
                d.Altro = AddressOf Rispondi
                ApriSensore(frm, "T121", "Custom mV")
                ' After the bad file no point is left (0). The saved file brings back two points:
                ' the shipped (0, 0) and (10, 20).
                Assert.Equal({0, 2}, n)
                ' Four lines: two before the two points.
                Assert.Equal(4, IO.File.ReadAllLines(salvato).Length)
                ' The erroneous file is reported and leaves no point to fit: the program says both.
                Assert.Equal({R.ErrLoadFile, R.errPoly}, d.Testi.ToArray())
            Finally
                frm.Dispose()
            End Try
        End Using
    End Sub

    Private Sub SalvaECarica(ByVal x As Form)
        ' Order matters here: fit before saving, bad file before good, and each count taken right
        ' after its load.
        Dim s As frmSensorCustom = x
        s.CheckBoxCustomSensoreAdvanced.Checked = True
        s.btnAdd.PerformClick()
        s.btnAggiorna.PerformClick()
        s.btnSave.PerformClick()
        s.btnLoad.PerformClick()
        n.Add(s.UcPunti1.punti.Count)
        s.btnLoad.PerformClick()
        n.Add(s.UcPunti1.punti.Count)
        s.btnErr.PerformClick()
    End Sub

    <Fact>
    Public Sub SensoreCustomK121_ConCurvaCJC()
        Using d As New Dialoghi
            Dim frm As FormProceduraGuidata = NuovoForm()
            Try
                ' Set True so that only the step can turn it False, since btnAggiorna must be
                ' disabled until the CJC curve is confirmed.
                aggiornaPrimaDelCJC = True
                ' The CJC point at 50 °C edited to 2.1 mV, then two sensor points.
                For Each p As Single() In {New Single() {50, 2.1, 1}, New Single() {10, 250, 1}, New Single() {20, 480, 1}}
                    ' Queue order follows form order: the CJC form runs first and takes (50, 2.1),
                    ' and the two sensor adds take the rest.
                    punti.Enqueue(p)
                Next
                passi(GetType(frmSensorCustom)) = AddressOf SensoreConCJC
                passi(GetType(frmCustomCJC)) = AddressOf CorreggiCJC
                d.Altro = AddressOf Rispondi
                ApriSensore(frm, "K121", "Custom thermocouple", 1)
                Assert.Equal({"frmSensorCustom", "frmCustomCJC", "frmPuntoXY", "frmPuntoXY", "frmPuntoXY"}, visti)
                Assert.False(aggiornaPrimaDelCJC)

                Dim tab() As String = IO.File.ReadAllLines(Tabella(frm, "103.lin"))
                Assert.Equal("""Custom thermocouple"",103", tab(0))
                Assert.Equal(&H367, Convert.ToInt32(tab(1).Split(","c)(1).Substring(1, 4), 16))
                Assert.InRange(Polinomio(tab, 5, 3, 20), 479.99, 480.01)
                ' Lines 52-55: the CJC cubic in x*256, through the edited point.
                Assert.InRange(Polinomio(tab, 52, 4, 50 * 256), 2.09, 2.11)
                Dim cjc() As String = IO.File.ReadAllLines(Tabella(frm, "103cjc.pnt"))
                ' Six lines, with the edited point written as 50.0;2.10;1.
                Assert.Equal(6, cjc.Length)
                Assert.Contains("50.0;2.10;1", cjc)
                Assert.Equal("480", EasyLP.clsINI.INI_LEGGI(frm.inifile, "Custom thermocouple", "SCALEMAX", ""))
            Finally
                frm.Dispose()
            End Try
        End Using
    End Sub

    Private Sub SensoreConCJC(ByVal x As Form)
        Dim s As frmSensorCustom = x
        ' btnAggiorna is read before btnCJC. CorreggiCJC answers the CJC form, and only after it
        ' closes are the sensor points added and fitted.
        aggiornaPrimaDelCJC = s.btnAggiorna.Enabled
        s.btnCJC.PerformClick()
        s.CheckBoxCustomSensoreAdvanced.Checked = True
        s.btnAdd.PerformClick()
        s.btnAdd.PerformClick()
        s.btnAggiorna.PerformClick()
        s.btnOK.PerformClick()
    End Sub

    Private Shared Sub CorreggiCJC(ByVal x As Form)
        Dim c As frmCustomCJC = x
        ' Clic and btnDel together bring up the CJC form's single frmPuntoXY. After that, the
        ' curve is fitted and confirmed.
        Clic(c.UcPunti1, 50)
        c.btnDel.PerformClick()
        c.btnAggiorna.PerformClick()
        c.btnOK.PerformClick()
    End Sub

    <Theory>
    <InlineData(0, True)>
    <InlineData(1, False)>
    Public Sub SensoreCustomT121_FileCaricatoCalcolatoSoloSenzaCJCDaConfermare(ByVal cjc As Integer, ByVal okAtteso As Boolean)
        Using d As New Dialoghi
            Dim frm As FormProceduraGuidata = NuovoForm()
            Dim caricato As String = Path.Combine(Path.GetDirectoryName(frm.inifile), "termocoppia.txt")
            IO.File.WriteAllLines(caricato, {"1,1,0", "1", "0.00;0.00;1", "10.00;250.0;1"})
            Try
                file.Enqueue(caricato)
                passi(GetType(frmSensorCustom)) = AddressOf CaricaFile
                d.Altro = AddressOf Rispondi
                ' The T121's own CJC choice: off, the loaded points are fitted at once; on, only
                ' once the CJC curve is confirmed.
                ApriSensore(frm, "T121", "Custom thermocouple", cjc)
                ' The loaded file holds (0, 0) and (10, 250). With CJC off, btnOK is enabled at
                ' once; with CJC on, it is not. No message may show either way.
                Assert.Equal(okAtteso, ok)
                Assert.Empty(d.Testi)
            Finally
                frm.Dispose()
            End Try
        End Using
    End Sub

    Private Sub CaricaFile(ByVal x As Form)
        Dim s As frmSensorCustom = x
        ' Loads the queued file, reads btnOK, then leaves with btnErr.
        s.btnLoad.PerformClick()
        ok = s.btnOK.Enabled
        s.btnErr.PerformClick()
    End Sub

    <Fact>
    Public Sub SensoreCustom107_RegressioneInUnitaDelSensoreERiaperta()
        Using d As New Dialoghi
            Dim frm As FormProceduraGuidata = NuovoForm()
            Try
                n = New List(Of Integer)
                ' In chart units, ten times the sensor's: (0, 100), (1000, 600) and (2000, 1100) mV.
                For Each p As Single() In {New Single() {0, 1000, 1}, New Single() {10000, 6000, 1}, New Single() {20000, 11000, 1}}
                    punti.Enqueue(p)
                Next
                passi(GetType(frmSensorCustom)) = AddressOf RegressioneDiGrado2
                d.Altro = AddressOf Rispondi
                ApriSensore(frm, "T121", "Custom mV 3000")
                ' The fit, the x range, SCALEMIN and SCALEMAX all in the sensor's units.
                Dim tab() As String = IO.File.ReadAllLines(Tabella(frm, "107.lin"))
                Assert.Equal(2000.0F, Coeff(tab(3)))
                ' The points lie on y = 100 + 0.5x, so the degree-2 regression gives 100 + 500 =
                ' 600 at x 1000.
                Assert.InRange(Polinomio(tab, 5, 3, 1000), 599.9, 600.1)
                Assert.Equal("100", EasyLP.clsINI.INI_LEGGI(frm.inifile, "Custom mV 3000", "SCALEMIN", ""))
                Assert.Equal("1100", EasyLP.clsINI.INI_LEGGI(frm.inifile, "Custom mV 3000", "SCALEMAX", ""))
                ' Opened again, the form keeps the curve's regression and degree.
                passi(GetType(frmSensorCustom)) = AddressOf LeggiInterpolazione
                frm.btnLinT121.PerformClick()
                ' The form must show index 1 of cmbInterp and degree 2, the values set when the
                ' curve was made.
                Assert.Equal({1, 2}, n)
            Finally
                frm.Dispose()
            End Try
        End Using
    End Sub

    Private Shared Sub RegressioneDiGrado2(ByVal x As Form)
        Dim s As frmSensorCustom = x
        s.CheckBoxCustomSensoreAdvanced.Checked = True
        ' Regression (index 1) of degree 2 is chosen before the three points are added and fitted.
        s.cmbInterp.SelectedIndex = 1
        s.numGrado.Value = 2
        For i As Integer = 1 To 3
            s.btnAdd.PerformClick()
        Next
        s.btnAggiorna.PerformClick()
        s.btnOK.PerformClick()
    End Sub

    Private Sub LeggiInterpolazione(ByVal x As Form)
        Dim s As frmSensorCustom = x
        n.Add(s.cmbInterp.SelectedIndex)
        n.Add(CInt(s.numGrado.Value))
        s.btnErr.PerformClick()
    End Sub

    <Fact>
    Public Sub CurvaCJC_SalvataggioNonRiuscitoDetto()
        Using d As New Dialoghi
            Dim frm As FormProceduraGuidata = NuovoForm()
            Try
                ' A name longer than the file system takes: the write fails.
                file.Enqueue(Path.Combine(Path.GetDirectoryName(frm.inifile), New String("c"c, 300) & ".txt"))
                passi(GetType(frmSensorCustom)) = AddressOf ApriCJC
                passi(GetType(frmCustomCJC)) = AddressOf SalvaCJC
                d.Altro = AddressOf Rispondi
                ApriSensore(frm, "K121", "Custom thermocouple", 1)
                ' The file dialog opens once and nothing follows it; R.ErrSaveFile is the only
                ' message.
                Assert.Equal({"frmSensorCustom", "frmCustomCJC", "DialogForm"}, visti)
                Assert.Equal({R.ErrSaveFile}, d.Testi.ToArray())
            Finally
                frm.Dispose()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub CurvaCJC_FileDelSensoreCaricatoInItaliano()
        Using d As New Dialoghi
            Dim frm As FormProceduraGuidata = NuovoForm()
            Try
                righe = New List(Of String())
                ' The sensor's own CJC points, written with "." (first point -40.000;-1.527).
                file.Enqueue(Tabella(frm, "103cjc.pnt"))
                passi(GetType(frmSensorCustom)) = AddressOf ApriCJC
                passi(GetType(frmCustomCJC)) = AddressOf CaricaCJCInItaliano
                d.Altro = AddressOf Rispondi
                ApriSensore(frm, "K121", "Custom thermocouple", 1)
                ' The load runs under the Italian culture, whose decimal separator is a comma. The
                ' "." values must still come back as -40 and -1.527.
                Assert.Equal({New String() {"-40", "-1.527"}}, righe)
            Finally
                ' Sets the thread's culture back to "en" after the step switched it to Italian.
                Threading.Thread.CurrentThread.CurrentCulture = Globalization.CultureInfo.CreateSpecificCulture("en")
                frm.Dispose()
            End Try
        End Using
    End Sub

    Private Sub CaricaCJCInItaliano(ByVal x As Form)
        Dim c As frmCustomCJC = x
        ' Set inside the step, so the load runs under the Italian culture.
        Threading.Thread.CurrentThread.CurrentCulture = Globalization.CultureInfo.CreateSpecificCulture("it")
        c.btnLoad.PerformClick()
        ' Both values are written with the invariant culture, so the comparison does not depend on
        ' the current culture.
        righe.Add({c.scalaxmin().ToString(Globalization.CultureInfo.InvariantCulture), c.scalaymin().ToString(Globalization.CultureInfo.InvariantCulture)})
        c.btnErr.PerformClick()
    End Sub

    Private Shared Sub ApriCJC(ByVal x As Form)
        Dim s As frmSensorCustom = x
        ' Opens the CJC form, whose own steps run, then leaves the sensor form.
        s.btnCJC.PerformClick()
        s.btnErr.PerformClick()
    End Sub

    Private Shared Sub SalvaCJC(ByVal x As Form)
        Dim c As frmCustomCJC = x
        ' Saves to the queued overlong name, then leaves the CJC form.
        c.btnSave.PerformClick()
        c.btnErr.PerformClick()
    End Sub

    <Fact>
    Public Sub SensoreCustom_PuntoFuoriSegmento()
        Using d As New Dialoghi
            Dim frm As FormProceduraGuidata = NuovoForm()
            Try
                ' 10 opens segment 2; 5 lies between the points of segments 1 and 2 and may go to 2;
                ' 7 lies between two points of segment 2 and may not go to segment 1.
                For Each p As Single() In {New Single() {10, 1, 2}, New Single() {5, 1, 2}, New Single() {7, 1, 1}}
                    punti.Enqueue(p)
                Next
                passi(GetType(frmSensorCustom)) = AddressOf PuntiNelSegmento2
                d.Altro = AddressOf Rispondi
                ApriSensore(frm, "K121", "Custom mV")
                ' Three points: the shipped one and the two accepted in segment 2. The third add
                ' is refused with one R.errSegmento.
                Assert.Equal(3, nPunti)
                Assert.Equal({R.errSegmento}, d.Testi.ToArray())
            Finally
                frm.Dispose()
            End Try
        End Using
    End Sub

    Private Sub PuntiNelSegmento2(ByVal x As Form)
        Dim s As frmSensorCustom = x
        s.CheckBoxCustomSensoreAdvanced.Checked = True
        ' numSeg on the sensor form is set to 2, while each frmPuntoXY answer also carries its own
        ' segment.
        s.numSeg.Value = 2
        For i As Integer = 1 To 3
            s.btnAdd.PerformClick()
        Next
        nPunti = s.UcPunti1.punti.Count
        s.btnErr.PerformClick()
    End Sub

    <Fact>
    Public Sub ReportDelSensore_DaiDueForm()
        Using d As New Dialoghi
            Dim frm As FormProceduraGuidata = NuovoForm()
            Try
                righe = New List(Of String())
                reportPrimaDelFit = True
                punti.Enqueue(New Single() {10, 250, 1})
                passi(GetType(frmSensorCustom)) = AddressOf ReportSensore
                passi(GetType(frmCustomCJC)) = AddressOf ReportCJC
                passi(GetType(frmReportSensor)) = AddressOf LeggiReport
                d.Altro = AddressOf Rispondi
                ' T121 this time: its own CJC choice enables the CJC curve.
                ApriSensore(frm, "T121", "Custom thermocouple", 1)
                ' btnReport must be disabled before the fit.
                Assert.False(reportPrimaDelFit)
                Assert.Equal(2, righe.Count)
                ' The CJC report is read first: chart drawn, °C against mV, segment column S, four
                ' points, and 3.68 in the last point's second column. The sensor report follows:
                ' mV against °C, two points, the last showing 250.0.
                Assert.Equal({"True", "°C", "mV", "S", "4", "3.68"}, righe(0))
                Assert.Equal({"True", "mV", "°C", "S", "2", "250.0"}, righe(1))
            Finally
                frm.Dispose()
            End Try
        End Using
    End Sub

    Private Sub ReportSensore(ByVal x As Form)
        Dim s As frmSensorCustom = x
        ' btnCJC runs first, so the CJC form's fit and report come before this form's point, fit
        ' and report.
        s.btnCJC.PerformClick()
        s.CheckBoxCustomSensoreAdvanced.Checked = True
        s.btnAdd.PerformClick()
        reportPrimaDelFit = s.btnReport.Enabled
        s.btnAggiorna.PerformClick()
        s.btnReport.PerformClick()
        s.btnErr.PerformClick()
    End Sub

    Private Shared Sub ReportCJC(ByVal x As Form)
        Dim c As frmCustomCJC = x
        c.btnAggiorna.PerformClick()
        ' The report is read before btnOK confirms the CJC curve.
        c.btnReport.PerformClick()
        c.btnOK.PerformClick()
    End Sub

    Private Sub LeggiReport(ByVal x As Form)
        Dim r As frmReportSensor = x
        ' Records whether a chart image exists, the three column captions, the point count, and
        ' the second column of the last point.
        righe.Add({CStr(r.picCurva.Image IsNot Nothing), r.colX.Text, r.colY.Text, r.colSeg.Text, CStr(r.lvPunti.Items.Count), r.lvPunti.Items(r.lvPunti.Items.Count - 1).SubItems(1).Text})
        r.btnChiudi.PerformClick()
    End Sub

    ''' <summary>The stand-in tools beside the running .exe (the test runner here) under both names, or none; the log they write cleared.</summary>
    Private Shared Function Strumenti(ByVal presenti As Boolean) As String
        ' Both names get a copy of the same stub. When tools are not wanted, copies left from
        ' earlier runs are deleted.
        For Each nome As String In {"Linearizzatore KT121.exe", "Linearizzatore K121-S311A.exe"}
            Dim p As String = Path.Combine(Application.StartupPath, nome)
            If presenti Then
                IO.File.Copy(Path.Combine(LineaModulo.Radice(), "stubs", "Linearizzatore", "bin", "Debug", "net48", "Linearizzatore.exe"), p, True)
            ElseIf IO.File.Exists(p) Then
                IO.File.Delete(p)
            End If
        Next
        Dim log As String = Path.Combine(Application.StartupPath, "Linearizzatore.log")
        ' The log is deleted, so only lines written by this run are read.
        If IO.File.Exists(log) Then IO.File.Delete(log)
        Return log
    End Function

    <Theory>
    <InlineData(True)>
    <InlineData(False)>
    Public Sub StrumentiEsterni_PartonoESiAttende(ByVal presenti As Boolean)
        ' Prepared before the form is built, so the tools are already in place or already gone.
        log = Strumenti(presenti)
        Using d As New Dialoghi
            Dim frm As FormProceduraGuidata = NuovoForm()
            Try
                righeLog = New String() {}
                passi(GetType(frmSensorCustom)) = AddressOf AvviaStrumenti
                d.Altro = AddressOf Rispondi
                ApriSensore(frm, "T121", "Custom mV")
                Assert.True(aperto)
                Assert.Empty(d.Testi)
                If presenti Then
                    ' One line per tool, in click order, each starting with the name it was
                    ' started under.
                    Assert.Equal(2, righeLog.Length)
                    Assert.StartsWith("Linearizzatore KT121.exe ", righeLog(0))
                    Assert.StartsWith("Linearizzatore K121-S311A.exe ", righeLog(1))
                Else
                    Assert.Empty(righeLog)
                End If
            Finally
                frm.Dispose()
            End Try
        End Using
    End Sub

    Private Sub AvviaStrumenti(ByVal x As Form)
        Dim s As frmSensorCustom = x
        s.ButtonToolCreaCurva.PerformClick()
        s.ButtonToolS311A.PerformClick()
        ' Each click returns once its tool has ended; a missing tool is no error.
        If IO.File.Exists(log) Then righeLog = IO.File.ReadAllLines(log)
        ' The sensor form must still be open after both tools have run.
        aperto = s.Visible
        s.btnErr.PerformClick()
    End Sub

    ''' <summary>The final page of a new configuration for the model.</summary>
    Private Shared Sub PaginaFinale(ByVal frm As FormProceduraGuidata, ByVal modello As String)
        Offline(frm, modello)
        frm.btnNuovaCfg.PerformClick()
        frm.btnAvanti.PerformClick()
        frm.btnAvanti.PerformClick()
        frm.btnAvanti.PerformClick()
        ' Three steps after the new configuration reach state 8, the page with btnReport1 and
        ' Button11.
        Assert.Equal(8, frm.stato)
    End Sub

    <Fact>
    Public Sub ReportConfigurazione_MostratoStampatoPDF()
        Const modello As String = "T121"
        ' Mono's print preview needs an installed printer: the stand-in queue.
        Dim p As Process = Process.Start(New ProcessStartInfo("bash", Path.Combine(LineaModulo.Radice(), "stubs", "stampante.sh")) With {.UseShellExecute = False})
        p.WaitForExit()
        ' A non-zero exit stops the test before any form opens.
        Assert.Equal(0, p.ExitCode)
        Using d As New Dialoghi
            Dim frm As FormProceduraGuidata = NuovoForm()
            pdf = Path.Combine(Path.GetDirectoryName(frm.inifile), "report.pdf")
            Try
                passi(GetType(frmReport)) = AddressOf StampaEPDF
                ' The first PDF dialog is cancelled and the second saves to pdf, in the order
                ' btnPDF is pressed.
                file.Enqueue(Nothing)
                file.Enqueue(pdf)
                d.Altro = AddressOf Rispondi
                PaginaFinale(frm, modello)
                frm.btnReport1.PerformClick()
                ' Form order: the report, the preview from btnPrint (closed by the answerer), then
                ' one file dialog per btnPDF.
                Assert.Equal({"frmReport", "PrintPreviewDialog", "DialogForm", "DialogForm"}, visti)
                ' The report's caption is the string named rpTitolo plus the model, and the PDF
                ' must carry it as its Title.
                Assert.Equal(R.ResourceManager.GetString("rpTitolo" & modello), titolo)
                Assert.True(annullato)
                ' The PDF is opened in Import mode only to read its page count and title.
                Using doc As PdfSharp.Pdf.PdfDocument = PdfSharp.Pdf.IO.PdfReader.Open(pdf, PdfSharp.Pdf.IO.PdfDocumentOpenMode.Import)
                    Assert.Equal(1, doc.PageCount)
                    Assert.Equal(titolo, doc.Info.Title)
                End Using
            Finally
                frm.Dispose()
            End Try
        End Using
    End Sub

    Private Sub StampaEPDF(ByVal x As Form)
        Dim r As frmReport = x
        titolo = r.Text
        r.btnPrint.PerformClick()
        ' Save as PDF: cancelled once, then saved.
        r.btnPDF.PerformClick()
        ' After the cancelled dialog the file must not exist.
        annullato = Not IO.File.Exists(pdf)
        r.btnPDF.PerformClick()
        r.btnChiudi.PerformClick()
    End Sub

    <Fact>
    Public Sub LogoDelReport_SceltoConButton11()
        Using d As New Dialoghi
            Dim frm As FormProceduraGuidata = NuovoForm()
            Dim rosso As String = Path.Combine(Path.GetDirectoryName(frm.inifile), "rosso.bmp")
            ' A 40 by 20 all-red bitmap makes the chosen logo easy to tell apart by one pixel.
            Using b As New Bitmap(40, 20)
                Graphics.FromImage(b).Clear(Color.Red)
                b.Save(rosso, Imaging.ImageFormat.Bmp)
            End Using
            Try
                logo = New List(Of Integer)
                passi(GetType(frmReport)) = AddressOf LeggiLogo
                ' A cancelled choice keeps the logo; a chosen one is in the next reports, also in
                ' btnReport2's on the page of a loaded file.
                file.Enqueue(Nothing)
                file.Enqueue(rosso)
                file.Enqueue(FormProceduraGuidata.defaultT121INI)
                d.Altro = AddressOf Rispondi
                PaginaFinale(frm, "T121")
                ' Button11 is pressed twice, cancelled and then given rosso.bmp, each time
                ' followed by a report. So logo(0) comes from before any choice and logo(1) from
                ' after.
                frm.Button11.PerformClick()
                frm.btnReport1.PerformClick()
                frm.Button11.PerformClick()
                frm.btnReport1.PerformClick()
                ' Back to the menu and through the modify path. btnLoadFile takes the T121 default
                ' from the queue, and btnReport2 must show the chosen logo too.
                frm.btnTornaMenuCfg.PerformClick()
                frm.btnModCfg.PerformClick()
                frm.btnLoadFile.PerformClick()
                frm.btnReport2.PerformClick()
                Assert.Equal(3, logo.Count)
                Assert.NotEqual(Color.Red.ToArgb(), logo(0))
                Assert.Equal(Color.Red.ToArgb(), logo(1))
                Assert.Equal(Color.Red.ToArgb(), logo(2))
            Finally
                frm.Dispose()
            End Try
        End Using
    End Sub

    Private Sub LeggiLogo(ByVal x As Form)
        Dim r As frmReport = x
        ' Reads the pixel at (100, 80) of the report image, where the logo is expected to be.
        logo.Add(DirectCast(r.picReport.Image, Bitmap).GetPixel(100, 80).ToArgb())
        r.btnChiudi.PerformClick()
    End Sub
End Class
