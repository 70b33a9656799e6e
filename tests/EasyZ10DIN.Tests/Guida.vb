<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Test helper: the wizard as the program starts it, with the shipped INI copied into a temporary
''' folder (Mono keeps the first $HOME it sees, so the form's public inifile is pointed there before
''' Show runs Load), the dialog answerer, and the clicks a user makes to connect.
''' </summary>
Friend Class Guida
    Implements IDisposable

    Public ReadOnly f As Procedura_guidata
    Public ReadOnly dlg As New Dialoghi()
    Public ReadOnly cartella As String = IO.Path.Combine(IO.Path.GetTempPath(), "din-" & Guid.NewGuid().ToString("N"))
    Public ReadOnly ini As String = IO.Path.Combine(cartella, "Easy_Z_10_DIN.ini")
    Private attesa As TabPage

    Public Sub New()
        IO.Directory.CreateDirectory(cartella)
        IO.File.Copy(IO.Path.Combine(LineaModulo.Radice(), "002_EasyZ10DIN", "src", "Easy_Z_10_DIN.ini"), ini)
        ' Under the test runner the executable is xunit.console.exe: default.z10din is the copy
        ' that the build puts beside the program in the test folder.
        Procedura_guidata.default_ini = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "default.z10din")
        f = New Procedura_guidata()
        f.inifile = ini
        f.Show()
        Dialoghi.Attendi(AddressOf Visibile, 5000)
    End Sub

    Private Function Visibile() As Boolean
        Return f.Visible
    End Function

    Private Function Chiusa() As Boolean
        Return Not f.Visible
    End Function

    ''' <summary>The page the wizard shows.</summary>
    Public Function Pagina() As TabPage
        Return f.TabControl1.TabPages(0)
    End Function

    ''' <summary>True once the live test shows totalizer 1.</summary>
    Public Function Tot1Letto() As Boolean
        Return f.TextBoxTot1.Text <> ""
    End Function

    Public Function Campo(ByVal nome As String) As Object
        Return GetType(Procedura_guidata).GetField(nome, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)
    End Function

    ''' <summary>Waits until the wizard shows page p.</summary>
    Public Function Su(ByVal p As TabPage, Optional ByVal ms As Integer = 15000) As Boolean
        attesa = p
        Return Dialoghi.Attendi(AddressOf SuAttesa, ms)
    End Function

    Private Function SuAttesa() As Boolean
        Return Pagina() Is attesa
    End Function

    ''' <summary>Welcome, intro, manual connection with port, 38400 baud, no parity, address addr.</summary>
    Public Sub ConnettiManuale(ByVal porta As String, Optional ByVal addr As Integer = 1)
        f.btnAvanti.PerformClick()
        f.btnAvanti.PerformClick()
        f.btnRicercaMan.PerformClick()
        f.cmbModbusCom.SelectedItem = porta
        f.cmbModbusBaud.SelectedIndex = 6
        f.cmbModbusParity.SelectedIndex = 0
        f.numModbusAddr.Value = addr
        f.btnAvanti.PerformClick()
    End Sub

    ''' <summary>Menu of a connected module -> new configuration from default.z10din -> summary page.</summary>
    Public Sub NuovaFinoAlRiepilogo()
        f.btnNuovaCfg.PerformClick()
        f.btnAvanti.PerformClick()
        f.btnAvanti.PerformClick()
        f.btnAvanti.PerformClick()
    End Sub

    ''' <summary>Reads registers of the module on its own port (the wizard has closed its own).</summary>
    Public Shared Function LeggiModulo(ByVal porta As String, ByVal start As Integer, ByVal n As Integer) As Integer()
        Return LineaModulo.SulModulo(porta, "Read_Holding_Registers", start, n)
    End Function

    ''' <summary>Sets a register of the module, as its own state (firmware, identity) would be.</summary>
    Public Shared Sub ScriviModulo(ByVal porta As String, ByVal reg As Integer, ByVal valore As Integer)
        Assert.NotEmpty(LineaModulo.SulModulo(porta, "Write_Single_Register", reg, valore))
    End Sub

    ''' <summary>Answers the next file dialog with the given path.</summary>
    Public Sub RispondiFile(ByVal percorso As String)
        dlg.RispondiFile(percorso)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        f.Timer2.Stop()
        f.Timer3.Stop()
        f.Timer4.Stop()
        dlg.Risposte.Clear()
        If f.Visible Then
            f.Close()
            Dialoghi.Attendi(AddressOf Chiusa, 5000)
        End If
        dlg.Dispose()
        f.Dispose()
        Try
            IO.Directory.Delete(cartella, True)
        Catch
        End Try
    End Sub
End Class
