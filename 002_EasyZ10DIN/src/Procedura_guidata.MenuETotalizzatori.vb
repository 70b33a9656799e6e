' Drives a multi-step Modbus configuration wizard form: the constructor picks the UI culture from
' an INI file, and each event handler moves the wizard by assigning stato, calling nuovaTab and
' setting btnIndietro and btnAvanti. The mCom serial object and the mRtu Modbus object are shared
' by every device access, so the port is opened, used and closed within one handler. Timer2 keeps
' the COM port list fresh while Timer4 is paused around each totalizer write. Other handlers cover
' help lookup by step, an XML-based update check and the firmware release check.
Imports System.Reflection
Imports System.Globalization
Imports System.Threading
Imports System.IO.Ports
Imports System.Xml

Partial Public Class Procedura_guidata
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Shared by check_fw_rel and the totalizer writers; mRtu is bound to this port through
    ''' Modbus_setSerial, so writes go through whatever port was last opened.
    ''' </summary>
    Private mCom As New Controlli.clsSeriale
    Private mRtu As New Controlli.clsModbus


    Private tabs() As TabPage = {}
    ''' <summary>
    ''' Current wizard step; showHelp also uses its decimal text as the INI key of the help keyword.
    ''' </summary>
    Private stato As Integer = 0
    
    Private sezMain As String = "CONFIGURATION"

    Private keyTipoInput As String = "INPUT TYPE"
    Private KeyFilterTime As String = "FILTER TIME"
    Private KeyInputMeasure1 As String = "MEASURE 1 INPUT"
    Private KeyInputMeasure2 As String = "MEASURE 2 INPUT"
    Private KeyMeasureType1 As String = "MEASURE 1 TYPE"
    Private KeyMeasureType2 As String = "MEASURE 2 TYPE"
    Private KeyTotalizers18Type As String = "TOTALIZERS 1..8 TYPE"
    Private KeyTotalizers910Type As String = "TOTALIZER 9-10 TYPE"

    Private keyMBon As String = "MODBUS FROM"
    Private keyMBaddr As String = "MODBUS ADDR"
    Private keyMBbaud As String = "MODBUS BAUD"
    Private keyMBparity As String = "MODBUS PARITY"
    Private keyMBdelay As String = "MODBUS DELAY"

    Private VALIs() As Integer = {}
    Private dimVALIS As Integer = 0
    ''' <summary>
    ''' Index into cmbModbusBaud restored whenever the wizard falls back to searching for the
    ''' device.
    ''' </summary>
    Private defaultBaudRateIndex As Integer = 6
    Private lastBaudRateIndex As Integer = 6
    Private wkdir As String = ""

    Dim ra_values() As String = {"6,0,1-15", "3,0,1-15", "8,0,1-15", "5,0,1-15"}
    Dim ra_index As Integer = 0
    Dim ra_addr As Integer = 0
    Dim ra_addr_max As Integer = 0
    Dim ra_total As Integer = 0
    Dim ra_tent As Integer = 0
    Dim ra_newAddr As Boolean = True
    Dim offline As Boolean = False


    Public Sub New()
        ' The INI path is a fixed folder chain under My Documents, built before anything else
        ' because the culture must come from it.
        inifile = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        inifile = IO.Path.Combine(inifile, "Dratefen")
        inifile = IO.Path.Combine(inifile, "Easy_Z_10_DIN")
        inifile = IO.Path.Combine(inifile, "Easy_Z_10_DIN.ini")
        ' If the INI read fails or the stored name is not a valid culture, the catch falls back to
        ' "en", so the form always starts with a specific culture.
        Try
            cult = INI_LEGGI(inifile, sezGenerale, keyLang, "en")
            Thread.CurrentThread.CurrentCulture = CultureInfo.CreateSpecificCulture(cult)
            Thread.CurrentThread.CurrentUICulture = CultureInfo.CreateSpecificCulture(cult)
        Catch ex As Exception
            cult = "en"
            Thread.CurrentThread.CurrentCulture = CultureInfo.CreateSpecificCulture(cult)
            Thread.CurrentThread.CurrentUICulture = CultureInfo.CreateSpecificCulture(cult)
        End Try

        ' Runs after the culture is set, so localized resources loaded by InitializeComponent
        ' follow the chosen CurrentUICulture.
        Me.InitializeComponent()
        ' Double buffering with user painting reduces flicker while wizard pages are switched.
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or _
                    ControlStyles.EnableNotifyMessage Or _
                    ControlStyles.OptimizedDoubleBuffer Or _
                    ControlStyles.UserPaint, True)
        Me.UpdateStyles()


    End Sub

 
    ''' <summary>
    ''' Seeds the dialog with the stored working folder and writes the INI only when the user
    ''' confirms with OK; a cancel leaves both wkdir and the file untouched.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        wkdir = INI_LEGGI(inifile, sezGenerale, keyWkDir, "")
        Dim dlg As New FolderBrowserDialog
        dlg.Description = My.Resources.WorkDir
        dlg.SelectedPath = wkdir
        If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
            wkdir = dlg.SelectedPath
            INI_SCRIVI(inifile, sezGenerale, keyWkDir, wkdir)
        End If
    End Sub

    Private Sub cmbMBon_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMBon.SelectedIndexChanged
        stato7()
    End Sub

    Private Sub btnStopRicAut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStopRicAut.Click
        ' Stopping Timer3 first keeps its tick from running once the wizard has moved to step 2
        ' with both navigation buttons disabled.
        Timer3.Stop()
        stato = 2
        txtStato.Text = My.Resources.StNonConnesso
        nuovaTab()
        btnIndietro.Enabled = False
        btnAvanti.Enabled = False
    End Sub

    Private Sub btnSendMultipleStrum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendMultipleStrum.Click
        stato = 12
        nuovaTab()
        btnIndietro.Enabled = True
        btnAvanti.Enabled = False
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        showHelp()
    End Sub

    Private Sub ButtonHome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonHome.Click
        ' All three timers are stopped before returning to step 1, so no polling or port refresh
        ' keeps running on the home page.
        Timer4.Stop()
        Timer3.Stop()
        Timer2.Stop()
        stato = 1
        txtStato.Text = My.Resources.StNonConnesso
        btnAvanti.Enabled = True
        btnIndietro.Enabled = True
        nuovaTab()
    End Sub
    Private Function convertVersionDratefen(ByVal s As String) As System.Version
        Return (New System.Version(CInt(s.Substring(1, 1)), CInt(s.Substring(2, 1)), CInt(s.Substring(3, 1)), 0))
    End Function
    Private Sub checkVersione()
        Dim versione As System.Version = Nothing
        Dim url As String = ""
        Dim reader As XmlTextReader = Nothing
        Try
            ' The feed location comes from the INI, and the root element must match another INI
            ' value or no version is read.
            Dim update As String = INI_LEGGI(inifile, sezGenerale, keyUpdate, "")
            reader = New XmlTextReader(update)
            reader.DtdProcessing = DtdProcessing.Ignore
            reader.MoveToContent()
            Dim elementName As String = ""
            If ((reader.NodeType = XmlNodeType.Element) And (reader.Name = INI_LEGGI(inifile, sezGenerale, keyUpdateName, ""))) Then
                ' elementName remembers the last opened element, so each text node is assigned to
                ' version or url according to the element that encloses it.
                While reader.Read()
                    If reader.NodeType = XmlNodeType.Element Then
                        elementName = reader.Name
                    Else
                        If (reader.NodeType = XmlNodeType.Text And reader.HasValue) Then
                            If (elementName = "version") Then
                                versione = convertVersionDratefen(reader.Value)
                            ElseIf (elementName = "url") Then
                                url = reader.Value
                            End If
                        End If
                    End If
                End While
            End If

            reader.Close()

            ' If no version element was found, versione stays Nothing; Version.CompareTo returns a
            ' positive value for Nothing, so the "up to date" message is shown.
            If ([Assembly].GetExecutingAssembly.GetName().Version.CompareTo(versione) < 0) Then
                If visualizzaConfermaMsg(My.Resources.nuovaVersione) = True Then
                    Dim link As Uri = Nothing
                    ' The URL is opened only when it parses as an absolute http or https address;
                    ' anything else is silently ignored after the confirmation.
                    If Uri.TryCreate(url, UriKind.Absolute, link) AndAlso (link.Scheme = Uri.UriSchemeHttp OrElse link.Scheme = Uri.UriSchemeHttps) Then
                        System.Diagnostics.Process.Start(url)
                    End If
                End If
            Else
                visualizzaMsg(My.Resources.versioneAggiornata)
            End If
        Catch ex As Exception
            visualizzaMsgErrore(My.Resources.Aggiornamento, ex)
        Finally
            ' Also closes the reader when an exception left it open; the earlier Close covers the
            ' normal path.
            If reader IsNot Nothing Then reader.Close()
        End Try
    End Sub

    Private Sub showHelp()
        Dim helpfile As String = IO.Path.Combine(IO.Path.GetDirectoryName(Application.ExecutablePath), My.Resources.HelpFile)
        Dim pag As String
        Try
            ' The help section is sezHelp followed by the culture, e.g. step 4 in "en" reads key
            ' "4" from section sezHelp + "en"; any failure opens the help file without a keyword.
            pag = INI_LEGGI(inifile, sezHelp + cult, String.Format("{0}", stato), "")
            Help.ShowHelp(Me, helpfile, HelpNavigator.KeywordIndex, pag)
        Catch ex As Exception
            Help.ShowHelp(Me, helpfile)
        End Try
    End Sub

    Private Sub Timer2_action()

        Try
            ' The previous selection index is saved before the list is cleared so it can be
            ' restored after the refill.
            Dim tmpIndex As Integer = cmbModbusCom.SelectedIndex
            Dim coms As String() = mCom.Get_Serial()
            Array.Sort(coms)
            ' Sorting then reversing gives descending string order, e.g. COM1, COM3, COM10 becomes
            ' COM3, COM10, COM1.
            Array.Reverse(coms)
            cmbModbusCom.Items.Clear()
            For i As Integer = 0 To coms.Length - 1
                cmbModbusCom.Items.Add(coms(i))
            Next
            If (coms.Length > 0) Then
                ' If the list shrank below the saved index, the assignment throws and the empty
                ' catch leaves the combo with no selection.
                cmbModbusCom.SelectedIndex = tmpIndex
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Timer2_Tick_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        Timer2_action()
    End Sub

    Private Sub Btn_InviaCfg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_InviaCfg.Click
        ' In offline mode, if ricercaOffline returns False the wizard goes to step 4 instead of
        ' sending. It resets parity and baud to their defaults and starts refreshing the port
        ' list.
        If (offline AndAlso Not ricercaOffline()) Then
            stato = 4
            nuovaTab()
            btnIndietro.Enabled = True
            btnAvanti.Enabled = True
            cmbModbusParity.SelectedIndex = 0
            cmbModbusBaud.SelectedIndex = defaultBaudRateIndex
            Timer2_action()
            Timer2.Start()
        Else
            ' Both buttons stay disabled while sendModbus runs, and the progress bar is hidden and
            ' reset afterwards whether or not the send succeeded.
            btnSaveCfgFile.Enabled = False
            Btn_InviaCfg.Enabled = False
            pBar1.Value = 0
            pBar1.Visible = True
            sendModbus(pBar1, True)
            btnSaveCfgFile.Enabled = True
            Btn_InviaCfg.Enabled = True
            pBar1.Value = 0
            pBar1.Visible = False
        End If
    End Sub

    Private Sub btnModCfg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModCfg.Click
        stato = 10
        btnAvanti.Enabled = False
        btnIndietro.Enabled = True
        nuovaTab()
    End Sub

    Private Sub Stato_8()

        ' Index 1 shows the DIP switch picture and hides the two switch labels; every other index
        ' does the reverse. stato8 tests index 0 instead, so the two differ for indexes below 0 or
        ' above 1.
        If (cmbMBon.SelectedIndex = 1) Then
            Picture1_Dip.BackgroundImage = My.Resources.dip_switch_10_0000000000_new
            Picture1_Dip.Visible = True
            Label_baud_sw.Visible = False
            Label_addr_sw.Visible = False
        Else
            Picture1_Dip.BackgroundImage = My.Resources.dip_switch_10_0000000000_new
            Picture1_Dip.Visible = False
            Label_baud_sw.Visible = True
            Label_addr_sw.Visible = True
        End If

    End Sub


    Private Sub btn_sendClone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_sendClone.Click
        ' In offline mode a failed offline search only shows a message; the clone is not sent.
        If (offline AndAlso Not ricercaOffline()) Then
            visualizzaMsg(My.Resources.impostaAddrModbus1)
        Else
            ' The device is addressed at the value chosen on the multiple-send page by copying it
            ' into numMBaddr and forcing cmbMBon to index 1 before sendModbus runs.
            cmbMBon.SelectedIndex = 1
            numMBaddr.Value = numAddrSendMult.Value
            pBarMult.Value = 0
            pBarMult.Visible = True
            Dim inviato As Boolean = sendModbus(pBarMult, True)
            pBarMult.Value = 0
            pBarMult.Visible = False
            ' A failed send drops the wizard back to step 2 with parity index 0, the default baud
            ' index and a refreshed, timer-driven port list.
            If Not inviato Then
                stato = 2
                txtStato.Text = My.Resources.StNonConnesso
                nuovaTab()
                btnIndietro.Enabled = True
                btnAvanti.Enabled = True
                cmbModbusParity.SelectedIndex = 0
                cmbModbusBaud.SelectedIndex = defaultBaudRateIndex
                Timer2_action()
                Timer2.Start()
            End If
        End If
    End Sub




    ''' <summary>
    ''' Opens the given port, reads holding register 23 from addr and stores it in fw; returns True
    ''' only when exactly one value comes back and it is at least 1741 (e.g. 1750 True, 1700 False).
    ''' </summary>
    Private Function check_fw_rel(ByVal com As String, ByVal baud As Integer, ByVal p As Integer, ByVal addr As Integer) As Boolean
        Try
            ' Any port left open by earlier work is closed first, because Serial_Open reopens it
            ' with the new settings.
            If (mCom.Serial_isOpen()) Then
                mCom.Serial_Close()
            End If
            Dim par As Parity
            ' p maps 0 to None and 1 to Even; every other value, including negatives, gives Odd.
            If (p = 0) Then
                par = Parity.None
            ElseIf (p = 1) Then
                par = Parity.Even
            Else
                par = Parity.Odd
            End If
            mCom.Serial_Open(com, baud, par, 8, StopBits.One, 100, Handshake.None)
            mRtu.Modbus_setSerial(mCom)
            ' Three retries with an 800 timeout are set before the read; the port is closed on
            ' every return path, including the exception path.
            mRtu.nRetry = 3
            mRtu.Timeout = 800
            mRtu.Address = addr
            Dim ret(-1) As Integer
            ret = mRtu.Read_Holding_Registers(23, 1)
            If (ret.Length = 1) Then
                fw = ret(0)
                If (ret(0) < 1741) Then
                    mCom.Serial_Close()
                    Return False
                Else
                    mCom.Serial_Close()
                    Return True
                End If
            Else
                mCom.Serial_Close()
                Return False
            End If

        Catch ex As Exception
            If (mCom.Serial_isOpen()) Then
                mCom.Serial_Close()
            End If
            Return False
        End Try
    End Function
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub
    Private Sub LinguaToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LinguaToolStripMenuItem1.Click
        cambiaLingua(True)
    End Sub
    Private Sub HelpToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripMenuItem1.Click
    End Sub
    Private Sub ControllaAggiornamentoToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ControllaAggiornamentoToolStripMenuItem1.Click
        checkVersione()
    End Sub
    Private Sub stato5()
        ' Copies the track bar value into the text box; the Integer is converted to text
        ' implicitly.
        Me.TextBoxTempoFiltro.Text = TrackBarTempoFiltro.Value
    End Sub
    Private Sub stato7()
        ' Only index 0 disables the Modbus group box; any other index, including -1, enables it.
        If (cmbMBon.SelectedIndex = 0) Then
            gboxModbus.Enabled = False
        Else
            gboxModbus.Enabled = True
        End If
    End Sub
    Private Sub stato8()
        ' Index 0 shows the switch labels instead of the DIP picture; every other index shows the
        ' picture.
        If (cmbMBon.SelectedIndex = 0) Then
            Picture1_Dip.Visible = False
            Label_addr_sw.Visible = True
            Label_baud_sw.Visible = True
        Else
            Picture1_Dip.Visible = True
            Label_addr_sw.Visible = False
            Label_baud_sw.Visible = False
        End If
    End Sub

    Private Sub ComboBoxErrorMode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        stato5()
    End Sub

    Private Sub ButtonTornaMenuCfg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonTornaMenuCfg.Click
        stato = 9
        btnAvanti.Enabled = False
        btnIndietro.Enabled = True
        nuovaTab()
    End Sub


    Private Sub TrackBarTempoFiltro_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBarTempoFiltro.Scroll
        stato5()
    End Sub

    Private Sub Label123_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label123.Click

    End Sub

    Private Sub TabPage30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage30.Click

    End Sub

    Private Sub TabPage32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage32.Click

    End Sub

    Private Sub Label112_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label112.Click

    End Sub

    Private Sub ComboBoxIngressoMisura2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxIngressoMisura2.SelectedIndexChanged

    End Sub

    Private Sub Label71_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label71.Click

    End Sub

    Private Sub TabPage4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage4.Click

    End Sub

    Private Sub TabPage27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage27.Click

    End Sub

    Private Sub TabPage28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage28.Click

    End Sub

    Private Sub TabPage29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage29.Click

    End Sub

    Private Sub TabPage36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage36.Click

    End Sub

    Private Sub VerificaAggiornamentoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VerificaAggiornamentoToolStripMenuItem.Click
        checkVersione()
    End Sub

    Private Sub LinguaToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LinguaToolStripMenuItem2.Click
        cambiaLingua(True)
    End Sub

    Private Sub FileToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FileToolStripMenuItem2.Click

    End Sub

    Private Sub ExitToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem1.Click
        Me.Close()
    End Sub

    Private Sub HelpToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripMenuItem2.Click
        showHelp()
    End Sub

    Private Sub ButtonSetTot1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSetTot1.Click
        ' Timer4 is stopped before the write and restarted after it, which also restarts its
        ' interval; totalizers 1 to 8 map to holding registers 2 to 9.
        Timer4.Stop()
        Dim addresses(2) As Integer
        Dim values() As Byte = {}
        addresses(0) = Convert.ToInt32(SetTot1.Value)
        ' Only addresses(0) is used; the control value is sent as one 16-bit register.
        mRtu.Write_Single_Register(2, addresses(0))
        TextBoxTot1.Text = SetTot1.Value
        Timer4.Start()
    End Sub
 

    Private Sub ButtonSetTot2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSetTot2.Click
        Timer4.Stop()
        Dim addresses(2) As Integer
        Dim values() As Byte = {}
        addresses(0) = Convert.ToInt32(SetTot2.Value)
        mRtu.Write_Single_Register(3, addresses(0))
        TextBoxTot2.Text = SetTot2.Value
        Timer4.Start()
    End Sub

    Private Sub ButtonSetTot3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSetTot3.Click
        Timer4.Stop()
        Dim addresses(2) As Integer
        Dim values() As Byte = {}
        addresses(0) = Convert.ToInt32(SetTot3.Value)
        mRtu.Write_Single_Register(4, addresses(0))
        TextBoxTot3.Text = SetTot3.Value
        Timer4.Start()
    End Sub

    Private Sub ButtonSetTot4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSetTot4.Click
        Timer4.Stop()
        Dim addresses(2) As Integer
        Dim values() As Byte = {}
        addresses(0) = Convert.ToInt32(SetTot4.Value)
        mRtu.Write_Single_Register(5, addresses(0))
        TextBoxTot4.Text = SetTot4.Value
        Timer4.Start()
    End Sub

    Private Sub ButtonSetTot5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSetTot5.Click
        Timer4.Stop()
        Dim addresses(2) As Integer
        Dim values() As Byte = {}
        addresses(0) = Convert.ToInt32(SetTot5.Value)
        mRtu.Write_Single_Register(6, addresses(0))
        TextBoxTot5.Text = SetTot5.Value
        Timer4.Start()
    End Sub
 
    Private Sub ButtonSetTot6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSetTot6.Click
        Timer4.Stop()
        Dim addresses(2) As Integer
        Dim values() As Byte = {}
        addresses(0) = Convert.ToInt32(SetTot6.Value)
        mRtu.Write_Single_Register(7, addresses(0))
        TextBoxTot6.Text = SetTot6.Value
        Timer4.Start()
    End Sub

    Private Sub ButtonSetTot7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSetTot7.Click
        Timer4.Stop()
        Dim addresses(2) As Integer
        Dim values() As Byte = {}
        addresses(0) = Convert.ToInt32(SetTot7.Value)
        mRtu.Write_Single_Register(8, addresses(0))
        TextBoxTot7.Text = SetTot7.Value
        Timer4.Start()
    End Sub

    Private Sub ButtonSetTot8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSetTot8.Click
        Timer4.Stop()
        Dim addresses(2) As Integer
        Dim values() As Byte = {}
        addresses(0) = Convert.ToInt32(SetTot8.Value)
        mRtu.Write_Single_Register(9, addresses(0))
        TextBoxTot8.Text = SetTot8.Value
        Timer4.Start()
    End Sub

    Private Sub ButtonSetTot9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSetTot9.Click
        Timer4.Stop()
        Dim addresses(2) As Integer
        Dim values() As Byte = {}
        ' Totalizers 9 and 10 span two registers: addresses(0) holds the low 16 bits and
        ' addresses(1) the high 16 bits, written in that order from register 10.
        If (SetTot9.Value >= 0) Then
            ' E.g. 70000 gives a low word of 4464 and a high word of 1; the division is exact
            ' because the masked value is a multiple of 65536.
            addresses(0) = Convert.ToInt64(SetTot9.Value) And 65535
            addresses(1) = (Convert.ToInt64(SetTot9.Value) And -65536) / 65536
        Else
            Dim v As Int64 = Convert.ToInt64(SetTot9.Value)
            ' Adding 2^32 turns a negative value into its 32-bit two's complement form, e.g. -1
            ' becomes 4294967295, giving 65535 in both words.
            v = v + 4294967296
            addresses(0) = (v And 65535)
            addresses(1) = (v And -65536) / 65536
        End If
        mRtu.Write_Multiple_Register(10, 2, addresses)
        TextBoxTot9.Text = SetTot9.Value
        Timer4.Start()
    End Sub

    Private Sub ButtonSetTot10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSetTot10.Click
        Timer4.Stop()
        Dim addresses(2) As Integer
        Dim values() As Byte = {}
        ' Same split as ButtonSetTot9_Click, but the two words start at holding register 12.
        If (SetTot10.Value >= 0) Then
            addresses(0) = Convert.ToInt64(SetTot10.Value) And 65535
            addresses(1) = (Convert.ToInt64(SetTot10.Value) And -65536) / 65536
        Else
            Dim v As Int64 = Convert.ToInt64(SetTot10.Value)
            v = v + 4294967296
            addresses(0) = (v And 65535)
            addresses(1) = (v And -65536) / 65536
        End If
        mRtu.Write_Multiple_Register(12, 2, addresses)
        TextBoxTot10.Text = SetTot10.Value
        Timer4.Start()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The designer components container is disposed only on an explicit dispose, not during
        ' finalization, before the base form releases its own resources.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
