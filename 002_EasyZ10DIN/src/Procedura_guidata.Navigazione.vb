' Runs a step-by-step wizard. Each numbered step (stato) owns one tab page, and only that page is
' shown at a time. The Next and Back handlers change stato, set the buttons and then call nuovaTab
' to swap the page. A device connection counts only when checkConnected accepts the answer to a
' Modbus RTU read and check_fw_rel then succeeds; manual search tries the settings chosen in the
' combos, while automatic search probes one port/setting/address combination per Timer3 tick.
' Configurations are saved to and loaded from INI-style files, with each combo stored as its text
' and index.
Imports Controlli.modbus_seriale
Imports System.IO
Imports System.IO.Ports
Imports Controlli
Imports System.Threading
Imports EasyZ10DIN.Procedura_guidata.Step8param

Partial Public Class Procedura_guidata
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Section and key names for the application INI file (inifile); Load reads the working
    ''' directory under these and cambiaLingua writes the chosen language.
    ''' </summary>
    Public Shared sezGenerale As String = "GENERAL"
    Public Shared sezHelp As String = "HELP-"
    Public Shared keyWkDir As String = "WORKING DIR"
    Public Shared keyLang As String = "LANGUAGE"
    Public Shared keyStart As String = "FIRSTSTART"
    Public Shared keyUpdate As String = "UPDATE"
    Public Shared keyUpdateName As String = "UPDATE-NAME"
    ''' <summary>
    ''' Resolved once, next to the running executable rather than the current directory.
    ''' </summary>
    Public Shared default_ini As String = Path.Combine(System.IO.Path.GetDirectoryName(Application.ExecutablePath), "default.z10din")


    ''' <summary>
    ''' Shows a modal No/Yes dialog placed from this form's location and size. It returns True only
    ''' for DialogResult.OK, so any other result also counts as a refusal. The dialog is disposed
    ''' before the result is tested, which is fine because the result was already copied.
    ''' </summary>
    Public Function visualizzaConfermaMsg(ByVal s As String) As Boolean

        Dim f As New frmVisualizzaMessaggio(frmVisualizzaMessaggio.btn_bbox.NoYes, s, Me.Location, Me.Size)
        Dim risposta As DialogResult = f.ShowDialog()
        f.Dispose()

        If risposta = DialogResult.OK Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Sub visualizzaMsg(ByVal s As String)

        Dim f As New frmVisualizzaMessaggio(frmVisualizzaMessaggio.btn_bbox.Info, s, Me.Location, Me.Size)

        f.ShowDialog()
        f.Dispose()
    End Sub

    ''' <summary>
    ''' Shows the message first and then, only when an exception is given, a second dialog with
    ''' ex.ToString(), which includes the type, message and stack trace.
    ''' </summary>
    Public Sub visualizzaMsgErrore(ByVal s As String, ByVal ex As Exception)

        Dim f As New frmVisualizzaMessaggio(frmVisualizzaMessaggio.btn_bbox.Info, s, Me.Location, Me.Size)

        f.ShowDialog()
        f.Dispose()

        If ex IsNot Nothing Then
            Dim f2 As New frmVisualizzaMessaggio(frmVisualizzaMessaggio.btn_bbox.Info, ex.ToString(), Me.Location, Me.Size)

            f2.ShowDialog()
            f2.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Every designer tab page is moved into tabs. Each one is taken from index 0 and then removed,
    ''' so tabs keeps the design order: with pages A, B, C the first pass stores A and leaves B, C,
    ''' and so on. From here on the control holds exactly one page, which nuovaTab relies on.
    ''' </summary>
    Private Sub Procedura_guidata_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ReDim tabs(TabControl1.TabCount - 1)
        Dim i As Integer
        For i = 0 To TabControl1.TabCount - 1
            tabs(i) = TabControl1.TabPages(0)
            TabControl1.TabPages.RemoveAt(0)
        Next
        stato = 0
        TabControl1.TabPages.Add(tabs(stato))
        ' The header text is blanked, so the user moves between steps only through the buttons.
        TabControl1.TabPages(0).Text = ""

        btnIndietro.Enabled = False
        btnAvanti.Enabled = True
        ButtonHome.Enabled = True
        txtStato.Text = My.Resources.StNonConnesso

        Dim version = System.Reflection.Assembly.GetExecutingAssembly().GetName().Version
        ' Minor and Build are joined with no separator, so version 1.2.3 shows as "VER 1.23".
        Label_versione.Text = String.Format("VER {0}.{1}{2}", version.Major, version.Minor, version.Build)
        ' Returns "" when the key is missing; the file dialogs use wkdir as their starting folder.
        wkdir = clsINI.INI_LEGGI(inifile, sezGenerale, keyWkDir, "")
    End Sub

    ''' <summary>
    ''' Only stores the chosen culture in the INI file; the running form is not re-translated, which
    ''' is why b lets the caller show the restart warning.
    ''' </summary>
    Private Sub cambiaLingua(ByVal b As Boolean)
        Dim f As New frmSelezioneLinguaggio(cult)

        If f.ShowDialog() = DialogResult.OK Then
            clsINI.INI_SCRIVI(inifile, sezGenerale, keyLang, f.cult)
            ' Messaggio di riavvio programma
            If b = True Then
                visualizzaMsg(My.Resources.avvertimentoRestart)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Packs a string into 16-bit register words, two characters per word, with the first character
    ''' in the low byte. An odd length is padded with a NUL first, so the division below is exact.
    ''' Example "ABC" becomes "ABC" plus NUL: reply(pos) = 66*256+65 = 16961 and reply(pos+1) =
    ''' 0*256+67 = 67. reply must already have room for pos + length/2 entries.
    ''' </summary>
    Private Sub buildWord(ByRef reply As Integer(), ByVal pos As Integer, ByVal s As String)
        If s.Length Mod 2 <> 0 Then s = s & vbNullChar
        For i As Integer = 0 To s.Length / 2 - 1
            reply(pos + i) = Asc(s(2 * i + 1)) * 256 + Asc(s(2 * i))
        Next
    End Sub

    ''' <summary>
    ''' Shifts by dividing by a power of two with integer division, e.g. Right_Shift(300, 8) = 300 \
    ''' 256 = 1.
    ''' </summary>
    Private Function Right_Shift(ByVal valore As UInteger, ByVal nr_bit As Integer) As UInteger
        Return valore \ (2 ^ nr_bit)
    End Function

    ''' <summary>
    ''' The product is computed as a Double and converted back to UInteger, so a result above
    ''' UInteger.MaxValue fails on conversion instead of wrapping.
    ''' </summary>
    Private Function Left_Shift(ByVal valore As UInteger, ByVal nr_bit As Integer) As UInteger
        Return valore * (2 ^ nr_bit)
    End Function

    ''' <summary>
    ''' Releases the serial port, which checkConnected leaves open after a successful probe.
    ''' </summary>
    Private Sub Procedura_guidata_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If mCom.Serial_isOpen Then mCom.Serial_Close()

    End Sub

    ''' <summary>
    ''' Moves forward one step. Steps without a branch (2, 3, 9 and above) change nothing, and
    ''' nuovaTab just re-shows the same page.
    ''' </summary>
    Private Sub btnAvanti_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAvanti.Click

        If stato = 0 Then
            stato = 1
            btnIndietro.Enabled = True
            btnAvanti.Enabled = True
            ' Serve solo per mostrarlo
        ElseIf stato = 1 Then
            stato = 2
            txtStato.Text = My.Resources.StNonConnesso
            btnIndietro.Enabled = True
            btnAvanti.Enabled = False
        ElseIf stato = 4 Then
            Call setOffline(False)
            ' ricerca manuale e check conessione
            Try
                ' Remembered so that later manual or offline searches preselect the same baud
                ' entry.
                lastBaudRateIndex = cmbModbusBaud.SelectedIndex
                ' ricerca manuale e check conessione
                Dim baud As String = CStr(cmbModbusBaud.Items(cmbModbusBaud.SelectedIndex))
                ' The baud combo text is read up to its first space as the numeric rate. Text
                ' without a space makes Substring throw, and the Catch below reports it as not
                ' connected.
                baud = baud.Substring(0, baud.IndexOf(" "))

                If (checkConnected(CStr(cmbModbusCom.Items(cmbModbusCom.SelectedIndex)), CInt(baud), cmbModbusParity.SelectedIndex, CInt(numModbusAddr.Value))) Then

                    ' The port is still open from checkConnected, which the firmware check can
                    ' then use.
                    If (check_fw_rel(CStr(cmbModbusCom.Items(cmbModbusCom.SelectedIndex)), CInt(baud), cmbModbusParity.SelectedIndex, CInt(numModbusAddr.Value))) Then
                        Timer2.Stop()
                        ' A successful manual connection skips straight to step 9; any failure
                        ' leaves the wizard on step 4 so the settings can be changed.
                        stato = 9
                        btnAvanti.Enabled = False
                        btnIndietro.Enabled = True
                        visualizzaMsg((My.Resources.ConnessoaZ_10_D_IN + " : " + cmbModbusCom.SelectedItem + " Addr : " + String.Format("{0}", numModbusAddr.Value) + " Baud : " + baud + " Parity : " + cmbModbusParity.SelectedItem))
                        showStato()
                    Else
                        visualizzaMsg(My.Resources.FwError)
                        txtStato.Text = My.Resources.StNonConnesso

                    End If
                Else
                    visualizzaMsg(My.Resources.NonConnessoaZ_10_D_IN)
                    txtStato.Text = My.Resources.StNonConnesso
                End If
            Catch ex As Exception
                visualizzaMsg(My.Resources.NonConnessoaZ_10_D_IN)
                txtStato.Text = My.Resources.StNonConnesso
            End Try
        ElseIf stato = 5 Then
            stato = 6
            btnIndietro.Enabled = True
            btnAvanti.Enabled = True
        ElseIf stato = 6 Then
            stato = 7
            stato7()
            btnIndietro.Enabled = True
            btnAvanti.Enabled = True
        ElseIf stato = 7 Then
            stato = 8
            stato8()
            btnIndietro.Enabled = True
            btnAvanti.Enabled = True


        ElseIf stato = 8 Then
            stato = 9
            btnIndietro.Enabled = True
            btnAvanti.Enabled = False
        End If

        nuovaTab()
    End Sub

    ''' <summary>
    ''' Appends the current fw value directly after the connected text.
    ''' </summary>
    Private Sub showStato()

        txtStato.Text = My.Resources.StConnesso
        txtStato.Text &= String.Format("{0}", fw)
    End Sub

    ''' <summary>
    ''' Swaps the single visible page for tabs(stato); stato must be a valid index into tabs.
    ''' </summary>
    Private Sub nuovaTab()
        TabControl1.TabPages.RemoveAt(0)
        TabControl1.TabPages.Add(tabs(stato))
        TabControl1.TabPages(0).Text = ""
    End Sub

    ''' <summary>
    ''' Lists the ports, sorted and then reversed, so string order decides: COM1, COM10, COM3 become
    ''' COM3, COM10, COM1. Each port is probed only at 38400 baud, no parity, address 1. The first
    ''' device that answers ends the loop: if its firmware check fails the function returns False
    ''' without trying the remaining ports.
    ''' </summary>
    Private Function ricercaOffline() As Boolean
        Dim coms() As String = New String() {}

        coms = mCom.Get_Serial()
        Array.Sort(coms)
        Array.Reverse(coms)
        If coms.Length > 0 Then
            cmbModbusCom.Items.Clear()

            cmbModbusCom.Items.AddRange(coms)
            cmbModbusCom.SelectedIndex = 0
            ' ricerca manuale e check conessione
            For i As Integer = 0 To coms.Length - 1
                If (checkConnected(coms(i), 38400, 0, 1)) Then
                    If (check_fw_rel(coms(i), 38400, 0, 1)) Then
                        Timer2.Stop()
                        cmbModbusCom.SelectedIndex = i
                        cmbModbusParity.SelectedIndex = 0
                        numModbusAddr.Value = 1
                        cmbModbusBaud.SelectedIndex = IIf(defaultBaudRateIndex = lastBaudRateIndex, defaultBaudRateIndex, lastBaudRateIndex)
                        visualizzaMsg((My.Resources.ConnessoaZ_10_D_IN + " : " + cmbModbusCom.SelectedItem + " Addr : " + String.Format("{0}", numModbusAddr.Value) + " Baud : " + "38400" + " Parity : " + cmbModbusParity.SelectedItem))
                        showStato()
                        Return True
                    Else
                        visualizzaMsg(My.Resources.FwError)
                        txtStato.Text = My.Resources.StNonConnesso
                        Return False
                    End If
                End If
            Next

        End If
        txtStato.Text = My.Resources.StNonConnesso
        Return False
    End Function

    ''' <summary>
    ''' Prepares the automatic search and hands the work to Timer3, so each probe runs on its own
    ''' tick instead of blocking the UI in one loop.
    ''' </summary>
    Private Sub btnRicercaAut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRicercaAut.Click
        Call setOffline(False)
        ' ricerca automatica e check conessione
        stato = 3
        nuovaTab()
        Call setOffline(False)
        btnIndietro.Enabled = False
        btnAvanti.Enabled = False
        pBarRicercaAut.Value = 0
        ricautAddr = 1
        ricautBaud = 6
        ricautParity = 0

        ricautComs = mCom.Get_Serial()
        Array.Sort(ricautComs)
        Array.Reverse(ricautComs)
        If ricautComs.Length > 0 Then
            ricautIndCom = 0
            ra_index = 0
            ra_newAddr = False
            Dim tot As Integer = 0
            Dim config As String
            ' Each ra_values entry has the form "baudIndex,parity,min-max". Two strips past a
            ' comma leave the address range, e.g. "3,0,1-5" gives "1-5", which adds 5-1+1 = 5
            ' probes.
            For i As Integer = 0 To ra_values.Length - 1
                config = ra_values(i)
                config = config.Substring(config.IndexOf(",") + 1)
                config = config.Substring(config.IndexOf(",") + 1)
                Dim addrmin As String = config.Substring(0, config.IndexOf("-"))
                Dim addrmax As String = config.Substring(config.IndexOf("-") + 1)
                tot = tot + CInt(addrmax) - CInt(addrmin) + 1
            Next
            ' The total number of probes over all ports, used as the denominator for the progress
            ' bar.
            ra_total = ricautComs.Length * (tot)
            ra_tent = 1
            Timer3.Start()
            Return
        End If
        ' With no serial ports found, the wizard goes straight back to the search-choice step.
        stato = 2
        txtStato.Text = My.Resources.StNonConnesso
        nuovaTab()
        btnIndietro.Enabled = True
        btnAvanti.Enabled = False
    End Sub

    ''' <summary>
    ''' Opens the manual settings page, runs the timer action once immediately and then keeps it
    ''' running on Timer2 until a connection stops it.
    ''' </summary>
    Private Sub btnRicercaMan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRicercaMan.Click
        stato = 4
        nuovaTab()
        btnIndietro.Enabled = True
        btnAvanti.Enabled = True
        cmbModbusParity.SelectedIndex = 0
        cmbModbusBaud.SelectedIndex = IIf(defaultBaudRateIndex = lastBaudRateIndex, defaultBaudRateIndex, lastBaudRateIndex)
        Timer2_action()
        Timer2.Start()
        Call setOffline(False)
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Verifico se va proceduto con la ricerca
        Timer2_action()
    End Sub


    ''' <summary>
    ''' Probes one port/baud/parity/address combination. Any open port is closed first so the new
    ''' settings take effect. p maps 0 to None, 1 to Even and any other value to Odd. On success the
    ''' port stays open for the caller's next calls; on every failure path it is closed and False is
    ''' returned, including when an exception occurs.
    ''' </summary>
    Private Function checkConnected(ByVal com As String, ByVal baud As Integer, ByVal p As Integer, ByVal addr As Integer) As Boolean
        Try
            If mCom.Serial_isOpen() Then
                mCom.Serial_Close()
            End If
            Dim par As IO.Ports.Parity
            If p = 0 Then
                par = IO.Ports.Parity.None
            ElseIf p = 1 Then
                par = IO.Ports.Parity.Even
            Else
                par = IO.Ports.Parity.Odd
            End If
            mCom.Serial_Open(com, baud, par, 8, IO.Ports.StopBits.One, 100, IO.Ports.Handshake.None)
            mRtu.Modbus_setSerial(mCom)
            ' A single retry with a 300 ms timeout keeps each probe short, which matters when the
            ' automatic search makes many of them.
            mRtu.nRetry = 1
            mRtu.Timeout = 300
            mRtu.Address = addr
            Dim reply() As Integer = New Integer() {}
            reply = mRtu.Read_Holding_Registers(0, 1)
            ' Example: register value 2565 (0x0A05) gives 2565 \ 256 = 10, so it is accepted; an
            ' empty or longer reply is rejected.
            If reply.Length = 1 Then
                ' The device is accepted only when the high byte of the register is 10; "\" is
                ' integer division.
                If reply(0) \ 256 = 10 Then
                    Return True
                End If
            End If
            mCom.Serial_Close()
            Return False
        Catch ex As Exception
            If mCom.Serial_isOpen Then mCom.Serial_Close()
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Moves back one step. Step 3 (automatic search) has no branch, because Back is disabled
    ''' there. Steps 9, 4 and 5 all return to step 2 and reset the status text.
    ''' </summary>
    Private Sub btnIndietro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIndietro.Click
        If stato = 0 Then
            stato = 0
            btnIndietro.Enabled = False
            btnAvanti.Enabled = True

        ElseIf stato = 1 Then
            stato = 0
            btnIndietro.Enabled = False
            btnAvanti.Enabled = True

        ElseIf stato = 2 Then
            txtStato.Text = My.Resources.StNonConnesso
            stato = 1
            btnIndietro.Enabled = False
            btnAvanti.Enabled = True
        ElseIf stato = 4 Then
            stato = 2
            txtStato.Text = My.Resources.StNonConnesso
            btnIndietro.Enabled = True
            btnAvanti.Enabled = False
        ElseIf stato = 5 Then
            stato = 2
            txtStato.Text = My.Resources.StNonConnesso
            btnIndietro.Enabled = True
            btnAvanti.Enabled = False
        ElseIf stato = 6 Then
            stato = 5
            stato5()
            btnIndietro.Enabled = True
            btnAvanti.Enabled = True
        ElseIf stato = 7 Then
            stato = 6
            btnIndietro.Enabled = True
            btnAvanti.Enabled = True
        ElseIf stato = 8 Then
            stato = 7
            stato7()
            btnIndietro.Enabled = True
            btnAvanti.Enabled = True
        ElseIf stato = 9 Then
            stato = 2
            txtStato.Text = My.Resources.StNonConnesso
            btnIndietro.Enabled = True
            btnAvanti.Enabled = False
        ElseIf stato = 10 Then
            stato = 9
            btnIndietro.Enabled = True
            btnAvanti.Enabled = False
        ElseIf stato = 11 Then
            stato = 10
            btnIndietro.Enabled = True
            btnAvanti.Enabled = False
        ElseIf stato = 12 Then
            stato = 11
            btnIndietro.Enabled = True
            btnAvanti.Enabled = False
        ElseIf stato = 13 Then
            stato = 9
            ' Timer4 is stopped before leaving step 13 so it cannot keep running for a page that
            ' is no longer shown.
            Timer4.Stop()
            btnIndietro.Enabled = True
            btnAvanti.Enabled = False
        End If

        nuovaTab()
    End Sub

    ''' <summary>
    ''' Enters step 9 without any device connection and switches the buttons into offline mode.
    ''' </summary>
    Private Sub btnOffline_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOffline.Click
        stato = 9
        nuovaTab()
        btnIndietro.Enabled = True
        btnAvanti.Enabled = False
        Call setOffline(True)

    End Sub

    ''' <summary>
    ''' Offline mode disables only testing and loading from the instrument; the two send buttons are
    ''' enabled in both modes.
    ''' </summary>
    Private Sub setOffline(ByVal b As Boolean)
        offline = b

        If offline Then
            btnTestCfg.Enabled = False
            btnLoadStrum.Enabled = False
            btnSendStrum.Enabled = True

            Btn_InviaCfg.Enabled = True
        Else
            btnTestCfg.Enabled = True
            btnLoadStrum.Enabled = True
            btnSendStrum.Enabled = True

            Btn_InviaCfg.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Stops the timer at the start of each tick so a slow probe or a modal dialog cannot overlap
    ''' the next tick. The timer is restarted at the end only while the search continues. Progress
    ''' is ra_tent*100/ra_total, e.g. probe 3 of 12 shows 25.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        Timer3.Stop()
        pBarRicercaAut.Value = CInt(ra_tent * 100 / ra_total)
        ra_tent += 1
        Dim config As String = ra_values(ra_index)
        Dim baud As String = config.Substring(0, config.IndexOf(","))
        Dim baudIndex As Integer = Integer.Parse(baud)
        config = config.Substring(config.IndexOf(",") + 1)
        ' The first field of the entry is an index into the baud combo; the rate itself is that
        ' item's text up to the first space.
        baud = CStr(cmbModbusBaud.Items(Integer.Parse(baud)))
        baud = baud.Substring(0, baud.IndexOf(" "))
        Dim parity As String = config.Substring(0, config.IndexOf(","))
        config = config.Substring(config.IndexOf(",") + 1)
        Dim addrmin As String = config.Substring(0, config.IndexOf("-"))
        Dim addrmax As String = config.Substring(config.IndexOf("-") + 1)
        ' ra_newAddr is False only when a new ra_values entry starts, so its address range is
        ' loaded once and then walked one address per tick.
        If Not ra_newAddr Then
            ra_addr = CInt(addrmin)
            ra_addr_max = CInt(addrmax)
            ra_newAddr = True
        End If
        If checkConnected(ricautComs(ricautIndCom), CInt(baud), CInt(parity), ra_addr) Then
            If check_fw_rel(ricautComs(ricautIndCom), CInt(baud), CInt(parity), ra_addr) Then
                cmbModbusCom.Items.Clear()
                cmbModbusCom.Items.AddRange(ricautComs)
                cmbModbusCom.SelectedIndex = ricautIndCom
                cmbModbusBaud.SelectedIndex = baudIndex
                cmbModbusParity.SelectedIndex = CInt(parity)
                numModbusAddr.Value = ra_addr
                stato = 9
                btnIndietro.Enabled = True
                btnAvanti.Enabled = False
                nuovaTab()
                visualizzaMsg((My.Resources.ConnessoaZ_10_D_IN + " : " + cmbModbusCom.SelectedItem + " Addr : " + String.Format("{0}", numModbusAddr.Value) + " Baud : " + baud + " Parity : " + cmbModbusParity.SelectedItem))
                showStato()
                Return
            End If
            ' A device that answers but fails the firmware check ends the whole search instead of
            ' moving on to other addresses or ports.
            visualizzaMsg(My.Resources.FwError)
            stato = 2
            txtStato.Text = My.Resources.StNonConnesso
            btnIndietro.Enabled = True
            btnAvanti.Enabled = False
            nuovaTab()
            Return
        End If
        ' Search order, from innermost to outermost: address, then ra_values entry, then port.
        ' When the last address of the last entry on the last port fails, the search reports not
        ' found and returns to step 2.
        ra_addr += 1
        If ra_addr > ra_addr_max Then
            ra_index += 1
            If ra_index = ra_values.Length Then
                ricautIndCom += 1
                If ricautIndCom = ricautComs.Length Then
                    visualizzaMsg(My.Resources.NonTrovatoZ_10_D_IN)
                    txtStato.Text = My.Resources.StNonConnesso
                    stato = 2
                    nuovaTab()
                    btnIndietro.Enabled = True
                    btnAvanti.Enabled = False
                    Return
                End If
                ra_index = 0
            End If
            ra_newAddr = False
        End If
        Timer3.Start()
    End Sub

    ''' <summary>
    ''' Enters step 5 first, then loads the default configuration into the controls.
    ''' </summary>
    Private Sub btnNuovaCfg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNuovaCfg.Click
        stato = 5
        stato5()
        nuovaTab()
        btnIndietro.Enabled = True
        btnAvanti.Enabled = True

        loadCfgDefFromFile()
    End Sub

    ''' <summary>
    ''' An existing file is deleted and recreated empty, so keys from an earlier save cannot survive
    ''' into the new one. Any I/O error is shown with its exception details.
    ''' </summary>
    Private Sub btnSaveCfgFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveCfgFile.Click
        Try
            Dim f As New SaveFileDialog()
            f.Title = My.Resources.SelSaveFile
            f.InitialDirectory = wkdir
            f.Filter = "(*.z10din) | *.z10din"

            If f.ShowDialog() = DialogResult.OK Then
                Dim fin As String = f.FileName
                If IO.File.Exists(fin) Then IO.File.Delete(fin)
                IO.File.Create(fin).Close()

                clsINI.INI_SCRIVI(fin, sezMain, keyMBon, encodeCmb(cmbMBon))
                clsINI.INI_SCRIVI(fin, sezMain, keyMBbaud, encodeCmb(cmbMBbaud))
                clsINI.INI_SCRIVI(fin, sezMain, keyMBparity, encodeCmb(cmbMBparity))
                clsINI.INI_SCRIVI(fin, sezMain, keyMBaddr, CStr(numMBaddr.Value))
                clsINI.INI_SCRIVI(fin, sezMain, keyMBdelay, encodeCmb(ComboBoxDelay))

                clsINI.INI_SCRIVI(fin, sezMain, keyTipoInput, encodeCmb(ComboBoxTipoIngressi))

                clsINI.INI_SCRIVI(fin, sezMain, KeyFilterTime, CStr(TrackBarTempoFiltro.Value))

                clsINI.INI_SCRIVI(fin, sezMain, KeyInputMeasure1, encodeCmb(ComboBoxIngressoMisura1))

                clsINI.INI_SCRIVI(fin, sezMain, KeyInputMeasure2, encodeCmb(ComboBoxIngressoMisura2))

                clsINI.INI_SCRIVI(fin, sezMain, KeyMeasureType1, encodeCmb(ComboBoxTipoMisura1))

                clsINI.INI_SCRIVI(fin, sezMain, KeyMeasureType2, encodeCmb(ComboBoxTipoMisura2))

                clsINI.INI_SCRIVI(fin, sezMain, KeyTotalizers18Type, encodeCmb(ComboBoxTipoTotalizzatori18))

                clsINI.INI_SCRIVI(fin, sezMain, KeyTotalizers910Type, encodeCmb(ComboBoxTotalizers910))

            End If
        Catch ex As Exception
            visualizzaMsgErrore(My.Resources.ErrSaveFile, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Stores a combo as "text,index", e.g. the item "9600" at index 2 becomes "9600,2". With no
    ''' selection, SelectedIndex is -1 and Items(-1) throws, which the save handler catches.
    ''' </summary>
    Private Function encodeCmb(ByRef c As ComboBox) As String
        Return CStr(c.Items(c.SelectedIndex)) & "," & String.Format("{0}", c.SelectedIndex)

    End Function
    ''' <summary>
    ''' Only the part after the first comma, the index, is used; the stored text is ignored. A
    ''' missing key arrives as "", so CInt("") throws and the load handler reports the error.
    ''' Controls set before the failure keep their new values.
    ''' </summary>
    Private Sub decodeCmb(ByRef c As ComboBox, ByVal s As String)
        Dim value As String = s.Substring(s.IndexOf(",") + 1)
        c.SelectedIndex = CInt(value)
    End Sub

    ''' <summary>
    ''' Restores every saved control from the chosen file and, if all keys parse, jumps to step 11.
    ''' The read order does not matter because each value is looked up by its key.
    ''' </summary>
    Private Sub btnLoadFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoadFile.Click
        Try
            Dim f As New OpenFileDialog()
            f.CheckFileExists = True
            f.Multiselect = False
            f.Title = My.Resources.SelLoadFile
            f.InitialDirectory = wkdir
            f.Filter = "(*.z10din) | *.z10din"

            If f.ShowDialog() = DialogResult.OK Then
                Dim fin As String = f.FileName

                decodeCmb(cmbMBon, clsINI.INI_LEGGI(fin, sezMain, keyMBon, ""))
                decodeCmb(cmbMBbaud, clsINI.INI_LEGGI(fin, sezMain, keyMBbaud, ""))
                decodeCmb(cmbMBparity, clsINI.INI_LEGGI(fin, sezMain, keyMBparity, ""))
                numMBaddr.Value = CDec(clsINI.INI_LEGGI(fin, sezMain, keyMBaddr, ""))
                decodeCmb(ComboBoxDelay, clsINI.INI_LEGGI(fin, sezMain, keyMBdelay, ""))

                decodeCmb(ComboBoxTipoIngressi, clsINI.INI_LEGGI(fin, sezMain, keyTipoInput, ""))

                ' The TrackBar rejects a value outside its Minimum/Maximum, so an edited file can
                ' stop the load here.
                TrackBarTempoFiltro.Value = CInt(clsINI.INI_LEGGI(fin, sezMain, KeyFilterTime, ""))

                decodeCmb(ComboBoxTipoTotalizzatori18, clsINI.INI_LEGGI(fin, sezMain, KeyTotalizers18Type, ""))

                decodeCmb(ComboBoxIngressoMisura1, clsINI.INI_LEGGI(fin, sezMain, KeyInputMeasure1, ""))

                decodeCmb(ComboBoxIngressoMisura2, clsINI.INI_LEGGI(fin, sezMain, KeyInputMeasure2, ""))

                decodeCmb(ComboBoxTipoMisura1, clsINI.INI_LEGGI(fin, sezMain, KeyMeasureType1, ""))

                decodeCmb(ComboBoxTipoMisura2, clsINI.INI_LEGGI(fin, sezMain, KeyMeasureType2, ""))

                decodeCmb(ComboBoxTotalizers910, clsINI.INI_LEGGI(fin, sezMain, KeyTotalizers910Type, ""))

                stato = 11
                nuovaTab()
                btnIndietro.Enabled = True
                btnAvanti.Enabled = False
            End If
        Catch ex As Exception
            visualizzaMsgErrore(My.Resources.ErrLoadFile, ex)
        End Try
    End Sub

End Class
