' Holds the guided setup wizard's startup, navigation and device-probing logic, shown as one tab
' page at a time. The integer stato picks the visible page: FormProceduraGuidata_Load moves every
' designer page into the tabs array, and nuovaTab then shows tabs(stato), so page order must match
' the state numbers listed under "Gestione Stato". The Next, Back and action buttons set stato,
' swap the page and enable or disable navigation, branching on device (0 T121, 1 T120, 2 K120,
' otherwise K121) to reach that model's pages, loaders and timers. checkConnected probes a serial
' port over Modbus RTU and fills device, fw and snc, which the status bar and later pages read.
' The helpers at the top convert 16-bit register pairs to and from floats and signed integers.
Imports System.IO
Imports System.IO.Ports
Imports EasyLP.clsINI
Imports EasyLP.frmVisualizzaMessaggio
Partial Public Class FormProceduraGuidata
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Section and key names shared by the INI reads and writes. The GENERAL section holds the
    ''' working folder and the language code.
    ''' </summary>
    Public Shared sezGenerale As String = "GENERAL"
    Public Shared sezHelp As String = "HELP-" ' Help-[lang]
    Public Shared keyUpdate As String = "UPDATE"
    Public Shared keyUpdateName As String = "UPDATE-NAME"
    Public Shared keyWkDir As String = "WORKING DIR"
    Public Shared keyLang As String = "LANGUAGE"

    ''' <summary>
    ''' Sensor tables are kept in separate sections for T121 and K121, and both are loaded when the
    ''' form opens.
    ''' </summary>
    Public Shared sezSensori As String = "SENSORS-T121"
    Public Shared sezSensoriK121 As String = "SENSORS-K121"
    Public Shared keyType As String = "TYPE"
    Public Shared keyFile As String = "FILE"
    Public Shared keyScaleMin As String = "SCALEMIN"
    Public Shared keyScaleMax As String = "SCALEMAX"
    Public Shared keyPunti As String = "PUNTI"
    Public Shared keyPuntiCJC As String = "CJCPUNTI"

    Public Shared sezTags As String = "TAGS"

    ''' <summary>
    ''' Default configuration files sit beside the executable, one per model, with the same
    ''' extensions that the open dialogs in btnLoadFile_Click filter on. btnNuovaCfg_Click loads
    ''' them to start a new configuration.
    ''' </summary>
    Public Shared defaultT121INI As String = Path.Combine(System.IO.Path.GetDirectoryName(Application.ExecutablePath), "default.t121")
    Public Shared defaultT120INI As String = Path.Combine(System.IO.Path.GetDirectoryName(Application.ExecutablePath), "default.t120")
    Public Shared defaultK120INI As String = Path.Combine(System.IO.Path.GetDirectoryName(Application.ExecutablePath), "default.k120rtd")
    Public Shared defaultK121INI As String = Path.Combine(System.IO.Path.GetDirectoryName(Application.ExecutablePath), "default.k121")
    ''' <summary>
    ''' Keys used inside a configuration file to store each setup field.
    ''' </summary>
    Public Shared keySensor As String = "SENSOR"
    Public Shared keyUnitSensor As String = "SENSOR UNIT"
    Public Shared keyNfili As String = "NWIRES"
    Public Shared keyOffset As String = "OFFSET"
    Public Shared keyInizioScala As String = "START SCALE"
    Public Shared keyFondoScala As String = "END SCALE"
    Public Shared keyCJC As String = "CJC"
    Public Shared keyOutInv As String = "OUTINV"
    Public Shared keyOutOver As String = "OUTOVER"
    Public Shared keyOutFault As String = "OUTFAULT"
    Public Shared keyNewFw As String = "NEW_FW"
    Public Shared keymAOut_on_fail As String = "mA_OUTFAULT"
    Public Shared keyFilter As String = "FILTER"
    Public Shared keyJ3open As String = "J3OPEN"
    Public Shared keySensorOhm As String = "SENSOR RTD OHM"
    Public Shared keyInputFilter As String = "FILTER 50/60Hz"

    ''' <summary>
    ''' The language must be applied to the thread before InitializeComponent, so the form's
    ''' localized resources load in the chosen culture.
    ''' </summary>
    Public Sub New()

        ' Inizializza!
        inifile = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "Dratefen\EasyLP\", "EasyLP.ini")
        ' The per-user Documents copy of the INI takes priority, and the shared public Documents
        ' copy is used only when the per-user file is absent.
        If (File.Exists(inifile) = False) Then
            inifile = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonDocuments), "Dratefen\EasyLP\", "EasyLP.ini")
        End If

        ' leggi dal file la lingua
        Try
            ' Any failure, such as an unreadable file or a code that CreateSpecificCulture
            ' rejects, falls back to English in the Catch block.
            cult = INI_LEGGI(inifile, sezGenerale, keyLang, "en")
            Threading.Thread.CurrentThread.CurrentCulture = Globalization.CultureInfo.CreateSpecificCulture(cult)
            Threading.Thread.CurrentThread.CurrentUICulture = Globalization.CultureInfo.CreateSpecificCulture(cult)
        Catch ex As Exception
            cult = "en"
            Threading.Thread.CurrentThread.CurrentCulture = Globalization.CultureInfo.CreateSpecificCulture(cult)
            Threading.Thread.CurrentThread.CurrentUICulture = Globalization.CultureInfo.CreateSpecificCulture(cult)
        End Try


        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Trims the menu bar to the File menu alone.
    ''' </summary>
    Public Sub EasySetupInit()
        MenuStrip1.Items.Clear()
        MenuStrip1.Items.AddRange(New ToolStripItem() {FileToolStripMenuItem})

    End Sub

#Region "Funzioni di traduzione"

    ''' <summary>
    ''' Rebuilds an IEEE single from two registers, high word at ind and low word at ind+1, laid out
    ''' little-endian for BitConverter. Example: reply(ind)=&amp;H3F80 and reply(ind+1)=0 give bytes
    ''' {0,0,&amp;H80,&amp;H3F}, which read back as 1.0.
    ''' </summary>
    Private Function getFloat(ByRef reply() As Int32, ind As Integer) As Single

        ' da appianare. l'indianita della macchina virtuale non si da il problema
        Dim b(3) As Byte
        b(0) = 0
        b(1) = reply(ind + 1) \ 256
        b(2) = 0
        b(3) = 0

        b(0) = reply(ind + 1) Mod 256
        b(3) = reply(ind + 0) \ 256
        b(2) = reply(ind + 0) Mod 256

        getFloat = BitConverter.ToSingle(b, 0)

    End Function

    ''' <summary>
    ''' Inverse of getFloat. For 1.0 the bytes are {0,0,&amp;H80,&amp;H3F}, so reply(ind+1)=0 and
    ''' reply(ind)=&amp;H3F*256+&amp;H80=16256.
    ''' </summary>
    Private Sub setFloat(ByRef reply() As Int32, ind As Integer, s As Single)
        Dim b() As Byte = BitConverter.GetBytes(s)

        reply(ind + 1) = b(1) * 256 + b(0)
        reply(ind + 0) = b(3) * 256 + b(2)

    End Sub

    ''' <summary>
    ''' Joins two 16-bit registers, high word first, into a signed 32-bit value. When bit 15 of the
    ''' high word is set, 2^32 is subtracted. Example: &amp;HFFFF and &amp;HFFFE give
    ''' 65535*65536+65534-4294967296 = -2.
    ''' </summary>
    Private Function getLong(ByRef reply() As Int32, ind As Integer) As Int64

        If ((reply(ind) And &H8000) <> 0) Then
            getLong = reply(ind) * 65536& + reply(ind + 1) - 4294967296&
        Else
            getLong = reply(ind) * 65536& + reply(ind + 1)

        End If

    End Function

    ''' <summary>
    ''' Splits a signed 32-bit value into high and low words. Negative values are first shifted by
    ''' 2^32: -2 becomes 4294967294, giving reply(ind)=65535 and reply(ind+1)=65534, which getLong
    ''' turns back into -2.
    ''' </summary>
    Private Sub setLong(ByRef reply() As Int32, ind As Integer, v As Int64)

        If (v < 0) Then
            v = 4294967296 + v
            reply(ind) = v \ 65536&
            reply(ind + 1) = v Mod 65536&
        Else
            reply(ind) = v \ 65536&
            reply(ind + 1) = v Mod 65536&

        End If

    End Sub

    ' da qualche parte non torna la conversione dei negativi !!! GRRRRRR
    Private Function toInt(v As Integer) As Integer
        ' Reads a 16-bit register as signed: 65535 becomes -1, while 0..32767 pass through
        ' unchanged.
        If (v > 32767) Then
            toInt = v - 65536
        Else
            toInt = v
        End If

    End Function
    ''' <summary>
    ''' Inverse of toInt: -1 becomes 65535, so the value fits an unsigned 16-bit register.
    ''' </summary>
    Private Function setInt(v As Integer) As Integer
        If (v < 0) Then
            setInt = 65536 + v
        Else
            setInt = v
        End If

    End Function


#End Region

#Region "Gestione Stato"

    ' stato : 0 inizio
    '             1 offline
    '             2 connessione
    '            3 ricerca automatica
    '            4 ricerca manuale
    ' stato : 5 connesso
    '             6 menu modifica configurazione
    ' stato : 7 gestione file
    ' stato : 8 visualizzazione fase finale configurazione
    ' stato : 9 carica configurazione
    ' stato : 10 riga 1 configurazione
    '            11 riga 2 configurazione
    '            12 test
    ' stato : 13 riga 1 configurazione ' T120
    '            14 riga 2 configurazione ' T120
    '            15 test
    ' stato : 16 riga 1 configurazione ' K120
    '            17 riga 2 configurazione ' K120
    '            18 test
    ' stato : 19 riga 1 configurazione ' K121
    '            20 riga 2 configurazione ' K121
    '            21 test

    ' versione FW conosciute :
    ' dal 1722 FW nuovo protocollo adattato alla scheda x1xE

    ' funzioni generiche
    Public visualizzaTabs() As TabPage
    ''' <summary>
    ''' Current wizard state. It is also the index into tabs, so each value names the page nuovaTab
    ''' will show.
    ''' </summary>
    Public stato As Integer = 0
    ''' <summary>
    ''' Section and key for the device model inside a configuration file.
    ''' </summary>
    Public sezMain As String = "CONFIGURATION"
    Public keyModel As String = "MODEL"

    ''' <summary>
    ''' Start folder for the file dialogs, replaced in Load by the INI working-folder value.
    ''' </summary>
    Public wkdir As String = "C:\"
    ''' <summary>
    ''' Returns True only when the Yes/No dialog closes with OK. Every message box is placed using
    ''' this form's location and size.
    ''' </summary>
    Public Function visualizzaConfermaMsg(s As String) As Boolean
        Dim frm As New frmVisualizzaMessaggio(frmVisualizzaMessaggio.btn_bbox.NoYes, s, Me.Location, Me.Size)
        If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Sub visualizzaMsg(s As String)
        Dim frm As New frmVisualizzaMessaggio(frmVisualizzaMessaggio.btn_bbox.Info, s, Me.Location, Me.Size)
        frm.ShowDialog()
    End Sub
    Public Sub visualizzaMsgErrore(s As String)
        Dim frm As New frmVisualizzaMessaggio(frmVisualizzaMessaggio.btn_bbox.Error_, s, Me.Location, Me.Size)
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens the port at 9600 baud, 8 data bits, no parity, one stop bit, then reads registers 0
    ''' and 1 from Modbus address 1 with one retry and a 100 ms timeout. The high byte of register 0
    ''' selects device 0 to 3, register 1 is the firmware, and registers 35-36 give the serial
    ''' number. The port is closed again on every exit path, so later transfers must reopen it.
    ''' </summary>
    Private Function checkConnected(com As String) As Boolean
        Try
            If (mCom.Serial_isOpen() = True) Then
                mCom.Serial_Close()

            End If

            mCom.Serial_Open(com, 9600, Parity.None, 8, StopBits.One, 100, Handshake.None)

            mRtu.Modbus_setSerial(mCom)
            mRtu.nRetry = 1
            mRtu.Timeout = 100
            mRtu.Address = 1

            ' Reset first, so a reply whose high byte matches none of the four values leaves
            ' device at -1 and the probe returns False.
            device = -1
            Dim reply(-1) As Int32
            reply = mRtu.Read_Holding_Registers(0, 2)

            ' A reply that is not exactly two registers counts as no device on this port.
            If (reply.Length = 2) Then
                If (reply(0) \ 256 = &H38) Then
                    device = 0
                ElseIf (reply(0) \ 256 = &H27) Then
                    device = 1

                ElseIf (reply(0) \ 256 = &H24) Then
                    device = 2

                ElseIf (reply(0) \ 256 = &H3E) Then
                    device = 3

                End If

                ' se è proprio un erelè
                If (device <> -1) Then
                    snc = mRtu.Read_Holding_Registers(35, 2)
                    fw = reply(1)
                    ' Only device 0 distinguishes firmware generations: 1722 and above sets
                    ' newfw=1, while anything older sets fw_old_connect=1 instead.
                    If (device = 0) Then
                        If (fw >= 1722) Then
                            newfw = 1
                            fw_old_connect = 0
                        Else
                            newfw = 0
                            fw_old_connect = 1
                        End If
                    End If
                    mCom.Serial_Close()
                    ' se si chiama non è necessario
                    customDevice()
                    Return True

                End If
            End If

            mCom.Serial_Close()
            Return False

        Catch ex As Exception
            ' serve per l'apertura della porta seriale
            If mCom.Serial_isOpen() = True Then
                mCom.Serial_Close()
            End If
            Return False

        End Try

    End Function

#End Region

    ''' <summary>
    ''' Stores a combo choice as "text,index", for example "ABC,2". Needs a selection, since index
    ''' -1 cannot be read from Items.
    ''' </summary>
    Private Function encodeCmb(ByRef c As ComboBox) As String
        Return CType(c.Items(c.SelectedIndex), String) + "," + String.Format("{0}", c.SelectedIndex)
    End Function
    ''' <summary>
    ''' Only the part after the first comma is used, so the item text must not contain a comma for
    ''' the index to convert. An index outside the list makes the SelectedIndex assignment throw.
    ''' </summary>
    Private Sub decodeCmb(ByRef c As ComboBox, s As String)
        Dim somma As String
        Dim nind As Integer
        somma = s.Substring(s.IndexOf(",") + 1)

        nind = CType(somma, Integer)
        c.SelectedIndex = nind

    End Sub
    ''' <summary>
    ''' The control always holds exactly one page: the current one is removed at position 0 and
    ''' tabs(stato) is added. The caption is blanked so the tab header stays empty.
    ''' </summary>
    Private Sub nuovaTab()
        TabControl1.TabPages.RemoveAt(0)
        TabControl1.TabPages.Add(tabs(stato))
        TabControl1.TabPages(0).Text = ""

    End Sub


    Private Sub FormProceduraGuidata_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Always removes page 0 because each removal shifts the remaining pages down. tabs(k)
        ' therefore ends up as the k-th designer page, which is the page for state k.
        ReDim tabs(TabControl1.TabCount - 1)

        For stp As Integer = 0 To TabControl1.TabCount - 1
            tabs(stp) = TabControl1.TabPages(0) ' da 0 perche man mano me li porto via!
            TabControl1.TabPages.RemoveAt(0)

        Next

        stato = 0
        TabControl1.TabPages.Add(tabs(stato))

        TabControl1.TabPages(0).Text = ""

        btnAvanti.Enabled = True
        btnIndietro.Enabled = False

        wkdir = INI_LEGGI(inifile, sezGenerale, keyWkDir, "")
        ' A failed sensor-table load is reported but does not stop the form from opening.
        If loadSensori() = False Then
            visualizzaMsgErrore(My.Resources.ErroreIni)
        End If
        If loadSensoriK121() = False Then
            visualizzaMsgErrore(My.Resources.ErroreIni)
        End If
        Inpt_type.SelectedIndex = 0
        Inpt_typeK121.SelectedIndex = 0

        btnHome.Enabled = False
        txtStato.Text = My.Resources.StNonConnesso


        Dim InfoVersion As Version
        InfoVersion = System.Reflection.Assembly.GetExecutingAssembly().GetName().Version
        ' Minor and Build are joined with no separator, so version 1.2.5 shows as "VER 1.25".
        Label_version.Text = String.Format("VER {0}.{1}{2}", InfoVersion.Major, InfoVersion.Minor, InfoVersion.Build)

        Dim srcLOGO As String
        Dim dstLOGO As String

        ' Copies logo.bmp from beside the executable into the INI folder as mylogo.bmp,
        ' overwriting any earlier copy each time the form loads.
        srcLOGO = Path.Combine(System.IO.Path.GetDirectoryName(Application.ExecutablePath), "logo.bmp")
        dstLOGO = Path.Combine(System.IO.Path.GetDirectoryName(inifile), "mylogo.bmp")
        System.IO.File.Copy(srcLOGO, dstLOGO, True)

    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs)
        Process.Start(Path.Combine(System.IO.Path.GetDirectoryName(Application.ExecutablePath), "EasyLP.chm"))
    End Sub

    Private Sub setStatoNonTrovato()
        txtStato.Text = My.Resources.StNonConnesso
    End Sub
    ''' <summary>
    ''' Announces the model in a message box, then shows the model, the serial number as the hex
    ''' text of the two snc registers, and the firmware as a decimal.
    ''' </summary>
    Private Sub setStatoConnesso()
        If (device = 0) Then
            visualizzaMsg(My.Resources.ConnessoT121)
            txtStato.Text = My.Resources.StConnessoT121 + String.Format(" SN : {0}{1}", toHexString(snc(0)), toHexString(snc(1))) + String.Format(" FW : {0}", fw)
        ElseIf (device = 1) Then
            visualizzaMsg(My.Resources.ConnessoT120)
            txtStato.Text = My.Resources.StConnessoT120 + String.Format(" SN : {0}{1}", toHexString(snc(0)), toHexString(snc(1))) + String.Format(" FW : {0}", fw)
        ElseIf (device = 2) Then
            visualizzaMsg(My.Resources.ConnessoK120)
            txtStato.Text = My.Resources.StConnessoK120 + String.Format(" SN : {0}{1}", toHexString(snc(0)), toHexString(snc(1))) + String.Format(" FW : {0}", fw)
        Else
            visualizzaMsg(My.Resources.ConnessoK121)
            txtStato.Text = My.Resources.StConnessoK121 + String.Format(" SN : {0}{1}", toHexString(snc(0)), toHexString(snc(1))) + String.Format(" FW : {0}", fw)
        End If
    End Sub
    ''' <summary>
    ''' Used when a model is chosen without a connection, so only the model name follows the offline
    ''' label.
    ''' </summary>
    Private Sub setStatoOffline()
        If (device = 0) Then
            txtStato.Text = My.Resources.StOffline + " " + My.Resources.rpInfoTipoModuloT121
        ElseIf (device = 1) Then
            txtStato.Text = My.Resources.StOffline + " " + My.Resources.rpInfoTipoModuloT120
        ElseIf (device = 2) Then
            txtStato.Text = My.Resources.StOffline + " " + My.Resources.rpInfoTipoModuloK120
        Else
            txtStato.Text = My.Resources.StOffline + " " + My.Resources.rpInfoTipoModuloK121
        End If

    End Sub
    ''' <summary>
    ''' Next-button transitions: 0 goes to 2, 4 connects through the selected port to 5, 9 goes to
    ''' the first row page of the current model (10, 13, 16 or 19), each first row goes to its
    ''' second row, and each second row goes to the summary page 8, which returns to 5.
    ''' </summary>
    Private Sub btnAvanti_Click(sender As Object, e As EventArgs) Handles btnAvanti.Click
        If (stato = 0) Then
            stato = 2
            nuovaTab()
            btnAvanti.Enabled = False
            btnIndietro.Enabled = True
            btnHome.Enabled = True
        ElseIf (stato = 4) Then
            ' On success the port-refresh timer is stopped, so the list no longer changes under
            ' the selection.
            If (checkConnected(cmbModbusCom.SelectedItem)) Then
                Timer1.Stop()
                setStatoConnesso()
                stato = 5
                nuovaTab()
                btnAvanti.Enabled = True
                btnIndietro.Enabled = True


            Else
                visualizzaMsg(My.Resources.NonConnessoT121)
                txtStato.Text = My.Resources.StNonConnesso
            End If
        ElseIf (stato = 8) Then
            stato = 5
            nuovaTab()
            btnAvanti.Enabled = False
            btnIndietro.Enabled = True
        ElseIf (stato = 9) Then
            ' qui bisogna prendersi un risicato pezzo
            If (device = 0) Then ' T121
                stato = 10
                nuovaTab()
                btnAvanti.Enabled = True
                btnIndietro.Enabled = True
            ElseIf (device = 1) Then ' T120
                stato = 13
                nuovaTab()
                btnAvanti.Enabled = True
                btnIndietro.Enabled = True
            ElseIf (device = 2) Then ' K120
                stato = 16
                nuovaTab()
                btnAvanti.Enabled = True
                btnIndietro.Enabled = True
            Else
                stato = 19
                nuovaTab()
                btnAvanti.Enabled = True
                btnIndietro.Enabled = True
            End If
        ElseIf (stato = 10) Then
            stato = 11
            nuovaTab()
            btnAvanti.Enabled = True
            btnIndietro.Enabled = True
        ElseIf (stato = 11) Then
            stato = 8
            nuovaTab()
            btnAvanti.Enabled = False
            btnIndietro.Enabled = True

        ElseIf (stato = 13) Then
            stato = 14
            nuovaTab()
            btnAvanti.Enabled = True
            btnIndietro.Enabled = True
        ElseIf (stato = 14) Then
            stato = 8
            nuovaTab()
            btnAvanti.Enabled = True
            btnIndietro.Enabled = True

        ElseIf (stato = 16) Then
            stato = 17
            nuovaTab()
            btnAvanti.Enabled = True
            btnIndietro.Enabled = True
        ElseIf (stato = 17) Then
            stato = 8
            nuovaTab()
            btnAvanti.Enabled = True
            btnIndietro.Enabled = True

        ElseIf (stato = 19) Then
            stato = 20
            nuovaTab()
            btnAvanti.Enabled = True
            btnIndietro.Enabled = True
        ElseIf (stato = 20) Then
            stato = 8
            nuovaTab()
            btnAvanti.Enabled = False
            btnIndietro.Enabled = True


        End If
    End Sub

    ''' <summary>
    ''' Back-button transitions mirror the Next path, except that states 4, 5 and the four test
    ''' states (12, 15, 18, 21) return to earlier fixed pages. Each test state stops the timer
    ''' started for it by btnTestCfg_Click.
    ''' </summary>
    Private Sub btnIndietro_Click(sender As Object, e As EventArgs) Handles btnIndietro.Click
        If (stato = 1) Then
            stato = 2
            nuovaTab()
            btnAvanti.Enabled = False
            btnIndietro.Enabled = True
            btnHome.Enabled = True

        ElseIf (stato = 2) Then
            stato = 0
            nuovaTab()
            btnAvanti.Enabled = True
            btnIndietro.Enabled = False
            btnHome.Enabled = False

        ElseIf (stato = 4) Then
            stato = 2
            nuovaTab()
            Timer1.Stop()
            btnAvanti.Enabled = False
            btnIndietro.Enabled = True
            setStatoNonTrovato()

        ElseIf (stato = 5) Then
            stato = 2
            nuovaTab()
            btnAvanti.Enabled = False
            btnIndietro.Enabled = True
            setStatoNonTrovato()

        ElseIf (stato = 6) Then
            stato = 5
            nuovaTab()
            btnAvanti.Enabled = False
            btnIndietro.Enabled = True

        ElseIf (stato = 7) Then
            stato = 6
            nuovaTab()
            btnAvanti.Enabled = False
            btnIndietro.Enabled = True
        ElseIf (stato = 8) Then
            ' From the summary, Back goes to the second row page of whichever model is current.
            If (device = 0) Then
                stato = 11
            ElseIf (device = 1) Then
                stato = 14
            ElseIf (device = 2) Then
                stato = 17
            Else
                stato = 20
            End If
            nuovaTab()
            btnAvanti.Enabled = True
            btnIndietro.Enabled = True

        ElseIf (stato = 9) Then
            stato = 6
            nuovaTab()
            Timer1.Stop()
            btnAvanti.Enabled = False
            btnIndietro.Enabled = True
        ElseIf (stato = 10) Then
            stato = 9
            nuovaTab()
            btnAvanti.Enabled = True
            btnIndietro.Enabled = True
        ElseIf (stato = 11) Then
            stato = 10
            nuovaTab()
            btnAvanti.Enabled = True
            btnIndietro.Enabled = True
        ElseIf (stato = 12) Then
            Timer2.Stop()

            stato = 5
            nuovaTab()
            btnAvanti.Enabled = False
            btnIndietro.Enabled = True


        ElseIf (stato = 13) Then
            stato = 9
            nuovaTab()
            btnAvanti.Enabled = True
            btnIndietro.Enabled = True
        ElseIf (stato = 14) Then
            stato = 13
            nuovaTab()
            btnAvanti.Enabled = True
            btnIndietro.Enabled = True
        ElseIf (stato = 15) Then
            Timer3.Stop()

            stato = 5
            nuovaTab()
            btnAvanti.Enabled = False
            btnIndietro.Enabled = True

        ElseIf (stato = 16) Then
            stato = 9
            nuovaTab()
            btnAvanti.Enabled = True
            btnIndietro.Enabled = True
        ElseIf (stato = 17) Then
            stato = 16
            nuovaTab()
            btnAvanti.Enabled = True
            btnIndietro.Enabled = True
        ElseIf (stato = 18) Then
            Timer4.Stop()

            stato = 5
            nuovaTab()
            btnAvanti.Enabled = False
            btnIndietro.Enabled = True

        ElseIf (stato = 19) Then
            stato = 9
            nuovaTab()
            btnAvanti.Enabled = True
            btnIndietro.Enabled = True
        ElseIf (stato = 20) Then
            stato = 19
            nuovaTab()
            btnAvanti.Enabled = True
            btnIndietro.Enabled = True
        ElseIf (stato = 21) Then
            Timer5.Stop()

            stato = 5
            nuovaTab()
            btnAvanti.Enabled = False
            btnIndietro.Enabled = True


        End If

    End Sub

    ''' <summary>
    ''' Offline entry for T121: fixes device at 0 and goes straight to the connected menu without a
    ''' port.
    ''' </summary>
    Private Sub btnT121_Click(sender As Object, e As EventArgs) Handles btnT121.Click
        stato = 5

        nuovaTab()
        btnAvanti.Enabled = False
        btnIndietro.Enabled = True

        device = 0
        customDevice()
        setStatoOffline()

    End Sub

    ''' <summary>
    ''' Automatic search probes every listed port until one answers, then shows the connected menu.
    ''' If none answers, or no port exists, it returns to state 2.
    ''' </summary>
    Private Sub btnRicercaAut_Click(sender As Object, e As EventArgs) Handles btnRicercaAut.Click
        offline = False
        setOffline(offline)

        stato = 3

        nuovaTab()
        btnIndietro.Enabled = False
        btnAvanti.Enabled = False

        pBarRicercaAut.Value = 0

        ricautComs = mCom.Get_Serial()
        ' Ports are tried in reverse string order, not numeric order: COM1, COM10, COM3 are probed
        ' as COM3, COM10, COM1.
        Array.Sort(ricautComs)
        Array.Reverse(ricautComs)

        If (ricautComs.Length > 0) Then


            For i = 0 To ricautComs.Length - 1
                ' With four ports the bar shows 25, 50, 75 and 100 as each probe starts.
                pBarRicercaAut.Value = (i + 1) * 100 / ricautComs.Length
                ' testa se connesso
                If (checkConnected(ricautComs(i))) Then
                    ' The combo gets the same sorted, reversed list, so index i is the port that
                    ' just answered.
                    cmbModbusCom.Items.Clear()
                    cmbModbusCom.Items.AddRange(ricautComs)
                    cmbModbusCom.SelectedIndex = i

                    setStatoConnesso()

                    stato = 5

                    nuovaTab()
                    btnIndietro.Enabled = True
                    btnAvanti.Enabled = False

                    Exit Sub
                End If
            Next

            visualizzaMsg(My.Resources.NonTrovato)
            setStatoNonTrovato()

            stato = 2
            nuovaTab()
            btnIndietro.Enabled = True
            btnAvanti.Enabled = False


        Else
            stato = 2
            nuovaTab()
            btnIndietro.Enabled = True
            btnAvanti.Enabled = False

        End If

    End Sub

    ''' <summary>
    ''' Manual search: fills the port list now, and Timer1 keeps refreshing it until Next connects
    ''' or Back leaves state 4.
    ''' </summary>
    Private Sub btnRicercaMan_Click(sender As Object, e As EventArgs) Handles btnRicercaMan.Click
        stato = 4

        nuovaTab()
        ricercaComs()
        Timer1.Start()
        btnIndietro.Enabled = True
        btnAvanti.Enabled = True
        offline = False
        setOffline(offline)


    End Sub

    ''' <summary>
    ''' Offline mode clears device to -1 and disables the buttons that talk to the device, until a
    ''' search turns them back on.
    ''' </summary>
    Private Sub btnOffline_Click(sender As Object, e As EventArgs) Handles btnOffline.Click
        stato = 1

        nuovaTab()
        btnIndietro.Enabled = True
        btnAvanti.Enabled = False

        offline = True
        setOffline(offline)

        device = -1

    End Sub
    ''' <summary>
    ''' Toggles the test, read-from-device, send-to-device and send-configuration buttons together.
    ''' </summary>
    Private Sub setOffline(b As Boolean)
        If (b = True) Then
            btnTestCfg.Enabled = False
            btnLoadS311A.Enabled = False
            btnSendS311A.Enabled = False
            Btn_InviaCfg.Enabled = False
        Else
            btnTestCfg.Enabled = True
            btnLoadS311A.Enabled = True
            btnSendS311A.Enabled = True
            Btn_InviaCfg.Enabled = True
        End If

    End Sub
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ricercaComs()
    End Sub

    ''' <summary>
    ''' Keeps the previous selection index when it is still in range. An earlier -1 (no selection)
    ''' stays -1. If the list shrank below the old index, the first port is chosen, or nothing when
    ''' the list is empty.
    ''' </summary>
    Private Sub ricercaComs()
        Dim oldsel As Integer
        oldsel = cmbModbusCom.SelectedIndex
        cmbModbusCom.Items.Clear()
        cmbModbusCom.Items.AddRange(mCom.Get_Serial())

        If (oldsel < cmbModbusCom.Items.Count) Then
            cmbModbusCom.SelectedIndex = oldsel
        Else
            If (cmbModbusCom.Items.Count > 0) Then
                cmbModbusCom.SelectedIndex = 0
            End If
        End If

    End Sub


    ''' <summary>
    ''' Starts a new configuration from the model's default file. On any exception the error is
    ''' shown and stato does not change.
    ''' </summary>
    Private Sub btnNuovaCfg_Click(sender As Object, e As EventArgs) Handles btnNuovaCfg.Click
        Try

            If (device = 0) Then
                loadCfgDaFile(defaultT121INI)
            ElseIf (device = 1) Then
                loadCfgDaFileT120(defaultT120INI)
            ElseIf (device = 2) Then
                loadCfgDaFileK120(defaultK120INI)
            Else
                loadCfgDaFileK121(defaultK121INI)

            End If
            stato = 9

            nuovaTab()

            btnIndietro.Enabled = True
            btnAvanti.Enabled = True

        Catch ex As Exception
            visualizzaMsgErrore(My.Resources.ErrLoadFileDef)

        End Try

    End Sub

    Private Sub btnModCfg_Click(sender As Object, e As EventArgs) Handles btnModCfg.Click
        stato = 6
        nuovaTab()

        btnIndietro.Enabled = True
        btnAvanti.Enabled = False
    End Sub

    ''' <summary>
    ''' Each model has its own test page and timer: 12 with Timer2, 15 with Timer3, 18 with Timer4,
    ''' and 21 with Timer5.
    ''' </summary>
    Private Sub btnTestCfg_Click(sender As Object, e As EventArgs) Handles btnTestCfg.Click
        If (device = 0) Then
            stato = 12
            nuovaTab()
            btnIndietro.Enabled = True
            btnAvanti.Enabled = False
            setStartTest()
        ElseIf (device = 1) Then
            stato = 15
            nuovaTab()
            btnIndietro.Enabled = True
            btnAvanti.Enabled = False
            setStartTestT120()
        ElseIf (device = 2) Then
            stato = 18
            nuovaTab()
            btnIndietro.Enabled = True
            btnAvanti.Enabled = False
            setStartTestK120()
        Else
            stato = 21
            nuovaTab()
            btnIndietro.Enabled = True
            btnAvanti.Enabled = False
            setStartTestK121()
        End If
    End Sub
    ''' <summary>
    ''' Each test starter resets oldts to -1 and the unit combo to its first entry before its timer
    ''' runs.
    ''' </summary>
    Private Sub setStartTest()
        oldts = -1
        cmbTestTempUnit.SelectedIndex = 0
        Timer2.Start()
    End Sub

    Private Sub setStartTestT120()
        oldts = -1
        cmbUnitaMisuraTT120.SelectedIndex = 0
        Timer3.Start()
    End Sub

    Private Sub setStartTestK120()
        oldts = -1
        cmbUnitaMisuraTK120.SelectedIndex = 0
        Timer4.Start()
    End Sub

    Private Sub setStartTestK121()
        oldts = -1
        cmbTempUnitK121.SelectedIndex = 0
        Timer5.Start()
    End Sub

    ''' <summary>
    ''' Opens a configuration file of the current model's extension and goes to state 7. A cancelled
    ''' dialog changes nothing, and an exception from a loader shows ErrLoadFile.
    ''' </summary>
    Private Sub btnLoadFile_Click(sender As Object, e As EventArgs) Handles btnLoadFile.Click
        Try

            If (device = 0) Then
                Dim ofd As New OpenFileDialog()
                ofd.CheckFileExists = True
                ofd.Multiselect = False
                ofd.Title = My.Resources.SelLoadFile
                ofd.InitialDirectory = wkdir
                ofd.Filter = "T121 (*.t121) |*.t121"

                If (ofd.ShowDialog() = Windows.Forms.DialogResult.OK) Then
                    Dim fname As String

                    fname = ofd.FileName

                    loadCfgDaFile(fname)


                    stato = 7
                    nuovaTab()

                    btnIndietro.Enabled = True
                    btnAvanti.Enabled = False

                End If
            ElseIf (device = 1) Then
                Dim ofd As New OpenFileDialog()
                ofd.CheckFileExists = True
                ofd.Multiselect = False
                ofd.Title = My.Resources.SelLoadFile
                ofd.InitialDirectory = wkdir
                ofd.Filter = "T120 (*.t120) |*.t120"

                If (ofd.ShowDialog() = Windows.Forms.DialogResult.OK) Then
                    Dim fname As String

                    fname = ofd.FileName

                    loadCfgDaFileT120(fname)


                    stato = 7
                    nuovaTab()

                    btnIndietro.Enabled = True
                    btnAvanti.Enabled = False

                End If
            ElseIf (device = 2) Then
                Dim ofd As New OpenFileDialog()
                ofd.CheckFileExists = True
                ofd.Multiselect = False
                ofd.Title = My.Resources.SelLoadFile
                ofd.InitialDirectory = wkdir
                ofd.Filter = "K120RTD (*.k120rtd) |*.k120rtd"

                If (ofd.ShowDialog() = Windows.Forms.DialogResult.OK) Then
                    Dim fname As String

                    fname = ofd.FileName

                    loadCfgDaFileK120(fname)


                    stato = 7
                    nuovaTab()

                    btnIndietro.Enabled = True
                    btnAvanti.Enabled = False

                End If
            Else
                Dim ofd As New OpenFileDialog()
                ofd.CheckFileExists = True
                ofd.Multiselect = False
                ofd.Title = My.Resources.SelLoadFile
                ofd.InitialDirectory = wkdir
                ofd.Filter = "K121 (*.k121) |*.k121"

                If (ofd.ShowDialog() = Windows.Forms.DialogResult.OK) Then
                    Dim fname As String

                    fname = ofd.FileName

                    loadCfgDaFileK121(fname)


                    stato = 7
                    nuovaTab()

                    btnIndietro.Enabled = True
                    btnAvanti.Enabled = False

                End If


            End If

        Catch ex As Exception
            visualizzaMsgErrore(My.Resources.ErrLoadFile)

        End Try


    End Sub

    ''' <summary>
    ''' Reads the configuration from the device behind a progress bar. The page moves to 9 only when
    ''' the read reports success, and the bar is hidden afterwards either way.
    ''' </summary>
    Private Sub btnLoadS311A_Click(sender As Object, e As EventArgs) Handles btnLoadS311A.Click

        pBar2.Visible = True

        If (device = 0) Then
            If (rcvModbus(pBar2, True)) Then
                stato = 9
                nuovaTab()

                btnIndietro.Enabled = True
                btnAvanti.Enabled = True

            End If
        ElseIf (device = 1) Then
            If (rcvModbusT120(pBar2, True)) Then
                stato = 9
                nuovaTab()

                btnIndietro.Enabled = True
                btnAvanti.Enabled = True

            End If

        ElseIf (device = 2) Then
            If (rcvModbusK120(pBar2, True)) Then
                stato = 9
                nuovaTab()

                btnIndietro.Enabled = True
                btnAvanti.Enabled = True

            End If
        Else
            If (rcvModbusK121(pBar2, True)) Then
                stato = 9
                nuovaTab()

                btnIndietro.Enabled = True
                btnAvanti.Enabled = True

            End If
        End If

        pBar2.Visible = False
    End Sub

    Private Sub btnChangeCfg_Click(sender As Object, e As EventArgs) Handles btnChangeCfg.Click
        stato = 9
        nuovaTab()

        btnIndietro.Enabled = True
        btnAvanti.Enabled = True

    End Sub

    ''' <summary>
    ''' Writes the current configuration to the device for the current model, showing pBar3 while
    ''' sending. The wizard state does not change.
    ''' </summary>
    Private Sub btnSendS311A_Click(sender As Object, e As EventArgs) Handles btnSendS311A.Click
        If (device = 0) Then
            pBar3.Visible = True
            sendModbus(pBar3, True)
            pBar3.Visible = False
        ElseIf (device = 1) Then
            pBar3.Visible = True
            sendModbusT120(pBar3, True)
            pBar3.Visible = False
        ElseIf (device = 2) Then
            pBar3.Visible = True
            sendModbusK120(pBar3, True)
            pBar3.Visible = False
        Else
            pBar3.Visible = True
            sendModbusK121(pBar3, True)
            pBar3.Visible = False
        End If

    End Sub


End Class
