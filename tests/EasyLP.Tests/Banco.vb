<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Test helper: the wizard form with its settings in a folder of its own (EasyLP.ini and the
''' tables as installed, mylogo.bmp written there by the form), the default files of the build
''' output, the file dialogs answered with a path, and the module's registers read through a
''' line of the test's own once the form has closed the port.
''' </summary>
Friend Module Banco

    Public ReadOnly Uscita As String = AppDomain.CurrentDomain.BaseDirectory

    ''' <summary>A new form, shown, on a fresh copy of the installed settings (edited by prima, given its path, before the form reads it).</summary>
    Public Function NuovoForm(Optional ByVal prima As Action(Of String) = Nothing) As FormProceduraGuidata
        Dim cartella As String = Path.Combine(Path.GetTempPath(), "EasyLP.Tests", Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(cartella, "Tabelle"))
        File.Copy(Path.Combine(Uscita, "EasyLP.ini"), Path.Combine(cartella, "EasyLP.ini"))
        For Each f As String In Directory.GetFiles(Path.Combine(Uscita, "Tabelle"))
            File.Copy(f, Path.Combine(cartella, "Tabelle", Path.GetFileName(f)))
        Next
        ' The program finds logo.bmp and its default files beside the running .exe, which here is
        ' the test runner.
        Dim logo As String = Path.Combine(Path.GetDirectoryName(Application.ExecutablePath), "logo.bmp")
        If Not File.Exists(logo) Then File.Copy(Path.Combine(Uscita, "logo.bmp"), logo)
        FormProceduraGuidata.defaultT121INI = Path.Combine(Uscita, "default.t121")
        FormProceduraGuidata.defaultT120INI = Path.Combine(Uscita, "default.t120")
        FormProceduraGuidata.defaultK120INI = Path.Combine(Uscita, "default.k120rtd")
        FormProceduraGuidata.defaultK121INI = Path.Combine(Uscita, "default.k121")
        Dim frm As New FormProceduraGuidata()
        ' The constructor takes the language of the user's own INI; the tests' INI says en.
        Threading.Thread.CurrentThread.CurrentCulture = Globalization.CultureInfo.CreateSpecificCulture("en")
        frm.inifile = Path.Combine(cartella, "EasyLP.ini")
        If prima IsNot Nothing Then prima(frm.inifile)
        frm.Show()
        Application.DoEvents()
        Return frm
    End Function

    ''' <summary>Next from the welcome page, then the automatic search.</summary>
    Public Sub Connetti(ByVal frm As FormProceduraGuidata)
        frm.btnAvanti.PerformClick()
        frm.btnRicercaAut.PerformClick()
        Assert.Equal(5, frm.stato)
    End Sub

    ''' <summary>Next from the welcome page, offline, and the model's button.</summary>
    Public Sub Offline(ByVal frm As FormProceduraGuidata, ByVal modello As String)
        frm.btnAvanti.PerformClick()
        frm.btnOffline.PerformClick()
        Select Case modello
            Case "T121" : frm.btnT121.PerformClick()
            Case "T120" : frm.btnT120.PerformClick()
            Case "K120" : frm.btnK120RTD.PerformClick()
            Case Else : frm.btnK121.PerformClick()
        End Select
    End Sub

    Private percorso As String, fatto As Boolean

    ''' <summary>Answers the next file dialog (Mono's own form) with percorso.</summary>
    Public Function RispondiFile(ByVal percorso As String) As Action(Of Form)
        Banco.percorso = percorso
        fatto = False
        Return AddressOf RispondiAlDialogo
    End Function

    Private Sub RispondiAlDialogo(ByVal f As Form)
        If fatto OrElse f.GetType().Name <> "DialogForm" Then Return
        fatto = True
        Dim tutti As List(Of Control) = Dialoghi.Tutti(f).ToList()
        tutti.OfType(Of ComboBox)().First(AddressOf NomeFile).Text = percorso
        tutti.OfType(Of Button)().First(AddressOf Dialoghi.SalvaOApri).PerformClick()
    End Sub

    Private Function NomeFile(ByVal c As ComboBox) As Boolean
        Return c.DropDownStyle = ComboBoxStyle.DropDown
    End Function

    ''' <summary>Registers of the module at address 1, read with the program's settings.</summary>
    Public Function Leggi(ByVal porta As String, ByVal primo As Integer, ByVal quanti As Integer) As Integer()
        Return LineaModulo.SulModulo(porta, "Read_Holding_Registers", primo, quanti)
    End Function

    Public Sub Scrivi(ByVal porta As String, ByVal primo As Integer, ByVal valori As Integer())
        Assert.NotEmpty(LineaModulo.SulModulo(porta, "Write_Multiple_Register", primo, valori.Length, valori))
    End Sub

    ''' <summary>Two registers, high word first, as the module keeps a float.</summary>
    Public Function Virgola(ByVal r As Integer(), ByVal i As Integer) As Single
        Return BitConverter.ToSingle(New Byte() {CByte(r(i + 1) And 255), CByte(r(i + 1) >> 8), CByte(r(i) And 255), CByte(r(i) >> 8)}, 0)
    End Function

    ''' <summary>The controls of a model's configuration pages, in the order of its file keys.</summary>
    Public Function Campi(ByVal f As FormProceduraGuidata, ByVal modello As String) As Control()
        Select Case modello
            Case "T121"
                Return New Control() {f.Inpt_type, f.cmbTempUnit, f.cmbNfili, f.txtOffset, f.txtInizioScala, f.txtFondoScala, f.cmbCJC, f.cmbOutInv, f.cmbOutOver, f.cmbOutFault, f.ComboBoxVersioneFW, f.mAOut_on_fail, f.cmbFilter, f.cmbTestJ3open}
            Case "T120"
                Return New Control() {f.cmbSensoreT120, f.cmbUnitaMisuraT120, f.cmbNfiliT120, f.txtOffsetT120, f.txtInizioScalaT120, f.txtFineScalaT120, f.cmbFiltroHzT120, f.cmbOutModeT120, f.cmbOutOverT120, f.cmbOutFaultT120, f.cmbOutFilterT120}
            Case "K120"
                Return New Control() {f.cmbSensoreK120, f.cmbUnitaMisuraK120, f.cmbNfiliK120, f.txtOffsetK120, f.txtInizioScalaK120, f.txtFineScalaK120, f.cmbFiltroHzK120, f.cmbUscitaModoK120, f.cmbUscitaOverK120, f.cmbUscitaFaultK120, f.cmbUscitaFiltroK120}
            Case Else
                Return New Control() {f.Inpt_typeK121, f.cmbTempUnitK121, f.cmbNfiliK121, f.txtOffsetK121, f.txtInizioScalaK121, f.txtFondoScalaK121, f.cmbCJCK121, f.cmbOutInvK121, f.cmbOutOverK121, f.cmbOutFaultK121, f.cmbFilterK121, f.cmbTestJ3openK121}
        End Select
    End Function

    ''' <summary>What the pages show: the text of each control (the chosen item of a list).</summary>
    Public Function Valori(ByVal f As FormProceduraGuidata, ByVal modello As String) As String()
        Dim v As New List(Of String)
        For Each c As Control In Campi(f, modello)
            If TypeOf c Is ComboBox Then v.Add(CStr(DirectCast(c, ComboBox).SelectedItem)) Else v.Add(c.Text)
        Next
        Return v.ToArray()
    End Function

    ''' <summary>Edits that differ from the default file: another sensor, wiring, offset, scale and output mode.</summary>
    Public Sub Modifica(ByVal f As FormProceduraGuidata, ByVal modello As String)
        Dim c As Control() = Campi(f, modello)
        If modello = "T121" OrElse modello = "K121" Then
            DirectCast(c(0), ComboBox).SelectedItem = "Pt1000"
        Else
            DirectCast(c(0), ComboBox).SelectedIndex = 1
        End If
        DirectCast(c(2), ComboBox).SelectedIndex = 0
        c(3).Text = "1.25"
        c(4).Text = "-10.0"
        c(5).Text = "200.0"
        DirectCast(c(7), ComboBox).SelectedIndex = 1
    End Sub

    ''' <summary>The line with the model's stand-in (tty from EASYLP_TTY, else /dev/ttyUSB0).</summary>
    Public Function Linea(ByVal modello As String, Optional ByVal indirizzo As Integer = 1) As LineaModulo
        Dim tty As String = Environment.GetEnvironmentVariable("EASYLP_TTY")
        Return New LineaModulo(modello, indirizzo, CInt(IIf(tty Is Nothing, "0", tty)))
    End Function

    ''' <summary>The sensor name the installed INI gives to an id.</summary>
    Public Function NomeSensore(ByVal f As FormProceduraGuidata, ByVal id As Integer) As String
        For Each k As String In EasyLP.clsINI.INI_LEGGI(f.inifile, "SENSORS-T121")
            If EasyLP.clsINI.INI_LEGGI(f.inifile, "SENSORS-T121", k, "") = CStr(id) Then Return k
        Next
        Throw New InvalidOperationException("no sensor " & id)
    End Function
End Module
