''' <summary>
''' Test helper: the user's own INI, the one a program's constructor reads its language from
''' (Documents/Dratefen/&lt;cartella&gt;/&lt;nome&gt;). Dispose puts the file back as it was, or removes it
''' when it was absent, and gives the thread back the cultures it had.
''' </summary>
Public Class IniUtente
    Implements IDisposable

    Public ReadOnly Percorso As String
    Private ReadOnly prima As Byte()
    Private ReadOnly cultura As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
    Private ReadOnly culturaUI As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentUICulture

    Public Sub New(ByVal cartella As String, ByVal nome As String)
        Percorso = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "Dratefen", cartella, nome)
        If IO.File.Exists(Percorso) Then prima = IO.File.ReadAllBytes(Percorso)
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(Percorso))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If prima Is Nothing Then
            IO.File.Delete(Percorso)
        Else
            IO.File.WriteAllBytes(Percorso, prima)
        End If
        Threading.Thread.CurrentThread.CurrentCulture = cultura
        Threading.Thread.CurrentThread.CurrentUICulture = culturaUI
    End Sub
End Class
