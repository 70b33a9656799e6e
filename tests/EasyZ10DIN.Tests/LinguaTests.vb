''' <summary>
''' The program after the user chose Italiano and restarted it: the form's constructor reads
''' [GENERAL] LANGUAGE=it from the INI in the documents folder, and its pages and messages are in
''' Italian.
''' </summary>
Public Class LinguaTests

    <Fact>
    Public Sub AvvioInItaliano_PaginaEMessaggio()
        Using ini As New IniUtente("Easy_Z_10_DIN", "Easy_Z_10_DIN.ini")
            clsINI.INI_SCRIVI(ini.Percorso, "GENERAL", "LANGUAGE", "it")
            Using g As New Guida()
                Assert.Equal("Benvenuto", g.f.Label123.Text)
                g.f.btnAvanti.PerformClick()
                Assert.Equal("Prima di iniziare", g.f.Label12.Text)
                ' Closing the program asks for confirmation (answered Yes).
                g.f.Close()
                Assert.Equal({"Uscire dal programma?"}, g.dlg.Testi)
                Assert.False(g.f.Visible)
            End Using
        End Using
    End Sub
End Class
