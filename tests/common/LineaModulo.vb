''' <summary>
''' Test helper: the serial line with a module stand-in on it. socat makes a pseudo-terminal linked
''' as /dev/ttyUSB&lt;tty&gt; with stubs/ModuleSim playing the model on its other end; Dispose stops
''' both. The test process itself must run with LD_PRELOAD=&lt;repo&gt;/stubs/ptyshim.so so that
''' SerialPort.Open works on the pseudo-terminal. Tests check the module through Modbus reads.
''' </summary>
Public Class LineaModulo
    Implements IDisposable

    Public ReadOnly Porta As String
    Private ReadOnly socat As System.Diagnostics.Process
    Private ReadOnly pronto As New System.Threading.ManualResetEvent(False)

    Public Sub New(ByVal modello As String, Optional ByVal indirizzo As Integer = 1, Optional ByVal tty As Integer = 0)
        Dim sim As String = IO.Path.Combine(Radice(), "stubs", "ModuleSim", "bin", "Debug", "net48", "ModuleSim.exe")
        If Not IO.File.Exists(sim) Then Throw New IO.FileNotFoundException("build stubs/ModuleSim first (bash stubs/build.sh)", sim)
        Porta = "/dev/ttyUSB" & tty
        ' A live line on this tty belongs to someone else; a link left by a line that was not
        ' stopped points at a dead terminal.
        If IO.File.Exists(Porta) Then Throw New InvalidOperationException(Porta & " is in use")
        If EsisteLink(Porta) Then IO.File.Delete(Porta)
        Dim psi As New System.Diagnostics.ProcessStartInfo("socat", String.Format("PTY,link={0},raw,echo=0 ""EXEC:mono {1} {2} {3}""", Porta, sim, modello, indirizzo))
        psi.UseShellExecute = False
        psi.RedirectStandardError = True
        socat = New System.Diagnostics.Process With {.StartInfo = psi}
        AddHandler socat.ErrorDataReceived, AddressOf socat_ErrorDataReceived
        socat.Start()
        socat.BeginErrorReadLine()
        If Not pronto.WaitOne(20000) OrElse Not IO.File.Exists(Porta) Then
            Dispose()
            Throw New InvalidOperationException("the module stand-in did not start on " & Porta)
        End If
    End Sub

    Private Sub socat_ErrorDataReceived(ByVal sender As Object, ByVal e As System.Diagnostics.DataReceivedEventArgs)
        If e.Data IsNot Nothing AndAlso e.Data.Contains("pronto") Then pronto.Set()
    End Sub

    ''' <summary>The repository root: the first folder up from the test assembly that holds .git or Controlli.</summary>
    Public Shared Function Radice() As String
        Dim d As New IO.DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        While d IsNot Nothing AndAlso Not (IO.Directory.Exists(IO.Path.Combine(d.FullName, ".git")) OrElse IO.Directory.Exists(IO.Path.Combine(d.FullName, "Controlli")))
            d = d.Parent
        End While
        If d Is Nothing Then Throw New IO.DirectoryNotFoundException("repository root not found")
        Return d.FullName
    End Function

    ''' <summary>Runs a request (the clsModbus method of that name) on the module through its own port, as a second master (the stand-in answers at any baud).</summary>
    Public Shared Function SulModulo(ByVal porta As String, ByVal richiesta As String, ByVal ParamArray argomenti() As Object) As Object
        Dim mCom As New Controlli.clsSeriale
        Dim mRtu As New Controlli.clsModbus
        mCom.Serial_Open(porta, 38400, IO.Ports.Parity.None, 8, IO.Ports.StopBits.One, 300, IO.Ports.Handshake.None)
        mRtu.Modbus_setSerial(mCom)
        mRtu.Timeout = 800
        mRtu.nRetry = 3
        Try
            Return CallByName(mRtu, richiesta, CallType.Method, argomenti)
        Finally
            mCom.Serial_Close()
        End Try
    End Function

    Private Shared Function EsisteLink(ByVal percorso As String) As Boolean
        Dim p As System.Diagnostics.Process = System.Diagnostics.Process.Start(New System.Diagnostics.ProcessStartInfo("test", "-L " & percorso) With {.UseShellExecute = False})
        p.WaitForExit()
        Return p.ExitCode = 0
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not socat.HasExited Then
            ' SIGTERM lets socat remove its link and end the simulator (its input closes).
            System.Diagnostics.Process.Start("kill", socat.Id.ToString()).WaitForExit()
            If Not socat.WaitForExit(5000) Then socat.Kill()
        End If
        If EsisteLink(Porta) Then IO.File.Delete(Porta)
    End Sub
End Class
