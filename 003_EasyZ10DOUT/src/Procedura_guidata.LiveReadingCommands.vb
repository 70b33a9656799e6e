' Drives a step-by-step setup wizard for a device reached over a serial Modbus link, and shows the
' device's live state. A shared integer `stato` names the current wizard step. Each button handler
' sets it, enables or disables the Back and Next buttons, and calls nuovaTab to show the matching
' page; showHelp also uses `stato` as its help-keyword key. Timer4 polls the device once per tick:
' it opens the chosen COM port, checks that the device answers, reads a few holding registers and
' paints their bits onto LED pictures, labels and a voltage box. Timer2 keeps the COM port list
' current. The constructor must build the INI path before anything else, because language, work
' folder, help keywords and the update source are all read from that file.
Imports Controlli, System.IO.Ports, System.IO

Partial Public Class Procedura_guidata
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Serial port wrapper shared by the polling tick. It is opened at the start of each tick,
    ''' handed to mRtu, and closed again at the end or in the Catch, so no tick leaves it open.
    ''' </summary>
    Dim mCom As New Controlli.clsSeriale
    ''' <summary>
    ''' Modbus client that issues register reads over mCom; each tick sets its retries, slave
    ''' address and timeout again from the form's controls.
    ''' </summary>
    Dim mRtu As New Controlli.clsModbus

    ''' <summary>
    ''' Runs one complete read cycle per tick and moves pBarReading through 0, 20, 40, 60, 80 and
    ''' 100 as each register group is done. Any exception ends the cycle in the Catch.
    ''' </summary>
    Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick
        Try

            Dim baud As String

            ' The baud combo item text carries a unit after a space, so only the text before the
            ' first space is kept; for example "9600 bps" becomes "9600". An item with no space
            ' makes Substring throw, which ends the tick in the Catch.
            baud = cmbModbusBaud.Items(cmbModbusBaud.SelectedIndex)
            baud = baud.Substring(0, baud.IndexOf(" "))

            Dim parita As System.IO.Ports.Parity
            ' Maps the parity combo by position: index 0 is None, index 2 is Even, and any other
            ' index, including 1, is Odd.
            If cmbModbusParity.SelectedIndex = 0 Then
                parita = Parity.None
            ElseIf cmbModbusParity.SelectedIndex = 2 Then
                parita = Parity.Even
            Else
                parita = Parity.Odd
            End If

            ' Opens the selected port with 8 data bits, one stop bit and no handshake, then binds
            ' it to the Modbus client before the retry count, address and timeout are set.
            mCom.Serial_Open(cmbModbusCom.Items(cmbModbusCom.SelectedIndex), baud, parita, 8, StopBits.One, 300, Handshake.None)
            mRtu.Modbus_setSerial(mCom)
            mRtu.nRetry = 3
            mRtu.Address = numModbusAddr.Value
            mRtu.Timeout = 1000

            ' Eseguo una verifica connessione per conoscere lo stato attuale del dispositivo
            If checkConnected(cmbModbusCom.Items(cmbModbusCom.SelectedIndex), baud, parita, numModbusAddr.Value) = False Then
                ' The device did not answer with these settings. Polling stops so the message is
                ' not repeated every tick, the wizard returns to step 1 and both navigation
                ' buttons are disabled until the user picks a new path.
                Timer4.Stop()
                visualizzaMsg(My.Resources.CambioParModbus)

                txtStato.Text = My.Resources.StNonConnesso
                stato = 1

                txtStato.Text = My.Resources.StNonConnesso
                btnAvanti.Enabled = False
                btnIndietro.Enabled = False
                nuovaTab()
                Return
            End If

            ' Closes the port if checkConnected left it open, before the register reads start.
            If mCom.Serial_isOpen() Then mCom.Serial_Close()

            ' Leggo le informazioni
            Dim values(-1) As Integer

            pBarReading.Value = 0

            ' ----------------------
            ' INFORMAZIONI PRIMARIE
            ' ----------------------
            Dim val(1) As Integer

            ' Register 2 holds ten status flags in bits 0 to 9, one per Stato LED. For example a
            ' value of 5 (bits 0 and 2) lights LEDs 1 and 3 and turns the other eight off.
            val = mRtu.Read_Holding_Registers(2, 1)
            ' rcvModbusError handles an empty reply; if val(0) then cannot be indexed, the
            ' exception ends the tick in the Catch, which closes the port.
            If val.Length = 0 Then rcvModbusError(Nothing)

            ' BitÓ è lo Stato (rosso) 1
            If (val(0) And 1) = 0 Then
                PictureBoxStato1.BackgroundImage = My.Resources.led_spento
            Else
                PictureBoxStato1.BackgroundImage = My.Resources.led_acceso
            End If

            ' Bit1 è lo Stato (rosso) 2
            If (val(0) And 2) = 0 Then
                PictureBoxStato2.BackgroundImage = My.Resources.led_spento
            Else
                PictureBoxStato2.BackgroundImage = My.Resources.led_acceso
            End If
            ' Bit2 è lo Stato (rosso) 3
            If (val(0) And 4) = 0 Then
                PictureBoxStato3.BackgroundImage = My.Resources.led_spento
            Else
                PictureBoxStato3.BackgroundImage = My.Resources.led_acceso
            End If
            ' Bit3 è lo Stato (rosso) 4
            If (val(0) And 8) = 0 Then
                PictureBoxStato4.BackgroundImage = My.Resources.led_spento
            Else
                PictureBoxStato4.BackgroundImage = My.Resources.led_acceso
            End If
            ' Bit4 è lo Stato (rosso) 5
            If (val(0) And 16) = 0 Then
                PictureBoxStato5.BackgroundImage = My.Resources.led_spento
            Else
                PictureBoxStato5.BackgroundImage = My.Resources.led_acceso
            End If
            ' Bit5 è lo Stato (rosso) 6
            If (val(0) And 32) = 0 Then
                PictureBoxStato6.BackgroundImage = My.Resources.led_spento
            Else
                PictureBoxStato6.BackgroundImage = My.Resources.led_acceso
            End If
            ' Bit6 è lo Stato (rosso) 7
            If (val(0) And 64) = 0 Then
                PictureBoxStato7.BackgroundImage = My.Resources.led_spento
            Else
                PictureBoxStato7.BackgroundImage = My.Resources.led_acceso
            End If
            ' Bit7 è lo Stato (rosso) 8
            If (val(0) And 128) = 0 Then
                PictureBoxStato8.BackgroundImage = My.Resources.led_spento
            Else
                PictureBoxStato8.BackgroundImage = My.Resources.led_acceso
            End If
            ' Bit8 è lo Stato (rosso) 9
            If (val(0) And 256) = 0 Then
                PictureBoxStato9.BackgroundImage = My.Resources.led_spento

            Else
                PictureBoxStato9.BackgroundImage = My.Resources.led_acceso
            End If
            ' Bit9 è lo Stato (rosso) 10
            If (val(0) And 512) = 0 Then
                PictureBoxStato10.BackgroundImage = My.Resources.led_spento
            Else
                PictureBoxStato10.BackgroundImage = My.Resources.led_acceso
            End If

            pBarReading.Value = 20
            ' Lo Stato dei led è anche disponibile nella coil 14
            Dim valc() As Integer = mRtu.Read_Holding_Registers(14, 1)
            If valc.Length = 0 Then rcvModbusError(Nothing)

            ' Bit è lo Stato (Corto Circuito) verde 1
            If valc(0) And 1 Then
                PictureBoxCortocircuito1.Visible = True
                LabelCortocircuito1.Visible = True
            Else
                PictureBoxCortocircuito1.Visible = False
                LabelCortocircuito1.Visible = False
            End If

            ' Bit è lo Stato (Corto Circuito) verde 2
            If valc(0) And 2 Then
                PictureBoxCortocircuito2.Visible = True
                LabelCortocircuito2.Visible = True
            Else
                PictureBoxCortocircuito2.Visible = False
                LabelCortocircuito2.Visible = False
            End If
            ' Bit è lo Stato (Corto Circuito) verde 3
            If valc(0) And 4 Then
                PictureBoxCortocircuito3.Visible = True
                LabelCortocircuito3.Visible = True
            Else
                PictureBoxCortocircuito3.Visible = False
                LabelCortocircuito3.Visible = False
            End If
            ' Bit è lo Stato (Corto Circuito) verde 4
            If valc(0) And 8 Then
                PictureBoxCortocircuito4.Visible = True
                LabelCortocircuito4.Visible = True
            Else
                PictureBoxCortocircuito4.Visible = False
                LabelCortocircuito4.Visible = False
            End If
            ' Bit è lo Stato (Corto Circuito) verde 5
            If valc(0) And 16 Then
                PictureBoxCortocircuito5.Visible = True
                LabelCortocircuito5.Visible = True
            Else
                PictureBoxCortocircuito5.Visible = False
                LabelCortocircuito5.Visible = False
            End If
            ' Bit è lo Stato (Corto Circuito) verde 6
            If valc(0) And 32 Then
                PictureBoxCortocircuito6.Visible = True
                LabelCortocircuito6.Visible = True
            Else
                PictureBoxCortocircuito6.Visible = False
                LabelCortocircuito6.Visible = False
            End If
            ' Bit è lo Stato (Corto Circuito) verde 7
            If valc(0) And 64 Then
                PictureBoxCortocircuito7.Visible = True
                LabelCortocircuito7.Visible = True
            Else
                PictureBoxCortocircuito7.Visible = False
                LabelCortocircuito7.Visible = False
            End If
            ' Bit è lo Stato (Corto Circuito) verde 8
            If valc(0) And 128 Then
                PictureBoxCortocircuito8.Visible = True
                LabelCortocircuito8.Visible = True
            Else
                PictureBoxCortocircuito8.Visible = False
                LabelCortocircuito8.Visible = False
            End If
            ' Bit è lo Stato (Corto Circuito) verde 9
            If valc(0) And 256 Then
                PictureBoxCortocircuito9.Visible = True
                LabelCortocircuito9.Visible = True
            Else
                PictureBoxCortocircuito9.Visible = False
                LabelCortocircuito9.Visible = False
            End If
            ' Bit è lo Stato (Corto Circuito) verde 10
            If valc(0) And 512 Then
                PictureBoxCortocircuito10.Visible = True
                LabelCortocircuito10.Visible = True
            Else
                PictureBoxCortocircuito10.Visible = False
                LabelCortocircuito10.Visible = False
            End If

            pBarReading.Value = 40
            ' Lo Stato degli ingressi è disponibile nella coil 3
            Dim valr() As Integer = mRtu.Read_Holding_Registers(3, 1)
            If valr.Length = 0 Then rcvModbusError(Nothing)

            ' Bit é lo Stato (verde) 1
            If (valr(0) And 1) = 0 Then
                PictureBoxCortocircuito1.BackgroundImage = My.Resources.led_spento
            Else
                PictureBoxCortocircuito1.BackgroundImage = My.Resources.led_acceso
            End If

            ' Bit1 è lo Stato (verde) 2
            If (valr(0) And 2) = 0 Then
                PictureBoxCortocircuito2.BackgroundImage = My.Resources.led_spento
            Else
                PictureBoxCortocircuito2.BackgroundImage = My.Resources.led_acceso
            End If
            ' Bit2 è lo Stato (verde) 3
            If (valr(0) And 4) = 0 Then
                PictureBoxCortocircuito3.BackgroundImage = My.Resources.led_spento
            Else
                PictureBoxCortocircuito3.BackgroundImage = My.Resources.led_acceso
            End If
            ' Bit 3 è lo Stato (verde) 4
            If (valr(0) And 8) = 0 Then
                PictureBoxCortocircuito4.BackgroundImage = My.Resources.led_spento
            Else
                PictureBoxCortocircuito4.BackgroundImage = My.Resources.led_acceso
            End If
            ' Bit4 è lo Stato (verde) 5
            If (valr(0) And 16) = 0 Then
                PictureBoxCortocircuito5.BackgroundImage = My.Resources.led_spento
            Else
                PictureBoxCortocircuito5.BackgroundImage = My.Resources.led_acceso
            End If
            ' Bit5 è lo Stato (verde) 6
            If (valr(0) And 32) = 0 Then
                PictureBoxCortocircuito6.BackgroundImage = My.Resources.led_spento
            Else
                PictureBoxCortocircuito6.BackgroundImage = My.Resources.led_acceso
            End If
            ' Bit6 è lo Stato (verde) 7
            If (valr(0) And 64) = 0 Then
                PictureBoxCortocircuito7.BackgroundImage = My.Resources.led_spento
            Else
                PictureBoxCortocircuito7.BackgroundImage = My.Resources.led_acceso
            End If
            ' Bit7 è lo Stato (verde) 8
            If (valr(0) And 128) = 0 Then
                PictureBoxCortocircuito8.BackgroundImage = My.Resources.led_spento
            Else
                PictureBoxCortocircuito8.BackgroundImage = My.Resources.led_acceso
            End If
            ' Bit8 è lo Stato (verde) 9
            If (valr(0) And 256) = 0 Then
                PictureBoxCortocircuito9.BackgroundImage = My.Resources.led_spento
            Else
                PictureBoxCortocircuito9.BackgroundImage = My.Resources.led_acceso
            End If
            ' Bit9 è lo Stato (verde) 10
            If (valr(0) And 512) = 0 Then
                PictureBoxCortocircuito10.BackgroundImage = My.Resources.led_spento
            Else
                PictureBoxCortocircuito10.BackgroundImage = My.Resources.led_acceso
            End If


            pBarReading.Value = 60

            ' Register 8 holds the supply voltage in tenths; for example a raw value of 243 is
            ' shown as 24.3.
            Dim valt() As Integer = mRtu.Read_Holding_Registers(8, 1)
            If valt.Length = 0 Then rcvModbusError(Nothing)
            Dim tV As Single
            ' The / operator divides in floating point, so no tenths are lost before CSng.
            ' Assigning the Single to Text formats it with the thread culture set in the
            ' constructor, so the decimal separator follows the chosen language.
            tV = CSng(valt(0) / 10)
            TextBoxTensione.Text = tV

            ' Register 11 carries the low-input-voltage flag in bit 1 (value 2); the indicator and
            ' its label are shown only while that bit is set.
            Dim valv() As Integer = mRtu.Read_Holding_Registers(11, 1)
            If valv.Length = 0 Then rcvModbusError(Nothing)

            pBarReading.Value = 80
            'Bit 1 Tensione Bassa Ingresso
            If (valv(0) And 2) = 0 Then
                LabelTensioneBassa.Visible = False
                PictureBoxTensioneBassa.Visible = False
            Else
                LabelTensioneBassa.Visible = True
                PictureBoxTensioneBassa.Visible = True
                ' Register 1 is read only when the low-voltage flag is set, and its bit 6 (value
                ' 64) decides whether the indicator is drawn lit.
                Dim valk() As Integer = mRtu.Read_Holding_Registers(1, 1)
                If valk.Length = 0 Then rcvModbusError(Nothing)

                ' Bit6 è lo Stato 7
                If (valk(0) And 64) = 0 Then
                    PictureBoxTensioneBassa.BackgroundImage = My.Resources.led_spento
                Else
                    PictureBoxTensioneBassa.BackgroundImage = My.Resources.led_acceso
                End If
            End If


            pBarReading.Value = 100
            ' A full cycle succeeded; the port is closed so the next tick can reopen it with
            ' whatever settings the combos then hold.
            mCom.Serial_Close()

        Catch ex As Exception
            ' Any failure during the cycle only closes the port, with no message. The Catch does
            ' not stop Timer4, so the next tick tries the whole cycle again.
            If mCom.Serial_isOpen Then mCom.Serial_Close()

        End Try
    End Sub

    ''' <summary>
    ''' Asks the user to confirm quitting. Setting e.Cancel keeps the form open when the user
    ''' declines.
    ''' </summary>
    Private Sub Procedura_guidata_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If Not visualizzaConfermaMsg(My.Resources.FinePrg) Then
            e.Cancel = True
            Return
        End If
    End Sub
    ''' <summary>
    ''' Replaces the whole menu strip with a single entry, FileToolStripMenuItem1, removing every
    ''' other top-level menu.
    ''' </summary>
    Public Sub EasySetupInit()
        MenuStrip1.Items.Clear()
        MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem1})

    End Sub


    ''' <summary>
    ''' Starts as an empty array rather than Nothing, so Length can be read before any pages are
    ''' added.
    ''' </summary>
    Public tabs As TabPage() = {}
    Public Sub New()

        ''La variabile inifile è necessaria per individuare le costanti globali tra cui il nome del file di configurazione e le chiavi operative
        inifile = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        ' Builds the INI path under the user's Documents folder from two fixed folder names and a
        ' fixed file name.
        inifile = System.IO.Path.Combine(inifile, "Dratefen")
        inifile = System.IO.Path.Combine(inifile, "Easy_Z_10DOUT")
        inifile = System.IO.Path.Combine(inifile, "Easy_Z_10DOUT.ini")

        ' Reads the language code, defaulting to "en". If the read fails or the code is not a
        ' valid culture name, CreateSpecificCulture throws and the Catch falls back to "en". Both
        ' cultures are set before InitializeComponent, so the form loads its localized resources
        ' and formats numbers in that language.
        Try
            cult = clsINI.INI_LEGGI(inifile, sezGenerale, keyLang, "en")
            System.Threading.Thread.CurrentThread.CurrentCulture = System.Globalization.CultureInfo.CreateSpecificCulture(cult)
            System.Threading.Thread.CurrentThread.CurrentUICulture = System.Globalization.CultureInfo.CreateSpecificCulture(cult)
        Catch ex As Exception
            cult = "en"
            System.Threading.Thread.CurrentThread.CurrentCulture = System.Globalization.CultureInfo.CreateSpecificCulture(cult)
            System.Threading.Thread.CurrentThread.CurrentUICulture = System.Globalization.CultureInfo.CreateSpecificCulture(cult)
        End Try
        InitializeComponent()

        ' Turns on double-buffered, fully user-painted drawing to cut flicker while the LED images
        ' change on every tick; UpdateStyles applies the new styles at once.
        Me.SetStyle(ControlStyles.EnableNotifyMessage Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint, True)
        Me.UpdateStyles()
        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().

    End Sub
   
    ''' <summary>
    ''' Opens the folder dialog on the stored work folder. The new folder is written back to the INI
    ''' only when the user confirms with OK, so cancelling keeps the old value both in memory and on
    ''' disk.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        wkdir = clsINI.INI_LEGGI(inifile, sezGenerale, keyWkDir, "")
        Dim dlgFld As New FolderBrowserDialog
        dlgFld.Description = My.Resources.WorkDir
        dlgFld.SelectedPath = wkdir
        If dlgFld.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            wkdir = dlgFld.SelectedPath
            clsINI.INI_SCRIVI(inifile, sezGenerale, keyWkDir, wkdir)
        End If
    End Sub

    ''' <summary>
    ''' Stops only the automatic-search timer, returns to step 1 and disables both navigation
    ''' buttons, leaving Timer2 and Timer4 as they were.
    ''' </summary>
    Private Sub btnStopRicAut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStopRicAut.Click
        ' Fermi tutti i timer
        Timer3.Stop()
        stato = 1

        'Torno in ottimizzando
        txtStato.Text = My.Resources.StNonConnesso

        nuovaTab()

        btnIndietro.Enabled = False
        btnAvanti.Enabled = False
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        showHelp()

    End Sub

    ''' <summary>
    ''' Stops all three timers, so no polling or port refresh runs on the start page. It then
    ''' returns to step 1 with both navigation buttons enabled.
    ''' </summary>
    Private Sub ButtonHome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonHome.Click
        'Fermo i timer
        Timer4.Stop()
        Timer3.Stop()
        Timer2.Stop()

        stato = 1

        txtStato.Text = My.Resources.StNonConnesso

        btnAvanti.Enabled = True
        btnIndietro.Enabled = True

        nuovaTab()
    End Sub
    ''' <summary>
    ''' Takes the characters at positions 1, 2 and 3 as major, minor and build, skips the first
    ''' character and sets revision to 0; for example "v123" gives 1.2.3.0. Each part is a single
    ''' digit, and a string shorter than four characters makes Substring throw.
    ''' </summary>
    Private Function convertVersionDratefen(ByVal s As String) As Version
        Return New Version(s.Substring(1, 1), s.Substring(2, 1), s.Substring(3, 1), 0)
    End Function
    ''' <summary>
    ''' Reads an XML file whose path comes from the INI. The root element's name must match a second
    ''' INI value; otherwise no version is read. Inside the root, text is taken from the most recent
    ''' "version" and "url" elements. The running assembly version is compared with the parsed one:
    ''' if the running version is lower, the user is asked and the URL is opened.
    ''' Version.CompareTo(Nothing) returns a positive value, so a file with no version element
    ''' reports "up to date".
    ''' </summary>
    Private Sub checkVersione()
        Dim upVersion As System.Version = Nothing
        Dim upUrl As String = ""
        Dim xmlrd As System.Xml.XmlTextReader = Nothing
        Try
            Dim upfilename As String = clsINI.INI_LEGGI(inifile, sezGenerale, keyUpdate, "")
            xmlrd = New System.Xml.XmlTextReader(upfilename)
            ' DTDs are ignored, so a DOCTYPE in the update file does not stop parsing.
            xmlrd.DtdProcessing = System.Xml.DtdProcessing.Ignore
            xmlrd.MoveToContent()
            Dim CurElement As String = ""
            ' CurElement remembers the last opened element, so the following text node can be
            ' attributed to it; text under any other element is skipped.
            If xmlrd.NodeType = System.Xml.XmlNodeType.Element And xmlrd.Name = clsINI.INI_LEGGI(inifile, sezGenerale, keyUpdateName, "") Then
                While (xmlrd.Read())
                    If xmlrd.NodeType = System.Xml.XmlNodeType.Element Then
                        CurElement = xmlrd.Name
                    ElseIf xmlrd.NodeType = System.Xml.XmlNodeType.Text And xmlrd.HasValue Then
                        If CurElement = "version" Then
                            upVersion = convertVersionDratefen(xmlrd.Value)
                        ElseIf CurElement = "url" Then
                            upUrl = xmlrd.Value
                        End If
                    End If
                End While
            End If

            xmlrd.Close()
            If System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.CompareTo(upVersion) < 0 Then
                If visualizzaConfermaMsg(My.Resources.nuovaVersione) Then
                    Process.Start(upUrl)
                End If
            Else
                visualizzaMsg(My.Resources.versioneAggiornata)
            End If
        Catch ex As Exception
            visualizzaMsgErrore(My.Resources.Aggiornamento, ex)
        Finally
            ' Covers the exception path, where the Close inside the Try is not reached.
            If xmlrd IsNot Nothing Then xmlrd.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Switches between two layouts by cmbMBon. Index 0 hides all ten switch-address labels and
    ''' pictures and shows the baud and address labels; any other index does the opposite.
    ''' </summary>
    Private Sub stato6()

        If cmbMBon.SelectedIndex = 0 Then
            labelSwitchAddr1.Visible = False
            labelSwitchAddr2.Visible = False
            labelSwitchAddr3.Visible = False
            labelSwitchAddr4.Visible = False
            labelSwitchAddr5.Visible = False
            labelSwitchAddr6.Visible = False
            labelSwitchAddr7.Visible = False
            labelSwitchAddr8.Visible = False
            labelSwitchAddr9.Visible = False
            labelSwitchAddr10.Visible = False
            picSwitchAddr1.Visible = False
            picSwitchAddr2.Visible = False
            picSwitchAddr3.Visible = False
            picSwitchAddr4.Visible = False
            picSwitchAddr5.Visible = False
            picSwitchAddr6.Visible = False
            picSwitchAddr7.Visible = False
            picSwitchAddr8.Visible = False
            picSwitchAddr9.Visible = False
            picSwitchAddr10.Visible = False
            LabelBaud.Visible = True
            LabelAddr.Visible = True
        Else
            labelSwitchAddr1.Visible = True
            labelSwitchAddr2.Visible = True
            labelSwitchAddr3.Visible = True
            labelSwitchAddr4.Visible = True
            labelSwitchAddr5.Visible = True
            labelSwitchAddr6.Visible = True
            labelSwitchAddr7.Visible = True
            labelSwitchAddr8.Visible = True
            labelSwitchAddr9.Visible = True
            labelSwitchAddr10.Visible = True
            picSwitchAddr1.Visible = True
            picSwitchAddr2.Visible = True
            picSwitchAddr3.Visible = True
            picSwitchAddr4.Visible = True
            picSwitchAddr5.Visible = True
            picSwitchAddr6.Visible = True
            picSwitchAddr7.Visible = True
            picSwitchAddr8.Visible = True
            picSwitchAddr9.Visible = True
            picSwitchAddr10.Visible = True
            LabelBaud.Visible = False
            LabelAddr.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Opens the help file that sits beside the executable. The keyword comes from the INI section
    ''' sezHelp followed by the culture code, with the current step number as the key; for example
    ''' step 11 in "en" looks up key "11" in that section. If that fails, the file opens with no
    ''' keyword.
    ''' </summary>
    Private Sub showHelp()
        Dim sfileHelp As String = Path.Combine(Path.GetDirectoryName(Application.ExecutablePath), My.Resources.HelpFile)
        Dim str As String
        'Visualizzo l'aiuto richiesto.
        Try
            str = clsINI.INI_LEGGI(inifile, sezHelp & cult, String.Format("{0}", stato), "")
            Help.ShowHelp(Me, sfileHelp, HelpNavigator.KeywordIndex, str)
        Catch ex As Exception
            Help.ShowHelp(Me, sfileHelp)

        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the COM port list sorted and then reversed, so the order runs from highest to
    ''' lowest string; for example COM1, COM10 and COM3 become COM3, COM10, COM1. The earlier
    ''' selection is restored by position, not by name. If the index is out of range for the new
    ''' list, the exception is swallowed by the empty Catch.
    ''' </summary>
    Private Sub Timer2_action()
        Try
            Dim cmbIndex As Integer = cmbModbusCom.SelectedIndex
            Dim vCom() As String = mCom.Get_Serial()
            System.Array.Sort(Of String)(vCom)
            System.Array.Reverse(vCom)
            cmbModbusCom.Items.Clear()
            For i As Integer = 0 To vCom.Length - 1
                cmbModbusCom.Items.Add(vCom(i))
            Next
            If vCom.Length > 0 Then cmbModbusCom.SelectedIndex = cmbIndex
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Timer2_Tick_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        Timer2_action()
    End Sub

    ''' <summary>
    ''' Jumps to wizard step 8; only Back stays enabled.
    ''' </summary>
    Private Sub btnModCfg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModCfg.Click
        stato = 8
        btnAvanti.Enabled = False
        btnIndietro.Enabled = True
        nuovaTab()
    End Sub

    ''' <summary>
    ''' Returns to wizard step 7 with only Back enabled.
    ''' </summary>
    Private Sub ButtonTornaMenuCfg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonTornaMenuCfg.Click
        stato = 7
        btnAvanti.Enabled = False
        btnIndietro.Enabled = True
        nuovaTab()
    End Sub

    Private Sub LinguaToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LinguaToolStripMenuItem1.Click
        cambiaLingua(True)
    End Sub

    Private Sub ControllaAggiornamentoToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ControllaAggiornamentoToolStripMenuItem1.Click
        checkVersione()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Enters manual search (step 11) with parity None and the baud index chosen from the two
    ''' fields, both of which start at 4. The port list is filled at once instead of waiting for
    ''' Timer2's first tick, and offline mode is cleared.
    ''' </summary>
    Private Sub btnRicercaMan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRicercaMan.Click
        stato = 11
        nuovaTab()
        btnIndietro.Enabled = True
        btnAvanti.Enabled = True

        cmbModbusParity.SelectedIndex = 0
        cmbModbusBaud.SelectedIndex = IIf(defaultBaudRateIndex = lastBaudRateIndex, defaultBaudRateIndex, lastBaudRateIndex)
        Timer2_action() ' Aggiornamento Com Port
        Timer2.Start() ' Timer2 Aggiorna Com Port ogni 5s

        setOffline(False)
    End Sub

    ''' <summary>
    ''' In offline mode, a device must first be found by ricercaOffline, or the send is refused with
    ''' a message.
    ''' </summary>
    Private Sub btn_sendClone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_sendClone.Click

        If offline AndAlso Not ricercaOffline() Then
            visualizzaMsg(My.Resources.impostaAddrModbus1)
            Return
        End If

        ' Enables Modbus and copies the chosen address into the new-address field before
        ' sendModbus runs, because that call uses the form's current settings.
        cmbMBon.SelectedIndex = 1 ' Abilito Modbus

        NumericUpDownModbusNewAddr.Value = numAddrSendMult.Value ' Imposto indirizzo Modbus

        pBarMult.Value = 0
        pBarMult.Visible = True
        Dim inviato As Boolean = sendModbus(pBarMult, True)
        pBarMult.Value = 0
        pBarMult.Visible = False
        ' When the send fails, the wizard goes back to step 1 with parity None and baud index 6,
        ' and restarts the port refresh so the user can search again.
        If Not inviato Then
            'Torno in ricerca automatica
            stato = 1

            'Torno in ottimizzando
            txtStato.Text = My.Resources.StNonConnesso

            'Ripristino la tab
            nuovaTab()
            btnIndietro.Enabled = True
            btnAvanti.Enabled = True

            cmbModbusParity.SelectedIndex = 0
            cmbModbusBaud.SelectedIndex = 6

            Timer2_action() ' Aggiornamento Com Port
            Timer2.Start() ' Timer2 Aggiorna Com Port ogni 5s
        End If

    End Sub


    ''' <summary>
    ''' Jumps to step 17, the multiple-send page; Next is disabled there.
    ''' </summary>
    Private Sub btnSendMultipleStrum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendMultipleStrum.Click
        stato = 17
        nuovaTab()
        btnIndietro.Enabled = True
        btnAvanti.Enabled = False
    End Sub

    ''' <summary>
    ''' The protocol group box can be edited only when cmbMBon is not at index 0.
    ''' </summary>
    Private Sub cmbMBon_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMBon.SelectedIndexChanged
        If cmbMBon.SelectedIndex = 0 Then
            DratefenGroupBoxProtocol.Enabled = False
        Else
            DratefenGroupBoxProtocol.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' In offline mode with no device found, the user is sent to step 6 to pick port settings.
    ''' Empty parity and baud selections are set to index 0 so Timer4 and the send code always have
    ''' an item to read. Otherwise the configuration is sent with pBar1 as the progress display, and
    ''' the result is not checked.
    ''' </summary>
    Private Sub Btn_InviaCfg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_InviaCfg.Click

        If offline AndAlso Not ricercaOffline() Then
            stato = 6
            nuovaTab()
            btnIndietro.Enabled = True
            btnAvanti.Enabled = False

            If cmbModbusParity.SelectedIndex = -1 Then cmbModbusParity.SelectedIndex = 0
            If cmbModbusBaud.SelectedIndex = -1 Then cmbModbusBaud.SelectedIndex = 0

            Timer2_action() ' Aggiornamento Com Port
            Timer2.Start() ' Timer2 Aggiorna Com Port ogni 5s

            Return
        End If

        pBar1.Value = 0
        pBar1.Visible = True
        sendModbus(pBar1, True)
        pBar1.Value = 0
        pBar1.Visible = False

    End Sub
    ''' <summary>
    ''' Turns a signed 16-bit register value into its unsigned form by adding 65536 to negatives;
    ''' for example -1 becomes 65535 and -32768 becomes 32768. Non-negative values pass through
    ''' unchanged.
    ''' </summary>
    Private Function Int32_To_UnsignedShort(ByVal val As Integer) As Integer
        If val < 0 Then
            Return 65536 + val
        Else
            Return val
        End If

    End Function

    ''' <summary>
    ''' Every change of the safety-timeout combo is handed to AggiornaTimeoutSicurezza.
    ''' </summary>
    Private Sub ComboBoxEnableTimeoutSicurezza_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEnableTimeoutSicurezza.SelectedIndexChanged
        AggiornaTimeoutSicurezza()
    End Sub

    ''' <summary>
    ''' Current wizard step. nuovaTab picks the page from it, and showHelp uses it as the help key;
    ''' 0 is its starting value.
    ''' </summary>
    Public stato As Integer = 0

    ''' <summary>
    ''' Baud combo positions used by manual search; both start at 4.
    ''' </summary>
    Private defaultBaudRateIndex As Integer = 4
    Private lastBaudRateIndex As Integer = 4
    ''' <summary>
    ''' Section and key name strings for the configuration: one default-state key and one
    ''' diagnostic-enable key per input, from 1 to 10, plus timing, power and Modbus settings.
    ''' </summary>
    Public sezMain As String = "CONFIGURATION"
    Public KeyInputDefault1 As String = "DEFAULT STATE INPUT1"
    Public KeyInputDefault2 As String = "DEFAULT STATE INPUT2"
    Public KeyInputDefault3 As String = "DEFAULT STATE INPUT3"
    Public KeyInputDefault4 As String = "DEFAULT STATE INPUT4"
    Public KeyInputDefault5 As String = "DEFAULT STATE INPUT5"
    Public KeyInputDefault6 As String = "DEFAULT STATE INPUT6"
    Public KeyInputDefault7 As String = "DEFAULT STATE INPUT7"
    Public KeyInputDefault8 As String = "DEFAULT STATE INPUT8"
    Public KeyInputDefault9 As String = "DEFAULT STATE INPUT9"
    Public KeyInputDefault10 As String = "DEFAULT STATE INPUT10"
    Public KeyDiagnosticInput1 As String = "ENABLE DIAGNOSTIC INPUT1"
    Public KeyDiagnosticInput2 As String = "ENABLE DIAGNOSTIC INPUT2"
    Public KeyDiagnosticInput3 As String = "ENABLE DIAGNOSTIC INPUT3"
    Public KeyDiagnosticInput4 As String = "ENABLE DIAGNOSTIC INPUT4"
    Public KeyDiagnosticInput5 As String = "ENABLE DIAGNOSTIC INPUT5"
    Public KeyDiagnosticInput6 As String = "ENABLE DIAGNOSTIC INPUT6"
    Public KeyDiagnosticInput7 As String = "ENABLE DIAGNOSTIC INPUT7"
    Public KeyDiagnosticInput8 As String = "ENABLE DIAGNOSTIC INPUT8"
    Public KeyDiagnosticInput9 As String = "ENABLE DIAGNOSTIC INPUT9"
    Public KeyDiagnosticInput10 As String = "ENABLE DIAGNOSTIC INPUT10"
    Public KeyRefreshTimeoutType As String = "REFRESH TIMEOUT TYPE"
    Public KeyPowerSupplyDiagnostic As String = "POWER SUPPLY DIAGNOSTIC"
    Public KeyLedFailType As String = "LED FAIL TYPE"
    Public KeyVoltageThreshold As String = "VOLTAGE THRESHOLD"
    Public KeyShortDelay As String = "SHORT DELAY"
    Public KeySafetyDelay As String = "SAFETY DELAY"
    Public keyModConfiguration As String = "MODBUS CONFIGURATION"
    Public keyModAddr As String = "MODBUS ADDRESS"
    Public keyModBaud As String = "MODBUS BAUD"
    Public keyModParity As String = "MODBUS PARITY"
    Public keyModResponse As String = "MODBUS RESPONSE"
    ''' <summary>
    ''' Work folder, loaded from and saved to the INI by ToolStripMenuItem1_Click.
    ''' </summary>
    Dim wkdir As String = ""

    'Velocità consigliata Modbus
    Private ra_values() As String = {"4,0,1-15", "0,0,1-15", "2,0,1-15", "6,0,1-15"}
    Private ra_index As Integer = 0
    Private ra_addr As Integer = 0
    Private ra_addr_max As Integer = 0
    Private ra_total As Integer = 0
    Private ra_tent As Integer = 0
    Private ra_newAddr As Boolean = True ' Il ciclo Timer3 è completo, incrementa indice
    ''' <summary>
    ''' When True, the send handlers first require ricercaOffline to locate a device;
    ''' btnRicercaMan_Click clears it through setOffline(False).
    ''' </summary>
    Private offline As Boolean = False
    Friend WithEvents TabPage10 As New DratefenTabPage

End Class
