''' <summary>
''' The program after the user chose Italiano and restarted it: the form's constructor reads
''' [GENERAL] LANGUAGE=it from the INI in the documents folder, and its pages and messages are in
''' Italian.
''' </summary>
Public Class LinguaTests

    <Fact>
    Public Sub AvvioInItaliano_PaginaEMessaggio()
        Dim ini As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "Dratefen", "Easy_Z_10_DIN", "Easy_Z_10_DIN.ini")
        Dim prima As Byte() = Nothing
        If IO.File.Exists(ini) Then prima = IO.File.ReadAllBytes(ini)
        Dim cultura As CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Dim culturaUI As CultureInfo = Threading.Thread.CurrentThread.CurrentUICulture
        Try
            clsINI.INI_SCRIVI(ini, "GENERAL", "LANGUAGE", "it")
            Using g As New Guida()
                Assert.Equal("Benvenuto", g.f.Label123.Text)
                g.f.btnAvanti.PerformClick()
                Assert.Equal("Prima di iniziare", g.f.Label12.Text)
                ' Closing the program asks for confirmation (answered Yes).
                g.f.Close()
                Assert.Equal({"Uscire dal programma?"}, g.dlg.Testi)
                Assert.False(g.f.Visible)
            End Using
        Finally
            If prima Is Nothing Then
                IO.File.Delete(ini)
            Else
                IO.File.WriteAllBytes(ini, prima)
            End If
            Threading.Thread.CurrentThread.CurrentCulture = cultura
            Threading.Thread.CurrentThread.CurrentUICulture = culturaUI
        End Try
    End Sub
End Class
