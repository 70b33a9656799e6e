''' <summary>
''' The program started in Italian as it starts itself: the form's constructor reads [GENERAL]
''' LANGUAGE from the INI in the documents folder, so the test writes LANGUAGE=it there first and
''' puts the file (or its absence) and the thread cultures back afterwards.
''' </summary>
Public Class LinguaTests

    <Fact>
    Public Sub Italiano_PaginaEMessaggio()
        Dim ini As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "Dratefen", "Easy_Z_10DOUT", "Easy_Z_10DOUT.ini")
        Dim c As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Dim uic As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentUICulture
        Dim prima As Byte() = Nothing
        If IO.File.Exists(ini) Then prima = IO.File.ReadAllBytes(ini)
        Try
            IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(ini))
            clsINI.INI_SCRIVI(ini, "GENERAL", "LANGUAGE", "it")
            Using b As New Banco()
                b.f.btnAvanti.PerformClick()
                Assert.True(b.Su(1))
                Assert.Equal("Come collegarsi al modulo?", b.f.Label13.Text)
                Assert.Equal("Ricerca automatica", b.f.btnRicercaAut.Text)

                b.f.ExitToolStripMenuItem.PerformClick()
                Assert.Equal("Uscire dal programma?", b.dlg.Testi(0))
            End Using
        Finally
            If prima Is Nothing Then
                IO.File.Delete(ini)
            Else
                IO.File.WriteAllBytes(ini, prima)
            End If
            Threading.Thread.CurrentThread.CurrentCulture = c
            Threading.Thread.CurrentThread.CurrentUICulture = uic
        End Try
    End Sub
End Class
