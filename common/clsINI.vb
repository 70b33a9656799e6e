''' <summary>
''' Reads and writes INI files in managed code ([section], key=value lines). Section and key names
''' are compared without regard to case; a missing file, section or key gives the default.
''' </summary>
Public Module clsINI

    ''' <summary>
    ''' A missing file reads as no lines, so every lookup returns its default and INI_SCRIVI builds
    ''' the file from scratch.
    ''' </summary>
    Private Function leggiRighe(ByVal file As String) As List(Of String)
        If IO.File.Exists(file) Then Return New List(Of String)(IO.File.ReadAllLines(file))
        Return New List(Of String)()
    End Function

    ''' <summary>
    ''' Returns the trimmed text between the brackets, so "[ Com ]" gives "Com" and "[]" gives an
    ''' empty name; any other line gives Nothing.
    ''' </summary>
    Private Function nomeSezione(ByVal riga As String) As String
        riga = riga.Trim()
        If riga.StartsWith("[") AndAlso riga.EndsWith("]") Then Return riga.Substring(1, riga.Length - 2).Trim()
        Return Nothing
    End Function

    ''' <summary>Index of the line of key in section, or -1; fine gets the index after the section's last line.</summary>
    Private Function trova(ByVal righe As List(Of String), ByVal section As String, ByVal key As String, ByRef fine As Integer) As Integer
        ' The scan ends with -1 at the first header after the matching section, so only the first
        ' block of a repeated section is searched. fine keeps the index after the last non-blank
        ' line seen there.
        Dim dentro As Boolean = False
        fine = -1
        For i As Integer = 0 To righe.Count - 1
            Dim s As String = nomeSezione(righe(i))
            If s IsNot Nothing Then
                If dentro Then Return -1
                dentro = String.Equals(s, section, StringComparison.OrdinalIgnoreCase)
                If dentro Then fine = i + 1
            ElseIf dentro Then
                Dim p As Integer = righe(i).IndexOf("="c)
                ' Comment lines also move fine, but blank lines do not. With the header at 0, a
                ' key at 1, a blank at 2 and the next header at 3, fine is 2, so a new key lands
                ' before the blank line.
                If righe(i).Trim() <> "" Then fine = i + 1
                ' p > 0 skips lines with no "=" and lines starting with "=". A Nothing key never
                ' matches, so the call then only computes fine.
                If p > 0 AndAlso key IsNot Nothing AndAlso String.Equals(righe(i).Substring(0, p).Trim(), key, StringComparison.OrdinalIgnoreCase) Then Return i
            End If
        Next
        Return -1
    End Function

    Public Function INI_LEGGI(ByVal file As String, ByVal section As String, ByVal key As String, ByVal def As String) As String
        Dim righe As List(Of String) = leggiRighe(file)
        ' The literal 0 goes to the ByRef parameter through a temporary, so the end index is
        ' dropped here.
        Dim i As Integer = trova(righe, section, key, 0)
        If i < 0 Then Return def
        ' The value is everything after the first "=", trimmed. "Baud = 9600" gives "9600", and
        ' "a=b=c" gives "b=c".
        Return righe(i).Substring(righe(i).IndexOf("="c) + 1).Trim()
    End Function

    ''' <summary>The key names of a section, in file order.</summary>
    Public Function INI_LEGGI(ByVal file As String, ByVal section As String) As String()
        Dim chiavi As New List(Of String)()
        Dim dentro As Boolean = False
        For Each riga As String In leggiRighe(file)
            Dim s As String = nomeSezione(riga)
            If s IsNot Nothing Then
                ' The flag is recomputed at each header, so unlike trova, every block of a
                ' repeated section adds its keys. Duplicates stay in the result.
                dentro = String.Equals(s, section, StringComparison.OrdinalIgnoreCase)
            ElseIf dentro AndAlso riga.IndexOf("="c) > 0 AndAlso Not riga.TrimStart().StartsWith(";") Then
                chiavi.Add(riga.Substring(0, riga.IndexOf("="c)).Trim())
            End If
        Next
        Return chiavi.ToArray()
    End Function

    Public Sub INI_SCRIVI(ByVal file As String, ByVal section As String, ByVal key As String, ByVal value As String)
        Dim righe As List(Of String) = leggiRighe(file)
        Dim fine As Integer
        Dim i As Integer = trova(righe, section, key, fine)
        If i >= 0 Then
            ' The whole line is rewritten as key=value, so the original spacing and the key's
            ' letter case are replaced.
            righe(i) = key & "=" & value
        ElseIf fine >= 0 Then
            righe.Insert(fine, key & "=" & value)
        Else
            ' The section was not found, so it goes at the end of the file with no blank line
            ' before it.
            righe.Add("[" & section & "]")
            righe.Add(key & "=" & value)
        End If
        ' GetFullPath lets a bare file name resolve to the current folder. The folder is created
        ' first, and each call rewrites the whole file.
        Dim cartella As String = IO.Path.GetDirectoryName(IO.Path.GetFullPath(file))
        IO.Directory.CreateDirectory(cartella)
        IO.File.WriteAllLines(file, righe.ToArray())
    End Sub
End Module
