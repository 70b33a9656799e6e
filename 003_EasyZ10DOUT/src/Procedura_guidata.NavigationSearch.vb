' Runs a step-by-step wizard form that shows one tab page at a time. At load every page is moved
' into the tabs array, and the Next and Back handlers and the search routines change the shared
' stato index before calling nuovaTab to swap in tabs(stato). Devices are found over Modbus RTU on
' serial ports in two stages: checkConnected probes holding register 0 for the expected
' identifier, then check_fw_rel reads register 22 into fw and rejects old firmware. Automatic
' search is a Timer3-driven loop that tries one port/baud/parity/address combination per tick from
' ra_values, while page 11 tests the values chosen in the combo boxes. The working directory and
' language are read from and written to an INI file through clsINI under the GENERAL section.
Imports Controlli
Imports System.IO
Imports System.Math

Partial Public Class Procedura_guidata
    Inherits Form

    ''' <summary>
    ''' Public shared so the same section and key strings are used wherever the INI file is
    ''' accessed; this file reads the working directory and writes the language under sezGenerale.
    ''' </summary>
    Public Shared sezGenerale As String = "GENERAL"
    Public Shared sezHelp As String = "HELP-"

    Public Shared keyWkDir As String = "WORKING DIR"
    Public Shared keyLang As String = "LANGUAGE"
    Public Shared keyStart As String = "FIRSTSTART"
    Public Shared keyUpdate As String = "UPDATE"
    Public Shared keyUpdateName As String = "UPDATE-NAME"
    ''' <summary>
    ''' Points to default.z10dout in the executable's own folder, computed once when the class is
    ''' first used.
    ''' </summary>
    Public Shared default_ini As String = Path.Combine(Path.GetDirectoryName(Application.ExecutablePath), "default.z10dout")

    ''' <summary>
    ''' Returns True only when the dialog closes with DialogResult.OK; any other result, including
    ''' closing the window, counts as No. Disposing before the check is fine because the result is
    ''' already held in a local.
    ''' </summary>
    Public Function visualizzaConfermaMsg(ByVal s As String) As Boolean
        Dim msg As New frmVisualizzaMessaggio(frmVisualizzaMessaggio.btn_bbox.NoYes, s, Location, Size)
        Dim risposta As DialogResult = msg.ShowDialog
        msg.Dispose()

        If risposta = DialogResult.OK Then
            Return True
        End If

        Return False
    End Function

    Public Sub visualizzaMsg(ByVal s As String)
        Dim msg As New frmVisualizzaMessaggio(frmVisualizzaMessaggio.btn_bbox.Info, s, Location, Size)
        msg.ShowDialog()
        msg.Dispose()
    End Sub

    ''' <summary>
    ''' Shows the message first and, when an exception is given, a second dialog with the full
    ''' ex.ToString text (type, message and stack trace); passing Nothing shows only the first
    ''' dialog.
    ''' </summary>
    Public Sub visualizzaMsgErrore(ByVal s As String, ByVal ex As Exception)
        Dim msg As New frmVisualizzaMessaggio(frmVisualizzaMessaggio.btn_bbox.Info, s, Location, Size)
        msg.ShowDialog()
        msg.Dispose()

        If ex IsNot Nothing Then
            Dim msgEx As New frmVisualizzaMessaggio(frmVisualizzaMessaggio.btn_bbox.Info, ex.ToString, Location, Size)
            msgEx.ShowDialog()
            msgEx.Dispose()
        End If
    End Sub

    Private Sub Procedura_guidata_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Every page is moved into tabs so the control holds one page at a time; index 0 is always
        ' taken because each RemoveAt shifts the remaining pages down, so tabs keeps designer
        ' order.
        ReDim tabs(TabControl1.TabCount - 1)
        For i As Integer = 0 To TabControl1.TabCount - 1
            tabs(i) = TabControl1.TabPages(0)
            TabControl1.TabPages.RemoveAt(0)
        Next

        Dim version As System.Version = System.Reflection.Assembly.GetExecutingAssembly().GetName().Version
        ' Build is appended straight after Minor with no separator, so version 1.2.3 is shown as
        ' "VER 1.23".
        Label_versione.Text = String.Format("VER {0}.{1}{2}", version.Major, version.Minor, version.Build)

        ' The wizard starts on page 0; captions are blanked so the single visible tab shows no
        ' title.
        stato = 0
        TabControl1.TabPages.Add(tabs(stato))
        TabControl1.TabPages(0).Text = ""

        btnIndietro.Enabled = False
        btnAvanti.Enabled = True

        ButtonHome.Enabled = True
        cmbModbusParity.SelectedIndex = 0
        cmbModbusBaud.SelectedIndex = 0

        txtStato.Text = My.Resources.StNonConnesso

        ' The working directory comes from the INI file, with an empty string as the fallback when
        ' the key is missing.
        wkdir = clsINI.INI_LEGGI(inifile, sezGenerale, keyWkDir, "")

    End Sub

    ''' <summary>
    ''' Writes the chosen culture to the INI file only when the selection dialog returns OK; the
    ''' flag only decides whether the restart warning is shown, and the running UI language is not
    ''' changed here.
    ''' </summary>
    Private Sub cambiaLingua(ByVal b As Boolean)
        Dim scegli As New frmSelezioneLinguaggio(cult)
        If scegli.ShowDialog = DialogResult.OK Then
            clsINI.INI_SCRIVI(inifile, sezGenerale, keyLang, scegli.cult)
            If b Then
                Me.visualizzaMsg(My.Resources.avvertimentoRestart)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Packs s into 16-bit register values, two characters per word with the first in the low byte;
    ''' an odd length is padded with Chr(0). Example: "ABC" becomes "ABC"+Chr(0), so reply(pos) =
    ''' 66*256+65 = 16961 and reply(pos+1) = 0*256+67 = 67. reply must have at least pos +
    ''' (length+1)\2 slots.
    ''' </summary>
    Private Sub buildWord(ByRef reply() As Integer, ByVal pos As Integer, ByVal s As String)
        If s.Length Mod 2 <> 0 Then s = s & Chr(0)
        ' After padding the length is even, so the floating-point division s.Length / 2 is exact
        ' and the loop bound is a whole number.
        For i As Integer = 0 To s.Length / 2 - 1
            reply(pos + i) = Asc(s(2 * i + 1)) * 256 + Asc(s(2 * i))
        Next
    End Sub

    ''' <summary>
    ''' Shift done arithmetically by integer division by 2^nr_bit, e.g. 4660 (0x1234) shifted by 4
    ''' gives 291 (0x123).
    ''' </summary>
    Private Function Right_Shift(ByVal valore As UInt32, ByVal nr_bit As Integer) As UInt32
        Return CType(valore \ Pow(2, nr_bit), UInt32)
    End Function

    ''' <summary>
    ''' Multiplies by 2^nr_bit in Double; a result above UInt32.MaxValue makes the CType conversion
    ''' throw OverflowException instead of dropping high bits, e.g. 1 shifted by 31 gives 2147483648
    ''' while 2 shifted by 31 throws.
    ''' </summary>
    Private Function Left_Shift(ByVal valore As UInt32, ByVal nr_bit As Integer) As UInt32
        Return CType(valore * Pow(2, nr_bit), UInt32)
    End Function

    Private Sub Procedura_guidata_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Releases the serial port if a probe or connection left it open.
        If mCom.Serial_isOpen Then mCom.Serial_Close()
    End Sub

    ''' <summary>
    ''' Each branch sets the next state and the button states, and nuovaTab at the end shows
    ''' tabs(stato). States without a branch keep stato, so the click just redisplays the same page.
    ''' The forward path runs 3, 4, 5, 14, 12, 6.
    ''' </summary>
    Private Sub btnAvanti_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAvanti.Click
        If stato = 0 Then 'ricerca strumento
            stato = 1
            btnIndietro.Enabled = True
            btnAvanti.Enabled = False
            txtStato.Text = My.Resources.StNonConnesso
        ElseIf stato = 3 Then 'modifica cfg
            stato = 4
            btnIndietro.Enabled = True
            btnAvanti.Enabled = True
        ElseIf stato = 4 Then 'comunicazione
            stato = 5
            ' AggiornaTimeoutSicurezza runs on the way into page 5, as it also does when Back
            ' returns there from page 14.
            AggiornaTimeoutSicurezza()
            btnAvanti.Enabled = True
            btnIndietro.Enabled = True
        ElseIf stato = 5 Then 'Canali
            stato = 14
            btnAvanti.Enabled = True
            btnIndietro.Enabled = True
        ElseIf stato = 12 Then 'impostazioni
            stato = 6
            ' stato6 prepares page 6 before nuovaTab shows it; Next is then disabled, so 6 is the
            ' last page of this path.
            stato6()
            btnAvanti.Enabled = False
            btnIndietro.Enabled = True
        ElseIf stato = 13 Then
            stato = 14
            btnAvanti.Enabled = True
            btnIndietro.Enabled = True
        ElseIf stato = 14 Then
            stato = 12
            btnAvanti.Enabled = True
            btnIndietro.Enabled = True
        ElseIf stato = 11 Then 'test connessione moduli di espansione
            setOffline(False)
            Try
                ' Baud items hold the rate before the first space, so an item such as "9600 bps"
                ' yields "9600", which is converted implicitly to the Integer baud parameter.
                Dim b As String = cmbModbusBaud.Items(cmbModbusBaud.SelectedIndex)
                b = b.Substring(0, b.IndexOf(" "))
                lastBaudRateIndex = cmbModbusBaud.SelectedIndex
                ' Both checks must pass: checkConnected confirms the identifier and leaves the
                ' port open, then check_fw_rel reopens it, stores the firmware value in fw and
                ' closes it.
                If checkConnected(cmbModbusCom.Items(cmbModbusCom.SelectedIndex), b, cmbModbusParity.SelectedIndex, numModbusAddr.Value) Then
                    If check_fw_rel(cmbModbusCom.Items(cmbModbusCom.SelectedIndex), b, cmbModbusParity.SelectedIndex, numModbusAddr.Value) Then
                        Timer2.Stop()
                        stato = 7
                        btnAvanti.Enabled = False
                        btnIndietro.Enabled = True
                        Me.visualizzaMsg(My.Resources.ConnessoaZ + " : " + cmbModbusCom.SelectedItem + " Addr : " + _
                                         String.Format("{0}", numModbusAddr.Value) + " Baud : " + b + " Parity : " + cmbModbusParity.SelectedItem)
                        showStatoConnesso()
                    Else
                        Me.visualizzaMsg(My.Resources.FwError)
                        txtStato.Text = My.Resources.StNonConnesso
                        ' On either failure the wizard stays on page 11 with both buttons enabled
                        ' so the user can change settings and retry.
                        stato = 11
                        btnAvanti.Enabled = True
                        btnIndietro.Enabled = True
                    End If
                Else
                    Me.visualizzaMsg(My.Resources.NonConnessoaZ)
                    txtStato.Text = My.Resources.StNonConnesso
                    stato = 11
                    btnAvanti.Enabled = True
                    btnIndietro.Enabled = True
                End If
            Catch ex As Exception
                Me.visualizzaMsg(My.Resources.NonConnessoaZ)
                txtStato.Text = My.Resources.StNonConnesso
            End Try
        End If
        ' Runs for every click, including failed tests, so the current page is rebuilt even when
        ' stato did not change.
        Me.nuovaTab()
    End Sub

    ''' <summary>
    ''' The protocol group is usable only when cmbMBon has a selection other than index 0.
    ''' </summary>
    Private Sub stato12()
        If cmbMBon.SelectedIndex = 0 Then
            DratefenGroupBoxProtocol.Enabled = False
        Else
            DratefenGroupBoxProtocol.Enabled = True
        End If
    End Sub

    Private Sub showStatoConnesso()
        txtStato.Text = My.Resources.StConnesso
        ' fw holds the last value read from register 22 by check_fw_rel.
        txtStato.Text &= String.Format("{0}", fw)
    End Sub

    Private Sub showStatoDisconnesso()
        txtStato.Text = My.Resources.StNonConnesso
    End Sub

    ''' <summary>
    ''' Expects TabControl1 to hold exactly one page, as set up in Load, and replaces it with
    ''' tabs(stato); stato must be a valid index into tabs.
    ''' </summary>
    Private Sub nuovaTab()
        TabControl1.TabPages.RemoveAt(0)
        TabControl1.TabPages.Add(tabs(stato))
        TabControl1.TabPages(0).Text = ""
    End Sub

    ''' <summary>
    ''' Probes each serial port in descending name order (sorted, then reversed) at 2400 baud, no
    ''' parity, address 1, and selects the first that answers with the expected identifier. The
    ''' status text reads not connected either way, and with no ports the combo box is left as it
    ''' was.
    ''' </summary>
    Private Function ricercaOffline() As Boolean
        Dim com() As String = New String() {}
        com = mCom.Get_Serial
        Array.Sort(Of String)(com)
        Array.Reverse(com)
        If com.Length > 0 Then
            cmbModbusCom.Items.Clear()
            cmbModbusCom.Items.AddRange(com)
            cmbModbusCom.SelectedIndex = 0
            For i As Integer = 0 To com.Length - 1
                ' A True result leaves this port open, because checkConnected does not close it on
                ' success.
                If checkConnected(com(i), 2400, 0, 1) Then
                    txtStato.Text = My.Resources.StNonConnesso
                    cmbModbusCom.SelectedIndex = i
                    Return True
                End If
            Next
        End If
        txtStato.Text = My.Resources.StNonConnesso
        Return False
    End Function

    ''' <summary>
    ''' Starts the automatic search: page 2 is shown, navigation is disabled while Timer3 steps
    ''' through the combinations, and the search counters are reset.
    ''' </summary>
    Private Sub btnRicercaAut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRicercaAut.Click
        stato = 2
        nuovaTab()
        setOffline(False)

        btnIndietro.Enabled = False
        btnAvanti.Enabled = False

        pBarRicercaAut.Value = 0

        ricautAddr = 1
        ricautBaud = 0
        ricautParity = 0

        ricautComs = mCom.Get_Serial
        Array.Sort(Of String)(ricautComs)
        Array.Reverse(ricautComs)
        If ricautComs.Length > 0 Then
            ricautIndCom = 0

            ra_index = 0
            ra_newAddr = False

            Dim nr_tent As Integer = 0
            ' Each ra_values entry is parsed as "baud index,parity index,min-max"; the two leading
            ' fields are skipped to reach the address range. Example: entries "0,0,1-10" and
            ' "3,2,1-5" give 10 + 5 = 15 attempts per port, so with two ports ra_total is 30.
            For i As Integer = 0 To ra_values.Length - 1
                Dim vals As String = ra_values(i)
                vals = vals.Substring(vals.IndexOf(",") + 1)
                vals = vals.Substring(vals.IndexOf(",") + 1)
                Dim a_min As String = vals.Substring(0, vals.IndexOf("-"))
                Dim a_max As String = vals.Substring(vals.IndexOf("-") + 1)
                nr_tent += CInt(a_max) - CInt(a_min) + 1
            Next

            ' ra_total is the progress bar denominator; ra_tent starts at 1 so the last probe
            ' reaches 100 percent.
            ra_total = ricautComs.Length * nr_tent
            ra_tent = 1
            Timer3.Start()
        Else
            ' With no serial ports the wizard returns to page 1 without starting the timer.
            stato = 1
            txtStato.Text = My.Resources.StNonConnesso
            nuovaTab()
            btnIndietro.Enabled = True
            btnAvanti.Enabled = False
        End If
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Timer2_action()
    End Sub


    ''' <summary>
    ''' Opens com with 8 data bits, one stop bit and no handshake, then reads holding register 0
    ''' with one retry and a short timeout (300) so a silent device is skipped quickly. Returns True
    ''' only for the expected identifier and then leaves the port open; every False path closes it.
    ''' Parity index 0 is None, 2 is Odd and any other value Even. Any exception, e.g. a port that
    ''' cannot be opened, yields False.
    ''' </summary>
    Private Function checkConnected(ByVal com As String, ByVal baud As Integer, ByVal p As Integer, ByVal addr As Integer) As Boolean
        Try
            ' Closing first lets the same port be reopened with new settings on each probe.
            If mCom.Serial_isOpen Then mCom.Serial_Close()
            Dim parita As System.IO.Ports.Parity
            If p = 0 Then
                parita = Ports.Parity.None
            ElseIf p = 2 Then
                parita = Ports.Parity.Odd
            Else
                parita = Ports.Parity.Even
            End If
            mCom.Serial_Open(com, baud, parita, 8, Ports.StopBits.One, 100, Ports.Handshake.None)
            mRtu.Modbus_setSerial(mCom)
            mRtu.nRetry = 1
            mRtu.Timeout = 300
            mRtu.Address = addr
            Dim reg() As Integer = New Integer() {}
            reg = mRtu.Read_Holding_Registers(0, 1)
            If reg.Length = 1 Then
                ' \ is integer division, so the high byte must be 13: 3328 (0x0D00) to 3583
                ' (0x0DFF) pass.
                If reg(0) \ 256 = 13 Then
                    Return True
                    'Se ho: 216 o 228 o 217 oppure 209, significa che la comunicazione è corretta, ma io voglio la 0x0D
                Else
                    mCom.Serial_Close()
                    Return False
                End If
            End If
            ' Reached when the reply does not contain exactly one register.
            mCom.Serial_Close()
            Return False
        Catch ex As Exception
            If mCom.Serial_isOpen Then mCom.Serial_Close()
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Second stage after checkConnected: reopens the port with three retries and a longer timeout
    ''' (800), reads holding register 22 into fw and closes the port before every return. Parity
    ''' indexes 0, 1 and 2 map to None, Even and Odd, matching checkConnected.
    ''' </summary>
    Private Function check_fw_rel(ByVal com As String, ByVal baud As Integer, ByVal p As Integer, ByVal addr As Integer) As Boolean
        Try
            If mCom.Serial_isOpen Then mCom.Serial_Close()
            Dim parita As System.IO.Ports.Parity
            If p = 0 Then
                parita = Ports.Parity.None
            ElseIf p = 1 Then
                parita = Ports.Parity.Even
            Else
                parita = Ports.Parity.Odd
            End If
            mCom.Serial_Open(com, baud, parita, 8, Ports.StopBits.One, 100, Ports.Handshake.None)
            mRtu.Modbus_setSerial(mCom)
            mRtu.nRetry = 3
            mRtu.Timeout = 800
            mRtu.Address = addr
            Dim reg() As Integer = New Integer() {}
            reg = mRtu.Read_Holding_Registers(22, 1)
            If reg.Length = 1 Then
                ' fw is stored before the check, so a rejected device still leaves its value in
                ' fw.
                fw = reg(0)
                ' Values of 745 or lower are refused; 746 and above are accepted.
                If reg(0) <= 745 Then
                    mCom.Serial_Close()
                    Return False
                Else
                    mCom.Serial_Close()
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
    ''' Back mirrors Next in reverse: 6 to 12, 12 to 14, 14 to 5, 5 to 4, 4 to 3, 3 to 1, while
    ''' search pages 7, 8 and 11 return to page 1 and page 0 stays put.
    ''' </summary>
    Private Sub btnIndietro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIndietro.Click
        If stato = 0 Then 'ricerca strumento
            stato = 0
            btnIndietro.Enabled = False
            btnAvanti.Enabled = True
        ElseIf stato = 1 Then 'ricerca strumento
            stato = 0
            btnIndietro.Enabled = False
            btnAvanti.Enabled = True
            txtStato.Text = My.Resources.StNonConnesso
        ElseIf stato = 3 Then 'modifica cfg
            stato = 1
            btnIndietro.Enabled = True
            btnAvanti.Enabled = False
            txtStato.Text = My.Resources.StNonConnesso
        ElseIf stato = 4 Then 'modifica cfg
            stato = 3
            btnIndietro.Enabled = True
            btnAvanti.Enabled = True
        ElseIf stato = 5 Then 'comunicazione
            stato = 4
            btnIndietro.Enabled = True
            btnAvanti.Enabled = True
        ElseIf stato = 6 Then 'generale
            stato = 12
            ' stato12 re-applies the protocol group state when page 12 is shown again.
            stato12()
            btnIndietro.Enabled = True
            btnAvanti.Enabled = True
        ElseIf stato = 7 Then 'moduli di espansione
            stato = 1
            btnIndietro.Enabled = True
            btnAvanti.Enabled = True
            txtStato.Text = My.Resources.StNonConnesso
        ElseIf stato = 8 Then 'ricerca manuale
            stato = 1
            btnIndietro.Enabled = True
            btnAvanti.Enabled = False
            txtStato.Text = My.Resources.StNonConnesso
        ElseIf stato = 9 Then 'ricerca manuale
            stato = 8
            btnIndietro.Enabled = True
            btnAvanti.Enabled = False
        ElseIf stato = 10 Then 'nuova configurazione-inserimento moduli espansione
            stato = 7
            btnIndietro.Enabled = True
            btnAvanti.Enabled = False
            ' Leaving page 10 stops Timer2, Timer3 and Timer4 so their work does not keep running
            ' behind page 7.
            Timer2.Stop()
            Timer3.Stop()
            Timer4.Stop()
        ElseIf stato = 11 Then 'test connessione moduli di espansione
            stato = 1
            btnIndietro.Enabled = True
            btnAvanti.Enabled = False
            Timer2.Stop()
        ElseIf stato = 12 Then 'ingressi
            stato = 14
            btnIndietro.Enabled = True
            btnAvanti.Enabled = True
        ElseIf stato = 13 Then
            stato = 5
            btnIndietro.Enabled = True
            btnAvanti.Enabled = True
        ElseIf stato = 14 Then 'riepilogo
            stato = 5
            AggiornaTimeoutSicurezza()
            btnIndietro.Enabled = True
            btnAvanti.Enabled = True
        ElseIf stato = 17 Then
            stato = 9
            btnAvanti.Enabled = False
            btnIndietro.Enabled = True
        End If

        Me.nuovaTab()
    End Sub

    ''' <summary>
    ''' Skips discovery and goes straight to page 7 in offline mode.
    ''' </summary>
    Private Sub btnOffline_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOffline.Click
        stato = 7
        Me.nuovaTab()
        btnIndietro.Enabled = True
        btnAvanti.Enabled = False
        setOffline(True)
    End Sub

    ''' <summary>
    ''' Offline disables the test, load and configuration-send buttons; btnSendStrum stays enabled
    ''' in both modes.
    ''' </summary>
    Private Sub setOffline(ByVal b As Boolean)
        offline = b
        If b Then
            btnTestCfg.Enabled = False
            btnLoadStrum.Enabled = False
            btnSendStrum.Enabled = True
            Btn_InviaCfg.Enabled = False
        Else
            Me.Btn_InviaCfg.Enabled = True
            btnTestCfg.Enabled = True
            btnLoadStrum.Enabled = True
            btnSendStrum.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' One probe per tick: the timer is stopped first so a slow probe (up to two Modbus exchanges)
    ''' cannot overlap the next tick, and it is restarted at the end only while combinations remain.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        Timer3.Stop()

        ' Example: probe 15 of 30 sets the bar to 50.
        pBarRicercaAut.Value = (ra_tent * 100) / ra_total
        ra_tent += 1

        ' The current entry is split into baud index, parity index and address range; the baud
        ' index selects a cmbModbusBaud item whose text up to the first space is the rate.
        Dim vals As String = ra_values(ra_index)

        Dim a_baud As String = vals.Substring(0, vals.IndexOf(","))

        Dim n_bd As Integer = Integer.Parse(a_baud)

        vals = vals.Substring(vals.IndexOf(",") + 1)
        a_baud = cmbModbusBaud.Items(Integer.Parse(a_baud))
        a_baud = a_baud.Substring(0, a_baud.IndexOf(" "))

        Dim a_parity As String = vals.Substring(0, vals.IndexOf(","))
        vals = vals.Substring(vals.IndexOf(",") + 1)
        Dim a_min As String = vals.Substring(0, vals.IndexOf("-"))
        Dim a_max As String = vals.Substring(vals.IndexOf("-") + 1)

        ' ra_newAddr False marks the start of a new entry, so its address range is loaded and
        ' scanning starts at its minimum.
        If Not ra_newAddr Then
            ra_addr = CInt(a_min)
            ra_addr_max = CInt(a_max)
            ra_newAddr = True
        End If

        If checkConnected(ricautComs(ricautIndCom), a_baud, a_parity, ra_addr) Then
            If check_fw_rel(ricautComs(ricautIndCom), a_baud, a_parity, ra_addr) Then
                ' On success the found settings are copied into the manual-search controls, the
                ' wizard moves to page 7 and Timer3 is not restarted, which ends the search.
                Timer2.Stop()

                cmbModbusCom.Items.Clear()
                cmbModbusCom.Items.AddRange(ricautComs)
                cmbModbusCom.SelectedIndex = ricautIndCom
                cmbModbusBaud.SelectedIndex = n_bd
                cmbModbusParity.SelectedIndex = a_parity
                numModbusAddr.Value = ra_addr

                stato = 7
                btnIndietro.Enabled = True
                btnAvanti.Enabled = True
                Me.nuovaTab()

                Me.visualizzaMsg(My.Resources.ConnessoaZ + " : " + cmbModbusCom.SelectedItem + " Addr : " + _
                                 String.Format("{0}", numModbusAddr.Value) + " Baud : " + a_baud + " Parity : " + cmbModbusParity.SelectedItem)
                showStatoConnesso()
            Else
                ' A device with firmware that is too old ends the search at page 1 without trying
                ' further combinations.
                Me.visualizzaMsg(My.Resources.FwError)
                txtStato.Text = My.Resources.StNonConnesso
                stato = 1
                Me.nuovaTab()
                btnIndietro.Enabled = True
                btnAvanti.Enabled = False
            End If
        Else
            ' No answer: the address advances, then the entry, then the port, in that nesting.
            ' Example with one entry "0,0,1-2" and two ports: first port addresses 1 and 2, second
            ' port addresses 1 and 2, then not found.
            ra_addr += 1
            If ra_addr > ra_addr_max Then
                ra_index += 1
                If ra_index = ra_values.Length Then
                    ricautIndCom += 1
                    If ricautIndCom = ricautComs.Length Then
                        ' All ports exhausted: report not found, return to page 1 and exit without
                        ' restarting the timer.
                        Me.visualizzaMsg(My.Resources.NonTrovatoZ)
                        txtStato.Text = My.Resources.StNonConnesso
                        stato = 1
                        Me.nuovaTab()
                        btnIndietro.Enabled = True
                        btnAvanti.Enabled = False
                        Exit Sub
                    Else
                        ra_index = 0
                    End If
                End If
                ra_newAddr = False
            End If
            Timer3.Start()
        End If
    End Sub


    ''' <summary>
    ''' Starts a new configuration: loadCfgDefFromFile runs before page 3 is swapped in.
    ''' </summary>
    Private Sub btnNuovaCfg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNuovaCfg.Click
        stato = 3
        btnIndietro.Enabled = True
        btnAvanti.Enabled = True
        loadCfgDefFromFile()
        nuovaTab()
    End Sub

End Class
