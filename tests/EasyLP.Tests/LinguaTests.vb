''' <summary>The language job as the user sees it: LANGUAGE=it in the user's INI starts the program in Italian.</summary>
Public Class LinguaTests

    <Fact>
    Public Sub InItalianoPaginaEMessaggio()
        Using ini As New IniUtente("EasyLP", "EasyLP.ini"), d As New Dialoghi
            EasyLP.clsINI.INI_SCRIVI(ini.Percorso, "GENERAL", "LANGUAGE", "it")
            Dim frm As FormProceduraGuidata = NuovoForm()
            Try
                Offline(frm, "T121")
                Assert.Equal("Nuova configurazione", frm.btnNuovaCfg.Text)
                d.Risposte.Enqueue(DialogResult.Cancel)
                frm.EsciToolStripMenuItem.PerformClick()
                Assert.Equal(New String() {"Uscire dal programma?"}, d.Testi.ToArray())
            Finally
                frm.Dispose()
            End Try
        End Using
    End Sub
End Class
