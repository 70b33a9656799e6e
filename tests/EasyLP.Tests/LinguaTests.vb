''' <summary>The language job as the user sees it: LANGUAGE=it in the user's INI starts the program in Italian.</summary>
Public Class LinguaTests

    <Fact>
    Public Sub InItalianoPaginaEMessaggio()
        Dim ini As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "Dratefen", "EasyLP", "EasyLP.ini")
        Dim prima As Byte() = Nothing
        If File.Exists(ini) Then prima = File.ReadAllBytes(ini)
        Dim cultura As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Dim culturaUI As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentUICulture
        Using d As New Dialoghi
            Dim frm As FormProceduraGuidata = Nothing
            Try
                EasyLP.clsINI.INI_SCRIVI(ini, "GENERAL", "LANGUAGE", "it")
                frm = NuovoForm()
                Offline(frm, "T121")
                Assert.Equal("Nuova configurazione", frm.btnNuovaCfg.Text)
                d.Risposte.Enqueue(DialogResult.Cancel)
                frm.EsciToolStripMenuItem.PerformClick()
                Assert.Equal(New String() {"Uscire dal programma?"}, d.Testi.ToArray())
            Finally
                If frm IsNot Nothing Then frm.Dispose()
                If prima Is Nothing Then File.Delete(ini) Else File.WriteAllBytes(ini, prima)
                Threading.Thread.CurrentThread.CurrentCulture = cultura
                Threading.Thread.CurrentThread.CurrentUICulture = culturaUI
            End Try
        End Using
    End Sub
End Class
