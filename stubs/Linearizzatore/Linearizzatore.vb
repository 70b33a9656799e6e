' Stand-in for EasyLP's external tools "Linearizzatore KT121.exe" and "Linearizzatore K121-S311A.exe"
' (EasyLP starts them from the custom-sensor form and waits until they exit). stubs/start.sh puts it
' beside EasyLP.exe under both names; it notes its run in Linearizzatore.log beside
' itself and exits.
Module Linearizzatore
    Sub Main()
        Dim exe As String = Reflection.Assembly.GetEntryAssembly().Location
        Dim riga As String = IO.Path.GetFileName(exe) & " " & Date.Now.ToString("s")
        Console.WriteLine(riga & ": stand-in, no curve tool here")
        IO.File.AppendAllText(IO.Path.Combine(IO.Path.GetDirectoryName(exe), "Linearizzatore.log"), riga & Environment.NewLine)
    End Sub
End Module
