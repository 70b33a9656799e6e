<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Test helper: the wizard as the program starts it, with the shipped INI copied into a temporary
''' folder (the form's public inifile is pointed there before Show runs Load), the dialog answerer,
''' and the clicks a user makes to connect and to walk the configuration pages.
''' </summary>
Friend Class Banco
    Implements IDisposable

    Public ReadOnly f As Procedura_guidata
    Public ReadOnly dlg As New Dialoghi()
    Public ReadOnly cartella As String = IO.Path.Combine(IO.Path.GetTempPath(), "dout-" & Guid.NewGuid().ToString("N"))
    Public ReadOnly ini As String = IO.Path.Combine(cartella, "Easy_Z_10DOUT.ini")

    Public Sub New()
        IO.Directory.CreateDirectory(cartella)
        IO.File.Copy(IO.Path.Combine(LineaModulo.Radice(), "003_EasyZ10DOUT", "src", "Easy_Z_10DOUT.ini"), ini)
        ' Under the test runner the executable is xunit.console.exe (and the assemblies are shadow
        ' copies): default.z10dout is the copy in the test folder.
        Procedura_guidata.default_ini = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "default.z10dout")
        f = New Procedura_guidata()
        f.inifile = ini
        f.Show()
        Dialoghi.Attendi(AddressOf Visibile, 5000)
    End Sub

    Private Function Visibile() As Boolean
        Return f.Visible
    End Function

    Public Function Chiusa() As Boolean
        Return Not f.Visible
    End Function

    ''' <summary>True when the live test's reading bar is full.</summary>
    Public Function Letto() As Boolean
        Return f.pBarReading.Value = 100
    End Function

    ''' <summary>True when the wizard shows the page of step n.</summary>
    Public Function Su(ByVal n As Integer) As Boolean
        Return f.stato = n AndAlso f.TabControl1.TabPages(0) Is f.tabs(n)
    End Function

    Public Function Campo(ByVal nome As String) As Object
        Return GetType(Procedura_guidata).GetField(nome, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)
    End Function

    ''' <summary>Welcome -> manual connection with port, 38400 baud, no parity, address addr -> Next.</summary>
    Public Sub ConnettiManuale(ByVal porta As String, Optional ByVal addr As Integer = 1)
        f.btnAvanti.PerformClick()
        f.btnRicercaMan.PerformClick()
        f.cmbModbusCom.SelectedItem = porta
        f.cmbModbusBaud.SelectedIndex = 4
        f.cmbModbusParity.SelectedIndex = 0
        f.numModbusAddr.Value = addr
        f.btnAvanti.PerformClick()
    End Sub

    ''' <summary>Next through the configuration pages 3, 4, 5, 14, 12 to the send page 6.</summary>
    Public Sub AvantiFinoAdInvio()
        For i As Integer = 1 To 5
            f.btnAvanti.PerformClick()
        Next
    End Sub

    Public Sub Scrivi(ByVal porta As String, ByVal reg As Integer, ByVal valore As Integer)
        LineaModulo.SulModulo(porta, "Write_Single_Register", reg, valore)
    End Sub

    ''' <summary>Reads registers of the module on its own port (the wizard has closed its own).</summary>
    Public Shared Function Leggi(ByVal porta As String, ByVal start As Integer, ByVal n As Integer) As Integer()
        Return LineaModulo.SulModulo(porta, "Read_Holding_Registers", start, n)
    End Function

    ''' <summary>Answers the next file dialog with the given path.</summary>
    Public Sub RispondiFile(ByVal percorso As String)
        dlg.RispondiFile(percorso)
    End Sub

    ''' <summary>The green of led_acceso, told from the grey of led_spento by the centre pixel.</summary>
    Public Shared Function Acceso(ByVal p As PictureBox) As Boolean
        Dim b As Bitmap = TryCast(p.BackgroundImage, Bitmap)
        Return b IsNot Nothing AndAlso b.GetPixel(b.Width \ 2, b.Height \ 2).G > 150
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        f.Timer2.Stop()
        f.Timer3.Stop()
        f.Timer4.Stop()
        dlg.Risposte.Clear()
        dlg.Altro = Nothing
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
