Partial Class Procedura_guidata
    Inherits System.Windows.Forms.Form

    'NOTE: the form layout: creates the controls, sets their properties and places them on the pages.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Procedura_guidata))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LinguaToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.InformazioniToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ControllaAggiornamentoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.btnIndietro = New System.Windows.Forms.Button
        Me.btnAvanti = New System.Windows.Forms.Button
        Me.ButtonHome = New System.Windows.Forms.Button
        Me.btnHelp = New System.Windows.Forms.Button
        Me.Label38 = New System.Windows.Forms.Label
        Me.txtStato = New System.Windows.Forms.TextBox
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.TabControl1 = New EasyZ10DOUT.DratefenTabControl
        Me.TabPage35 = New EasyZ10DOUT.DratefenTabPage
        Me.TabPage30 = New EasyZ10DOUT.DratefenTabPage
        Me.TabPage31 = New EasyZ10DOUT.DratefenTabPage
        Me.TabPage2 = New EasyZ10DOUT.DratefenTabPage
        Me.TabPage3 = New EasyZ10DOUT.DratefenTabPage
        Me.TabPage4 = New EasyZ10DOUT.DratefenTabPage
        Me.TabPage26 = New EasyZ10DOUT.DratefenTabPage
        Me.TabPage27 = New EasyZ10DOUT.DratefenTabPage
        Me.TabPage28 = New EasyZ10DOUT.DratefenTabPage
        Me.TabPage29 = New EasyZ10DOUT.DratefenTabPage
        Me.TabPage1 = New EasyZ10DOUT.DratefenTabPage
        Me.TabPage7 = New EasyZ10DOUT.DratefenTabPage
        Me.TabPage5 = New EasyZ10DOUT.DratefenTabPage
        Me.TabPage6 = New EasyZ10DOUT.DratefenTabPage
        Me.TabPage8 = New EasyZ10DOUT.DratefenTabPage
        Me.TabPage9 = New EasyZ10DOUT.DratefenTabPage
        Me.TabPage11 = New EasyZ10DOUT.DratefenTabPage
        Me.Label123 = New System.Windows.Forms.Label
        Me.Label124 = New System.Windows.Forms.Label
        Me.Label_versione = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.btnRicercaAut = New System.Windows.Forms.Button
        Me.Label102 = New System.Windows.Forms.Label
        Me.btnRicercaMan = New System.Windows.Forms.Button
        Me.Label103 = New System.Windows.Forms.Label
        Me.btnOffline = New System.Windows.Forms.Button
        Me.Label104 = New System.Windows.Forms.Label
        Me.Label106 = New System.Windows.Forms.Label
        Me.Label107 = New System.Windows.Forms.Label
        Me.pBarRicercaAut = New System.Windows.Forms.ProgressBar
        Me.btnStopRicAut = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.DratefenGroupBox11 = New EasyZ10DOUT.DratefenGroupBox
        Me.Label76 = New System.Windows.Forms.Label
        Me.ComboBoxStatoSicurezza1 = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.ComboBoxEnableDiagnostica1 = New System.Windows.Forms.ComboBox
        Me.DratefenGroupBox9 = New EasyZ10DOUT.DratefenGroupBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.ComboBoxStatoSicurezza2 = New System.Windows.Forms.ComboBox
        Me.Label95 = New System.Windows.Forms.Label
        Me.ComboBoxEnableDiagnostica2 = New System.Windows.Forms.ComboBox
        Me.DratefenGroupBox12 = New EasyZ10DOUT.DratefenGroupBox
        Me.Label122 = New System.Windows.Forms.Label
        Me.ComboBoxStatoSicurezza3 = New System.Windows.Forms.ComboBox
        Me.Label126 = New System.Windows.Forms.Label
        Me.ComboBoxEnableDiagnostica3 = New System.Windows.Forms.ComboBox
        Me.DratefenGroupBox10 = New EasyZ10DOUT.DratefenGroupBox
        Me.Label114 = New System.Windows.Forms.Label
        Me.ComboBoxStatoSicurezza4 = New System.Windows.Forms.ComboBox
        Me.Label121 = New System.Windows.Forms.Label
        Me.ComboBoxEnableDiagnostica4 = New System.Windows.Forms.ComboBox
        Me.DratefenGroupBox13 = New EasyZ10DOUT.DratefenGroupBox
        Me.Label127 = New System.Windows.Forms.Label
        Me.ComboBoxStatoSicurezza5 = New System.Windows.Forms.ComboBox
        Me.Label128 = New System.Windows.Forms.Label
        Me.ComboBoxEnableDiagnostica5 = New System.Windows.Forms.ComboBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.DratefenGroupBox17 = New EasyZ10DOUT.DratefenGroupBox
        Me.Label129 = New System.Windows.Forms.Label
        Me.ComboBoxStatoSicurezza6 = New System.Windows.Forms.ComboBox
        Me.Label130 = New System.Windows.Forms.Label
        Me.ComboBoxEnableDiagnostica6 = New System.Windows.Forms.ComboBox
        Me.DratefenGroupBox16 = New EasyZ10DOUT.DratefenGroupBox
        Me.Label92 = New System.Windows.Forms.Label
        Me.ComboBoxStatoSicurezza7 = New System.Windows.Forms.ComboBox
        Me.Label96 = New System.Windows.Forms.Label
        Me.ComboBoxEnableDiagnostica7 = New System.Windows.Forms.ComboBox
        Me.DratefenGroupBox15 = New EasyZ10DOUT.DratefenGroupBox
        Me.Label64 = New System.Windows.Forms.Label
        Me.ComboBoxStatoSicurezza8 = New System.Windows.Forms.ComboBox
        Me.Label79 = New System.Windows.Forms.Label
        Me.ComboBoxEnableDiagnostica8 = New System.Windows.Forms.ComboBox
        Me.DratefenGroupBox14 = New EasyZ10DOUT.DratefenGroupBox
        Me.Label48 = New System.Windows.Forms.Label
        Me.ComboBoxStatoSicurezza9 = New System.Windows.Forms.ComboBox
        Me.Label54 = New System.Windows.Forms.Label
        Me.ComboBoxEnableDiagnostica9 = New System.Windows.Forms.ComboBox
        Me.DratefenGroupBox5 = New EasyZ10DOUT.DratefenGroupBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.ComboBoxStatoSicurezza10 = New System.Windows.Forms.ComboBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.ComboBoxEnableDiagnostica10 = New System.Windows.Forms.ComboBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.ComboBoxEnableTimeoutSicurezza = New System.Windows.Forms.ComboBox
        Me.LabelStatoSicurezza = New System.Windows.Forms.Label
        Me.NumericUpDownTempoSicurezza = New System.Windows.Forms.NumericUpDown
        Me.LabelStatoSicurezzaSecondi = New System.Windows.Forms.Label
        Me.LabelStatoSicurezzaAggiornaTimeout = New System.Windows.Forms.Label
        Me.ComboBoxTimeoutSicurezzaAggiornamento = New System.Windows.Forms.ComboBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.Btn_InviaCfg = New System.Windows.Forms.Button
        Me.btnSaveCfgFile = New System.Windows.Forms.Button
        Me.ButtonTornaMenuCfg = New System.Windows.Forms.Button
        Me.pBar1 = New System.Windows.Forms.ProgressBar
        Me.DratefenGroupBox1 = New EasyZ10DOUT.DratefenGroupBox
        Me.LabelBaud = New System.Windows.Forms.Label
        Me.LabelAddr = New System.Windows.Forms.Label
        Me.picSwitchAddr1 = New System.Windows.Forms.PictureBox
        Me.labelSwitchAddr1 = New System.Windows.Forms.Label
        Me.picSwitchAddr2 = New System.Windows.Forms.PictureBox
        Me.labelSwitchAddr2 = New System.Windows.Forms.Label
        Me.picSwitchAddr3 = New System.Windows.Forms.PictureBox
        Me.labelSwitchAddr3 = New System.Windows.Forms.Label
        Me.picSwitchAddr4 = New System.Windows.Forms.PictureBox
        Me.labelSwitchAddr4 = New System.Windows.Forms.Label
        Me.picSwitchAddr5 = New System.Windows.Forms.PictureBox
        Me.labelSwitchAddr5 = New System.Windows.Forms.Label
        Me.picSwitchAddr6 = New System.Windows.Forms.PictureBox
        Me.labelSwitchAddr6 = New System.Windows.Forms.Label
        Me.picSwitchAddr7 = New System.Windows.Forms.PictureBox
        Me.labelSwitchAddr7 = New System.Windows.Forms.Label
        Me.picSwitchAddr8 = New System.Windows.Forms.PictureBox
        Me.labelSwitchAddr8 = New System.Windows.Forms.Label
        Me.picSwitchAddr9 = New System.Windows.Forms.PictureBox
        Me.labelSwitchAddr9 = New System.Windows.Forms.Label
        Me.picSwitchAddr10 = New System.Windows.Forms.PictureBox
        Me.labelSwitchAddr10 = New System.Windows.Forms.Label
        Me.Label100 = New System.Windows.Forms.Label
        Me.btnNuovaCfg = New System.Windows.Forms.Button
        Me.Label101 = New System.Windows.Forms.Label
        Me.btnModCfg = New System.Windows.Forms.Button
        Me.Label168 = New System.Windows.Forms.Label
        Me.btnTestCfg = New System.Windows.Forms.Button
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label173 = New System.Windows.Forms.Label
        Me.btnLoadStrum = New System.Windows.Forms.Button
        Me.btnLoadFile = New System.Windows.Forms.Button
        Me.pBar2 = New System.Windows.Forms.ProgressBar
        Me.Label175 = New System.Windows.Forms.Label
        Me.btnSendStrum = New System.Windows.Forms.Button
        Me.btnChangeCfg = New System.Windows.Forms.Button
        Me.btnSendMultipleStrum = New System.Windows.Forms.Button
        Me.pBar3 = New System.Windows.Forms.ProgressBar
        Me.Label9 = New System.Windows.Forms.Label
        Me.gboxTestConf1 = New EasyZ10DOUT.DratefenGroupBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label176 = New System.Windows.Forms.Label
        Me.Label177 = New System.Windows.Forms.Label
        Me.PictureBoxStato1 = New System.Windows.Forms.PictureBox
        Me.Button_onoff_01 = New System.Windows.Forms.Button
        Me.PictureBoxCortocircuito1 = New System.Windows.Forms.PictureBox
        Me.LabelCortocircuito1 = New System.Windows.Forms.Label
        Me.PictureBoxStato2 = New System.Windows.Forms.PictureBox
        Me.Button_onoff_02 = New System.Windows.Forms.Button
        Me.PictureBoxCortocircuito2 = New System.Windows.Forms.PictureBox
        Me.LabelCortocircuito2 = New System.Windows.Forms.Label
        Me.PictureBoxStato3 = New System.Windows.Forms.PictureBox
        Me.Button_onoff_03 = New System.Windows.Forms.Button
        Me.PictureBoxCortocircuito3 = New System.Windows.Forms.PictureBox
        Me.LabelCortocircuito3 = New System.Windows.Forms.Label
        Me.PictureBoxStato4 = New System.Windows.Forms.PictureBox
        Me.Button_onoff_04 = New System.Windows.Forms.Button
        Me.PictureBoxCortocircuito4 = New System.Windows.Forms.PictureBox
        Me.LabelCortocircuito4 = New System.Windows.Forms.Label
        Me.PictureBoxStato5 = New System.Windows.Forms.PictureBox
        Me.Button_onoff_05 = New System.Windows.Forms.Button
        Me.PictureBoxCortocircuito5 = New System.Windows.Forms.PictureBox
        Me.LabelCortocircuito5 = New System.Windows.Forms.Label
        Me.PictureBoxStato6 = New System.Windows.Forms.PictureBox
        Me.Button_onoff_06 = New System.Windows.Forms.Button
        Me.PictureBoxCortocircuito6 = New System.Windows.Forms.PictureBox
        Me.LabelCortocircuito6 = New System.Windows.Forms.Label
        Me.PictureBoxStato7 = New System.Windows.Forms.PictureBox
        Me.Button_onoff_07 = New System.Windows.Forms.Button
        Me.PictureBoxCortocircuito7 = New System.Windows.Forms.PictureBox
        Me.LabelCortocircuito7 = New System.Windows.Forms.Label
        Me.PictureBoxStato8 = New System.Windows.Forms.PictureBox
        Me.Button_onoff_08 = New System.Windows.Forms.Button
        Me.PictureBoxCortocircuito8 = New System.Windows.Forms.PictureBox
        Me.LabelCortocircuito8 = New System.Windows.Forms.Label
        Me.PictureBoxStato9 = New System.Windows.Forms.PictureBox
        Me.Button_onoff_09 = New System.Windows.Forms.Button
        Me.PictureBoxCortocircuito9 = New System.Windows.Forms.PictureBox
        Me.LabelCortocircuito9 = New System.Windows.Forms.Label
        Me.PictureBoxStato10 = New System.Windows.Forms.PictureBox
        Me.Button_onoff_10 = New System.Windows.Forms.Button
        Me.PictureBoxCortocircuito10 = New System.Windows.Forms.PictureBox
        Me.LabelCortocircuito10 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.TextBoxTensione = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.PictureBoxTensioneBassa = New System.Windows.Forms.PictureBox
        Me.LabelTensioneBassa = New System.Windows.Forms.Label
        Me.Button_ResetDiagnostica = New System.Windows.Forms.Button
        Me.Label178 = New System.Windows.Forms.Label
        Me.pBarReading = New System.Windows.Forms.ProgressBar
        Me.Label109 = New System.Windows.Forms.Label
        Me.Label110 = New System.Windows.Forms.Label
        Me.cmbModbusCom = New System.Windows.Forms.ComboBox
        Me.Label111 = New System.Windows.Forms.Label
        Me.cmbModbusBaud = New System.Windows.Forms.ComboBox
        Me.Label112 = New System.Windows.Forms.Label
        Me.cmbModbusParity = New System.Windows.Forms.ComboBox
        Me.Label113 = New System.Windows.Forms.Label
        Me.numModbusAddr = New System.Windows.Forms.NumericUpDown
        Me.Label115 = New System.Windows.Forms.Label
        Me.Label152 = New System.Windows.Forms.Label
        Me.Label166 = New System.Windows.Forms.Label
        Me.cmbMBon = New System.Windows.Forms.ComboBox
        Me.DratefenGroupBoxProtocol = New EasyZ10DOUT.DratefenGroupBox
        Me.Label139 = New System.Windows.Forms.Label
        Me.NumericUpDownModbusNewAddr = New System.Windows.Forms.NumericUpDown
        Me.Label138 = New System.Windows.Forms.Label
        Me.ComboBoxNewBaud = New System.Windows.Forms.ComboBox
        Me.Label133 = New System.Windows.Forms.Label
        Me.ComboBoxNewParity = New System.Windows.Forms.ComboBox
        Me.Label119 = New System.Windows.Forms.Label
        Me.NumericUpDownModbusDelayResponse = New System.Windows.Forms.NumericUpDown
        Me.Label71 = New System.Windows.Forms.Label
        Me.Label73 = New System.Windows.Forms.Label
        Me.ComboBoxDiagnosticaAlimentazione = New System.Windows.Forms.ComboBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.NumericUpDownTensioneSoglia = New System.Windows.Forms.NumericUpDown
        Me.Label65 = New System.Windows.Forms.Label
        Me.Label60 = New System.Windows.Forms.Label
        Me.NumericUpDownRitardoRilevazioneCortocircuito = New System.Windows.Forms.NumericUpDown
        Me.Label66 = New System.Windows.Forms.Label
        Me.Label131 = New System.Windows.Forms.Label
        Me.ComboBoxTipoLampeggio = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label147 = New System.Windows.Forms.Label
        Me.Label169 = New System.Windows.Forms.Label
        Me.numAddrSendMult = New System.Windows.Forms.NumericUpDown
        Me.btn_sendClone = New System.Windows.Forms.Button
        Me.pBarMult = New System.Windows.Forms.ProgressBar
        Me.MenuStrip1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage35.SuspendLayout()
        Me.TabPage30.SuspendLayout()
        Me.TabPage31.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage26.SuspendLayout()
        Me.TabPage27.SuspendLayout()
        Me.TabPage28.SuspendLayout()
        Me.TabPage29.SuspendLayout()
        Me.TabPage10.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.TabPage11.SuspendLayout()
        Me.DratefenGroupBox11.SuspendLayout()
        Me.DratefenGroupBox9.SuspendLayout()
        Me.DratefenGroupBox12.SuspendLayout()
        Me.DratefenGroupBox10.SuspendLayout()
        Me.DratefenGroupBox13.SuspendLayout()
        Me.DratefenGroupBox17.SuspendLayout()
        Me.DratefenGroupBox16.SuspendLayout()
        Me.DratefenGroupBox15.SuspendLayout()
        Me.DratefenGroupBox14.SuspendLayout()
        Me.DratefenGroupBox5.SuspendLayout()
        Me.DratefenGroupBox1.SuspendLayout()
        Me.gboxTestConf1.SuspendLayout()
        Me.DratefenGroupBoxProtocol.SuspendLayout()
        CType(Me.NumericUpDownTempoSicurezza, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSwitchAddr1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSwitchAddr2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSwitchAddr3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSwitchAddr4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSwitchAddr5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSwitchAddr6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSwitchAddr7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSwitchAddr8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSwitchAddr9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSwitchAddr10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxStato1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxCortocircuito1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxStato2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxCortocircuito2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxStato3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxCortocircuito3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxStato4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxCortocircuito4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxStato5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxCortocircuito5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxStato6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxCortocircuito6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxStato7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxCortocircuito7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxStato8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxCortocircuito8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxStato9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxCortocircuito9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxStato10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxCortocircuito10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxTensioneBassa, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numModbusAddr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownModbusNewAddr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownModbusDelayResponse, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownTensioneSoglia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownRitardoRilevazioneCortocircuito, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numAddrSendMult, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem1, Me.LinguaToolStripMenuItem1, Me.InformazioniToolStripMenuItem1})
        Me.MenuStrip1.Location = New Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New Size(800, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem1
        '
        Me.FileToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem1.Name = "FileToolStripMenuItem1"
        resources.ApplyResources(Me.FileToolStripMenuItem1, "FileToolStripMenuItem1")
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        resources.ApplyResources(Me.ExitToolStripMenuItem, "ExitToolStripMenuItem")
        '
        'LinguaToolStripMenuItem1
        '
        Me.LinguaToolStripMenuItem1.Name = "LinguaToolStripMenuItem1"
        resources.ApplyResources(Me.LinguaToolStripMenuItem1, "LinguaToolStripMenuItem1")
        '
        'InformazioniToolStripMenuItem1
        '
        Me.InformazioniToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HelpToolStripMenuItem1, Me.ControllaAggiornamentoToolStripMenuItem1})
        Me.InformazioniToolStripMenuItem1.Name = "InformazioniToolStripMenuItem1"
        resources.ApplyResources(Me.InformazioniToolStripMenuItem1, "InformazioniToolStripMenuItem1")
        '
        'HelpToolStripMenuItem1
        '
        Me.HelpToolStripMenuItem1.Name = "HelpToolStripMenuItem1"
        resources.ApplyResources(Me.HelpToolStripMenuItem1, "HelpToolStripMenuItem1")
        '
        'ControllaAggiornamentoToolStripMenuItem1
        '
        Me.ControllaAggiornamentoToolStripMenuItem1.Name = "ControllaAggiornamentoToolStripMenuItem1"
        resources.ApplyResources(Me.ControllaAggiornamentoToolStripMenuItem1, "ControllaAggiornamentoToolStripMenuItem1")
        '
        'btnIndietro
        '
        Me.btnIndietro.Location = New Point(8, 534)
        Me.btnIndietro.Name = "btnIndietro"
        Me.btnIndietro.Size = New Size(100, 32)
        Me.btnIndietro.TabIndex = 1
        resources.ApplyResources(Me.btnIndietro, "btnIndietro")
        '
        'btnAvanti
        '
        Me.btnAvanti.Location = New Point(116, 534)
        Me.btnAvanti.Name = "btnAvanti"
        Me.btnAvanti.Size = New Size(100, 32)
        Me.btnAvanti.TabIndex = 2
        resources.ApplyResources(Me.btnAvanti, "btnAvanti")
        '
        'ButtonHome
        '
        Me.ButtonHome.Location = New Point(224, 534)
        Me.ButtonHome.Name = "ButtonHome"
        Me.ButtonHome.Size = New Size(100, 32)
        Me.ButtonHome.TabIndex = 3
        resources.ApplyResources(Me.ButtonHome, "ButtonHome")
        '
        'btnHelp
        '
        Me.btnHelp.Location = New Point(332, 534)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New Size(100, 32)
        Me.btnHelp.TabIndex = 4
        resources.ApplyResources(Me.btnHelp, "btnHelp")
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New Point(446, 543)
        Me.Label38.Name = "Label38"
        resources.ApplyResources(Me.Label38, "Label38")
        '
        'txtStato
        '
        Me.txtStato.Location = New Point(500, 540)
        Me.txtStato.Name = "txtStato"
        Me.txtStato.ReadOnly = True
        Me.txtStato.Size = New Size(290, 20)
        '
        'Timer2
        '
        Me.Timer2.Interval = 3000
        '
        'Timer3
        '
        Me.Timer3.Interval = 50
        '
        'Timer4
        '
        Me.Timer4.Interval = 1000
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage35)
        Me.TabControl1.Controls.Add(Me.TabPage30)
        Me.TabControl1.Controls.Add(Me.TabPage31)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage26)
        Me.TabControl1.Controls.Add(Me.TabPage27)
        Me.TabControl1.Controls.Add(Me.TabPage28)
        Me.TabControl1.Controls.Add(Me.TabPage29)
        Me.TabControl1.Controls.Add(Me.TabPage10)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage8)
        Me.TabControl1.Controls.Add(Me.TabPage9)
        Me.TabControl1.Controls.Add(Me.TabPage11)
        Me.TabControl1.Location = New Point(4, 28)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New Size(792, 500)
        Me.TabControl1.TabIndex = 5
        '
        'TabPage35
        '
        Me.TabPage35.Controls.Add(Me.Label123)
        Me.TabPage35.Controls.Add(Me.Label124)
        Me.TabPage35.Controls.Add(Me.Label_versione)
        Me.TabPage35.Name = "TabPage35"
        Me.TabPage35.UseVisualStyleBackColor = True
        '
        'TabPage30
        '
        Me.TabPage30.Controls.Add(Me.Label13)
        Me.TabPage30.Controls.Add(Me.btnRicercaAut)
        Me.TabPage30.Controls.Add(Me.Label102)
        Me.TabPage30.Controls.Add(Me.btnRicercaMan)
        Me.TabPage30.Controls.Add(Me.Label103)
        Me.TabPage30.Controls.Add(Me.btnOffline)
        Me.TabPage30.Controls.Add(Me.Label104)
        Me.TabPage30.Name = "TabPage30"
        Me.TabPage30.UseVisualStyleBackColor = True
        '
        'TabPage31
        '
        Me.TabPage31.Controls.Add(Me.Label106)
        Me.TabPage31.Controls.Add(Me.Label107)
        Me.TabPage31.Controls.Add(Me.pBarRicercaAut)
        Me.TabPage31.Controls.Add(Me.btnStopRicAut)
        Me.TabPage31.Name = "TabPage31"
        Me.TabPage31.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.DratefenGroupBox11)
        Me.TabPage2.Controls.Add(Me.DratefenGroupBox9)
        Me.TabPage2.Controls.Add(Me.DratefenGroupBox12)
        Me.TabPage2.Controls.Add(Me.DratefenGroupBox10)
        Me.TabPage2.Controls.Add(Me.DratefenGroupBox13)
        Me.TabPage2.Controls.Add(Me.Label37)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Label10)
        Me.TabPage3.Controls.Add(Me.DratefenGroupBox17)
        Me.TabPage3.Controls.Add(Me.DratefenGroupBox16)
        Me.TabPage3.Controls.Add(Me.DratefenGroupBox15)
        Me.TabPage3.Controls.Add(Me.DratefenGroupBox14)
        Me.TabPage3.Controls.Add(Me.DratefenGroupBox5)
        Me.TabPage3.Controls.Add(Me.Label36)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Label53)
        Me.TabPage4.Controls.Add(Me.Label56)
        Me.TabPage4.Controls.Add(Me.Label46)
        Me.TabPage4.Controls.Add(Me.ComboBoxEnableTimeoutSicurezza)
        Me.TabPage4.Controls.Add(Me.LabelStatoSicurezza)
        Me.TabPage4.Controls.Add(Me.NumericUpDownTempoSicurezza)
        Me.TabPage4.Controls.Add(Me.LabelStatoSicurezzaSecondi)
        Me.TabPage4.Controls.Add(Me.LabelStatoSicurezzaAggiornaTimeout)
        Me.TabPage4.Controls.Add(Me.ComboBoxTimeoutSicurezzaAggiornamento)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'TabPage26
        '
        Me.TabPage26.Controls.Add(Me.Label40)
        Me.TabPage26.Controls.Add(Me.Btn_InviaCfg)
        Me.TabPage26.Controls.Add(Me.btnSaveCfgFile)
        Me.TabPage26.Controls.Add(Me.ButtonTornaMenuCfg)
        Me.TabPage26.Controls.Add(Me.pBar1)
        Me.TabPage26.Controls.Add(Me.DratefenGroupBox1)
        Me.TabPage26.Name = "TabPage26"
        Me.TabPage26.UseVisualStyleBackColor = True
        '
        'TabPage27
        '
        Me.TabPage27.Controls.Add(Me.Label100)
        Me.TabPage27.Controls.Add(Me.btnNuovaCfg)
        Me.TabPage27.Controls.Add(Me.Label101)
        Me.TabPage27.Controls.Add(Me.btnModCfg)
        Me.TabPage27.Controls.Add(Me.Label168)
        Me.TabPage27.Controls.Add(Me.btnTestCfg)
        Me.TabPage27.Controls.Add(Me.Label8)
        Me.TabPage27.Name = "TabPage27"
        Me.TabPage27.UseVisualStyleBackColor = True
        '
        'TabPage28
        '
        Me.TabPage28.Controls.Add(Me.Label173)
        Me.TabPage28.Controls.Add(Me.btnLoadStrum)
        Me.TabPage28.Controls.Add(Me.btnLoadFile)
        Me.TabPage28.Controls.Add(Me.pBar2)
        Me.TabPage28.Name = "TabPage28"
        Me.TabPage28.UseVisualStyleBackColor = True
        '
        'TabPage29
        '
        Me.TabPage29.Controls.Add(Me.Label175)
        Me.TabPage29.Controls.Add(Me.btnSendStrum)
        Me.TabPage29.Controls.Add(Me.btnChangeCfg)
        Me.TabPage29.Controls.Add(Me.btnSendMultipleStrum)
        Me.TabPage29.Controls.Add(Me.pBar3)
        Me.TabPage29.Name = "TabPage29"
        Me.TabPage29.UseVisualStyleBackColor = True
        '
        'TabPage10
        '
        Me.TabPage10.Controls.Add(Me.Label9)
        Me.TabPage10.Controls.Add(Me.gboxTestConf1)
        Me.TabPage10.Controls.Add(Me.Label2)
        Me.TabPage10.Controls.Add(Me.TextBoxTensione)
        Me.TabPage10.Controls.Add(Me.Label4)
        Me.TabPage10.Controls.Add(Me.PictureBoxTensioneBassa)
        Me.TabPage10.Controls.Add(Me.LabelTensioneBassa)
        Me.TabPage10.Controls.Add(Me.Button_ResetDiagnostica)
        Me.TabPage10.Controls.Add(Me.Label178)
        Me.TabPage10.Controls.Add(Me.pBarReading)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.UseVisualStyleBackColor = True
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label109)
        Me.TabPage1.Controls.Add(Me.Label110)
        Me.TabPage1.Controls.Add(Me.cmbModbusCom)
        Me.TabPage1.Controls.Add(Me.Label111)
        Me.TabPage1.Controls.Add(Me.cmbModbusBaud)
        Me.TabPage1.Controls.Add(Me.Label112)
        Me.TabPage1.Controls.Add(Me.cmbModbusParity)
        Me.TabPage1.Controls.Add(Me.Label113)
        Me.TabPage1.Controls.Add(Me.numModbusAddr)
        Me.TabPage1.Controls.Add(Me.Label115)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.Label152)
        Me.TabPage7.Controls.Add(Me.Label166)
        Me.TabPage7.Controls.Add(Me.cmbMBon)
        Me.TabPage7.Controls.Add(Me.DratefenGroupBoxProtocol)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'TabPage5
        '
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.Label71)
        Me.TabPage6.Controls.Add(Me.Label73)
        Me.TabPage6.Controls.Add(Me.ComboBoxDiagnosticaAlimentazione)
        Me.TabPage6.Controls.Add(Me.Label43)
        Me.TabPage6.Controls.Add(Me.NumericUpDownTensioneSoglia)
        Me.TabPage6.Controls.Add(Me.Label65)
        Me.TabPage6.Controls.Add(Me.Label60)
        Me.TabPage6.Controls.Add(Me.NumericUpDownRitardoRilevazioneCortocircuito)
        Me.TabPage6.Controls.Add(Me.Label66)
        Me.TabPage6.Controls.Add(Me.Label131)
        Me.TabPage6.Controls.Add(Me.ComboBoxTipoLampeggio)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'TabPage8
        '
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'TabPage9
        '
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'TabPage11
        '
        Me.TabPage11.Controls.Add(Me.Label1)
        Me.TabPage11.Controls.Add(Me.Label147)
        Me.TabPage11.Controls.Add(Me.Label169)
        Me.TabPage11.Controls.Add(Me.numAddrSendMult)
        Me.TabPage11.Controls.Add(Me.btn_sendClone)
        Me.TabPage11.Controls.Add(Me.pBarMult)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.UseVisualStyleBackColor = True
        '
        'Label123
        '
        Me.Label123.AutoSize = True
        Me.Label123.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label123.Location = New Point(40, 60)
        Me.Label123.Name = "Label123"
        resources.ApplyResources(Me.Label123, "Label123")
        '
        'Label124
        '
        Me.Label124.Location = New Point(40, 110)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New Size(700, 100)
        resources.ApplyResources(Me.Label124, "Label124")
        '
        'Label_versione
        '
        Me.Label_versione.AutoSize = True
        Me.Label_versione.Location = New Point(40, 420)
        Me.Label_versione.Name = "Label_versione"
        Me.Label_versione.Text = "VER"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New Point(20, 16)
        Me.Label13.Name = "Label13"
        resources.ApplyResources(Me.Label13, "Label13")
        '
        'btnRicercaAut
        '
        Me.btnRicercaAut.Location = New Point(40, 70)
        Me.btnRicercaAut.Name = "btnRicercaAut"
        Me.btnRicercaAut.Size = New Size(200, 40)
        resources.ApplyResources(Me.btnRicercaAut, "btnRicercaAut")
        Me.btnRicercaAut.TabIndex = 1
        '
        'Label102
        '
        Me.Label102.AutoSize = True
        Me.Label102.Location = New Point(260, 82)
        Me.Label102.Name = "Label102"
        resources.ApplyResources(Me.Label102, "Label102")
        '
        'btnRicercaMan
        '
        Me.btnRicercaMan.Location = New Point(40, 140)
        Me.btnRicercaMan.Name = "btnRicercaMan"
        Me.btnRicercaMan.Size = New Size(200, 40)
        resources.ApplyResources(Me.btnRicercaMan, "btnRicercaMan")
        Me.btnRicercaMan.TabIndex = 3
        '
        'Label103
        '
        Me.Label103.AutoSize = True
        Me.Label103.Location = New Point(260, 152)
        Me.Label103.Name = "Label103"
        resources.ApplyResources(Me.Label103, "Label103")
        '
        'btnOffline
        '
        Me.btnOffline.Location = New Point(40, 210)
        Me.btnOffline.Name = "btnOffline"
        Me.btnOffline.Size = New Size(200, 40)
        resources.ApplyResources(Me.btnOffline, "btnOffline")
        Me.btnOffline.TabIndex = 5
        '
        'Label104
        '
        Me.Label104.AutoSize = True
        Me.Label104.Location = New Point(260, 222)
        Me.Label104.Name = "Label104"
        resources.ApplyResources(Me.Label104, "Label104")
        '
        'Label106
        '
        Me.Label106.AutoSize = True
        Me.Label106.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label106.Location = New Point(20, 16)
        Me.Label106.Name = "Label106"
        resources.ApplyResources(Me.Label106, "Label106")
        '
        'Label107
        '
        Me.Label107.AutoSize = True
        Me.Label107.Location = New Point(20, 60)
        Me.Label107.Name = "Label107"
        resources.ApplyResources(Me.Label107, "Label107")
        '
        'pBarRicercaAut
        '
        Me.pBarRicercaAut.Location = New Point(20, 100)
        Me.pBarRicercaAut.Name = "pBarRicercaAut"
        Me.pBarRicercaAut.Size = New Size(740, 24)
        Me.pBarRicercaAut.TabIndex = 2
        '
        'btnStopRicAut
        '
        Me.btnStopRicAut.Location = New Point(20, 150)
        Me.btnStopRicAut.Name = "btnStopRicAut"
        Me.btnStopRicAut.Size = New Size(120, 36)
        resources.ApplyResources(Me.btnStopRicAut, "btnStopRicAut")
        Me.btnStopRicAut.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New Point(20, 12)
        Me.Label5.Name = "Label5"
        resources.ApplyResources(Me.Label5, "Label5")
        '
        'DratefenGroupBox11
        '
        Me.DratefenGroupBox11.Controls.Add(Me.Label76)
        Me.DratefenGroupBox11.Controls.Add(Me.ComboBoxStatoSicurezza1)
        Me.DratefenGroupBox11.Controls.Add(Me.Label7)
        Me.DratefenGroupBox11.Controls.Add(Me.ComboBoxEnableDiagnostica1)
        Me.DratefenGroupBox11.Location = New Point(20, 50)
        Me.DratefenGroupBox11.Name = "DratefenGroupBox11"
        Me.DratefenGroupBox11.Size = New Size(360, 90)
        Me.DratefenGroupBox11.TabStop = False
        resources.ApplyResources(Me.DratefenGroupBox11, "DratefenGroupBox11")
        Me.DratefenGroupBox11.TabIndex = 1
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Location = New Point(12, 28)
        Me.Label76.Name = "Label76"
        resources.ApplyResources(Me.Label76, "Label76")
        '
        'ComboBoxStatoSicurezza1
        '
        Me.ComboBoxStatoSicurezza1.DropDownStyle = ComboBoxStyle.DropDownList
        Me.ComboBoxStatoSicurezza1.FormattingEnabled = True
        Me.ComboBoxStatoSicurezza1.Items.AddRange(New Object() {"OFF", "ON"})
        Me.ComboBoxStatoSicurezza1.Location = New Point(150, 24)
        Me.ComboBoxStatoSicurezza1.Name = "ComboBoxStatoSicurezza1"
        Me.ComboBoxStatoSicurezza1.Size = New Size(190, 21)
        Me.ComboBoxStatoSicurezza1.TabIndex = 1
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New Point(12, 58)
        Me.Label7.Name = "Label7"
        resources.ApplyResources(Me.Label7, "Label7")
        '
        'ComboBoxEnableDiagnostica1
        '
        Me.ComboBoxEnableDiagnostica1.DropDownStyle = ComboBoxStyle.DropDownList
        Me.ComboBoxEnableDiagnostica1.FormattingEnabled = True
        Me.ComboBoxEnableDiagnostica1.Items.AddRange(New Object() {resources.GetString("ComboBoxEnableDiagnostica1.Items"), resources.GetString("ComboBoxEnableDiagnostica1.Items1")})
        Me.ComboBoxEnableDiagnostica1.Location = New Point(150, 54)
        Me.ComboBoxEnableDiagnostica1.Name = "ComboBoxEnableDiagnostica1"
        Me.ComboBoxEnableDiagnostica1.Size = New Size(190, 21)
        Me.ComboBoxEnableDiagnostica1.TabIndex = 3
        '
        'DratefenGroupBox9
        '
        Me.DratefenGroupBox9.Controls.Add(Me.Label12)
        Me.DratefenGroupBox9.Controls.Add(Me.ComboBoxStatoSicurezza2)
        Me.DratefenGroupBox9.Controls.Add(Me.Label95)
        Me.DratefenGroupBox9.Controls.Add(Me.ComboBoxEnableDiagnostica2)
        Me.DratefenGroupBox9.Location = New Point(400, 50)
        Me.DratefenGroupBox9.Name = "DratefenGroupBox9"
        Me.DratefenGroupBox9.Size = New Size(360, 90)
        Me.DratefenGroupBox9.TabStop = False
        resources.ApplyResources(Me.DratefenGroupBox9, "DratefenGroupBox9")
        Me.DratefenGroupBox9.TabIndex = 2
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New Point(12, 28)
        Me.Label12.Name = "Label12"
        resources.ApplyResources(Me.Label12, "Label12")
        '
        'ComboBoxStatoSicurezza2
        '
        Me.ComboBoxStatoSicurezza2.DropDownStyle = ComboBoxStyle.DropDownList
        Me.ComboBoxStatoSicurezza2.FormattingEnabled = True
        Me.ComboBoxStatoSicurezza2.Items.AddRange(New Object() {"OFF", "ON"})
        Me.ComboBoxStatoSicurezza2.Location = New Point(150, 24)
        Me.ComboBoxStatoSicurezza2.Name = "ComboBoxStatoSicurezza2"
        Me.ComboBoxStatoSicurezza2.Size = New Size(190, 21)
        Me.ComboBoxStatoSicurezza2.TabIndex = 1
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.Location = New Point(12, 58)
        Me.Label95.Name = "Label95"
        resources.ApplyResources(Me.Label95, "Label95")
        '
        'ComboBoxEnableDiagnostica2
        '
        Me.ComboBoxEnableDiagnostica2.DropDownStyle = ComboBoxStyle.DropDownList
        Me.ComboBoxEnableDiagnostica2.FormattingEnabled = True
        Me.ComboBoxEnableDiagnostica2.Items.AddRange(New Object() {resources.GetString("ComboBoxEnableDiagnostica2.Items"), resources.GetString("ComboBoxEnableDiagnostica2.Items1")})
        Me.ComboBoxEnableDiagnostica2.Location = New Point(150, 54)
        Me.ComboBoxEnableDiagnostica2.Name = "ComboBoxEnableDiagnostica2"
        Me.ComboBoxEnableDiagnostica2.Size = New Size(190, 21)
        Me.ComboBoxEnableDiagnostica2.TabIndex = 3
        '
        'DratefenGroupBox12
        '
        Me.DratefenGroupBox12.Controls.Add(Me.Label122)
        Me.DratefenGroupBox12.Controls.Add(Me.ComboBoxStatoSicurezza3)
        Me.DratefenGroupBox12.Controls.Add(Me.Label126)
        Me.DratefenGroupBox12.Controls.Add(Me.ComboBoxEnableDiagnostica3)
        Me.DratefenGroupBox12.Location = New Point(20, 150)
        Me.DratefenGroupBox12.Name = "DratefenGroupBox12"
        Me.DratefenGroupBox12.Size = New Size(360, 90)
        Me.DratefenGroupBox12.TabStop = False
        resources.ApplyResources(Me.DratefenGroupBox12, "DratefenGroupBox12")
        Me.DratefenGroupBox12.TabIndex = 3
        '
        'Label122
        '
        Me.Label122.AutoSize = True
        Me.Label122.Location = New Point(12, 28)
        Me.Label122.Name = "Label122"
        resources.ApplyResources(Me.Label122, "Label122")
        '
        'ComboBoxStatoSicurezza3
        '
        Me.ComboBoxStatoSicurezza3.DropDownStyle = ComboBoxStyle.DropDownList
        Me.ComboBoxStatoSicurezza3.FormattingEnabled = True
        Me.ComboBoxStatoSicurezza3.Items.AddRange(New Object() {"OFF", "ON"})
        Me.ComboBoxStatoSicurezza3.Location = New Point(150, 24)
        Me.ComboBoxStatoSicurezza3.Name = "ComboBoxStatoSicurezza3"
        Me.ComboBoxStatoSicurezza3.Size = New Size(190, 21)
        Me.ComboBoxStatoSicurezza3.TabIndex = 1
        '
        'Label126
        '
        Me.Label126.AutoSize = True
        Me.Label126.Location = New Point(12, 58)
        Me.Label126.Name = "Label126"
        resources.ApplyResources(Me.Label126, "Label126")
        '
        'ComboBoxEnableDiagnostica3
        '
        Me.ComboBoxEnableDiagnostica3.DropDownStyle = ComboBoxStyle.DropDownList
        Me.ComboBoxEnableDiagnostica3.FormattingEnabled = True
        Me.ComboBoxEnableDiagnostica3.Items.AddRange(New Object() {resources.GetString("ComboBoxEnableDiagnostica3.Items"), resources.GetString("ComboBoxEnableDiagnostica3.Items1")})
        Me.ComboBoxEnableDiagnostica3.Location = New Point(150, 54)
        Me.ComboBoxEnableDiagnostica3.Name = "ComboBoxEnableDiagnostica3"
        Me.ComboBoxEnableDiagnostica3.Size = New Size(190, 21)
        Me.ComboBoxEnableDiagnostica3.TabIndex = 3
        '
        'DratefenGroupBox10
        '
        Me.DratefenGroupBox10.Controls.Add(Me.Label114)
        Me.DratefenGroupBox10.Controls.Add(Me.ComboBoxStatoSicurezza4)
        Me.DratefenGroupBox10.Controls.Add(Me.Label121)
        Me.DratefenGroupBox10.Controls.Add(Me.ComboBoxEnableDiagnostica4)
        Me.DratefenGroupBox10.Location = New Point(400, 150)
        Me.DratefenGroupBox10.Name = "DratefenGroupBox10"
        Me.DratefenGroupBox10.Size = New Size(360, 90)
        Me.DratefenGroupBox10.TabStop = False
        resources.ApplyResources(Me.DratefenGroupBox10, "DratefenGroupBox10")
        Me.DratefenGroupBox10.TabIndex = 4
        '
        'Label114
        '
        Me.Label114.AutoSize = True
        Me.Label114.Location = New Point(12, 28)
        Me.Label114.Name = "Label114"
        resources.ApplyResources(Me.Label114, "Label114")
        '
        'ComboBoxStatoSicurezza4
        '
        Me.ComboBoxStatoSicurezza4.DropDownStyle = ComboBoxStyle.DropDownList
        Me.ComboBoxStatoSicurezza4.FormattingEnabled = True
        Me.ComboBoxStatoSicurezza4.Items.AddRange(New Object() {"OFF", "ON"})
        Me.ComboBoxStatoSicurezza4.Location = New Point(150, 24)
        Me.ComboBoxStatoSicurezza4.Name = "ComboBoxStatoSicurezza4"
        Me.ComboBoxStatoSicurezza4.Size = New Size(190, 21)
        Me.ComboBoxStatoSicurezza4.TabIndex = 1
        '
        'Label121
        '
        Me.Label121.AutoSize = True
        Me.Label121.Location = New Point(12, 58)
        Me.Label121.Name = "Label121"
        resources.ApplyResources(Me.Label121, "Label121")
        '
        'ComboBoxEnableDiagnostica4
        '
        Me.ComboBoxEnableDiagnostica4.DropDownStyle = ComboBoxStyle.DropDownList
        Me.ComboBoxEnableDiagnostica4.FormattingEnabled = True
        Me.ComboBoxEnableDiagnostica4.Items.AddRange(New Object() {resources.GetString("ComboBoxEnableDiagnostica4.Items"), resources.GetString("ComboBoxEnableDiagnostica4.Items1")})
        Me.ComboBoxEnableDiagnostica4.Location = New Point(150, 54)
        Me.ComboBoxEnableDiagnostica4.Name = "ComboBoxEnableDiagnostica4"
        Me.ComboBoxEnableDiagnostica4.Size = New Size(190, 21)
        Me.ComboBoxEnableDiagnostica4.TabIndex = 3
        '
        'DratefenGroupBox13
        '
        Me.DratefenGroupBox13.Controls.Add(Me.Label127)
        Me.DratefenGroupBox13.Controls.Add(Me.ComboBoxStatoSicurezza5)
        Me.DratefenGroupBox13.Controls.Add(Me.Label128)
        Me.DratefenGroupBox13.Controls.Add(Me.ComboBoxEnableDiagnostica5)
        Me.DratefenGroupBox13.Location = New Point(20, 250)
        Me.DratefenGroupBox13.Name = "DratefenGroupBox13"
        Me.DratefenGroupBox13.Size = New Size(360, 90)
        Me.DratefenGroupBox13.TabStop = False
        resources.ApplyResources(Me.DratefenGroupBox13, "DratefenGroupBox13")
        Me.DratefenGroupBox13.TabIndex = 5
        '
        'Label127
        '
        Me.Label127.AutoSize = True
        Me.Label127.Location = New Point(12, 28)
        Me.Label127.Name = "Label127"
        resources.ApplyResources(Me.Label127, "Label127")
        '
        'ComboBoxStatoSicurezza5
        '
        Me.ComboBoxStatoSicurezza5.DropDownStyle = ComboBoxStyle.DropDownList
        Me.ComboBoxStatoSicurezza5.FormattingEnabled = True
        Me.ComboBoxStatoSicurezza5.Items.AddRange(New Object() {"OFF", "ON"})
        Me.ComboBoxStatoSicurezza5.Location = New Point(150, 24)
        Me.ComboBoxStatoSicurezza5.Name = "ComboBoxStatoSicurezza5"
        Me.ComboBoxStatoSicurezza5.Size = New Size(190, 21)
        Me.ComboBoxStatoSicurezza5.TabIndex = 1
        '
        'Label128
        '
        Me.Label128.AutoSize = True
        Me.Label128.Location = New Point(12, 58)
        Me.Label128.Name = "Label128"
        resources.ApplyResources(Me.Label128, "Label128")
        '
        'ComboBoxEnableDiagnostica5
        '
        Me.ComboBoxEnableDiagnostica5.DropDownStyle = ComboBoxStyle.DropDownList
        Me.ComboBoxEnableDiagnostica5.FormattingEnabled = True
        Me.ComboBoxEnableDiagnostica5.Items.AddRange(New Object() {resources.GetString("ComboBoxEnableDiagnostica5.Items"), resources.GetString("ComboBoxEnableDiagnostica5.Items1")})
        Me.ComboBoxEnableDiagnostica5.Location = New Point(150, 54)
        Me.ComboBoxEnableDiagnostica5.Name = "ComboBoxEnableDiagnostica5"
        Me.ComboBoxEnableDiagnostica5.Size = New Size(190, 21)
        Me.ComboBoxEnableDiagnostica5.TabIndex = 3
        '
        'Label37
        '
        Me.Label37.Location = New Point(20, 360)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New Size(740, 40)
        resources.ApplyResources(Me.Label37, "Label37")
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New Point(20, 12)
        Me.Label10.Name = "Label10"
        resources.ApplyResources(Me.Label10, "Label10")
        '
        'DratefenGroupBox17
        '
        Me.DratefenGroupBox17.Controls.Add(Me.Label129)
        Me.DratefenGroupBox17.Controls.Add(Me.ComboBoxStatoSicurezza6)
        Me.DratefenGroupBox17.Controls.Add(Me.Label130)
        Me.DratefenGroupBox17.Controls.Add(Me.ComboBoxEnableDiagnostica6)
        Me.DratefenGroupBox17.Location = New Point(20, 50)
        Me.DratefenGroupBox17.Name = "DratefenGroupBox17"
        Me.DratefenGroupBox17.Size = New Size(360, 90)
        Me.DratefenGroupBox17.TabStop = False
        resources.ApplyResources(Me.DratefenGroupBox17, "DratefenGroupBox17")
        Me.DratefenGroupBox17.TabIndex = 1
        '
        'Label129
        '
        Me.Label129.AutoSize = True
        Me.Label129.Location = New Point(12, 28)
        Me.Label129.Name = "Label129"
        resources.ApplyResources(Me.Label129, "Label129")
        '
        'ComboBoxStatoSicurezza6
        '
        Me.ComboBoxStatoSicurezza6.DropDownStyle = ComboBoxStyle.DropDownList
        Me.ComboBoxStatoSicurezza6.FormattingEnabled = True
        Me.ComboBoxStatoSicurezza6.Items.AddRange(New Object() {"OFF", "ON"})
        Me.ComboBoxStatoSicurezza6.Location = New Point(150, 24)
        Me.ComboBoxStatoSicurezza6.Name = "ComboBoxStatoSicurezza6"
        Me.ComboBoxStatoSicurezza6.Size = New Size(190, 21)
        Me.ComboBoxStatoSicurezza6.TabIndex = 1
        '
        'Label130
        '
        Me.Label130.AutoSize = True
        Me.Label130.Location = New Point(12, 58)
        Me.Label130.Name = "Label130"
        resources.ApplyResources(Me.Label130, "Label130")
        '
        'ComboBoxEnableDiagnostica6
        '
        Me.ComboBoxEnableDiagnostica6.DropDownStyle = ComboBoxStyle.DropDownList
        Me.ComboBoxEnableDiagnostica6.FormattingEnabled = True
        Me.ComboBoxEnableDiagnostica6.Items.AddRange(New Object() {resources.GetString("ComboBoxEnableDiagnostica6.Items"), resources.GetString("ComboBoxEnableDiagnostica6.Items1")})
        Me.ComboBoxEnableDiagnostica6.Location = New Point(150, 54)
        Me.ComboBoxEnableDiagnostica6.Name = "ComboBoxEnableDiagnostica6"
        Me.ComboBoxEnableDiagnostica6.Size = New Size(190, 21)
        Me.ComboBoxEnableDiagnostica6.TabIndex = 3
        '
        'DratefenGroupBox16
        '
        Me.DratefenGroupBox16.Controls.Add(Me.Label92)
        Me.DratefenGroupBox16.Controls.Add(Me.ComboBoxStatoSicurezza7)
        Me.DratefenGroupBox16.Controls.Add(Me.Label96)
        Me.DratefenGroupBox16.Controls.Add(Me.ComboBoxEnableDiagnostica7)
        Me.DratefenGroupBox16.Location = New Point(400, 50)
        Me.DratefenGroupBox16.Name = "DratefenGroupBox16"
        Me.DratefenGroupBox16.Size = New Size(360, 90)
        Me.DratefenGroupBox16.TabStop = False
        resources.ApplyResources(Me.DratefenGroupBox16, "DratefenGroupBox16")
        Me.DratefenGroupBox16.TabIndex = 2
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.Location = New Point(12, 28)
        Me.Label92.Name = "Label92"
        resources.ApplyResources(Me.Label92, "Label92")
        '
        'ComboBoxStatoSicurezza7
        '
        Me.ComboBoxStatoSicurezza7.DropDownStyle = ComboBoxStyle.DropDownList
        Me.ComboBoxStatoSicurezza7.FormattingEnabled = True
        Me.ComboBoxStatoSicurezza7.Items.AddRange(New Object() {"OFF", "ON"})
        Me.ComboBoxStatoSicurezza7.Location = New Point(150, 24)
        Me.ComboBoxStatoSicurezza7.Name = "ComboBoxStatoSicurezza7"
        Me.ComboBoxStatoSicurezza7.Size = New Size(190, 21)
        Me.ComboBoxStatoSicurezza7.TabIndex = 1
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.Location = New Point(12, 58)
        Me.Label96.Name = "Label96"
        resources.ApplyResources(Me.Label96, "Label96")
        '
        'ComboBoxEnableDiagnostica7
        '
        Me.ComboBoxEnableDiagnostica7.DropDownStyle = ComboBoxStyle.DropDownList
        Me.ComboBoxEnableDiagnostica7.FormattingEnabled = True
        Me.ComboBoxEnableDiagnostica7.Items.AddRange(New Object() {resources.GetString("ComboBoxEnableDiagnostica7.Items"), resources.GetString("ComboBoxEnableDiagnostica7.Items1")})
        Me.ComboBoxEnableDiagnostica7.Location = New Point(150, 54)
        Me.ComboBoxEnableDiagnostica7.Name = "ComboBoxEnableDiagnostica7"
        Me.ComboBoxEnableDiagnostica7.Size = New Size(190, 21)
        Me.ComboBoxEnableDiagnostica7.TabIndex = 3
        '
        'DratefenGroupBox15
        '
        Me.DratefenGroupBox15.Controls.Add(Me.Label64)
        Me.DratefenGroupBox15.Controls.Add(Me.ComboBoxStatoSicurezza8)
        Me.DratefenGroupBox15.Controls.Add(Me.Label79)
        Me.DratefenGroupBox15.Controls.Add(Me.ComboBoxEnableDiagnostica8)
        Me.DratefenGroupBox15.Location = New Point(20, 150)
        Me.DratefenGroupBox15.Name = "DratefenGroupBox15"
        Me.DratefenGroupBox15.Size = New Size(360, 90)
        Me.DratefenGroupBox15.TabStop = False
        resources.ApplyResources(Me.DratefenGroupBox15, "DratefenGroupBox15")
        Me.DratefenGroupBox15.TabIndex = 3
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New Point(12, 28)
        Me.Label64.Name = "Label64"
        resources.ApplyResources(Me.Label64, "Label64")
        '
        'ComboBoxStatoSicurezza8
        '
        Me.ComboBoxStatoSicurezza8.DropDownStyle = ComboBoxStyle.DropDownList
        Me.ComboBoxStatoSicurezza8.FormattingEnabled = True
        Me.ComboBoxStatoSicurezza8.Items.AddRange(New Object() {"OFF", "ON"})
        Me.ComboBoxStatoSicurezza8.Location = New Point(150, 24)
        Me.ComboBoxStatoSicurezza8.Name = "ComboBoxStatoSicurezza8"
        Me.ComboBoxStatoSicurezza8.Size = New Size(190, 21)
        Me.ComboBoxStatoSicurezza8.TabIndex = 1
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Location = New Point(12, 58)
        Me.Label79.Name = "Label79"
        resources.ApplyResources(Me.Label79, "Label79")
        '
        'ComboBoxEnableDiagnostica8
        '
        Me.ComboBoxEnableDiagnostica8.DropDownStyle = ComboBoxStyle.DropDownList
        Me.ComboBoxEnableDiagnostica8.FormattingEnabled = True
        Me.ComboBoxEnableDiagnostica8.Items.AddRange(New Object() {resources.GetString("ComboBoxEnableDiagnostica8.Items"), resources.GetString("ComboBoxEnableDiagnostica8.Items1")})
        Me.ComboBoxEnableDiagnostica8.Location = New Point(150, 54)
        Me.ComboBoxEnableDiagnostica8.Name = "ComboBoxEnableDiagnostica8"
        Me.ComboBoxEnableDiagnostica8.Size = New Size(190, 21)
        Me.ComboBoxEnableDiagnostica8.TabIndex = 3
        '
        'DratefenGroupBox14
        '
        Me.DratefenGroupBox14.Controls.Add(Me.Label48)
        Me.DratefenGroupBox14.Controls.Add(Me.ComboBoxStatoSicurezza9)
        Me.DratefenGroupBox14.Controls.Add(Me.Label54)
        Me.DratefenGroupBox14.Controls.Add(Me.ComboBoxEnableDiagnostica9)
        Me.DratefenGroupBox14.Location = New Point(400, 150)
        Me.DratefenGroupBox14.Name = "DratefenGroupBox14"
        Me.DratefenGroupBox14.Size = New Size(360, 90)
        Me.DratefenGroupBox14.TabStop = False
        resources.ApplyResources(Me.DratefenGroupBox14, "DratefenGroupBox14")
        Me.DratefenGroupBox14.TabIndex = 4
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New Point(12, 28)
        Me.Label48.Name = "Label48"
        resources.ApplyResources(Me.Label48, "Label48")
        '
        'ComboBoxStatoSicurezza9
        '
        Me.ComboBoxStatoSicurezza9.DropDownStyle = ComboBoxStyle.DropDownList
        Me.ComboBoxStatoSicurezza9.FormattingEnabled = True
        Me.ComboBoxStatoSicurezza9.Items.AddRange(New Object() {"OFF", "ON"})
        Me.ComboBoxStatoSicurezza9.Location = New Point(150, 24)
        Me.ComboBoxStatoSicurezza9.Name = "ComboBoxStatoSicurezza9"
        Me.ComboBoxStatoSicurezza9.Size = New Size(190, 21)
        Me.ComboBoxStatoSicurezza9.TabIndex = 1
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New Point(12, 58)
        Me.Label54.Name = "Label54"
        resources.ApplyResources(Me.Label54, "Label54")
        '
        'ComboBoxEnableDiagnostica9
        '
        Me.ComboBoxEnableDiagnostica9.DropDownStyle = ComboBoxStyle.DropDownList
        Me.ComboBoxEnableDiagnostica9.FormattingEnabled = True
        Me.ComboBoxEnableDiagnostica9.Items.AddRange(New Object() {resources.GetString("ComboBoxEnableDiagnostica9.Items"), resources.GetString("ComboBoxEnableDiagnostica9.Items1")})
        Me.ComboBoxEnableDiagnostica9.Location = New Point(150, 54)
        Me.ComboBoxEnableDiagnostica9.Name = "ComboBoxEnableDiagnostica9"
        Me.ComboBoxEnableDiagnostica9.Size = New Size(190, 21)
        Me.ComboBoxEnableDiagnostica9.TabIndex = 3
        '
        'DratefenGroupBox5
        '
        Me.DratefenGroupBox5.Controls.Add(Me.Label14)
        Me.DratefenGroupBox5.Controls.Add(Me.ComboBoxStatoSicurezza10)
        Me.DratefenGroupBox5.Controls.Add(Me.Label41)
        Me.DratefenGroupBox5.Controls.Add(Me.ComboBoxEnableDiagnostica10)
        Me.DratefenGroupBox5.Location = New Point(20, 250)
        Me.DratefenGroupBox5.Name = "DratefenGroupBox5"
        Me.DratefenGroupBox5.Size = New Size(360, 90)
        Me.DratefenGroupBox5.TabStop = False
        resources.ApplyResources(Me.DratefenGroupBox5, "DratefenGroupBox5")
        Me.DratefenGroupBox5.TabIndex = 5
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New Point(12, 28)
        Me.Label14.Name = "Label14"
        resources.ApplyResources(Me.Label14, "Label14")
        '
        'ComboBoxStatoSicurezza10
        '
        Me.ComboBoxStatoSicurezza10.DropDownStyle = ComboBoxStyle.DropDownList
        Me.ComboBoxStatoSicurezza10.FormattingEnabled = True
        Me.ComboBoxStatoSicurezza10.Items.AddRange(New Object() {"OFF", "ON"})
        Me.ComboBoxStatoSicurezza10.Location = New Point(150, 24)
        Me.ComboBoxStatoSicurezza10.Name = "ComboBoxStatoSicurezza10"
        Me.ComboBoxStatoSicurezza10.Size = New Size(190, 21)
        Me.ComboBoxStatoSicurezza10.TabIndex = 1
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New Point(12, 58)
        Me.Label41.Name = "Label41"
        resources.ApplyResources(Me.Label41, "Label41")
        '
        'ComboBoxEnableDiagnostica10
        '
        Me.ComboBoxEnableDiagnostica10.DropDownStyle = ComboBoxStyle.DropDownList
        Me.ComboBoxEnableDiagnostica10.FormattingEnabled = True
        Me.ComboBoxEnableDiagnostica10.Items.AddRange(New Object() {resources.GetString("ComboBoxEnableDiagnostica10.Items"), resources.GetString("ComboBoxEnableDiagnostica10.Items1")})
        Me.ComboBoxEnableDiagnostica10.Location = New Point(150, 54)
        Me.ComboBoxEnableDiagnostica10.Name = "ComboBoxEnableDiagnostica10"
        Me.ComboBoxEnableDiagnostica10.Size = New Size(190, 21)
        Me.ComboBoxEnableDiagnostica10.TabIndex = 3
        '
        'Label36
        '
        Me.Label36.Location = New Point(20, 360)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New Size(740, 40)
        resources.ApplyResources(Me.Label36, "Label36")
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New Point(20, 12)
        Me.Label53.Name = "Label53"
        resources.ApplyResources(Me.Label53, "Label53")
        '
        'Label56
        '
        Me.Label56.Location = New Point(20, 50)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New Size(740, 40)
        resources.ApplyResources(Me.Label56, "Label56")
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New Point(40, 110)
        Me.Label46.Name = "Label46"
        resources.ApplyResources(Me.Label46, "Label46")
        '
        'ComboBoxEnableTimeoutSicurezza
        '
        Me.ComboBoxEnableTimeoutSicurezza.DropDownStyle = ComboBoxStyle.DropDownList
        Me.ComboBoxEnableTimeoutSicurezza.FormattingEnabled = True
        Me.ComboBoxEnableTimeoutSicurezza.Items.AddRange(New Object() {resources.GetString("ComboBoxEnableTimeoutSicurezza.Items"), resources.GetString("ComboBoxEnableTimeoutSicurezza.Items1")})
        Me.ComboBoxEnableTimeoutSicurezza.Location = New Point(300, 106)
        Me.ComboBoxEnableTimeoutSicurezza.Name = "ComboBoxEnableTimeoutSicurezza"
        Me.ComboBoxEnableTimeoutSicurezza.Size = New Size(200, 21)
        Me.ComboBoxEnableTimeoutSicurezza.TabIndex = 3
        '
        'LabelStatoSicurezza
        '
        Me.LabelStatoSicurezza.AutoSize = True
        Me.LabelStatoSicurezza.Location = New Point(40, 150)
        Me.LabelStatoSicurezza.Name = "LabelStatoSicurezza"
        resources.ApplyResources(Me.LabelStatoSicurezza, "LabelStatoSicurezza")
        '
        'NumericUpDownTempoSicurezza
        '
        Me.NumericUpDownTempoSicurezza.Location = New Point(300, 146)
        Me.NumericUpDownTempoSicurezza.Maximum = New Decimal(New Integer() {2184, 0, 0, 0})
        Me.NumericUpDownTempoSicurezza.Name = "NumericUpDownTempoSicurezza"
        Me.NumericUpDownTempoSicurezza.Size = New Size(100, 20)
        Me.NumericUpDownTempoSicurezza.TabIndex = 5
        '
        'LabelStatoSicurezzaSecondi
        '
        Me.LabelStatoSicurezzaSecondi.AutoSize = True
        Me.LabelStatoSicurezzaSecondi.Location = New Point(410, 150)
        Me.LabelStatoSicurezzaSecondi.Name = "LabelStatoSicurezzaSecondi"
        Me.LabelStatoSicurezzaSecondi.Text = "s"
        '
        'LabelStatoSicurezzaAggiornaTimeout
        '
        Me.LabelStatoSicurezzaAggiornaTimeout.AutoSize = True
        Me.LabelStatoSicurezzaAggiornaTimeout.Location = New Point(40, 190)
        Me.LabelStatoSicurezzaAggiornaTimeout.Name = "LabelStatoSicurezzaAggiornaTimeout"
        resources.ApplyResources(Me.LabelStatoSicurezzaAggiornaTimeout, "LabelStatoSicurezzaAggiornaTimeout")
        '
        'ComboBoxTimeoutSicurezzaAggiornamento
        '
        Me.ComboBoxTimeoutSicurezzaAggiornamento.DropDownStyle = ComboBoxStyle.DropDownList
        Me.ComboBoxTimeoutSicurezzaAggiornamento.FormattingEnabled = True
        Me.ComboBoxTimeoutSicurezzaAggiornamento.Items.AddRange(New Object() {resources.GetString("ComboBoxTimeoutSicurezzaAggiornamento.Items"), resources.GetString("ComboBoxTimeoutSicurezzaAggiornamento.Items1")})
        Me.ComboBoxTimeoutSicurezzaAggiornamento.Location = New Point(300, 186)
        Me.ComboBoxTimeoutSicurezzaAggiornamento.Name = "ComboBoxTimeoutSicurezzaAggiornamento"
        Me.ComboBoxTimeoutSicurezzaAggiornamento.Size = New Size(300, 21)
        Me.ComboBoxTimeoutSicurezzaAggiornamento.TabIndex = 8
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New Point(20, 12)
        Me.Label40.Name = "Label40"
        resources.ApplyResources(Me.Label40, "Label40")
        '
        'Btn_InviaCfg
        '
        Me.Btn_InviaCfg.Location = New Point(40, 60)
        Me.Btn_InviaCfg.Name = "Btn_InviaCfg"
        Me.Btn_InviaCfg.Size = New Size(200, 40)
        resources.ApplyResources(Me.Btn_InviaCfg, "Btn_InviaCfg")
        Me.Btn_InviaCfg.TabIndex = 1
        '
        'btnSaveCfgFile
        '
        Me.btnSaveCfgFile.Location = New Point(260, 60)
        Me.btnSaveCfgFile.Name = "btnSaveCfgFile"
        Me.btnSaveCfgFile.Size = New Size(200, 40)
        resources.ApplyResources(Me.btnSaveCfgFile, "btnSaveCfgFile")
        Me.btnSaveCfgFile.TabIndex = 2
        '
        'ButtonTornaMenuCfg
        '
        Me.ButtonTornaMenuCfg.Location = New Point(480, 60)
        Me.ButtonTornaMenuCfg.Name = "ButtonTornaMenuCfg"
        Me.ButtonTornaMenuCfg.Size = New Size(200, 40)
        resources.ApplyResources(Me.ButtonTornaMenuCfg, "ButtonTornaMenuCfg")
        Me.ButtonTornaMenuCfg.TabIndex = 3
        '
        'pBar1
        '
        Me.pBar1.Location = New Point(40, 115)
        Me.pBar1.Name = "pBar1"
        Me.pBar1.Size = New Size(700, 20)
        Me.pBar1.Visible = False
        Me.pBar1.TabIndex = 4
        '
        'DratefenGroupBox1
        '
        Me.DratefenGroupBox1.Controls.Add(Me.LabelBaud)
        Me.DratefenGroupBox1.Controls.Add(Me.LabelAddr)
        Me.DratefenGroupBox1.Controls.Add(Me.picSwitchAddr1)
        Me.DratefenGroupBox1.Controls.Add(Me.labelSwitchAddr1)
        Me.DratefenGroupBox1.Controls.Add(Me.picSwitchAddr2)
        Me.DratefenGroupBox1.Controls.Add(Me.labelSwitchAddr2)
        Me.DratefenGroupBox1.Controls.Add(Me.picSwitchAddr3)
        Me.DratefenGroupBox1.Controls.Add(Me.labelSwitchAddr3)
        Me.DratefenGroupBox1.Controls.Add(Me.picSwitchAddr4)
        Me.DratefenGroupBox1.Controls.Add(Me.labelSwitchAddr4)
        Me.DratefenGroupBox1.Controls.Add(Me.picSwitchAddr5)
        Me.DratefenGroupBox1.Controls.Add(Me.labelSwitchAddr5)
        Me.DratefenGroupBox1.Controls.Add(Me.picSwitchAddr6)
        Me.DratefenGroupBox1.Controls.Add(Me.labelSwitchAddr6)
        Me.DratefenGroupBox1.Controls.Add(Me.picSwitchAddr7)
        Me.DratefenGroupBox1.Controls.Add(Me.labelSwitchAddr7)
        Me.DratefenGroupBox1.Controls.Add(Me.picSwitchAddr8)
        Me.DratefenGroupBox1.Controls.Add(Me.labelSwitchAddr8)
        Me.DratefenGroupBox1.Controls.Add(Me.picSwitchAddr9)
        Me.DratefenGroupBox1.Controls.Add(Me.labelSwitchAddr9)
        Me.DratefenGroupBox1.Controls.Add(Me.picSwitchAddr10)
        Me.DratefenGroupBox1.Controls.Add(Me.labelSwitchAddr10)
        Me.DratefenGroupBox1.Location = New Point(40, 150)
        Me.DratefenGroupBox1.Name = "DratefenGroupBox1"
        Me.DratefenGroupBox1.Size = New Size(700, 170)
        Me.DratefenGroupBox1.TabStop = False
        resources.ApplyResources(Me.DratefenGroupBox1, "DratefenGroupBox1")
        Me.DratefenGroupBox1.TabIndex = 5
        '
        'LabelBaud
        '
        Me.LabelBaud.AutoSize = True
        Me.LabelBaud.Location = New Point(20, 40)
        Me.LabelBaud.Name = "LabelBaud"
        resources.ApplyResources(Me.LabelBaud, "LabelBaud")
        '
        'LabelAddr
        '
        Me.LabelAddr.AutoSize = True
        Me.LabelAddr.Location = New Point(20, 70)
        Me.LabelAddr.Name = "LabelAddr"
        resources.ApplyResources(Me.LabelAddr, "LabelAddr")
        '
        'picSwitchAddr1
        '
        Me.picSwitchAddr1.BackgroundImage = My.Resources.dip_switch_off
        Me.picSwitchAddr1.BackgroundImageLayout = ImageLayout.Stretch
        Me.picSwitchAddr1.Location = New Point(20, 30)
        Me.picSwitchAddr1.Name = "picSwitchAddr1"
        Me.picSwitchAddr1.Size = New Size(24, 48)
        '
        'labelSwitchAddr1
        '
        Me.labelSwitchAddr1.AutoSize = True
        Me.labelSwitchAddr1.Location = New Point(24, 84)
        Me.labelSwitchAddr1.Name = "labelSwitchAddr1"
        Me.labelSwitchAddr1.Text = "1"
        '
        'picSwitchAddr2
        '
        Me.picSwitchAddr2.BackgroundImage = My.Resources.dip_switch_off
        Me.picSwitchAddr2.BackgroundImageLayout = ImageLayout.Stretch
        Me.picSwitchAddr2.Location = New Point(60, 30)
        Me.picSwitchAddr2.Name = "picSwitchAddr2"
        Me.picSwitchAddr2.Size = New Size(24, 48)
        '
        'labelSwitchAddr2
        '
        Me.labelSwitchAddr2.AutoSize = True
        Me.labelSwitchAddr2.Location = New Point(64, 84)
        Me.labelSwitchAddr2.Name = "labelSwitchAddr2"
        Me.labelSwitchAddr2.Text = "2"
        '
        'picSwitchAddr3
        '
        Me.picSwitchAddr3.BackgroundImage = My.Resources.dip_switch_off
        Me.picSwitchAddr3.BackgroundImageLayout = ImageLayout.Stretch
        Me.picSwitchAddr3.Location = New Point(100, 30)
        Me.picSwitchAddr3.Name = "picSwitchAddr3"
        Me.picSwitchAddr3.Size = New Size(24, 48)
        '
        'labelSwitchAddr3
        '
        Me.labelSwitchAddr3.AutoSize = True
        Me.labelSwitchAddr3.Location = New Point(104, 84)
        Me.labelSwitchAddr3.Name = "labelSwitchAddr3"
        Me.labelSwitchAddr3.Text = "3"
        '
        'picSwitchAddr4
        '
        Me.picSwitchAddr4.BackgroundImage = My.Resources.dip_switch_off
        Me.picSwitchAddr4.BackgroundImageLayout = ImageLayout.Stretch
        Me.picSwitchAddr4.Location = New Point(140, 30)
        Me.picSwitchAddr4.Name = "picSwitchAddr4"
        Me.picSwitchAddr4.Size = New Size(24, 48)
        '
        'labelSwitchAddr4
        '
        Me.labelSwitchAddr4.AutoSize = True
        Me.labelSwitchAddr4.Location = New Point(144, 84)
        Me.labelSwitchAddr4.Name = "labelSwitchAddr4"
        Me.labelSwitchAddr4.Text = "4"
        '
        'picSwitchAddr5
        '
        Me.picSwitchAddr5.BackgroundImage = My.Resources.dip_switch_off
        Me.picSwitchAddr5.BackgroundImageLayout = ImageLayout.Stretch
        Me.picSwitchAddr5.Location = New Point(180, 30)
        Me.picSwitchAddr5.Name = "picSwitchAddr5"
        Me.picSwitchAddr5.Size = New Size(24, 48)
        '
        'labelSwitchAddr5
        '
        Me.labelSwitchAddr5.AutoSize = True
        Me.labelSwitchAddr5.Location = New Point(184, 84)
        Me.labelSwitchAddr5.Name = "labelSwitchAddr5"
        Me.labelSwitchAddr5.Text = "5"
        '
        'picSwitchAddr6
        '
        Me.picSwitchAddr6.BackgroundImage = My.Resources.dip_switch_off
        Me.picSwitchAddr6.BackgroundImageLayout = ImageLayout.Stretch
        Me.picSwitchAddr6.Location = New Point(220, 30)
        Me.picSwitchAddr6.Name = "picSwitchAddr6"
        Me.picSwitchAddr6.Size = New Size(24, 48)
        '
        'labelSwitchAddr6
        '
        Me.labelSwitchAddr6.AutoSize = True
        Me.labelSwitchAddr6.Location = New Point(224, 84)
        Me.labelSwitchAddr6.Name = "labelSwitchAddr6"
        Me.labelSwitchAddr6.Text = "6"
        '
        'picSwitchAddr7
        '
        Me.picSwitchAddr7.BackgroundImage = My.Resources.dip_switch_off
        Me.picSwitchAddr7.BackgroundImageLayout = ImageLayout.Stretch
        Me.picSwitchAddr7.Location = New Point(260, 30)
        Me.picSwitchAddr7.Name = "picSwitchAddr7"
        Me.picSwitchAddr7.Size = New Size(24, 48)
        '
        'labelSwitchAddr7
        '
        Me.labelSwitchAddr7.AutoSize = True
        Me.labelSwitchAddr7.Location = New Point(264, 84)
        Me.labelSwitchAddr7.Name = "labelSwitchAddr7"
        Me.labelSwitchAddr7.Text = "7"
        '
        'picSwitchAddr8
        '
        Me.picSwitchAddr8.BackgroundImage = My.Resources.dip_switch_off
        Me.picSwitchAddr8.BackgroundImageLayout = ImageLayout.Stretch
        Me.picSwitchAddr8.Location = New Point(300, 30)
        Me.picSwitchAddr8.Name = "picSwitchAddr8"
        Me.picSwitchAddr8.Size = New Size(24, 48)
        '
        'labelSwitchAddr8
        '
        Me.labelSwitchAddr8.AutoSize = True
        Me.labelSwitchAddr8.Location = New Point(304, 84)
        Me.labelSwitchAddr8.Name = "labelSwitchAddr8"
        Me.labelSwitchAddr8.Text = "8"
        '
        'picSwitchAddr9
        '
        Me.picSwitchAddr9.BackgroundImage = My.Resources.dip_switch_off
        Me.picSwitchAddr9.BackgroundImageLayout = ImageLayout.Stretch
        Me.picSwitchAddr9.Location = New Point(340, 30)
        Me.picSwitchAddr9.Name = "picSwitchAddr9"
        Me.picSwitchAddr9.Size = New Size(24, 48)
        '
        'labelSwitchAddr9
        '
        Me.labelSwitchAddr9.AutoSize = True
        Me.labelSwitchAddr9.Location = New Point(344, 84)
        Me.labelSwitchAddr9.Name = "labelSwitchAddr9"
        Me.labelSwitchAddr9.Text = "9"
        '
        'picSwitchAddr10
        '
        Me.picSwitchAddr10.BackgroundImage = My.Resources.dip_switch_off
        Me.picSwitchAddr10.BackgroundImageLayout = ImageLayout.Stretch
        Me.picSwitchAddr10.Location = New Point(380, 30)
        Me.picSwitchAddr10.Name = "picSwitchAddr10"
        Me.picSwitchAddr10.Size = New Size(24, 48)
        '
        'labelSwitchAddr10
        '
        Me.labelSwitchAddr10.AutoSize = True
        Me.labelSwitchAddr10.Location = New Point(384, 84)
        Me.labelSwitchAddr10.Name = "labelSwitchAddr10"
        Me.labelSwitchAddr10.Text = "10"
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label100.Location = New Point(20, 12)
        Me.Label100.Name = "Label100"
        resources.ApplyResources(Me.Label100, "Label100")
        '
        'btnNuovaCfg
        '
        Me.btnNuovaCfg.Location = New Point(40, 60)
        Me.btnNuovaCfg.Name = "btnNuovaCfg"
        Me.btnNuovaCfg.Size = New Size(220, 40)
        resources.ApplyResources(Me.btnNuovaCfg, "btnNuovaCfg")
        Me.btnNuovaCfg.TabIndex = 1
        '
        'Label101
        '
        Me.Label101.AutoSize = True
        Me.Label101.Location = New Point(280, 72)
        Me.Label101.Name = "Label101"
        resources.ApplyResources(Me.Label101, "Label101")
        '
        'btnModCfg
        '
        Me.btnModCfg.Location = New Point(40, 120)
        Me.btnModCfg.Name = "btnModCfg"
        Me.btnModCfg.Size = New Size(220, 40)
        resources.ApplyResources(Me.btnModCfg, "btnModCfg")
        Me.btnModCfg.TabIndex = 3
        '
        'Label168
        '
        Me.Label168.AutoSize = True
        Me.Label168.Location = New Point(280, 132)
        Me.Label168.Name = "Label168"
        resources.ApplyResources(Me.Label168, "Label168")
        '
        'btnTestCfg
        '
        Me.btnTestCfg.Location = New Point(40, 180)
        Me.btnTestCfg.Name = "btnTestCfg"
        Me.btnTestCfg.Size = New Size(220, 40)
        resources.ApplyResources(Me.btnTestCfg, "btnTestCfg")
        Me.btnTestCfg.TabIndex = 5
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New Point(280, 192)
        Me.Label8.Name = "Label8"
        resources.ApplyResources(Me.Label8, "Label8")
        '
        'Label173
        '
        Me.Label173.AutoSize = True
        Me.Label173.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label173.Location = New Point(20, 12)
        Me.Label173.Name = "Label173"
        resources.ApplyResources(Me.Label173, "Label173")
        '
        'btnLoadStrum
        '
        Me.btnLoadStrum.Location = New Point(40, 60)
        Me.btnLoadStrum.Name = "btnLoadStrum"
        Me.btnLoadStrum.Size = New Size(220, 40)
        resources.ApplyResources(Me.btnLoadStrum, "btnLoadStrum")
        Me.btnLoadStrum.TabIndex = 1
        '
        'btnLoadFile
        '
        Me.btnLoadFile.Location = New Point(40, 120)
        Me.btnLoadFile.Name = "btnLoadFile"
        Me.btnLoadFile.Size = New Size(220, 40)
        resources.ApplyResources(Me.btnLoadFile, "btnLoadFile")
        Me.btnLoadFile.TabIndex = 2
        '
        'pBar2
        '
        Me.pBar2.Location = New Point(40, 180)
        Me.pBar2.Name = "pBar2"
        Me.pBar2.Size = New Size(700, 20)
        Me.pBar2.Visible = False
        Me.pBar2.TabIndex = 3
        '
        'Label175
        '
        Me.Label175.AutoSize = True
        Me.Label175.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label175.Location = New Point(20, 12)
        Me.Label175.Name = "Label175"
        resources.ApplyResources(Me.Label175, "Label175")
        '
        'btnSendStrum
        '
        Me.btnSendStrum.Location = New Point(40, 60)
        Me.btnSendStrum.Name = "btnSendStrum"
        Me.btnSendStrum.Size = New Size(220, 40)
        resources.ApplyResources(Me.btnSendStrum, "btnSendStrum")
        Me.btnSendStrum.TabIndex = 1
        '
        'btnChangeCfg
        '
        Me.btnChangeCfg.Location = New Point(40, 120)
        Me.btnChangeCfg.Name = "btnChangeCfg"
        Me.btnChangeCfg.Size = New Size(220, 40)
        resources.ApplyResources(Me.btnChangeCfg, "btnChangeCfg")
        Me.btnChangeCfg.TabIndex = 2
        '
        'btnSendMultipleStrum
        '
        Me.btnSendMultipleStrum.Location = New Point(40, 180)
        Me.btnSendMultipleStrum.Name = "btnSendMultipleStrum"
        Me.btnSendMultipleStrum.Size = New Size(220, 40)
        resources.ApplyResources(Me.btnSendMultipleStrum, "btnSendMultipleStrum")
        Me.btnSendMultipleStrum.TabIndex = 3
        '
        'pBar3
        '
        Me.pBar3.Location = New Point(40, 240)
        Me.pBar3.Name = "pBar3"
        Me.pBar3.Size = New Size(700, 20)
        Me.pBar3.Visible = False
        Me.pBar3.TabIndex = 4
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New Point(16, 8)
        Me.Label9.Name = "Label9"
        resources.ApplyResources(Me.Label9, "Label9")
        '
        'gboxTestConf1
        '
        Me.gboxTestConf1.Controls.Add(Me.Label15)
        Me.gboxTestConf1.Controls.Add(Me.Label176)
        Me.gboxTestConf1.Controls.Add(Me.Label177)
        Me.gboxTestConf1.Controls.Add(Me.PictureBoxStato1)
        Me.gboxTestConf1.Controls.Add(Me.Button_onoff_01)
        Me.gboxTestConf1.Controls.Add(Me.PictureBoxCortocircuito1)
        Me.gboxTestConf1.Controls.Add(Me.LabelCortocircuito1)
        Me.gboxTestConf1.Controls.Add(Me.PictureBoxStato2)
        Me.gboxTestConf1.Controls.Add(Me.Button_onoff_02)
        Me.gboxTestConf1.Controls.Add(Me.PictureBoxCortocircuito2)
        Me.gboxTestConf1.Controls.Add(Me.LabelCortocircuito2)
        Me.gboxTestConf1.Controls.Add(Me.PictureBoxStato3)
        Me.gboxTestConf1.Controls.Add(Me.Button_onoff_03)
        Me.gboxTestConf1.Controls.Add(Me.PictureBoxCortocircuito3)
        Me.gboxTestConf1.Controls.Add(Me.LabelCortocircuito3)
        Me.gboxTestConf1.Controls.Add(Me.PictureBoxStato4)
        Me.gboxTestConf1.Controls.Add(Me.Button_onoff_04)
        Me.gboxTestConf1.Controls.Add(Me.PictureBoxCortocircuito4)
        Me.gboxTestConf1.Controls.Add(Me.LabelCortocircuito4)
        Me.gboxTestConf1.Controls.Add(Me.PictureBoxStato5)
        Me.gboxTestConf1.Controls.Add(Me.Button_onoff_05)
        Me.gboxTestConf1.Controls.Add(Me.PictureBoxCortocircuito5)
        Me.gboxTestConf1.Controls.Add(Me.LabelCortocircuito5)
        Me.gboxTestConf1.Controls.Add(Me.PictureBoxStato6)
        Me.gboxTestConf1.Controls.Add(Me.Button_onoff_06)
        Me.gboxTestConf1.Controls.Add(Me.PictureBoxCortocircuito6)
        Me.gboxTestConf1.Controls.Add(Me.LabelCortocircuito6)
        Me.gboxTestConf1.Controls.Add(Me.PictureBoxStato7)
        Me.gboxTestConf1.Controls.Add(Me.Button_onoff_07)
        Me.gboxTestConf1.Controls.Add(Me.PictureBoxCortocircuito7)
        Me.gboxTestConf1.Controls.Add(Me.LabelCortocircuito7)
        Me.gboxTestConf1.Controls.Add(Me.PictureBoxStato8)
        Me.gboxTestConf1.Controls.Add(Me.Button_onoff_08)
        Me.gboxTestConf1.Controls.Add(Me.PictureBoxCortocircuito8)
        Me.gboxTestConf1.Controls.Add(Me.LabelCortocircuito8)
        Me.gboxTestConf1.Controls.Add(Me.PictureBoxStato9)
        Me.gboxTestConf1.Controls.Add(Me.Button_onoff_09)
        Me.gboxTestConf1.Controls.Add(Me.PictureBoxCortocircuito9)
        Me.gboxTestConf1.Controls.Add(Me.LabelCortocircuito9)
        Me.gboxTestConf1.Controls.Add(Me.PictureBoxStato10)
        Me.gboxTestConf1.Controls.Add(Me.Button_onoff_10)
        Me.gboxTestConf1.Controls.Add(Me.PictureBoxCortocircuito10)
        Me.gboxTestConf1.Controls.Add(Me.LabelCortocircuito10)
        Me.gboxTestConf1.Location = New Point(16, 36)
        Me.gboxTestConf1.Name = "gboxTestConf1"
        Me.gboxTestConf1.Size = New Size(750, 190)
        Me.gboxTestConf1.TabStop = False
        resources.ApplyResources(Me.gboxTestConf1, "gboxTestConf1")
        Me.gboxTestConf1.TabIndex = 1
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New Point(10, 40)
        Me.Label15.Name = "Label15"
        resources.ApplyResources(Me.Label15, "Label15")
        '
        'Label176
        '
        Me.Label176.AutoSize = True
        Me.Label176.Location = New Point(10, 80)
        Me.Label176.Name = "Label176"
        resources.ApplyResources(Me.Label176, "Label176")
        '
        'Label177
        '
        Me.Label177.AutoSize = True
        Me.Label177.Location = New Point(10, 128)
        Me.Label177.Name = "Label177"
        resources.ApplyResources(Me.Label177, "Label177")
        '
        'PictureBoxStato1
        '
        Me.PictureBoxStato1.BackgroundImage = My.Resources.led_spento
        Me.PictureBoxStato1.BackgroundImageLayout = ImageLayout.Stretch
        Me.PictureBoxStato1.Location = New Point(117, 36)
        Me.PictureBoxStato1.Name = "PictureBoxStato1"
        Me.PictureBoxStato1.Size = New Size(24, 24)
        '
        'Button_onoff_01
        '
        Me.Button_onoff_01.Location = New Point(100, 72)
        Me.Button_onoff_01.Name = "Button_onoff_01"
        Me.Button_onoff_01.Size = New Size(58, 30)
        resources.ApplyResources(Me.Button_onoff_01, "Button_onoff_01")
        Me.Button_onoff_01.TabIndex = 4
        '
        'PictureBoxCortocircuito1
        '
        Me.PictureBoxCortocircuito1.BackgroundImage = My.Resources.led_spento
        Me.PictureBoxCortocircuito1.BackgroundImageLayout = ImageLayout.Stretch
        Me.PictureBoxCortocircuito1.Location = New Point(117, 122)
        Me.PictureBoxCortocircuito1.Name = "PictureBoxCortocircuito1"
        Me.PictureBoxCortocircuito1.Size = New Size(24, 24)
        '
        'LabelCortocircuito1
        '
        Me.LabelCortocircuito1.AutoSize = True
        Me.LabelCortocircuito1.Location = New Point(112, 152)
        Me.LabelCortocircuito1.Name = "LabelCortocircuito1"
        resources.ApplyResources(Me.LabelCortocircuito1, "LabelCortocircuito1")
        '
        'PictureBoxStato2
        '
        Me.PictureBoxStato2.BackgroundImage = My.Resources.led_spento
        Me.PictureBoxStato2.BackgroundImageLayout = ImageLayout.Stretch
        Me.PictureBoxStato2.Location = New Point(181, 36)
        Me.PictureBoxStato2.Name = "PictureBoxStato2"
        Me.PictureBoxStato2.Size = New Size(24, 24)
        '
        'Button_onoff_02
        '
        Me.Button_onoff_02.Location = New Point(164, 72)
        Me.Button_onoff_02.Name = "Button_onoff_02"
        Me.Button_onoff_02.Size = New Size(58, 30)
        resources.ApplyResources(Me.Button_onoff_02, "Button_onoff_02")
        Me.Button_onoff_02.TabIndex = 8
        '
        'PictureBoxCortocircuito2
        '
        Me.PictureBoxCortocircuito2.BackgroundImage = My.Resources.led_spento
        Me.PictureBoxCortocircuito2.BackgroundImageLayout = ImageLayout.Stretch
        Me.PictureBoxCortocircuito2.Location = New Point(181, 122)
        Me.PictureBoxCortocircuito2.Name = "PictureBoxCortocircuito2"
        Me.PictureBoxCortocircuito2.Size = New Size(24, 24)
        '
        'LabelCortocircuito2
        '
        Me.LabelCortocircuito2.AutoSize = True
        Me.LabelCortocircuito2.Location = New Point(176, 152)
        Me.LabelCortocircuito2.Name = "LabelCortocircuito2"
        resources.ApplyResources(Me.LabelCortocircuito2, "LabelCortocircuito2")
        '
        'PictureBoxStato3
        '
        Me.PictureBoxStato3.BackgroundImage = My.Resources.led_spento
        Me.PictureBoxStato3.BackgroundImageLayout = ImageLayout.Stretch
        Me.PictureBoxStato3.Location = New Point(245, 36)
        Me.PictureBoxStato3.Name = "PictureBoxStato3"
        Me.PictureBoxStato3.Size = New Size(24, 24)
        '
        'Button_onoff_03
        '
        Me.Button_onoff_03.Location = New Point(228, 72)
        Me.Button_onoff_03.Name = "Button_onoff_03"
        Me.Button_onoff_03.Size = New Size(58, 30)
        resources.ApplyResources(Me.Button_onoff_03, "Button_onoff_03")
        Me.Button_onoff_03.TabIndex = 12
        '
        'PictureBoxCortocircuito3
        '
        Me.PictureBoxCortocircuito3.BackgroundImage = My.Resources.led_spento
        Me.PictureBoxCortocircuito3.BackgroundImageLayout = ImageLayout.Stretch
        Me.PictureBoxCortocircuito3.Location = New Point(245, 122)
        Me.PictureBoxCortocircuito3.Name = "PictureBoxCortocircuito3"
        Me.PictureBoxCortocircuito3.Size = New Size(24, 24)
        '
        'LabelCortocircuito3
        '
        Me.LabelCortocircuito3.AutoSize = True
        Me.LabelCortocircuito3.Location = New Point(240, 152)
        Me.LabelCortocircuito3.Name = "LabelCortocircuito3"
        resources.ApplyResources(Me.LabelCortocircuito3, "LabelCortocircuito3")
        '
        'PictureBoxStato4
        '
        Me.PictureBoxStato4.BackgroundImage = My.Resources.led_spento
        Me.PictureBoxStato4.BackgroundImageLayout = ImageLayout.Stretch
        Me.PictureBoxStato4.Location = New Point(309, 36)
        Me.PictureBoxStato4.Name = "PictureBoxStato4"
        Me.PictureBoxStato4.Size = New Size(24, 24)
        '
        'Button_onoff_04
        '
        Me.Button_onoff_04.Location = New Point(292, 72)
        Me.Button_onoff_04.Name = "Button_onoff_04"
        Me.Button_onoff_04.Size = New Size(58, 30)
        resources.ApplyResources(Me.Button_onoff_04, "Button_onoff_04")
        Me.Button_onoff_04.TabIndex = 16
        '
        'PictureBoxCortocircuito4
        '
        Me.PictureBoxCortocircuito4.BackgroundImage = My.Resources.led_spento
        Me.PictureBoxCortocircuito4.BackgroundImageLayout = ImageLayout.Stretch
        Me.PictureBoxCortocircuito4.Location = New Point(309, 122)
        Me.PictureBoxCortocircuito4.Name = "PictureBoxCortocircuito4"
        Me.PictureBoxCortocircuito4.Size = New Size(24, 24)
        '
        'LabelCortocircuito4
        '
        Me.LabelCortocircuito4.AutoSize = True
        Me.LabelCortocircuito4.Location = New Point(304, 152)
        Me.LabelCortocircuito4.Name = "LabelCortocircuito4"
        resources.ApplyResources(Me.LabelCortocircuito4, "LabelCortocircuito4")
        '
        'PictureBoxStato5
        '
        Me.PictureBoxStato5.BackgroundImage = My.Resources.led_spento
        Me.PictureBoxStato5.BackgroundImageLayout = ImageLayout.Stretch
        Me.PictureBoxStato5.Location = New Point(373, 36)
        Me.PictureBoxStato5.Name = "PictureBoxStato5"
        Me.PictureBoxStato5.Size = New Size(24, 24)
        '
        'Button_onoff_05
        '
        Me.Button_onoff_05.Location = New Point(356, 72)
        Me.Button_onoff_05.Name = "Button_onoff_05"
        Me.Button_onoff_05.Size = New Size(58, 30)
        resources.ApplyResources(Me.Button_onoff_05, "Button_onoff_05")
        Me.Button_onoff_05.TabIndex = 20
        '
        'PictureBoxCortocircuito5
        '
        Me.PictureBoxCortocircuito5.BackgroundImage = My.Resources.led_spento
        Me.PictureBoxCortocircuito5.BackgroundImageLayout = ImageLayout.Stretch
        Me.PictureBoxCortocircuito5.Location = New Point(373, 122)
        Me.PictureBoxCortocircuito5.Name = "PictureBoxCortocircuito5"
        Me.PictureBoxCortocircuito5.Size = New Size(24, 24)
        '
        'LabelCortocircuito5
        '
        Me.LabelCortocircuito5.AutoSize = True
        Me.LabelCortocircuito5.Location = New Point(368, 152)
        Me.LabelCortocircuito5.Name = "LabelCortocircuito5"
        resources.ApplyResources(Me.LabelCortocircuito5, "LabelCortocircuito5")
        '
        'PictureBoxStato6
        '
        Me.PictureBoxStato6.BackgroundImage = My.Resources.led_spento
        Me.PictureBoxStato6.BackgroundImageLayout = ImageLayout.Stretch
        Me.PictureBoxStato6.Location = New Point(437, 36)
        Me.PictureBoxStato6.Name = "PictureBoxStato6"
        Me.PictureBoxStato6.Size = New Size(24, 24)
        '
        'Button_onoff_06
        '
        Me.Button_onoff_06.Location = New Point(420, 72)
        Me.Button_onoff_06.Name = "Button_onoff_06"
        Me.Button_onoff_06.Size = New Size(58, 30)
        resources.ApplyResources(Me.Button_onoff_06, "Button_onoff_06")
        Me.Button_onoff_06.TabIndex = 24
        '
        'PictureBoxCortocircuito6
        '
        Me.PictureBoxCortocircuito6.BackgroundImage = My.Resources.led_spento
        Me.PictureBoxCortocircuito6.BackgroundImageLayout = ImageLayout.Stretch
        Me.PictureBoxCortocircuito6.Location = New Point(437, 122)
        Me.PictureBoxCortocircuito6.Name = "PictureBoxCortocircuito6"
        Me.PictureBoxCortocircuito6.Size = New Size(24, 24)
        '
        'LabelCortocircuito6
        '
        Me.LabelCortocircuito6.AutoSize = True
        Me.LabelCortocircuito6.Location = New Point(432, 152)
        Me.LabelCortocircuito6.Name = "LabelCortocircuito6"
        resources.ApplyResources(Me.LabelCortocircuito6, "LabelCortocircuito6")
        '
        'PictureBoxStato7
        '
        Me.PictureBoxStato7.BackgroundImage = My.Resources.led_spento
        Me.PictureBoxStato7.BackgroundImageLayout = ImageLayout.Stretch
        Me.PictureBoxStato7.Location = New Point(501, 36)
        Me.PictureBoxStato7.Name = "PictureBoxStato7"
        Me.PictureBoxStato7.Size = New Size(24, 24)
        '
        'Button_onoff_07
        '
        Me.Button_onoff_07.Location = New Point(484, 72)
        Me.Button_onoff_07.Name = "Button_onoff_07"
        Me.Button_onoff_07.Size = New Size(58, 30)
        resources.ApplyResources(Me.Button_onoff_07, "Button_onoff_07")
        Me.Button_onoff_07.TabIndex = 28
        '
        'PictureBoxCortocircuito7
        '
        Me.PictureBoxCortocircuito7.BackgroundImage = My.Resources.led_spento
        Me.PictureBoxCortocircuito7.BackgroundImageLayout = ImageLayout.Stretch
        Me.PictureBoxCortocircuito7.Location = New Point(501, 122)
        Me.PictureBoxCortocircuito7.Name = "PictureBoxCortocircuito7"
        Me.PictureBoxCortocircuito7.Size = New Size(24, 24)
        '
        'LabelCortocircuito7
        '
        Me.LabelCortocircuito7.AutoSize = True
        Me.LabelCortocircuito7.Location = New Point(496, 152)
        Me.LabelCortocircuito7.Name = "LabelCortocircuito7"
        resources.ApplyResources(Me.LabelCortocircuito7, "LabelCortocircuito7")
        '
        'PictureBoxStato8
        '
        Me.PictureBoxStato8.BackgroundImage = My.Resources.led_spento
        Me.PictureBoxStato8.BackgroundImageLayout = ImageLayout.Stretch
        Me.PictureBoxStato8.Location = New Point(565, 36)
        Me.PictureBoxStato8.Name = "PictureBoxStato8"
        Me.PictureBoxStato8.Size = New Size(24, 24)
        '
        'Button_onoff_08
        '
        Me.Button_onoff_08.Location = New Point(548, 72)
        Me.Button_onoff_08.Name = "Button_onoff_08"
        Me.Button_onoff_08.Size = New Size(58, 30)
        resources.ApplyResources(Me.Button_onoff_08, "Button_onoff_08")
        Me.Button_onoff_08.TabIndex = 32
        '
        'PictureBoxCortocircuito8
        '
        Me.PictureBoxCortocircuito8.BackgroundImage = My.Resources.led_spento
        Me.PictureBoxCortocircuito8.BackgroundImageLayout = ImageLayout.Stretch
        Me.PictureBoxCortocircuito8.Location = New Point(565, 122)
        Me.PictureBoxCortocircuito8.Name = "PictureBoxCortocircuito8"
        Me.PictureBoxCortocircuito8.Size = New Size(24, 24)
        '
        'LabelCortocircuito8
        '
        Me.LabelCortocircuito8.AutoSize = True
        Me.LabelCortocircuito8.Location = New Point(560, 152)
        Me.LabelCortocircuito8.Name = "LabelCortocircuito8"
        resources.ApplyResources(Me.LabelCortocircuito8, "LabelCortocircuito8")
        '
        'PictureBoxStato9
        '
        Me.PictureBoxStato9.BackgroundImage = My.Resources.led_spento
        Me.PictureBoxStato9.BackgroundImageLayout = ImageLayout.Stretch
        Me.PictureBoxStato9.Location = New Point(629, 36)
        Me.PictureBoxStato9.Name = "PictureBoxStato9"
        Me.PictureBoxStato9.Size = New Size(24, 24)
        '
        'Button_onoff_09
        '
        Me.Button_onoff_09.Location = New Point(612, 72)
        Me.Button_onoff_09.Name = "Button_onoff_09"
        Me.Button_onoff_09.Size = New Size(58, 30)
        resources.ApplyResources(Me.Button_onoff_09, "Button_onoff_09")
        Me.Button_onoff_09.TabIndex = 36
        '
        'PictureBoxCortocircuito9
        '
        Me.PictureBoxCortocircuito9.BackgroundImage = My.Resources.led_spento
        Me.PictureBoxCortocircuito9.BackgroundImageLayout = ImageLayout.Stretch
        Me.PictureBoxCortocircuito9.Location = New Point(629, 122)
        Me.PictureBoxCortocircuito9.Name = "PictureBoxCortocircuito9"
        Me.PictureBoxCortocircuito9.Size = New Size(24, 24)
        '
        'LabelCortocircuito9
        '
        Me.LabelCortocircuito9.AutoSize = True
        Me.LabelCortocircuito9.Location = New Point(624, 152)
        Me.LabelCortocircuito9.Name = "LabelCortocircuito9"
        resources.ApplyResources(Me.LabelCortocircuito9, "LabelCortocircuito9")
        '
        'PictureBoxStato10
        '
        Me.PictureBoxStato10.BackgroundImage = My.Resources.led_spento
        Me.PictureBoxStato10.BackgroundImageLayout = ImageLayout.Stretch
        Me.PictureBoxStato10.Location = New Point(693, 36)
        Me.PictureBoxStato10.Name = "PictureBoxStato10"
        Me.PictureBoxStato10.Size = New Size(24, 24)
        '
        'Button_onoff_10
        '
        Me.Button_onoff_10.Location = New Point(676, 72)
        Me.Button_onoff_10.Name = "Button_onoff_10"
        Me.Button_onoff_10.Size = New Size(58, 30)
        resources.ApplyResources(Me.Button_onoff_10, "Button_onoff_10")
        Me.Button_onoff_10.TabIndex = 40
        '
        'PictureBoxCortocircuito10
        '
        Me.PictureBoxCortocircuito10.BackgroundImage = My.Resources.led_spento
        Me.PictureBoxCortocircuito10.BackgroundImageLayout = ImageLayout.Stretch
        Me.PictureBoxCortocircuito10.Location = New Point(693, 122)
        Me.PictureBoxCortocircuito10.Name = "PictureBoxCortocircuito10"
        Me.PictureBoxCortocircuito10.Size = New Size(24, 24)
        '
        'LabelCortocircuito10
        '
        Me.LabelCortocircuito10.AutoSize = True
        Me.LabelCortocircuito10.Location = New Point(688, 152)
        Me.LabelCortocircuito10.Name = "LabelCortocircuito10"
        resources.ApplyResources(Me.LabelCortocircuito10, "LabelCortocircuito10")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New Point(30, 250)
        Me.Label2.Name = "Label2"
        resources.ApplyResources(Me.Label2, "Label2")
        '
        'TextBoxTensione
        '
        Me.TextBoxTensione.Location = New Point(170, 246)
        Me.TextBoxTensione.Name = "TextBoxTensione"
        Me.TextBoxTensione.ReadOnly = True
        Me.TextBoxTensione.Size = New Size(80, 20)
        Me.TextBoxTensione.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New Point(256, 250)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "V"
        '
        'PictureBoxTensioneBassa
        '
        Me.PictureBoxTensioneBassa.BackgroundImage = My.Resources.led_spento
        Me.PictureBoxTensioneBassa.BackgroundImageLayout = ImageLayout.Stretch
        Me.PictureBoxTensioneBassa.Location = New Point(330, 246)
        Me.PictureBoxTensioneBassa.Name = "PictureBoxTensioneBassa"
        Me.PictureBoxTensioneBassa.Size = New Size(24, 24)
        Me.PictureBoxTensioneBassa.Visible = False
        '
        'LabelTensioneBassa
        '
        Me.LabelTensioneBassa.AutoSize = True
        Me.LabelTensioneBassa.Location = New Point(360, 250)
        Me.LabelTensioneBassa.Name = "LabelTensioneBassa"
        resources.ApplyResources(Me.LabelTensioneBassa, "LabelTensioneBassa")
        Me.LabelTensioneBassa.Visible = False
        '
        'Button_ResetDiagnostica
        '
        Me.Button_ResetDiagnostica.Location = New Point(580, 240)
        Me.Button_ResetDiagnostica.Name = "Button_ResetDiagnostica"
        Me.Button_ResetDiagnostica.Size = New Size(180, 36)
        resources.ApplyResources(Me.Button_ResetDiagnostica, "Button_ResetDiagnostica")
        Me.Button_ResetDiagnostica.TabIndex = 7
        '
        'Label178
        '
        Me.Label178.AutoSize = True
        Me.Label178.Location = New Point(30, 300)
        Me.Label178.Name = "Label178"
        resources.ApplyResources(Me.Label178, "Label178")
        '
        'pBarReading
        '
        Me.pBarReading.Location = New Point(100, 298)
        Me.pBarReading.Name = "pBarReading"
        Me.pBarReading.Size = New Size(660, 18)
        Me.pBarReading.TabIndex = 9
        '
        'Label109
        '
        Me.Label109.AutoSize = True
        Me.Label109.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label109.Location = New Point(20, 16)
        Me.Label109.Name = "Label109"
        resources.ApplyResources(Me.Label109, "Label109")
        '
        'Label110
        '
        Me.Label110.AutoSize = True
        Me.Label110.Location = New Point(40, 70)
        Me.Label110.Name = "Label110"
        resources.ApplyResources(Me.Label110, "Label110")
        '
        'cmbModbusCom
        '
        Me.cmbModbusCom.DropDownStyle = ComboBoxStyle.DropDownList
        Me.cmbModbusCom.FormattingEnabled = True
        Me.cmbModbusCom.Location = New Point(200, 66)
        Me.cmbModbusCom.Name = "cmbModbusCom"
        Me.cmbModbusCom.Size = New Size(200, 21)
        Me.cmbModbusCom.TabIndex = 2
        '
        'Label111
        '
        Me.Label111.AutoSize = True
        Me.Label111.Location = New Point(40, 110)
        Me.Label111.Name = "Label111"
        resources.ApplyResources(Me.Label111, "Label111")
        '
        'cmbModbusBaud
        '
        Me.cmbModbusBaud.DropDownStyle = ComboBoxStyle.DropDownList
        Me.cmbModbusBaud.FormattingEnabled = True
        Me.cmbModbusBaud.Items.AddRange(New Object() {"2400 baud", "4800 baud", "9600 baud", "19200 baud", "38400 baud", "57600 baud", "115200 baud"})
        Me.cmbModbusBaud.Location = New Point(200, 106)
        Me.cmbModbusBaud.Name = "cmbModbusBaud"
        Me.cmbModbusBaud.Size = New Size(200, 21)
        Me.cmbModbusBaud.TabIndex = 4
        '
        'Label112
        '
        Me.Label112.AutoSize = True
        Me.Label112.Location = New Point(40, 150)
        Me.Label112.Name = "Label112"
        resources.ApplyResources(Me.Label112, "Label112")
        '
        'cmbModbusParity
        '
        Me.cmbModbusParity.DropDownStyle = ComboBoxStyle.DropDownList
        Me.cmbModbusParity.FormattingEnabled = True
        Me.cmbModbusParity.Items.AddRange(New Object() {resources.GetString("cmbModbusParity.Items"), resources.GetString("cmbModbusParity.Items1"), resources.GetString("cmbModbusParity.Items2")})
        Me.cmbModbusParity.Location = New Point(200, 146)
        Me.cmbModbusParity.Name = "cmbModbusParity"
        Me.cmbModbusParity.Size = New Size(200, 21)
        Me.cmbModbusParity.TabIndex = 6
        '
        'Label113
        '
        Me.Label113.AutoSize = True
        Me.Label113.Location = New Point(40, 190)
        Me.Label113.Name = "Label113"
        resources.ApplyResources(Me.Label113, "Label113")
        '
        'numModbusAddr
        '
        Me.numModbusAddr.Location = New Point(200, 186)
        Me.numModbusAddr.Maximum = New Decimal(New Integer() {247, 0, 0, 0})
        Me.numModbusAddr.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numModbusAddr.Name = "numModbusAddr"
        Me.numModbusAddr.Size = New Size(80, 20)
        Me.numModbusAddr.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numModbusAddr.TabIndex = 8
        '
        'Label115
        '
        Me.Label115.AutoSize = True
        Me.Label115.Location = New Point(40, 240)
        Me.Label115.Name = "Label115"
        resources.ApplyResources(Me.Label115, "Label115")
        '
        'Label152
        '
        Me.Label152.AutoSize = True
        Me.Label152.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label152.Location = New Point(20, 12)
        Me.Label152.Name = "Label152"
        resources.ApplyResources(Me.Label152, "Label152")
        '
        'Label166
        '
        Me.Label166.AutoSize = True
        Me.Label166.Location = New Point(40, 64)
        Me.Label166.Name = "Label166"
        resources.ApplyResources(Me.Label166, "Label166")
        '
        'cmbMBon
        '
        Me.cmbMBon.DropDownStyle = ComboBoxStyle.DropDownList
        Me.cmbMBon.FormattingEnabled = True
        Me.cmbMBon.Items.AddRange(New Object() {resources.GetString("cmbMBon.Items"), resources.GetString("cmbMBon.Items1")})
        Me.cmbMBon.Location = New Point(240, 60)
        Me.cmbMBon.Name = "cmbMBon"
        Me.cmbMBon.Size = New Size(260, 21)
        Me.cmbMBon.TabIndex = 2
        '
        'DratefenGroupBoxProtocol
        '
        Me.DratefenGroupBoxProtocol.Controls.Add(Me.Label139)
        Me.DratefenGroupBoxProtocol.Controls.Add(Me.NumericUpDownModbusNewAddr)
        Me.DratefenGroupBoxProtocol.Controls.Add(Me.Label138)
        Me.DratefenGroupBoxProtocol.Controls.Add(Me.ComboBoxNewBaud)
        Me.DratefenGroupBoxProtocol.Controls.Add(Me.Label133)
        Me.DratefenGroupBoxProtocol.Controls.Add(Me.ComboBoxNewParity)
        Me.DratefenGroupBoxProtocol.Controls.Add(Me.Label119)
        Me.DratefenGroupBoxProtocol.Controls.Add(Me.NumericUpDownModbusDelayResponse)
        Me.DratefenGroupBoxProtocol.Location = New Point(40, 100)
        Me.DratefenGroupBoxProtocol.Name = "DratefenGroupBoxProtocol"
        Me.DratefenGroupBoxProtocol.Size = New Size(700, 200)
        Me.DratefenGroupBoxProtocol.TabStop = False
        resources.ApplyResources(Me.DratefenGroupBoxProtocol, "DratefenGroupBoxProtocol")
        Me.DratefenGroupBoxProtocol.TabIndex = 3
        '
        'Label139
        '
        Me.Label139.AutoSize = True
        Me.Label139.Location = New Point(20, 36)
        Me.Label139.Name = "Label139"
        resources.ApplyResources(Me.Label139, "Label139")
        '
        'NumericUpDownModbusNewAddr
        '
        Me.NumericUpDownModbusNewAddr.Location = New Point(220, 32)
        Me.NumericUpDownModbusNewAddr.Maximum = New Decimal(New Integer() {247, 0, 0, 0})
        Me.NumericUpDownModbusNewAddr.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownModbusNewAddr.Name = "NumericUpDownModbusNewAddr"
        Me.NumericUpDownModbusNewAddr.Size = New Size(80, 20)
        Me.NumericUpDownModbusNewAddr.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownModbusNewAddr.TabIndex = 1
        '
        'Label138
        '
        Me.Label138.AutoSize = True
        Me.Label138.Location = New Point(20, 76)
        Me.Label138.Name = "Label138"
        resources.ApplyResources(Me.Label138, "Label138")
        '
        'ComboBoxNewBaud
        '
        Me.ComboBoxNewBaud.DropDownStyle = ComboBoxStyle.DropDownList
        Me.ComboBoxNewBaud.FormattingEnabled = True
        Me.ComboBoxNewBaud.Items.AddRange(New Object() {"2400 baud", "4800 baud", "9600 baud", "19200 baud", "38400 baud", "57600 baud", "115200 baud"})
        Me.ComboBoxNewBaud.Location = New Point(220, 72)
        Me.ComboBoxNewBaud.Name = "ComboBoxNewBaud"
        Me.ComboBoxNewBaud.Size = New Size(200, 21)
        Me.ComboBoxNewBaud.TabIndex = 3
        '
        'Label133
        '
        Me.Label133.AutoSize = True
        Me.Label133.Location = New Point(20, 116)
        Me.Label133.Name = "Label133"
        resources.ApplyResources(Me.Label133, "Label133")
        '
        'ComboBoxNewParity
        '
        Me.ComboBoxNewParity.DropDownStyle = ComboBoxStyle.DropDownList
        Me.ComboBoxNewParity.FormattingEnabled = True
        Me.ComboBoxNewParity.Items.AddRange(New Object() {resources.GetString("ComboBoxNewParity.Items"), resources.GetString("ComboBoxNewParity.Items1"), resources.GetString("ComboBoxNewParity.Items2")})
        Me.ComboBoxNewParity.Location = New Point(220, 112)
        Me.ComboBoxNewParity.Name = "ComboBoxNewParity"
        Me.ComboBoxNewParity.Size = New Size(200, 21)
        Me.ComboBoxNewParity.TabIndex = 5
        '
        'Label119
        '
        Me.Label119.AutoSize = True
        Me.Label119.Location = New Point(20, 156)
        Me.Label119.Name = "Label119"
        resources.ApplyResources(Me.Label119, "Label119")
        '
        'NumericUpDownModbusDelayResponse
        '
        Me.NumericUpDownModbusDelayResponse.Location = New Point(220, 152)
        Me.NumericUpDownModbusDelayResponse.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDownModbusDelayResponse.Name = "NumericUpDownModbusDelayResponse"
        Me.NumericUpDownModbusDelayResponse.Size = New Size(80, 20)
        Me.NumericUpDownModbusDelayResponse.TabIndex = 7
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.Location = New Point(20, 12)
        Me.Label71.Name = "Label71"
        resources.ApplyResources(Me.Label71, "Label71")
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Location = New Point(40, 64)
        Me.Label73.Name = "Label73"
        resources.ApplyResources(Me.Label73, "Label73")
        '
        'ComboBoxDiagnosticaAlimentazione
        '
        Me.ComboBoxDiagnosticaAlimentazione.DropDownStyle = ComboBoxStyle.DropDownList
        Me.ComboBoxDiagnosticaAlimentazione.FormattingEnabled = True
        Me.ComboBoxDiagnosticaAlimentazione.Items.AddRange(New Object() {resources.GetString("ComboBoxDiagnosticaAlimentazione.Items"), resources.GetString("ComboBoxDiagnosticaAlimentazione.Items1")})
        Me.ComboBoxDiagnosticaAlimentazione.Location = New Point(320, 60)
        Me.ComboBoxDiagnosticaAlimentazione.Name = "ComboBoxDiagnosticaAlimentazione"
        Me.ComboBoxDiagnosticaAlimentazione.Size = New Size(200, 21)
        Me.ComboBoxDiagnosticaAlimentazione.TabIndex = 2
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New Point(40, 104)
        Me.Label43.Name = "Label43"
        resources.ApplyResources(Me.Label43, "Label43")
        '
        'NumericUpDownTensioneSoglia
        '
        Me.NumericUpDownTensioneSoglia.DecimalPlaces = 1
        Me.NumericUpDownTensioneSoglia.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDownTensioneSoglia.Location = New Point(320, 100)
        Me.NumericUpDownTensioneSoglia.Maximum = New Decimal(New Integer() {255, 0, 0, 65536})
        Me.NumericUpDownTensioneSoglia.Name = "NumericUpDownTensioneSoglia"
        Me.NumericUpDownTensioneSoglia.Size = New Size(80, 20)
        Me.NumericUpDownTensioneSoglia.TabIndex = 4
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New Point(406, 104)
        Me.Label65.Name = "Label65"
        Me.Label65.Text = "V"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New Point(40, 144)
        Me.Label60.Name = "Label60"
        resources.ApplyResources(Me.Label60, "Label60")
        '
        'NumericUpDownRitardoRilevazioneCortocircuito
        '
        Me.NumericUpDownRitardoRilevazioneCortocircuito.Location = New Point(320, 140)
        Me.NumericUpDownRitardoRilevazioneCortocircuito.Maximum = New Decimal(New Integer() {8, 0, 0, 0})
        Me.NumericUpDownRitardoRilevazioneCortocircuito.Name = "NumericUpDownRitardoRilevazioneCortocircuito"
        Me.NumericUpDownRitardoRilevazioneCortocircuito.Size = New Size(80, 20)
        Me.NumericUpDownRitardoRilevazioneCortocircuito.TabIndex = 7
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New Point(406, 144)
        Me.Label66.Name = "Label66"
        Me.Label66.Text = "s"
        '
        'Label131
        '
        Me.Label131.AutoSize = True
        Me.Label131.Location = New Point(40, 184)
        Me.Label131.Name = "Label131"
        resources.ApplyResources(Me.Label131, "Label131")
        '
        'ComboBoxTipoLampeggio
        '
        Me.ComboBoxTipoLampeggio.DropDownStyle = ComboBoxStyle.DropDownList
        Me.ComboBoxTipoLampeggio.FormattingEnabled = True
        Me.ComboBoxTipoLampeggio.Items.AddRange(New Object() {resources.GetString("ComboBoxTipoLampeggio.Items"), resources.GetString("ComboBoxTipoLampeggio.Items1"), resources.GetString("ComboBoxTipoLampeggio.Items2"), resources.GetString("ComboBoxTipoLampeggio.Items3")})
        Me.ComboBoxTipoLampeggio.Location = New Point(320, 180)
        Me.ComboBoxTipoLampeggio.Name = "ComboBoxTipoLampeggio"
        Me.ComboBoxTipoLampeggio.Size = New Size(200, 21)
        Me.ComboBoxTipoLampeggio.TabIndex = 10
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New Point(20, 12)
        Me.Label1.Name = "Label1"
        resources.ApplyResources(Me.Label1, "Label1")
        '
        'Label147
        '
        Me.Label147.Location = New Point(20, 50)
        Me.Label147.Name = "Label147"
        Me.Label147.Size = New Size(740, 40)
        resources.ApplyResources(Me.Label147, "Label147")
        '
        'Label169
        '
        Me.Label169.AutoSize = True
        Me.Label169.Location = New Point(40, 110)
        Me.Label169.Name = "Label169"
        resources.ApplyResources(Me.Label169, "Label169")
        '
        'numAddrSendMult
        '
        Me.numAddrSendMult.Location = New Point(200, 106)
        Me.numAddrSendMult.Maximum = New Decimal(New Integer() {247, 0, 0, 0})
        Me.numAddrSendMult.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numAddrSendMult.Name = "numAddrSendMult"
        Me.numAddrSendMult.Size = New Size(80, 20)
        Me.numAddrSendMult.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numAddrSendMult.TabIndex = 3
        '
        'btn_sendClone
        '
        Me.btn_sendClone.Location = New Point(300, 100)
        Me.btn_sendClone.Name = "btn_sendClone"
        Me.btn_sendClone.Size = New Size(160, 36)
        resources.ApplyResources(Me.btn_sendClone, "btn_sendClone")
        Me.btn_sendClone.TabIndex = 4
        '
        'pBarMult
        '
        Me.pBarMult.Location = New Point(40, 160)
        Me.pBarMult.Name = "pBarMult"
        Me.pBarMult.Size = New Size(700, 20)
        Me.pBarMult.Visible = False
        Me.pBarMult.TabIndex = 5
        '
        'Procedura_guidata
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New Size(800, 574)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.txtStato)
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.ButtonHome)
        Me.Controls.Add(Me.btnAvanti)
        Me.Controls.Add(Me.btnIndietro)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "Procedura_guidata"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "EasyZ10DOUT"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage35.ResumeLayout(False)
        Me.TabPage35.PerformLayout()
        Me.TabPage30.ResumeLayout(False)
        Me.TabPage30.PerformLayout()
        Me.TabPage31.ResumeLayout(False)
        Me.TabPage31.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage26.ResumeLayout(False)
        Me.TabPage26.PerformLayout()
        Me.TabPage27.ResumeLayout(False)
        Me.TabPage27.PerformLayout()
        Me.TabPage28.ResumeLayout(False)
        Me.TabPage28.PerformLayout()
        Me.TabPage29.ResumeLayout(False)
        Me.TabPage29.PerformLayout()
        Me.TabPage10.ResumeLayout(False)
        Me.TabPage10.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage9.PerformLayout()
        Me.TabPage11.ResumeLayout(False)
        Me.TabPage11.PerformLayout()
        Me.DratefenGroupBox11.ResumeLayout(False)
        Me.DratefenGroupBox11.PerformLayout()
        Me.DratefenGroupBox9.ResumeLayout(False)
        Me.DratefenGroupBox9.PerformLayout()
        Me.DratefenGroupBox12.ResumeLayout(False)
        Me.DratefenGroupBox12.PerformLayout()
        Me.DratefenGroupBox10.ResumeLayout(False)
        Me.DratefenGroupBox10.PerformLayout()
        Me.DratefenGroupBox13.ResumeLayout(False)
        Me.DratefenGroupBox13.PerformLayout()
        Me.DratefenGroupBox17.ResumeLayout(False)
        Me.DratefenGroupBox17.PerformLayout()
        Me.DratefenGroupBox16.ResumeLayout(False)
        Me.DratefenGroupBox16.PerformLayout()
        Me.DratefenGroupBox15.ResumeLayout(False)
        Me.DratefenGroupBox15.PerformLayout()
        Me.DratefenGroupBox14.ResumeLayout(False)
        Me.DratefenGroupBox14.PerformLayout()
        Me.DratefenGroupBox5.ResumeLayout(False)
        Me.DratefenGroupBox5.PerformLayout()
        Me.DratefenGroupBox1.ResumeLayout(False)
        Me.DratefenGroupBox1.PerformLayout()
        Me.gboxTestConf1.ResumeLayout(False)
        Me.gboxTestConf1.PerformLayout()
        Me.DratefenGroupBoxProtocol.ResumeLayout(False)
        Me.DratefenGroupBoxProtocol.PerformLayout()
        CType(Me.NumericUpDownTempoSicurezza, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSwitchAddr1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSwitchAddr2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSwitchAddr3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSwitchAddr4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSwitchAddr5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSwitchAddr6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSwitchAddr7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSwitchAddr8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSwitchAddr9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSwitchAddr10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxStato1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxCortocircuito1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxStato2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxCortocircuito2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxStato3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxCortocircuito3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxStato4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxCortocircuito4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxStato5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxCortocircuito5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxStato6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxCortocircuito6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxStato7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxCortocircuito7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxStato8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxCortocircuito8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxStato9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxCortocircuito9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxStato10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxCortocircuito10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxTensioneBassa, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numModbusAddr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownModbusNewAddr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownModbusDelayResponse, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownTensioneSoglia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownRitardoRilevazioneCortocircuito, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numAddrSendMult, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
