''' <summary>
''' The program started in Italian as it starts itself: the form's constructor reads [GENERAL]
''' LANGUAGE from the INI in the documents folder, so the test writes LANGUAGE=it there first and
''' puts the file (or its absence) and the thread cultures back afterwards.
''' </summary>
Public Class LinguaTests

    <Fact>
    Public Sub Italiano_PaginaEMessaggio()
        Using ini As New IniUtente("Easy_Z_10DOUT", "Easy_Z_10DOUT.ini")
            clsINI.INI_SCRIVI(ini.Percorso, "GENERAL", "LANGUAGE", "it")
            Using b As New Banco()
                b.f.btnAvanti.PerformClick()
                Assert.True(b.Su(1))
                Assert.Equal("Come collegarsi al modulo?", b.f.Label13.Text)
                Assert.Equal("Ricerca automatica", b.f.btnRicercaAut.Text)

                b.f.ExitToolStripMenuItem.PerformClick()
                Assert.Equal("Uscire dal programma?", b.dlg.Testi(0))
            End Using
        End Using
    End Sub
End Class
