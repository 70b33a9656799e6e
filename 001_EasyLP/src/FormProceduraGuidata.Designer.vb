Partial Class FormProceduraGuidata
    Inherits System.Windows.Forms.Form

    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents Label39 As Label
    Friend WithEvents Label38 As Label
    Friend WithEvents btnAvanti As Button
    Friend WithEvents btnIndietro As Button
    Friend WithEvents Label124 As Label
    Friend WithEvents Label123 As Label
    Friend WithEvents btnK120RTD As Button
    Friend WithEvents btnT121 As Button
    Friend WithEvents btnT120 As Button
    Friend WithEvents Label104 As Label
    Friend WithEvents Label103 As Label
    Friend WithEvents Label102 As Label
    Friend WithEvents Label33 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents btnOffline As Button
    Friend WithEvents btnRicercaAut As Button
    Friend WithEvents btnRicercaMan As Button
    Friend WithEvents Label107 As Label
    Friend WithEvents Label106 As Label
    Friend WithEvents btnStopRicAut As Button
    Friend WithEvents pBarRicercaAut As ProgressBar
    Friend WithEvents Label108 As Label
    Friend WithEvents Label109 As Label
    Friend WithEvents cmbModbusCom As ComboBox
    Friend WithEvents GroupBox45 As GroupBox
    Friend WithEvents Label112 As Label
    Friend WithEvents Label111 As Label
    Friend WithEvents Label110 As Label
    Friend WithEvents Label125 As Label
    Friend WithEvents Label36 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents btnTestCfg As Button
    Friend WithEvents btnModCfg As Button
    Friend WithEvents btnNuovaCfg As Button
    Friend WithEvents Label100 As Label
    Friend WithEvents Label35 As Label
    Friend WithEvents Label34 As Label
    Friend WithEvents pBar2 As ProgressBar
    Friend WithEvents btnLoadS311A As Button
    Friend WithEvents btnLoadFile As Button
    Friend WithEvents Label101 As Label
    Friend WithEvents Label37 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents pBar3 As ProgressBar
    Friend WithEvents btnSendS311A As Button
    Friend WithEvents btnChangeCfg As Button
    Friend WithEvents Label44 As Label
    Friend WithEvents Label43 As Label
    Friend WithEvents Label42 As Label
    Friend WithEvents pBar1 As ProgressBar
    Friend WithEvents btnSaveCfgFile As Button
    Friend WithEvents Btn_InviaCfg As Button
    Friend WithEvents Timer1 As Timer
    Friend WithEvents txtVersione As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents btnEditTag As Button
    Friend WithEvents txtTAG As TextBox
    Friend WithEvents txtNumSerie As TextBox
    Friend WithEvents Inpt_type As ComboBox
    Friend WithEvents Label7 As Label

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormProceduraGuidata))
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        Me.TabControl1 = New EasyLP.DratefenTabControl()
        Me.TabPage1 = New EasyLP.DratefenTabPage()
        Me.LabeltITOLO = New System.Windows.Forms.Label()
        Me.Label123 = New System.Windows.Forms.Label()
        Me.Label124 = New System.Windows.Forms.Label()
        Me.Label_version = New System.Windows.Forms.Label()
        Me.TabPage2 = New EasyLP.DratefenTabPage()
        Me.Label153 = New System.Windows.Forms.Label()
        Me.btnT121 = New System.Windows.Forms.Button()
        Me.btnT120 = New System.Windows.Forms.Button()
        Me.btnK120RTD = New System.Windows.Forms.Button()
        Me.btnK121 = New System.Windows.Forms.Button()
        Me.TabPage3 = New EasyLP.DratefenTabPage()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.btnRicercaAut = New System.Windows.Forms.Button()
        Me.btnRicercaMan = New System.Windows.Forms.Button()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.btnOffline = New System.Windows.Forms.Button()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.TabPage4 = New EasyLP.DratefenTabPage()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.pBarRicercaAut = New System.Windows.Forms.ProgressBar()
        Me.TabPage5 = New EasyLP.DratefenTabPage()
        Me.Label108 = New System.Windows.Forms.Label()
        Me.Label109 = New System.Windows.Forms.Label()
        Me.cmbModbusCom = New System.Windows.Forms.ComboBox()
        Me.GroupBox45 = New EasyLP.DratefenGroupBox()
        Me.Label110 = New System.Windows.Forms.Label()
        Me.Label111 = New System.Windows.Forms.Label()
        Me.Label112 = New System.Windows.Forms.Label()
        Me.TabPage6 = New EasyLP.DratefenTabPage()
        Me.Label125 = New System.Windows.Forms.Label()
        Me.btnNuovaCfg = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.btnModCfg = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.btnTestCfg = New System.Windows.Forms.Button()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.TabPage7 = New EasyLP.DratefenTabPage()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.btnLoadFile = New System.Windows.Forms.Button()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.btnLoadS311A = New System.Windows.Forms.Button()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.pBar2 = New System.Windows.Forms.ProgressBar()
        Me.TabPage8 = New EasyLP.DratefenTabPage()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.btnSendS311A = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btnChangeCfg = New System.Windows.Forms.Button()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.btnReport2 = New System.Windows.Forms.Button()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.pBar3 = New System.Windows.Forms.ProgressBar()
        Me.TabPage9 = New EasyLP.DratefenTabPage()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Btn_InviaCfg = New System.Windows.Forms.Button()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.btnSaveCfgFile = New System.Windows.Forms.Button()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.btnReport1 = New System.Windows.Forms.Button()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.pBar1 = New System.Windows.Forms.ProgressBar()
        Me.btnTornaMenuCfg = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TabPage10 = New EasyLP.DratefenTabPage()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtVersione = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtNumSerie = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtTAG = New System.Windows.Forms.TextBox()
        Me.btnEditTag = New System.Windows.Forms.Button()
        Me.TabPage11 = New EasyLP.DratefenTabPage()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Inpt_type = New System.Windows.Forms.ComboBox()
        Me.btnLinT121 = New System.Windows.Forms.Button()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.cmbTempUnit = New System.Windows.Forms.ComboBox()
        Me.lblNfili = New System.Windows.Forms.Label()
        Me.cmbNfili = New System.Windows.Forms.ComboBox()
        Me.lblNfiliWarningT121 = New System.Windows.Forms.Label()
        Me.lblGiunto = New System.Windows.Forms.Label()
        Me.cmbCJC = New System.Windows.Forms.ComboBox()
        Me.lblOffset = New System.Windows.Forms.Label()
        Me.txtOffset = New System.Windows.Forms.TextBox()
        Me.lblOffsetUnit = New System.Windows.Forms.Label()
        Me.btnCorrezione = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtInizioScala = New System.Windows.Forms.TextBox()
        Me.lblUnitInizioScala = New System.Windows.Forms.Label()
        Me.btnOutScale = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtFondoScala = New System.Windows.Forms.TextBox()
        Me.lblUnitFondoScala = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.cmbTestJ3open = New System.Windows.Forms.ComboBox()
        Me.TabPage12 = New EasyLP.DratefenTabPage()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.LabelVersioneFW = New System.Windows.Forms.Label()
        Me.ComboBoxVersioneFW = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.cmbOutInv = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.cmbOutOver = New System.Windows.Forms.ComboBox()
        Me.LabelFailFlag = New System.Windows.Forms.Label()
        Me.cmbOutFault = New System.Windows.Forms.ComboBox()
        Me.Labelfail = New System.Windows.Forms.Label()
        Me.mAOut_on_fail = New System.Windows.Forms.NumericUpDown()
        Me.lblUnitOffset = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.cmbFilter = New System.Windows.Forms.ComboBox()
        Me.TabPage13 = New EasyLP.DratefenTabPage()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lblTestSensore = New System.Windows.Forms.Label()
        Me.lblTestNfili = New System.Windows.Forms.Label()
        Me.lblTestInizioScala = New System.Windows.Forms.Label()
        Me.lblTestFondoScala = New System.Windows.Forms.Label()
        Me.lblTestUscita = New System.Windows.Forms.Label()
        Me.lblTestFiltro = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtValMis = New System.Windows.Forms.TextBox()
        Me.lblValMis = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.cmbTestTempUnit = New System.Windows.Forms.ComboBox()
        Me.lblCJCtest = New System.Windows.Forms.Label()
        Me.txtCJC = New System.Windows.Forms.TextBox()
        Me.lblCJCUnit = New System.Windows.Forms.Label()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.lblTestAutMan = New System.Windows.Forms.Label()
        Me.txtOutPerc = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtOutmA = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.btnAutMan = New System.Windows.Forms.Button()
        Me.pBarTest = New System.Windows.Forms.ProgressBar()
        Me.pnlFlagInterno = New System.Windows.Forms.Panel()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.pnlFlag3 = New System.Windows.Forms.Panel()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.pnlFlag8 = New System.Windows.Forms.Panel()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.pnlFlag9 = New System.Windows.Forms.Panel()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.pnlFlag10 = New System.Windows.Forms.Panel()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.pnlFlag11 = New System.Windows.Forms.Panel()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.pnlFlag12 = New System.Windows.Forms.Panel()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.pnlFlag14 = New System.Windows.Forms.Panel()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.pnlFlag15 = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TabPage14 = New EasyLP.DratefenTabPage()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.cmbSensoreT120 = New System.Windows.Forms.ComboBox()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.cmbUnitaMisuraT120 = New System.Windows.Forms.ComboBox()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.cmbNfiliT120 = New System.Windows.Forms.ComboBox()
        Me.lblNfiliWarningT120 = New System.Windows.Forms.Label()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.cmbFiltroHzT120 = New System.Windows.Forms.ComboBox()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.txtOffsetT120 = New System.Windows.Forms.TextBox()
        Me.lblOffsetT120 = New System.Windows.Forms.Label()
        Me.btnOffsetT120 = New System.Windows.Forms.Button()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.txtInizioScalaT120 = New System.Windows.Forms.TextBox()
        Me.lblInizioScalaT120 = New System.Windows.Forms.Label()
        Me.btnScalaT120 = New System.Windows.Forms.Button()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.txtFineScalaT120 = New System.Windows.Forms.TextBox()
        Me.lblFineScalaT120 = New System.Windows.Forms.Label()
        Me.TabPage15 = New EasyLP.DratefenTabPage()
        Me.Label114 = New System.Windows.Forms.Label()
        Me.Label113 = New System.Windows.Forms.Label()
        Me.cmbOutModeT120 = New System.Windows.Forms.ComboBox()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.cmbOutOverT120 = New System.Windows.Forms.ComboBox()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.cmbOutFaultT120 = New System.Windows.Forms.ComboBox()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.cmbOutFilterT120 = New System.Windows.Forms.ComboBox()
        Me.TabPage16 = New EasyLP.DratefenTabPage()
        Me.Label130 = New System.Windows.Forms.Label()
        Me.lblSensoreTT120 = New System.Windows.Forms.Label()
        Me.lblNfiliTT120 = New System.Windows.Forms.Label()
        Me.lblInizioSCalaTT120 = New System.Windows.Forms.Label()
        Me.lblFineScalaTT120 = New System.Windows.Forms.Label()
        Me.lblUscitaTT120 = New System.Windows.Forms.Label()
        Me.lblFiltroTT120 = New System.Windows.Forms.Label()
        Me.Label127 = New System.Windows.Forms.Label()
        Me.txtMisuraTT120 = New System.Windows.Forms.TextBox()
        Me.lblUnitaMisuraTT120 = New System.Windows.Forms.Label()
        Me.Label129 = New System.Windows.Forms.Label()
        Me.cmbUnitaMisuraTT120 = New System.Windows.Forms.ComboBox()
        Me.pnlTT120 = New System.Windows.Forms.Panel()
        Me.lblAutManTT120 = New System.Windows.Forms.Label()
        Me.txtUscitaPercTT120 = New System.Windows.Forms.TextBox()
        Me.Label122 = New System.Windows.Forms.Label()
        Me.txtUscitamATT120 = New System.Windows.Forms.TextBox()
        Me.Label126 = New System.Windows.Forms.Label()
        Me.btnAutManTT120 = New System.Windows.Forms.Button()
        Me.pBarT120 = New System.Windows.Forms.ProgressBar()
        Me.pnlFlagInternoT120 = New System.Windows.Forms.Panel()
        Me.Label131 = New System.Windows.Forms.Label()
        Me.pnlFlag3T120 = New System.Windows.Forms.Panel()
        Me.Label132 = New System.Windows.Forms.Label()
        Me.pnlFlag8T120 = New System.Windows.Forms.Panel()
        Me.Label133 = New System.Windows.Forms.Label()
        Me.pnlFlag9T120 = New System.Windows.Forms.Panel()
        Me.Label135 = New System.Windows.Forms.Label()
        Me.pnlFlag10T120 = New System.Windows.Forms.Panel()
        Me.Label136 = New System.Windows.Forms.Label()
        Me.pnlFlag11T120 = New System.Windows.Forms.Panel()
        Me.Label137 = New System.Windows.Forms.Label()
        Me.pnlFLag12T120 = New System.Windows.Forms.Panel()
        Me.Label138 = New System.Windows.Forms.Label()
        Me.TabPage17 = New EasyLP.DratefenTabPage()
        Me.Label141 = New System.Windows.Forms.Label()
        Me.Label140 = New System.Windows.Forms.Label()
        Me.cmbSensoreK120 = New System.Windows.Forms.ComboBox()
        Me.Label139 = New System.Windows.Forms.Label()
        Me.cmbUnitaMisuraK120 = New System.Windows.Forms.ComboBox()
        Me.Label134 = New System.Windows.Forms.Label()
        Me.cmbNfiliK120 = New System.Windows.Forms.ComboBox()
        Me.Label115 = New System.Windows.Forms.Label()
        Me.cmbFiltroHzK120 = New System.Windows.Forms.ComboBox()
        Me.Label120 = New System.Windows.Forms.Label()
        Me.txtOffsetK120 = New System.Windows.Forms.TextBox()
        Me.lblOffsetK120 = New System.Windows.Forms.Label()
        Me.btnOffsetK120 = New System.Windows.Forms.Button()
        Me.Label119 = New System.Windows.Forms.Label()
        Me.txtInizioScalaK120 = New System.Windows.Forms.TextBox()
        Me.lblInizioScalaK120 = New System.Windows.Forms.Label()
        Me.btnScalaK120 = New System.Windows.Forms.Button()
        Me.Label118 = New System.Windows.Forms.Label()
        Me.txtFineScalaK120 = New System.Windows.Forms.TextBox()
        Me.lblFineScalaK120 = New System.Windows.Forms.Label()
        Me.Label128 = New System.Windows.Forms.Label()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.dip1 = New EasyLP.ucDratefenDIPSW1()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.dip2 = New EasyLP.ucDratefenDIPSW1()
        Me.TabPage18 = New EasyLP.DratefenTabPage()
        Me.Label144 = New System.Windows.Forms.Label()
        Me.Label143 = New System.Windows.Forms.Label()
        Me.cmbUscitaModoK120 = New System.Windows.Forms.ComboBox()
        Me.Label142 = New System.Windows.Forms.Label()
        Me.cmbUscitaOverK120 = New System.Windows.Forms.ComboBox()
        Me.Label117 = New System.Windows.Forms.Label()
        Me.cmbUscitaFaultK120 = New System.Windows.Forms.ComboBox()
        Me.Label116 = New System.Windows.Forms.Label()
        Me.cmbUscitaFiltroK120 = New System.Windows.Forms.ComboBox()
        Me.TabPage19 = New EasyLP.DratefenTabPage()
        Me.Label164 = New System.Windows.Forms.Label()
        Me.lblSensoreTK120 = New System.Windows.Forms.Label()
        Me.lblNfiliTK120 = New System.Windows.Forms.Label()
        Me.lblInizioScalaTK120 = New System.Windows.Forms.Label()
        Me.lblFineScalaTK120 = New System.Windows.Forms.Label()
        Me.lblUscitaTK120 = New System.Windows.Forms.Label()
        Me.lblFiltroTK120 = New System.Windows.Forms.Label()
        Me.Label161 = New System.Windows.Forms.Label()
        Me.txtMisuraTK120 = New System.Windows.Forms.TextBox()
        Me.lblUnitaMisuraTK120 = New System.Windows.Forms.Label()
        Me.Label163 = New System.Windows.Forms.Label()
        Me.cmbUnitaMisuraTK120 = New System.Windows.Forms.ComboBox()
        Me.pnlAutManTK120 = New System.Windows.Forms.Panel()
        Me.lblAutManTK120 = New System.Windows.Forms.Label()
        Me.txtUscitaPercTK120 = New System.Windows.Forms.TextBox()
        Me.Label159 = New System.Windows.Forms.Label()
        Me.txtUscitamATK120 = New System.Windows.Forms.TextBox()
        Me.Label160 = New System.Windows.Forms.Label()
        Me.btnAutManTK120 = New System.Windows.Forms.Button()
        Me.pBarK120 = New System.Windows.Forms.ProgressBar()
        Me.pnlFlagInternoTK120 = New System.Windows.Forms.Panel()
        Me.Label145 = New System.Windows.Forms.Label()
        Me.pnlFlag3TK120 = New System.Windows.Forms.Panel()
        Me.Label146 = New System.Windows.Forms.Label()
        Me.pnlFlag8TK120 = New System.Windows.Forms.Panel()
        Me.Label147 = New System.Windows.Forms.Label()
        Me.pnlFlag9TK120 = New System.Windows.Forms.Panel()
        Me.Label148 = New System.Windows.Forms.Label()
        Me.pnlFlag10TK120 = New System.Windows.Forms.Panel()
        Me.Label149 = New System.Windows.Forms.Label()
        Me.pnlFlag11TK120 = New System.Windows.Forms.Panel()
        Me.Label150 = New System.Windows.Forms.Label()
        Me.pnlFlag12TK120 = New System.Windows.Forms.Panel()
        Me.Label151 = New System.Windows.Forms.Label()
        Me.TabPage20 = New EasyLP.DratefenTabPage()
        Me.Label186 = New System.Windows.Forms.Label()
        Me.Label185 = New System.Windows.Forms.Label()
        Me.Inpt_typeK121 = New System.Windows.Forms.ComboBox()
        Me.btnLinK121 = New System.Windows.Forms.Button()
        Me.Label184 = New System.Windows.Forms.Label()
        Me.cmbTempUnitK121 = New System.Windows.Forms.ComboBox()
        Me.lblNfiliK121 = New System.Windows.Forms.Label()
        Me.cmbNfiliK121 = New System.Windows.Forms.ComboBox()
        Me.lblGiuntoK121 = New System.Windows.Forms.Label()
        Me.cmbCJCK121 = New System.Windows.Forms.ComboBox()
        Me.lblOffsetK121 = New System.Windows.Forms.Label()
        Me.txtOffsetK121 = New System.Windows.Forms.TextBox()
        Me.lblOffsetUnitK121 = New System.Windows.Forms.Label()
        Me.btnCorrezioneK121 = New System.Windows.Forms.Button()
        Me.Label182 = New System.Windows.Forms.Label()
        Me.txtInizioScalaK121 = New System.Windows.Forms.TextBox()
        Me.lblUnitInizioScalaK121 = New System.Windows.Forms.Label()
        Me.btnOutScaleK121 = New System.Windows.Forms.Button()
        Me.Label181 = New System.Windows.Forms.Label()
        Me.txtFondoScalaK121 = New System.Windows.Forms.TextBox()
        Me.lblUnitFondoScalaK121 = New System.Windows.Forms.Label()
        Me.Label174 = New System.Windows.Forms.Label()
        Me.cmbTestJ3openK121 = New System.Windows.Forms.ComboBox()
        Me.TabPage21 = New EasyLP.DratefenTabPage()
        Me.Label192 = New System.Windows.Forms.Label()
        Me.Label191 = New System.Windows.Forms.Label()
        Me.cmbOutInvK121 = New System.Windows.Forms.ComboBox()
        Me.Label190 = New System.Windows.Forms.Label()
        Me.cmbOutOverK121 = New System.Windows.Forms.ComboBox()
        Me.Label189 = New System.Windows.Forms.Label()
        Me.cmbOutFaultK121 = New System.Windows.Forms.ComboBox()
        Me.Label188 = New System.Windows.Forms.Label()
        Me.cmbFilterK121 = New System.Windows.Forms.ComboBox()
        Me.TabPage22 = New EasyLP.DratefenTabPage()
        Me.Label264 = New System.Windows.Forms.Label()
        Me.lblTestSensoreK121 = New System.Windows.Forms.Label()
        Me.lblTestNfiliK121 = New System.Windows.Forms.Label()
        Me.lblTestInizioScalaK121 = New System.Windows.Forms.Label()
        Me.lblTestFondoScalaK121 = New System.Windows.Forms.Label()
        Me.lblTestUscitaK121 = New System.Windows.Forms.Label()
        Me.lblTestFiltroK121 = New System.Windows.Forms.Label()
        Me.Label262 = New System.Windows.Forms.Label()
        Me.txtValMisK121 = New System.Windows.Forms.TextBox()
        Me.lblValMisK121 = New System.Windows.Forms.Label()
        Me.Label263 = New System.Windows.Forms.Label()
        Me.cmbTestTempUnitK121 = New System.Windows.Forms.ComboBox()
        Me.lblCJCtestK121 = New System.Windows.Forms.Label()
        Me.txtCJCK121 = New System.Windows.Forms.TextBox()
        Me.lblCJCUnitK121 = New System.Windows.Forms.Label()
        Me.Panel24 = New System.Windows.Forms.Panel()
        Me.Label183 = New System.Windows.Forms.Label()
        Me.lblTestAutManK121 = New System.Windows.Forms.Label()
        Me.txtOutPercK121 = New System.Windows.Forms.TextBox()
        Me.Label259 = New System.Windows.Forms.Label()
        Me.txtOutmAK121 = New System.Windows.Forms.TextBox()
        Me.Label260 = New System.Windows.Forms.Label()
        Me.btnAutManK121 = New System.Windows.Forms.Button()
        Me.pBarTestK121 = New System.Windows.Forms.ProgressBar()
        Me.pnlFlagInternoK121 = New System.Windows.Forms.Panel()
        Me.Label247 = New System.Windows.Forms.Label()
        Me.pnlFlag3K121 = New System.Windows.Forms.Panel()
        Me.Label249 = New System.Windows.Forms.Label()
        Me.pnlFlag8K121 = New System.Windows.Forms.Panel()
        Me.Label250 = New System.Windows.Forms.Label()
        Me.pnlFlag9K121 = New System.Windows.Forms.Panel()
        Me.Label251 = New System.Windows.Forms.Label()
        Me.pnlFlag10K121 = New System.Windows.Forms.Panel()
        Me.Label252 = New System.Windows.Forms.Label()
        Me.pnlFlag11K121 = New System.Windows.Forms.Panel()
        Me.Label253 = New System.Windows.Forms.Label()
        Me.pnlFlag12K121 = New System.Windows.Forms.Panel()
        Me.Label254 = New System.Windows.Forms.Label()
        Me.pnlFlag14K121 = New System.Windows.Forms.Panel()
        Me.Label255 = New System.Windows.Forms.Label()
        Me.pnlFlag15K121 = New System.Windows.Forms.Panel()
        Me.Label256 = New System.Windows.Forms.Label()
        Me.btnHome = New System.Windows.Forms.Button()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.txtStato = New System.Windows.Forms.TextBox()
        Me.btnIndietro = New System.Windows.Forms.Button()
        Me.btnAvanti = New System.Windows.Forms.Button()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EsciToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LinguaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InformazioniToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpT121ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VerificaAggiornamentoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.GroupBox45.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.TabPage10.SuspendLayout()
        Me.TabPage11.SuspendLayout()
        Me.TabPage12.SuspendLayout()
        Me.TabPage13.SuspendLayout()
        Me.Panel14.SuspendLayout()
        Me.TabPage14.SuspendLayout()
        Me.TabPage15.SuspendLayout()
        Me.TabPage16.SuspendLayout()
        Me.pnlTT120.SuspendLayout()
        Me.TabPage17.SuspendLayout()
        Me.TabPage18.SuspendLayout()
        Me.TabPage19.SuspendLayout()
        Me.pnlAutManTK120.SuspendLayout()
        Me.TabPage20.SuspendLayout()
        Me.TabPage21.SuspendLayout()
        Me.TabPage22.SuspendLayout()
        Me.Panel24.SuspendLayout()
        CType(Me.mAOut_on_fail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'Timer2
        '
        Me.Timer2.Interval = 1000
        '
        'Timer3
        '
        Me.Timer3.Interval = 1000
        '
        'Timer4
        '
        Me.Timer4.Interval = 1000
        '
        'Timer5
        '
        Me.Timer5.Interval = 1000
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Controls.Add(Me.TabPage8)
        Me.TabControl1.Controls.Add(Me.TabPage9)
        Me.TabControl1.Controls.Add(Me.TabPage10)
        Me.TabControl1.Controls.Add(Me.TabPage11)
        Me.TabControl1.Controls.Add(Me.TabPage12)
        Me.TabControl1.Controls.Add(Me.TabPage13)
        Me.TabControl1.Controls.Add(Me.TabPage14)
        Me.TabControl1.Controls.Add(Me.TabPage15)
        Me.TabControl1.Controls.Add(Me.TabPage16)
        Me.TabControl1.Controls.Add(Me.TabPage17)
        Me.TabControl1.Controls.Add(Me.TabPage18)
        Me.TabControl1.Controls.Add(Me.TabPage19)
        Me.TabControl1.Controls.Add(Me.TabPage20)
        Me.TabControl1.Controls.Add(Me.TabPage21)
        Me.TabControl1.Controls.Add(Me.TabPage22)
        Me.TabControl1.Location = New System.Drawing.Point(4, 28)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(792, 500)
        Me.TabControl1.TabStop = False
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.LabeltITOLO)
        Me.TabPage1.Controls.Add(Me.Label123)
        Me.TabPage1.Controls.Add(Me.Label124)
        Me.TabPage1.Controls.Add(Me.Label_version)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'LabeltITOLO
        '
        Me.LabeltITOLO.AutoSize = True
        Me.LabeltITOLO.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LabeltITOLO.Location = New System.Drawing.Point(30, 60)
        Me.LabeltITOLO.Name = "LabeltITOLO"
        Me.LabeltITOLO.Text = "EasyLP"
        '
        'Label123
        '
        Me.Label123.AutoSize = True
        Me.Label123.Location = New System.Drawing.Point(30, 100)
        Me.Label123.Name = "Label123"
        resources.ApplyResources(Me.Label123, "Label123")
        '
        'Label124
        '
        Me.Label124.AutoSize = True
        Me.Label124.Location = New System.Drawing.Point(30, 130)
        Me.Label124.Name = "Label124"
        resources.ApplyResources(Me.Label124, "Label124")
        '
        'Label_version
        '
        Me.Label_version.AutoSize = True
        Me.Label_version.Location = New System.Drawing.Point(30, 420)
        Me.Label_version.Name = "Label_version"
        Me.Label_version.Text = "VER"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Label153)
        Me.TabPage2.Controls.Add(Me.btnT121)
        Me.TabPage2.Controls.Add(Me.btnT120)
        Me.TabPage2.Controls.Add(Me.btnK120RTD)
        Me.TabPage2.Controls.Add(Me.btnK121)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Label153
        '
        Me.Label153.AutoSize = True
        Me.Label153.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label153.Location = New System.Drawing.Point(20, 15)
        Me.Label153.Name = "Label153"
        resources.ApplyResources(Me.Label153, "Label153")
        '
        'btnT121
        '
        Me.btnT121.Location = New System.Drawing.Point(40, 90)
        Me.btnT121.Name = "btnT121"
        Me.btnT121.Size = New System.Drawing.Size(160, 60)
        Me.btnT121.Text = "T121"
        '
        'btnT120
        '
        Me.btnT120.Location = New System.Drawing.Point(220, 90)
        Me.btnT120.Name = "btnT120"
        Me.btnT120.Size = New System.Drawing.Size(160, 60)
        Me.btnT120.Text = "T120"
        '
        'btnK120RTD
        '
        Me.btnK120RTD.Location = New System.Drawing.Point(400, 90)
        Me.btnK120RTD.Name = "btnK120RTD"
        Me.btnK120RTD.Size = New System.Drawing.Size(160, 60)
        Me.btnK120RTD.Text = "K120 RTD"
        '
        'btnK121
        '
        Me.btnK121.Location = New System.Drawing.Point(580, 90)
        Me.btnK121.Name = "btnK121"
        Me.btnK121.Size = New System.Drawing.Size(160, 60)
        Me.btnK121.Text = "K121"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Label13)
        Me.TabPage3.Controls.Add(Me.btnRicercaAut)
        Me.TabPage3.Controls.Add(Me.btnRicercaMan)
        Me.TabPage3.Controls.Add(Me.Label33)
        Me.TabPage3.Controls.Add(Me.btnOffline)
        Me.TabPage3.Controls.Add(Me.Label102)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label13.Location = New System.Drawing.Point(20, 15)
        Me.Label13.Name = "Label13"
        resources.ApplyResources(Me.Label13, "Label13")
        '
        'btnRicercaAut
        '
        Me.btnRicercaAut.Image = My.Resources.Resources.ricerca_auto_trasp_ok
        Me.btnRicercaAut.Location = New System.Drawing.Point(60, 90)
        Me.btnRicercaAut.Name = "btnRicercaAut"
        Me.btnRicercaAut.Size = New System.Drawing.Size(220, 70)
        resources.ApplyResources(Me.btnRicercaAut, "btnRicercaAut")
        Me.btnRicercaAut.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btnRicercaMan
        '
        Me.btnRicercaMan.Location = New System.Drawing.Point(60, 230)
        Me.btnRicercaMan.Name = "btnRicercaMan"
        Me.btnRicercaMan.Size = New System.Drawing.Size(220, 40)
        resources.ApplyResources(Me.btnRicercaMan, "btnRicercaMan")
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(60, 170)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(220, 40)
        resources.ApplyResources(Me.Label33, "Label33")
        '
        'btnOffline
        '
        Me.btnOffline.Image = My.Resources.Resources.offline_trasp_K_T
        Me.btnOffline.Location = New System.Drawing.Point(340, 90)
        Me.btnOffline.Name = "btnOffline"
        Me.btnOffline.Size = New System.Drawing.Size(220, 70)
        resources.ApplyResources(Me.btnOffline, "btnOffline")
        Me.btnOffline.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Label102
        '
        Me.Label102.Location = New System.Drawing.Point(340, 170)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(220, 40)
        resources.ApplyResources(Me.Label102, "Label102")
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Label107)
        Me.TabPage4.Controls.Add(Me.Label106)
        Me.TabPage4.Controls.Add(Me.pBarRicercaAut)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Label107
        '
        Me.Label107.AutoSize = True
        Me.Label107.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label107.Location = New System.Drawing.Point(20, 15)
        Me.Label107.Name = "Label107"
        resources.ApplyResources(Me.Label107, "Label107")
        '
        'Label106
        '
        Me.Label106.AutoSize = True
        Me.Label106.Location = New System.Drawing.Point(30, 70)
        Me.Label106.Name = "Label106"
        resources.ApplyResources(Me.Label106, "Label106")
        '
        'pBarRicercaAut
        '
        Me.pBarRicercaAut.Location = New System.Drawing.Point(30, 100)
        Me.pBarRicercaAut.Name = "pBarRicercaAut"
        Me.pBarRicercaAut.Size = New System.Drawing.Size(500, 14)
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Label108)
        Me.TabPage5.Controls.Add(Me.Label109)
        Me.TabPage5.Controls.Add(Me.cmbModbusCom)
        Me.TabPage5.Controls.Add(Me.GroupBox45)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'Label108
        '
        Me.Label108.AutoSize = True
        Me.Label108.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label108.Location = New System.Drawing.Point(20, 15)
        Me.Label108.Name = "Label108"
        resources.ApplyResources(Me.Label108, "Label108")
        '
        'Label109
        '
        Me.Label109.AutoSize = True
        Me.Label109.Location = New System.Drawing.Point(30, 73)
        Me.Label109.Name = "Label109"
        resources.ApplyResources(Me.Label109, "Label109")
        '
        'cmbModbusCom
        '
        Me.cmbModbusCom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbModbusCom.Location = New System.Drawing.Point(130, 70)
        Me.cmbModbusCom.Name = "cmbModbusCom"
        Me.cmbModbusCom.Size = New System.Drawing.Size(150, 21)
        '
        'GroupBox45
        '
        Me.GroupBox45.Controls.Add(Me.Label110)
        Me.GroupBox45.Controls.Add(Me.Label111)
        Me.GroupBox45.Controls.Add(Me.Label112)
        Me.GroupBox45.Location = New System.Drawing.Point(30, 110)
        Me.GroupBox45.Name = "GroupBox45"
        Me.GroupBox45.Size = New System.Drawing.Size(300, 100)
        resources.ApplyResources(Me.GroupBox45, "GroupBox45")
        '
        'Label110
        '
        Me.Label110.AutoSize = True
        Me.Label110.Location = New System.Drawing.Point(15, 25)
        Me.Label110.Name = "Label110"
        resources.ApplyResources(Me.Label110, "Label110")
        '
        'Label111
        '
        Me.Label111.AutoSize = True
        Me.Label111.Location = New System.Drawing.Point(15, 48)
        Me.Label111.Name = "Label111"
        resources.ApplyResources(Me.Label111, "Label111")
        '
        'Label112
        '
        Me.Label112.AutoSize = True
        Me.Label112.Location = New System.Drawing.Point(15, 71)
        Me.Label112.Name = "Label112"
        resources.ApplyResources(Me.Label112, "Label112")
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.Label125)
        Me.TabPage6.Controls.Add(Me.btnNuovaCfg)
        Me.TabPage6.Controls.Add(Me.Label6)
        Me.TabPage6.Controls.Add(Me.btnModCfg)
        Me.TabPage6.Controls.Add(Me.Label10)
        Me.TabPage6.Controls.Add(Me.btnTestCfg)
        Me.TabPage6.Controls.Add(Me.Label36)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'Label125
        '
        Me.Label125.AutoSize = True
        Me.Label125.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label125.Location = New System.Drawing.Point(20, 15)
        Me.Label125.Name = "Label125"
        resources.ApplyResources(Me.Label125, "Label125")
        '
        'btnNuovaCfg
        '
        Me.btnNuovaCfg.Image = My.Resources.Resources.new_conf_trasp
        Me.btnNuovaCfg.Location = New System.Drawing.Point(40, 90)
        Me.btnNuovaCfg.Name = "btnNuovaCfg"
        Me.btnNuovaCfg.Size = New System.Drawing.Size(200, 90)
        resources.ApplyResources(Me.btnNuovaCfg, "btnNuovaCfg")
        Me.btnNuovaCfg.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(40, 190)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(200, 40)
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnModCfg
        '
        Me.btnModCfg.Location = New System.Drawing.Point(290, 90)
        Me.btnModCfg.Name = "btnModCfg"
        Me.btnModCfg.Size = New System.Drawing.Size(200, 90)
        resources.ApplyResources(Me.btnModCfg, "btnModCfg")
        Me.btnModCfg.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(290, 190)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(200, 40)
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnTestCfg
        '
        Me.btnTestCfg.Image = My.Resources.Resources.prova_conf_trasp
        Me.btnTestCfg.Location = New System.Drawing.Point(540, 90)
        Me.btnTestCfg.Name = "btnTestCfg"
        Me.btnTestCfg.Size = New System.Drawing.Size(200, 90)
        resources.ApplyResources(Me.btnTestCfg, "btnTestCfg")
        Me.btnTestCfg.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(540, 190)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(200, 40)
        resources.ApplyResources(Me.Label36, "Label36")
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.Label100)
        Me.TabPage7.Controls.Add(Me.btnLoadFile)
        Me.TabPage7.Controls.Add(Me.Label34)
        Me.TabPage7.Controls.Add(Me.btnLoadS311A)
        Me.TabPage7.Controls.Add(Me.Label35)
        Me.TabPage7.Controls.Add(Me.pBar2)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label100.Location = New System.Drawing.Point(20, 15)
        Me.Label100.Name = "Label100"
        resources.ApplyResources(Me.Label100, "Label100")
        '
        'btnLoadFile
        '
        Me.btnLoadFile.Image = My.Resources.Resources.apri_da_file_trasp
        Me.btnLoadFile.Location = New System.Drawing.Point(60, 90)
        Me.btnLoadFile.Name = "btnLoadFile"
        Me.btnLoadFile.Size = New System.Drawing.Size(220, 90)
        resources.ApplyResources(Me.btnLoadFile, "btnLoadFile")
        Me.btnLoadFile.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(60, 190)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(220, 30)
        resources.ApplyResources(Me.Label34, "Label34")
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnLoadS311A
        '
        Me.btnLoadS311A.Location = New System.Drawing.Point(340, 90)
        Me.btnLoadS311A.Name = "btnLoadS311A"
        Me.btnLoadS311A.Size = New System.Drawing.Size(220, 90)
        resources.ApplyResources(Me.btnLoadS311A, "btnLoadS311A")
        Me.btnLoadS311A.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(340, 190)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(220, 30)
        resources.ApplyResources(Me.Label35, "Label35")
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'pBar2
        '
        Me.pBar2.Location = New System.Drawing.Point(60, 240)
        Me.pBar2.Name = "pBar2"
        Me.pBar2.Size = New System.Drawing.Size(500, 14)
        Me.pBar2.Visible = False
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.Label101)
        Me.TabPage8.Controls.Add(Me.btnSendS311A)
        Me.TabPage8.Controls.Add(Me.Label5)
        Me.TabPage8.Controls.Add(Me.btnChangeCfg)
        Me.TabPage8.Controls.Add(Me.Label37)
        Me.TabPage8.Controls.Add(Me.btnReport2)
        Me.TabPage8.Controls.Add(Me.Label45)
        Me.TabPage8.Controls.Add(Me.pBar3)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'Label101
        '
        Me.Label101.AutoSize = True
        Me.Label101.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label101.Location = New System.Drawing.Point(20, 15)
        Me.Label101.Name = "Label101"
        resources.ApplyResources(Me.Label101, "Label101")
        '
        'btnSendS311A
        '
        Me.btnSendS311A.Location = New System.Drawing.Point(40, 90)
        Me.btnSendS311A.Name = "btnSendS311A"
        Me.btnSendS311A.Size = New System.Drawing.Size(200, 90)
        resources.ApplyResources(Me.btnSendS311A, "btnSendS311A")
        Me.btnSendS311A.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(40, 190)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(200, 40)
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnChangeCfg
        '
        Me.btnChangeCfg.Location = New System.Drawing.Point(290, 90)
        Me.btnChangeCfg.Name = "btnChangeCfg"
        Me.btnChangeCfg.Size = New System.Drawing.Size(200, 90)
        resources.ApplyResources(Me.btnChangeCfg, "btnChangeCfg")
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(290, 190)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(200, 40)
        resources.ApplyResources(Me.Label37, "Label37")
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnReport2
        '
        Me.btnReport2.Image = My.Resources.Resources.report_trasp
        Me.btnReport2.Location = New System.Drawing.Point(540, 90)
        Me.btnReport2.Name = "btnReport2"
        Me.btnReport2.Size = New System.Drawing.Size(200, 90)
        resources.ApplyResources(Me.btnReport2, "btnReport2")
        Me.btnReport2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Label45
        '
        Me.Label45.Location = New System.Drawing.Point(540, 190)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(200, 40)
        resources.ApplyResources(Me.Label45, "Label45")
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'pBar3
        '
        Me.pBar3.Location = New System.Drawing.Point(40, 250)
        Me.pBar3.Name = "pBar3"
        Me.pBar3.Size = New System.Drawing.Size(700, 14)
        Me.pBar3.Visible = False
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.Label44)
        Me.TabPage9.Controls.Add(Me.Btn_InviaCfg)
        Me.TabPage9.Controls.Add(Me.Label42)
        Me.TabPage9.Controls.Add(Me.btnSaveCfgFile)
        Me.TabPage9.Controls.Add(Me.Label43)
        Me.TabPage9.Controls.Add(Me.btnReport1)
        Me.TabPage9.Controls.Add(Me.Label41)
        Me.TabPage9.Controls.Add(Me.pBar1)
        Me.TabPage9.Controls.Add(Me.btnTornaMenuCfg)
        Me.TabPage9.Controls.Add(Me.Button11)
        Me.TabPage9.Controls.Add(Me.Label21)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label44.Location = New System.Drawing.Point(20, 15)
        Me.Label44.Name = "Label44"
        resources.ApplyResources(Me.Label44, "Label44")
        '
        'Btn_InviaCfg
        '
        Me.Btn_InviaCfg.Location = New System.Drawing.Point(40, 90)
        Me.Btn_InviaCfg.Name = "Btn_InviaCfg"
        Me.Btn_InviaCfg.Size = New System.Drawing.Size(200, 90)
        resources.ApplyResources(Me.Btn_InviaCfg, "Btn_InviaCfg")
        Me.Btn_InviaCfg.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(40, 190)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(200, 40)
        resources.ApplyResources(Me.Label42, "Label42")
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnSaveCfgFile
        '
        Me.btnSaveCfgFile.Image = My.Resources.Resources.salva_su_file_trasp
        Me.btnSaveCfgFile.Location = New System.Drawing.Point(290, 90)
        Me.btnSaveCfgFile.Name = "btnSaveCfgFile"
        Me.btnSaveCfgFile.Size = New System.Drawing.Size(200, 90)
        resources.ApplyResources(Me.btnSaveCfgFile, "btnSaveCfgFile")
        Me.btnSaveCfgFile.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Label43
        '
        Me.Label43.Location = New System.Drawing.Point(290, 190)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(200, 40)
        resources.ApplyResources(Me.Label43, "Label43")
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnReport1
        '
        Me.btnReport1.Image = My.Resources.Resources.report_trasp
        Me.btnReport1.Location = New System.Drawing.Point(540, 90)
        Me.btnReport1.Name = "btnReport1"
        Me.btnReport1.Size = New System.Drawing.Size(200, 90)
        resources.ApplyResources(Me.btnReport1, "btnReport1")
        Me.btnReport1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Label41
        '
        Me.Label41.Location = New System.Drawing.Point(540, 190)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(200, 40)
        resources.ApplyResources(Me.Label41, "Label41")
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'pBar1
        '
        Me.pBar1.Location = New System.Drawing.Point(40, 250)
        Me.pBar1.Name = "pBar1"
        Me.pBar1.Size = New System.Drawing.Size(700, 14)
        Me.pBar1.Visible = False
        '
        'btnTornaMenuCfg
        '
        Me.btnTornaMenuCfg.Location = New System.Drawing.Point(40, 300)
        Me.btnTornaMenuCfg.Name = "btnTornaMenuCfg"
        Me.btnTornaMenuCfg.Size = New System.Drawing.Size(200, 40)
        resources.ApplyResources(Me.btnTornaMenuCfg, "btnTornaMenuCfg")
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(540, 300)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(200, 40)
        resources.ApplyResources(Me.Button11, "Button11")
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(540, 345)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(200, 30)
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TabPage10
        '
        Me.TabPage10.Controls.Add(Me.Label4)
        Me.TabPage10.Controls.Add(Me.Label1)
        Me.TabPage10.Controls.Add(Me.txtVersione)
        Me.TabPage10.Controls.Add(Me.Label2)
        Me.TabPage10.Controls.Add(Me.txtNumSerie)
        Me.TabPage10.Controls.Add(Me.Label3)
        Me.TabPage10.Controls.Add(Me.txtTAG)
        Me.TabPage10.Controls.Add(Me.btnEditTag)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label4.Location = New System.Drawing.Point(20, 15)
        Me.Label4.Name = "Label4"
        resources.ApplyResources(Me.Label4, "Label4")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(30, 63)
        Me.Label1.Name = "Label1"
        resources.ApplyResources(Me.Label1, "Label1")
        '
        'txtVersione
        '
        Me.txtVersione.Location = New System.Drawing.Point(200, 60)
        Me.txtVersione.Name = "txtVersione"
        Me.txtVersione.ReadOnly = True
        Me.txtVersione.Size = New System.Drawing.Size(120, 20)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(30, 99)
        Me.Label2.Name = "Label2"
        resources.ApplyResources(Me.Label2, "Label2")
        '
        'txtNumSerie
        '
        Me.txtNumSerie.Location = New System.Drawing.Point(200, 96)
        Me.txtNumSerie.Name = "txtNumSerie"
        Me.txtNumSerie.ReadOnly = True
        Me.txtNumSerie.Size = New System.Drawing.Size(120, 20)
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(30, 135)
        Me.Label3.Name = "Label3"
        resources.ApplyResources(Me.Label3, "Label3")
        '
        'txtTAG
        '
        Me.txtTAG.Location = New System.Drawing.Point(200, 132)
        Me.txtTAG.Name = "txtTAG"
        Me.txtTAG.ReadOnly = True
        Me.txtTAG.Size = New System.Drawing.Size(400, 20)
        '
        'btnEditTag
        '
        Me.btnEditTag.Location = New System.Drawing.Point(610, 129)
        Me.btnEditTag.Name = "btnEditTag"
        Me.btnEditTag.Size = New System.Drawing.Size(120, 26)
        resources.ApplyResources(Me.btnEditTag, "btnEditTag")
        '
        'TabPage11
        '
        Me.TabPage11.Controls.Add(Me.Label8)
        Me.TabPage11.Controls.Add(Me.Label7)
        Me.TabPage11.Controls.Add(Me.Inpt_type)
        Me.TabPage11.Controls.Add(Me.btnLinT121)
        Me.TabPage11.Controls.Add(Me.Label51)
        Me.TabPage11.Controls.Add(Me.cmbTempUnit)
        Me.TabPage11.Controls.Add(Me.lblNfili)
        Me.TabPage11.Controls.Add(Me.cmbNfili)
        Me.TabPage11.Controls.Add(Me.lblNfiliWarningT121)
        Me.TabPage11.Controls.Add(Me.lblGiunto)
        Me.TabPage11.Controls.Add(Me.cmbCJC)
        Me.TabPage11.Controls.Add(Me.lblOffset)
        Me.TabPage11.Controls.Add(Me.txtOffset)
        Me.TabPage11.Controls.Add(Me.lblOffsetUnit)
        Me.TabPage11.Controls.Add(Me.btnCorrezione)
        Me.TabPage11.Controls.Add(Me.Label11)
        Me.TabPage11.Controls.Add(Me.txtInizioScala)
        Me.TabPage11.Controls.Add(Me.lblUnitInizioScala)
        Me.TabPage11.Controls.Add(Me.btnOutScale)
        Me.TabPage11.Controls.Add(Me.Label12)
        Me.TabPage11.Controls.Add(Me.txtFondoScala)
        Me.TabPage11.Controls.Add(Me.lblUnitFondoScala)
        Me.TabPage11.Controls.Add(Me.Label27)
        Me.TabPage11.Controls.Add(Me.cmbTestJ3open)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label8.Location = New System.Drawing.Point(20, 15)
        Me.Label8.Name = "Label8"
        resources.ApplyResources(Me.Label8, "Label8")
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(30, 63)
        Me.Label7.Name = "Label7"
        resources.ApplyResources(Me.Label7, "Label7")
        '
        'Inpt_type
        '
        Me.Inpt_type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Inpt_type.Location = New System.Drawing.Point(200, 60)
        Me.Inpt_type.Name = "Inpt_type"
        Me.Inpt_type.Size = New System.Drawing.Size(260, 21)
        '
        'btnLinT121
        '
        Me.btnLinT121.Location = New System.Drawing.Point(480, 58)
        Me.btnLinT121.Name = "btnLinT121"
        Me.btnLinT121.Size = New System.Drawing.Size(180, 25)
        resources.ApplyResources(Me.btnLinT121, "btnLinT121")
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(30, 99)
        Me.Label51.Name = "Label51"
        resources.ApplyResources(Me.Label51, "Label51")
        '
        'cmbTempUnit
        '
        Me.cmbTempUnit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTempUnit.Location = New System.Drawing.Point(200, 96)
        Me.cmbTempUnit.Name = "cmbTempUnit"
        Me.cmbTempUnit.Size = New System.Drawing.Size(100, 21)
        Me.cmbTempUnit.Items.AddRange(New Object() {"°C", "°F"})
        '
        'lblNfili
        '
        Me.lblNfili.AutoSize = True
        Me.lblNfili.Location = New System.Drawing.Point(30, 135)
        Me.lblNfili.Name = "lblNfili"
        resources.ApplyResources(Me.lblNfili, "lblNfili")
        '
        'cmbNfili
        '
        Me.cmbNfili.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNfili.Location = New System.Drawing.Point(200, 132)
        Me.cmbNfili.Name = "cmbNfili"
        Me.cmbNfili.Size = New System.Drawing.Size(100, 21)
        Me.cmbNfili.Items.AddRange(New Object() {resources.GetString("cmbNfili.Items"), resources.GetString("cmbNfili.Items1"), resources.GetString("cmbNfili.Items2")})
        '
        'lblNfiliWarningT121
        '
        Me.lblNfiliWarningT121.AutoSize = True
        Me.lblNfiliWarningT121.Location = New System.Drawing.Point(320, 135)
        Me.lblNfiliWarningT121.Name = "lblNfiliWarningT121"
        resources.ApplyResources(Me.lblNfiliWarningT121, "lblNfiliWarningT121")
        '
        'lblGiunto
        '
        Me.lblGiunto.AutoSize = True
        Me.lblGiunto.Location = New System.Drawing.Point(30, 171)
        Me.lblGiunto.Name = "lblGiunto"
        resources.ApplyResources(Me.lblGiunto, "lblGiunto")
        '
        'cmbCJC
        '
        Me.cmbCJC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCJC.Location = New System.Drawing.Point(200, 168)
        Me.cmbCJC.Name = "cmbCJC"
        Me.cmbCJC.Size = New System.Drawing.Size(100, 21)
        Me.cmbCJC.Items.AddRange(New Object() {resources.GetString("cmbCJC.Items"), resources.GetString("cmbCJC.Items1")})
        '
        'lblOffset
        '
        Me.lblOffset.AutoSize = True
        Me.lblOffset.Location = New System.Drawing.Point(30, 207)
        Me.lblOffset.Name = "lblOffset"
        resources.ApplyResources(Me.lblOffset, "lblOffset")
        '
        'txtOffset
        '
        Me.txtOffset.Location = New System.Drawing.Point(200, 204)
        Me.txtOffset.Name = "txtOffset"
        Me.txtOffset.Size = New System.Drawing.Size(80, 20)
        Me.txtOffset.Text = "0"
        '
        'lblOffsetUnit
        '
        Me.lblOffsetUnit.AutoSize = True
        Me.lblOffsetUnit.Location = New System.Drawing.Point(285, 207)
        Me.lblOffsetUnit.Name = "lblOffsetUnit"
        Me.lblOffsetUnit.Text = "ohm"
        '
        'btnCorrezione
        '
        Me.btnCorrezione.Location = New System.Drawing.Point(340, 201)
        Me.btnCorrezione.Name = "btnCorrezione"
        Me.btnCorrezione.Size = New System.Drawing.Size(180, 25)
        resources.ApplyResources(Me.btnCorrezione, "btnCorrezione")
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(30, 243)
        Me.Label11.Name = "Label11"
        resources.ApplyResources(Me.Label11, "Label11")
        '
        'txtInizioScala
        '
        Me.txtInizioScala.Location = New System.Drawing.Point(200, 240)
        Me.txtInizioScala.Name = "txtInizioScala"
        Me.txtInizioScala.ReadOnly = True
        Me.txtInizioScala.Size = New System.Drawing.Size(80, 20)
        Me.txtInizioScala.Text = "0"
        '
        'lblUnitInizioScala
        '
        Me.lblUnitInizioScala.AutoSize = True
        Me.lblUnitInizioScala.Location = New System.Drawing.Point(285, 243)
        Me.lblUnitInizioScala.Name = "lblUnitInizioScala"
        Me.lblUnitInizioScala.Text = "°C"
        '
        'btnOutScale
        '
        Me.btnOutScale.Location = New System.Drawing.Point(340, 255)
        Me.btnOutScale.Name = "btnOutScale"
        Me.btnOutScale.Size = New System.Drawing.Size(180, 25)
        resources.ApplyResources(Me.btnOutScale, "btnOutScale")
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(30, 279)
        Me.Label12.Name = "Label12"
        resources.ApplyResources(Me.Label12, "Label12")
        '
        'txtFondoScala
        '
        Me.txtFondoScala.Location = New System.Drawing.Point(200, 276)
        Me.txtFondoScala.Name = "txtFondoScala"
        Me.txtFondoScala.ReadOnly = True
        Me.txtFondoScala.Size = New System.Drawing.Size(80, 20)
        Me.txtFondoScala.Text = "100"
        '
        'lblUnitFondoScala
        '
        Me.lblUnitFondoScala.AutoSize = True
        Me.lblUnitFondoScala.Location = New System.Drawing.Point(285, 279)
        Me.lblUnitFondoScala.Name = "lblUnitFondoScala"
        Me.lblUnitFondoScala.Text = "°C"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(30, 315)
        Me.Label27.Name = "Label27"
        resources.ApplyResources(Me.Label27, "Label27")
        '
        'cmbTestJ3open
        '
        Me.cmbTestJ3open.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTestJ3open.Location = New System.Drawing.Point(200, 312)
        Me.cmbTestJ3open.Name = "cmbTestJ3open"
        Me.cmbTestJ3open.Size = New System.Drawing.Size(100, 21)
        Me.cmbTestJ3open.Items.AddRange(New Object() {resources.GetString("cmbTestJ3open.Items"), resources.GetString("cmbTestJ3open.Items1")})
        '
        'TabPage12
        '
        Me.TabPage12.Controls.Add(Me.Label17)
        Me.TabPage12.Controls.Add(Me.LabelVersioneFW)
        Me.TabPage12.Controls.Add(Me.ComboBoxVersioneFW)
        Me.TabPage12.Controls.Add(Me.Label16)
        Me.TabPage12.Controls.Add(Me.cmbOutInv)
        Me.TabPage12.Controls.Add(Me.Label18)
        Me.TabPage12.Controls.Add(Me.cmbOutOver)
        Me.TabPage12.Controls.Add(Me.LabelFailFlag)
        Me.TabPage12.Controls.Add(Me.cmbOutFault)
        Me.TabPage12.Controls.Add(Me.Labelfail)
        Me.TabPage12.Controls.Add(Me.mAOut_on_fail)
        Me.TabPage12.Controls.Add(Me.lblUnitOffset)
        Me.TabPage12.Controls.Add(Me.Label20)
        Me.TabPage12.Controls.Add(Me.cmbFilter)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label17.Location = New System.Drawing.Point(20, 15)
        Me.Label17.Name = "Label17"
        resources.ApplyResources(Me.Label17, "Label17")
        '
        'LabelVersioneFW
        '
        Me.LabelVersioneFW.AutoSize = True
        Me.LabelVersioneFW.Location = New System.Drawing.Point(30, 63)
        Me.LabelVersioneFW.Name = "LabelVersioneFW"
        resources.ApplyResources(Me.LabelVersioneFW, "LabelVersioneFW")
        '
        'ComboBoxVersioneFW
        '
        Me.ComboBoxVersioneFW.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxVersioneFW.Location = New System.Drawing.Point(200, 60)
        Me.ComboBoxVersioneFW.Name = "ComboBoxVersioneFW"
        Me.ComboBoxVersioneFW.Size = New System.Drawing.Size(200, 21)
        Me.ComboBoxVersioneFW.Items.AddRange(New Object() {resources.GetString("ComboBoxVersioneFW.Items"), resources.GetString("ComboBoxVersioneFW.Items1")})
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(30, 99)
        Me.Label16.Name = "Label16"
        resources.ApplyResources(Me.Label16, "Label16")
        '
        'cmbOutInv
        '
        Me.cmbOutInv.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOutInv.Location = New System.Drawing.Point(200, 96)
        Me.cmbOutInv.Name = "cmbOutInv"
        Me.cmbOutInv.Size = New System.Drawing.Size(200, 21)
        Me.cmbOutInv.Items.AddRange(New Object() {resources.GetString("cmbOutInv.Items"), resources.GetString("cmbOutInv.Items1")})
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(30, 135)
        Me.Label18.Name = "Label18"
        resources.ApplyResources(Me.Label18, "Label18")
        '
        'cmbOutOver
        '
        Me.cmbOutOver.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOutOver.Location = New System.Drawing.Point(200, 132)
        Me.cmbOutOver.Name = "cmbOutOver"
        Me.cmbOutOver.Size = New System.Drawing.Size(200, 21)
        Me.cmbOutOver.Items.AddRange(New Object() {resources.GetString("cmbOutOver.Items"), resources.GetString("cmbOutOver.Items1")})
        '
        'LabelFailFlag
        '
        Me.LabelFailFlag.AutoSize = True
        Me.LabelFailFlag.Location = New System.Drawing.Point(30, 171)
        Me.LabelFailFlag.Name = "LabelFailFlag"
        resources.ApplyResources(Me.LabelFailFlag, "LabelFailFlag")
        '
        'cmbOutFault
        '
        Me.cmbOutFault.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOutFault.Location = New System.Drawing.Point(200, 168)
        Me.cmbOutFault.Name = "cmbOutFault"
        Me.cmbOutFault.Size = New System.Drawing.Size(200, 21)
        Me.cmbOutFault.Items.AddRange(New Object() {resources.GetString("cmbOutFault.Items"), resources.GetString("cmbOutFault.Items1")})
        '
        'Labelfail
        '
        Me.Labelfail.AutoSize = True
        Me.Labelfail.Location = New System.Drawing.Point(30, 171)
        Me.Labelfail.Name = "Labelfail"
        resources.ApplyResources(Me.Labelfail, "Labelfail")
        Me.Labelfail.Visible = False
        '
        'mAOut_on_fail
        '
        Me.mAOut_on_fail.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.mAOut_on_fail.Location = New System.Drawing.Point(200, 168)
        Me.mAOut_on_fail.Maximum = New Decimal(New Integer() {24000, 0, 0, 0})
        Me.mAOut_on_fail.Name = "mAOut_on_fail"
        Me.mAOut_on_fail.Size = New System.Drawing.Size(100, 20)
        Me.mAOut_on_fail.Value = New Decimal(New Integer() {3400, 0, 0, 0})
        Me.mAOut_on_fail.Visible = False
        '
        'lblUnitOffset
        '
        Me.lblUnitOffset.AutoSize = True
        Me.lblUnitOffset.Location = New System.Drawing.Point(305, 171)
        Me.lblUnitOffset.Name = "lblUnitOffset"
        resources.ApplyResources(Me.lblUnitOffset, "lblUnitOffset")
        Me.lblUnitOffset.Visible = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(30, 207)
        Me.Label20.Name = "Label20"
        resources.ApplyResources(Me.Label20, "Label20")
        '
        'cmbFilter
        '
        Me.cmbFilter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFilter.Location = New System.Drawing.Point(200, 204)
        Me.cmbFilter.Name = "cmbFilter"
        Me.cmbFilter.Size = New System.Drawing.Size(200, 21)
        Me.cmbFilter.Items.AddRange(New Object() {resources.GetString("cmbFilter.Items"), "1", "2", "3", "4", "5", "6", "7", "8", "9"})
        '
        'TabPage13
        '
        Me.TabPage13.Controls.Add(Me.Label14)
        Me.TabPage13.Controls.Add(Me.lblTestSensore)
        Me.TabPage13.Controls.Add(Me.lblTestNfili)
        Me.TabPage13.Controls.Add(Me.lblTestInizioScala)
        Me.TabPage13.Controls.Add(Me.lblTestFondoScala)
        Me.TabPage13.Controls.Add(Me.lblTestUscita)
        Me.TabPage13.Controls.Add(Me.lblTestFiltro)
        Me.TabPage13.Controls.Add(Me.Label24)
        Me.TabPage13.Controls.Add(Me.txtValMis)
        Me.TabPage13.Controls.Add(Me.lblValMis)
        Me.TabPage13.Controls.Add(Me.Label25)
        Me.TabPage13.Controls.Add(Me.cmbTestTempUnit)
        Me.TabPage13.Controls.Add(Me.lblCJCtest)
        Me.TabPage13.Controls.Add(Me.txtCJC)
        Me.TabPage13.Controls.Add(Me.lblCJCUnit)
        Me.TabPage13.Controls.Add(Me.Panel14)
        Me.TabPage13.Controls.Add(Me.pBarTest)
        Me.TabPage13.Controls.Add(Me.pnlFlagInterno)
        Me.TabPage13.Controls.Add(Me.Label31)
        Me.TabPage13.Controls.Add(Me.pnlFlag3)
        Me.TabPage13.Controls.Add(Me.Label32)
        Me.TabPage13.Controls.Add(Me.pnlFlag8)
        Me.TabPage13.Controls.Add(Me.Label38)
        Me.TabPage13.Controls.Add(Me.pnlFlag9)
        Me.TabPage13.Controls.Add(Me.Label40)
        Me.TabPage13.Controls.Add(Me.pnlFlag10)
        Me.TabPage13.Controls.Add(Me.Label30)
        Me.TabPage13.Controls.Add(Me.pnlFlag11)
        Me.TabPage13.Controls.Add(Me.Label29)
        Me.TabPage13.Controls.Add(Me.pnlFlag12)
        Me.TabPage13.Controls.Add(Me.Label28)
        Me.TabPage13.Controls.Add(Me.pnlFlag14)
        Me.TabPage13.Controls.Add(Me.Label15)
        Me.TabPage13.Controls.Add(Me.pnlFlag15)
        Me.TabPage13.Controls.Add(Me.Label9)
        Me.TabPage13.Name = "TabPage13"
        Me.TabPage13.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label14.Location = New System.Drawing.Point(20, 15)
        Me.Label14.Name = "Label14"
        resources.ApplyResources(Me.Label14, "Label14")
        '
        'lblTestSensore
        '
        Me.lblTestSensore.AutoSize = True
        Me.lblTestSensore.Location = New System.Drawing.Point(30, 55)
        Me.lblTestSensore.Name = "lblTestSensore"
        Me.lblTestSensore.Text = "-"
        '
        'lblTestNfili
        '
        Me.lblTestNfili.AutoSize = True
        Me.lblTestNfili.Location = New System.Drawing.Point(30, 77)
        Me.lblTestNfili.Name = "lblTestNfili"
        Me.lblTestNfili.Text = "-"
        '
        'lblTestInizioScala
        '
        Me.lblTestInizioScala.AutoSize = True
        Me.lblTestInizioScala.Location = New System.Drawing.Point(30, 99)
        Me.lblTestInizioScala.Name = "lblTestInizioScala"
        Me.lblTestInizioScala.Text = "-"
        '
        'lblTestFondoScala
        '
        Me.lblTestFondoScala.AutoSize = True
        Me.lblTestFondoScala.Location = New System.Drawing.Point(30, 121)
        Me.lblTestFondoScala.Name = "lblTestFondoScala"
        Me.lblTestFondoScala.Text = "-"
        '
        'lblTestUscita
        '
        Me.lblTestUscita.AutoSize = True
        Me.lblTestUscita.Location = New System.Drawing.Point(30, 143)
        Me.lblTestUscita.Name = "lblTestUscita"
        Me.lblTestUscita.Text = "-"
        '
        'lblTestFiltro
        '
        Me.lblTestFiltro.AutoSize = True
        Me.lblTestFiltro.Location = New System.Drawing.Point(30, 165)
        Me.lblTestFiltro.Name = "lblTestFiltro"
        Me.lblTestFiltro.Text = "-"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(30, 203)
        Me.Label24.Name = "Label24"
        resources.ApplyResources(Me.Label24, "Label24")
        '
        'txtValMis
        '
        Me.txtValMis.Location = New System.Drawing.Point(140, 200)
        Me.txtValMis.Name = "txtValMis"
        Me.txtValMis.ReadOnly = True
        Me.txtValMis.Size = New System.Drawing.Size(90, 20)
        '
        'lblValMis
        '
        Me.lblValMis.AutoSize = True
        Me.lblValMis.Location = New System.Drawing.Point(235, 203)
        Me.lblValMis.Name = "lblValMis"
        Me.lblValMis.Text = "-"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(300, 203)
        Me.Label25.Name = "Label25"
        resources.ApplyResources(Me.Label25, "Label25")
        '
        'cmbTestTempUnit
        '
        Me.cmbTestTempUnit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTestTempUnit.Location = New System.Drawing.Point(340, 200)
        Me.cmbTestTempUnit.Name = "cmbTestTempUnit"
        Me.cmbTestTempUnit.Size = New System.Drawing.Size(70, 21)
        Me.cmbTestTempUnit.Items.AddRange(New Object() {"°C", "°F"})
        '
        'lblCJCtest
        '
        Me.lblCJCtest.AutoSize = True
        Me.lblCJCtest.Location = New System.Drawing.Point(30, 235)
        Me.lblCJCtest.Name = "lblCJCtest"
        resources.ApplyResources(Me.lblCJCtest, "lblCJCtest")
        '
        'txtCJC
        '
        Me.txtCJC.Location = New System.Drawing.Point(140, 232)
        Me.txtCJC.Name = "txtCJC"
        Me.txtCJC.ReadOnly = True
        Me.txtCJC.Size = New System.Drawing.Size(90, 20)
        '
        'lblCJCUnit
        '
        Me.lblCJCUnit.AutoSize = True
        Me.lblCJCUnit.Location = New System.Drawing.Point(235, 235)
        Me.lblCJCUnit.Name = "lblCJCUnit"
        Me.lblCJCUnit.Text = "-"
        '
        'Panel14
        '
        Me.Panel14.Controls.Add(Me.Label22)
        Me.Panel14.Controls.Add(Me.lblTestAutMan)
        Me.Panel14.Controls.Add(Me.txtOutPerc)
        Me.Panel14.Controls.Add(Me.Label26)
        Me.Panel14.Controls.Add(Me.txtOutmA)
        Me.Panel14.Controls.Add(Me.Label23)
        Me.Panel14.Controls.Add(Me.btnAutMan)
        Me.Panel14.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Panel14.Location = New System.Drawing.Point(30, 275)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(400, 90)
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label22.Location = New System.Drawing.Point(10, 10)
        Me.Label22.Name = "Label22"
        resources.ApplyResources(Me.Label22, "Label22")
        '
        'lblTestAutMan
        '
        Me.lblTestAutMan.AutoSize = True
        Me.lblTestAutMan.Location = New System.Drawing.Point(80, 10)
        Me.lblTestAutMan.Name = "lblTestAutMan"
        Me.lblTestAutMan.Text = "-"
        '
        'txtOutPerc
        '
        Me.txtOutPerc.Location = New System.Drawing.Point(10, 40)
        Me.txtOutPerc.Name = "txtOutPerc"
        Me.txtOutPerc.ReadOnly = True
        Me.txtOutPerc.Size = New System.Drawing.Size(80, 20)
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(93, 43)
        Me.Label26.Name = "Label26"
        Me.Label26.Text = "%"
        '
        'txtOutmA
        '
        Me.txtOutmA.Location = New System.Drawing.Point(130, 40)
        Me.txtOutmA.Name = "txtOutmA"
        Me.txtOutmA.ReadOnly = True
        Me.txtOutmA.Size = New System.Drawing.Size(80, 20)
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(213, 43)
        Me.Label23.Name = "Label23"
        Me.Label23.Text = "mA"
        '
        'btnAutMan
        '
        Me.btnAutMan.Location = New System.Drawing.Point(260, 36)
        Me.btnAutMan.Name = "btnAutMan"
        Me.btnAutMan.Size = New System.Drawing.Size(130, 27)
        resources.ApplyResources(Me.btnAutMan, "btnAutMan")
        '
        'pBarTest
        '
        Me.pBarTest.Location = New System.Drawing.Point(30, 375)
        Me.pBarTest.Name = "pBarTest"
        Me.pBarTest.Size = New System.Drawing.Size(400, 14)
        '
        'pnlFlagInterno
        '
        Me.pnlFlagInterno.BackColor = System.Drawing.Color.DarkGray
        Me.pnlFlagInterno.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlFlagInterno.Location = New System.Drawing.Point(470, 55)
        Me.pnlFlagInterno.Name = "pnlFlagInterno"
        Me.pnlFlagInterno.Size = New System.Drawing.Size(16, 16)
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(495, 57)
        Me.Label31.Name = "Label31"
        resources.ApplyResources(Me.Label31, "Label31")
        '
        'pnlFlag3
        '
        Me.pnlFlag3.BackColor = System.Drawing.Color.DarkGray
        Me.pnlFlag3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlFlag3.Location = New System.Drawing.Point(470, 81)
        Me.pnlFlag3.Name = "pnlFlag3"
        Me.pnlFlag3.Size = New System.Drawing.Size(16, 16)
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(495, 83)
        Me.Label32.Name = "Label32"
        resources.ApplyResources(Me.Label32, "Label32")
        '
        'pnlFlag8
        '
        Me.pnlFlag8.BackColor = System.Drawing.Color.DarkGray
        Me.pnlFlag8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlFlag8.Location = New System.Drawing.Point(470, 107)
        Me.pnlFlag8.Name = "pnlFlag8"
        Me.pnlFlag8.Size = New System.Drawing.Size(16, 16)
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(495, 109)
        Me.Label38.Name = "Label38"
        resources.ApplyResources(Me.Label38, "Label38")
        '
        'pnlFlag9
        '
        Me.pnlFlag9.BackColor = System.Drawing.Color.DarkGray
        Me.pnlFlag9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlFlag9.Location = New System.Drawing.Point(470, 133)
        Me.pnlFlag9.Name = "pnlFlag9"
        Me.pnlFlag9.Size = New System.Drawing.Size(16, 16)
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(495, 135)
        Me.Label40.Name = "Label40"
        resources.ApplyResources(Me.Label40, "Label40")
        '
        'pnlFlag10
        '
        Me.pnlFlag10.BackColor = System.Drawing.Color.DarkGray
        Me.pnlFlag10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlFlag10.Location = New System.Drawing.Point(470, 159)
        Me.pnlFlag10.Name = "pnlFlag10"
        Me.pnlFlag10.Size = New System.Drawing.Size(16, 16)
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(495, 161)
        Me.Label30.Name = "Label30"
        resources.ApplyResources(Me.Label30, "Label30")
        '
        'pnlFlag11
        '
        Me.pnlFlag11.BackColor = System.Drawing.Color.DarkGray
        Me.pnlFlag11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlFlag11.Location = New System.Drawing.Point(470, 185)
        Me.pnlFlag11.Name = "pnlFlag11"
        Me.pnlFlag11.Size = New System.Drawing.Size(16, 16)
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(495, 187)
        Me.Label29.Name = "Label29"
        resources.ApplyResources(Me.Label29, "Label29")
        '
        'pnlFlag12
        '
        Me.pnlFlag12.BackColor = System.Drawing.Color.DarkGray
        Me.pnlFlag12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlFlag12.Location = New System.Drawing.Point(470, 211)
        Me.pnlFlag12.Name = "pnlFlag12"
        Me.pnlFlag12.Size = New System.Drawing.Size(16, 16)
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(495, 213)
        Me.Label28.Name = "Label28"
        resources.ApplyResources(Me.Label28, "Label28")
        '
        'pnlFlag14
        '
        Me.pnlFlag14.BackColor = System.Drawing.Color.DarkGray
        Me.pnlFlag14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlFlag14.Location = New System.Drawing.Point(470, 237)
        Me.pnlFlag14.Name = "pnlFlag14"
        Me.pnlFlag14.Size = New System.Drawing.Size(16, 16)
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(495, 239)
        Me.Label15.Name = "Label15"
        resources.ApplyResources(Me.Label15, "Label15")
        '
        'pnlFlag15
        '
        Me.pnlFlag15.BackColor = System.Drawing.Color.DarkGray
        Me.pnlFlag15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlFlag15.Location = New System.Drawing.Point(470, 263)
        Me.pnlFlag15.Name = "pnlFlag15"
        Me.pnlFlag15.Size = New System.Drawing.Size(16, 16)
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(495, 265)
        Me.Label9.Name = "Label9"
        resources.ApplyResources(Me.Label9, "Label9")
        '
        'TabPage14
        '
        Me.TabPage14.Controls.Add(Me.Label87)
        Me.TabPage14.Controls.Add(Me.Label93)
        Me.TabPage14.Controls.Add(Me.cmbSensoreT120)
        Me.TabPage14.Controls.Add(Me.Label92)
        Me.TabPage14.Controls.Add(Me.cmbUnitaMisuraT120)
        Me.TabPage14.Controls.Add(Me.Label91)
        Me.TabPage14.Controls.Add(Me.cmbNfiliT120)
        Me.TabPage14.Controls.Add(Me.lblNfiliWarningT120)
        Me.TabPage14.Controls.Add(Me.Label95)
        Me.TabPage14.Controls.Add(Me.cmbFiltroHzT120)
        Me.TabPage14.Controls.Add(Me.Label88)
        Me.TabPage14.Controls.Add(Me.txtOffsetT120)
        Me.TabPage14.Controls.Add(Me.lblOffsetT120)
        Me.TabPage14.Controls.Add(Me.btnOffsetT120)
        Me.TabPage14.Controls.Add(Me.Label99)
        Me.TabPage14.Controls.Add(Me.txtInizioScalaT120)
        Me.TabPage14.Controls.Add(Me.lblInizioScalaT120)
        Me.TabPage14.Controls.Add(Me.btnScalaT120)
        Me.TabPage14.Controls.Add(Me.Label98)
        Me.TabPage14.Controls.Add(Me.txtFineScalaT120)
        Me.TabPage14.Controls.Add(Me.lblFineScalaT120)
        Me.TabPage14.Name = "TabPage14"
        Me.TabPage14.UseVisualStyleBackColor = True
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label87.Location = New System.Drawing.Point(20, 15)
        Me.Label87.Name = "Label87"
        resources.ApplyResources(Me.Label87, "Label87")
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Location = New System.Drawing.Point(30, 63)
        Me.Label93.Name = "Label93"
        resources.ApplyResources(Me.Label93, "Label93")
        '
        'cmbSensoreT120
        '
        Me.cmbSensoreT120.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSensoreT120.Location = New System.Drawing.Point(200, 60)
        Me.cmbSensoreT120.Name = "cmbSensoreT120"
        Me.cmbSensoreT120.Size = New System.Drawing.Size(120, 21)
        Me.cmbSensoreT120.Items.AddRange(New Object() {"Pt100", "Ni100"})
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.Location = New System.Drawing.Point(30, 99)
        Me.Label92.Name = "Label92"
        resources.ApplyResources(Me.Label92, "Label92")
        '
        'cmbUnitaMisuraT120
        '
        Me.cmbUnitaMisuraT120.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUnitaMisuraT120.Location = New System.Drawing.Point(200, 96)
        Me.cmbUnitaMisuraT120.Name = "cmbUnitaMisuraT120"
        Me.cmbUnitaMisuraT120.Size = New System.Drawing.Size(100, 21)
        Me.cmbUnitaMisuraT120.Items.AddRange(New Object() {"°C", "°F"})
        '
        'Label91
        '
        Me.Label91.AutoSize = True
        Me.Label91.Location = New System.Drawing.Point(30, 135)
        Me.Label91.Name = "Label91"
        resources.ApplyResources(Me.Label91, "Label91")
        '
        'cmbNfiliT120
        '
        Me.cmbNfiliT120.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNfiliT120.Location = New System.Drawing.Point(200, 132)
        Me.cmbNfiliT120.Name = "cmbNfiliT120"
        Me.cmbNfiliT120.Size = New System.Drawing.Size(100, 21)
        Me.cmbNfiliT120.Items.AddRange(New Object() {resources.GetString("cmbNfiliT120.Items"), resources.GetString("cmbNfiliT120.Items1"), resources.GetString("cmbNfiliT120.Items2")})
        '
        'lblNfiliWarningT120
        '
        Me.lblNfiliWarningT120.AutoSize = True
        Me.lblNfiliWarningT120.Location = New System.Drawing.Point(320, 135)
        Me.lblNfiliWarningT120.Name = "lblNfiliWarningT120"
        resources.ApplyResources(Me.lblNfiliWarningT120, "lblNfiliWarningT120")
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.Location = New System.Drawing.Point(30, 171)
        Me.Label95.Name = "Label95"
        resources.ApplyResources(Me.Label95, "Label95")
        '
        'cmbFiltroHzT120
        '
        Me.cmbFiltroHzT120.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFiltroHzT120.Location = New System.Drawing.Point(200, 168)
        Me.cmbFiltroHzT120.Name = "cmbFiltroHzT120"
        Me.cmbFiltroHzT120.Size = New System.Drawing.Size(100, 21)
        Me.cmbFiltroHzT120.Items.AddRange(New Object() {"50 Hz", "60 Hz"})
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Location = New System.Drawing.Point(30, 207)
        Me.Label88.Name = "Label88"
        resources.ApplyResources(Me.Label88, "Label88")
        '
        'txtOffsetT120
        '
        Me.txtOffsetT120.Location = New System.Drawing.Point(200, 204)
        Me.txtOffsetT120.Name = "txtOffsetT120"
        Me.txtOffsetT120.ReadOnly = True
        Me.txtOffsetT120.Size = New System.Drawing.Size(80, 20)
        Me.txtOffsetT120.Text = "0"
        '
        'lblOffsetT120
        '
        Me.lblOffsetT120.AutoSize = True
        Me.lblOffsetT120.Location = New System.Drawing.Point(285, 207)
        Me.lblOffsetT120.Name = "lblOffsetT120"
        Me.lblOffsetT120.Text = "ohm"
        '
        'btnOffsetT120
        '
        Me.btnOffsetT120.Location = New System.Drawing.Point(340, 201)
        Me.btnOffsetT120.Name = "btnOffsetT120"
        Me.btnOffsetT120.Size = New System.Drawing.Size(180, 25)
        resources.ApplyResources(Me.btnOffsetT120, "btnOffsetT120")
        '
        'Label99
        '
        Me.Label99.AutoSize = True
        Me.Label99.Location = New System.Drawing.Point(30, 243)
        Me.Label99.Name = "Label99"
        resources.ApplyResources(Me.Label99, "Label99")
        '
        'txtInizioScalaT120
        '
        Me.txtInizioScalaT120.Location = New System.Drawing.Point(200, 240)
        Me.txtInizioScalaT120.Name = "txtInizioScalaT120"
        Me.txtInizioScalaT120.ReadOnly = True
        Me.txtInizioScalaT120.Size = New System.Drawing.Size(80, 20)
        Me.txtInizioScalaT120.Text = "0"
        '
        'lblInizioScalaT120
        '
        Me.lblInizioScalaT120.AutoSize = True
        Me.lblInizioScalaT120.Location = New System.Drawing.Point(285, 243)
        Me.lblInizioScalaT120.Name = "lblInizioScalaT120"
        Me.lblInizioScalaT120.Text = "°C"
        '
        'btnScalaT120
        '
        Me.btnScalaT120.Location = New System.Drawing.Point(340, 255)
        Me.btnScalaT120.Name = "btnScalaT120"
        Me.btnScalaT120.Size = New System.Drawing.Size(180, 25)
        resources.ApplyResources(Me.btnScalaT120, "btnScalaT120")
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.Location = New System.Drawing.Point(30, 279)
        Me.Label98.Name = "Label98"
        resources.ApplyResources(Me.Label98, "Label98")
        '
        'txtFineScalaT120
        '
        Me.txtFineScalaT120.Location = New System.Drawing.Point(200, 276)
        Me.txtFineScalaT120.Name = "txtFineScalaT120"
        Me.txtFineScalaT120.ReadOnly = True
        Me.txtFineScalaT120.Size = New System.Drawing.Size(80, 20)
        Me.txtFineScalaT120.Text = "100"
        '
        'lblFineScalaT120
        '
        Me.lblFineScalaT120.AutoSize = True
        Me.lblFineScalaT120.Location = New System.Drawing.Point(285, 279)
        Me.lblFineScalaT120.Name = "lblFineScalaT120"
        Me.lblFineScalaT120.Text = "°C"
        '
        'TabPage15
        '
        Me.TabPage15.Controls.Add(Me.Label114)
        Me.TabPage15.Controls.Add(Me.Label113)
        Me.TabPage15.Controls.Add(Me.cmbOutModeT120)
        Me.TabPage15.Controls.Add(Me.Label105)
        Me.TabPage15.Controls.Add(Me.cmbOutOverT120)
        Me.TabPage15.Controls.Add(Me.Label94)
        Me.TabPage15.Controls.Add(Me.cmbOutFaultT120)
        Me.TabPage15.Controls.Add(Me.Label89)
        Me.TabPage15.Controls.Add(Me.cmbOutFilterT120)
        Me.TabPage15.Name = "TabPage15"
        Me.TabPage15.UseVisualStyleBackColor = True
        '
        'Label114
        '
        Me.Label114.AutoSize = True
        Me.Label114.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label114.Location = New System.Drawing.Point(20, 15)
        Me.Label114.Name = "Label114"
        resources.ApplyResources(Me.Label114, "Label114")
        '
        'Label113
        '
        Me.Label113.AutoSize = True
        Me.Label113.Location = New System.Drawing.Point(30, 63)
        Me.Label113.Name = "Label113"
        resources.ApplyResources(Me.Label113, "Label113")
        '
        'cmbOutModeT120
        '
        Me.cmbOutModeT120.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOutModeT120.Location = New System.Drawing.Point(200, 60)
        Me.cmbOutModeT120.Name = "cmbOutModeT120"
        Me.cmbOutModeT120.Size = New System.Drawing.Size(200, 21)
        Me.cmbOutModeT120.Items.AddRange(New Object() {resources.GetString("cmbOutModeT120.Items"), resources.GetString("cmbOutModeT120.Items1")})
        '
        'Label105
        '
        Me.Label105.AutoSize = True
        Me.Label105.Location = New System.Drawing.Point(30, 99)
        Me.Label105.Name = "Label105"
        resources.ApplyResources(Me.Label105, "Label105")
        '
        'cmbOutOverT120
        '
        Me.cmbOutOverT120.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOutOverT120.Location = New System.Drawing.Point(200, 96)
        Me.cmbOutOverT120.Name = "cmbOutOverT120"
        Me.cmbOutOverT120.Size = New System.Drawing.Size(200, 21)
        Me.cmbOutOverT120.Items.AddRange(New Object() {resources.GetString("cmbOutOverT120.Items"), resources.GetString("cmbOutOverT120.Items1")})
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.Location = New System.Drawing.Point(30, 135)
        Me.Label94.Name = "Label94"
        resources.ApplyResources(Me.Label94, "Label94")
        '
        'cmbOutFaultT120
        '
        Me.cmbOutFaultT120.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOutFaultT120.Location = New System.Drawing.Point(200, 132)
        Me.cmbOutFaultT120.Name = "cmbOutFaultT120"
        Me.cmbOutFaultT120.Size = New System.Drawing.Size(200, 21)
        Me.cmbOutFaultT120.Items.AddRange(New Object() {resources.GetString("cmbOutFaultT120.Items"), resources.GetString("cmbOutFaultT120.Items1")})
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Location = New System.Drawing.Point(30, 171)
        Me.Label89.Name = "Label89"
        resources.ApplyResources(Me.Label89, "Label89")
        '
        'cmbOutFilterT120
        '
        Me.cmbOutFilterT120.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOutFilterT120.Location = New System.Drawing.Point(200, 168)
        Me.cmbOutFilterT120.Name = "cmbOutFilterT120"
        Me.cmbOutFilterT120.Size = New System.Drawing.Size(200, 21)
        Me.cmbOutFilterT120.Items.AddRange(New Object() {resources.GetString("cmbOutFilterT120.Items"), "1", "2", "3", "4", "5", "6", "7", "8", "9"})
        '
        'TabPage16
        '
        Me.TabPage16.Controls.Add(Me.Label130)
        Me.TabPage16.Controls.Add(Me.lblSensoreTT120)
        Me.TabPage16.Controls.Add(Me.lblNfiliTT120)
        Me.TabPage16.Controls.Add(Me.lblInizioSCalaTT120)
        Me.TabPage16.Controls.Add(Me.lblFineScalaTT120)
        Me.TabPage16.Controls.Add(Me.lblUscitaTT120)
        Me.TabPage16.Controls.Add(Me.lblFiltroTT120)
        Me.TabPage16.Controls.Add(Me.Label127)
        Me.TabPage16.Controls.Add(Me.txtMisuraTT120)
        Me.TabPage16.Controls.Add(Me.lblUnitaMisuraTT120)
        Me.TabPage16.Controls.Add(Me.Label129)
        Me.TabPage16.Controls.Add(Me.cmbUnitaMisuraTT120)
        Me.TabPage16.Controls.Add(Me.pnlTT120)
        Me.TabPage16.Controls.Add(Me.pBarT120)
        Me.TabPage16.Controls.Add(Me.pnlFlagInternoT120)
        Me.TabPage16.Controls.Add(Me.Label131)
        Me.TabPage16.Controls.Add(Me.pnlFlag3T120)
        Me.TabPage16.Controls.Add(Me.Label132)
        Me.TabPage16.Controls.Add(Me.pnlFlag8T120)
        Me.TabPage16.Controls.Add(Me.Label133)
        Me.TabPage16.Controls.Add(Me.pnlFlag9T120)
        Me.TabPage16.Controls.Add(Me.Label135)
        Me.TabPage16.Controls.Add(Me.pnlFlag10T120)
        Me.TabPage16.Controls.Add(Me.Label136)
        Me.TabPage16.Controls.Add(Me.pnlFlag11T120)
        Me.TabPage16.Controls.Add(Me.Label137)
        Me.TabPage16.Controls.Add(Me.pnlFLag12T120)
        Me.TabPage16.Controls.Add(Me.Label138)
        Me.TabPage16.Name = "TabPage16"
        Me.TabPage16.UseVisualStyleBackColor = True
        '
        'Label130
        '
        Me.Label130.AutoSize = True
        Me.Label130.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label130.Location = New System.Drawing.Point(20, 15)
        Me.Label130.Name = "Label130"
        resources.ApplyResources(Me.Label130, "Label130")
        '
        'lblSensoreTT120
        '
        Me.lblSensoreTT120.AutoSize = True
        Me.lblSensoreTT120.Location = New System.Drawing.Point(30, 55)
        Me.lblSensoreTT120.Name = "lblSensoreTT120"
        Me.lblSensoreTT120.Text = "-"
        '
        'lblNfiliTT120
        '
        Me.lblNfiliTT120.AutoSize = True
        Me.lblNfiliTT120.Location = New System.Drawing.Point(30, 77)
        Me.lblNfiliTT120.Name = "lblNfiliTT120"
        Me.lblNfiliTT120.Text = "-"
        '
        'lblInizioSCalaTT120
        '
        Me.lblInizioSCalaTT120.AutoSize = True
        Me.lblInizioSCalaTT120.Location = New System.Drawing.Point(30, 99)
        Me.lblInizioSCalaTT120.Name = "lblInizioSCalaTT120"
        Me.lblInizioSCalaTT120.Text = "-"
        '
        'lblFineScalaTT120
        '
        Me.lblFineScalaTT120.AutoSize = True
        Me.lblFineScalaTT120.Location = New System.Drawing.Point(30, 121)
        Me.lblFineScalaTT120.Name = "lblFineScalaTT120"
        Me.lblFineScalaTT120.Text = "-"
        '
        'lblUscitaTT120
        '
        Me.lblUscitaTT120.AutoSize = True
        Me.lblUscitaTT120.Location = New System.Drawing.Point(30, 143)
        Me.lblUscitaTT120.Name = "lblUscitaTT120"
        Me.lblUscitaTT120.Text = "-"
        '
        'lblFiltroTT120
        '
        Me.lblFiltroTT120.AutoSize = True
        Me.lblFiltroTT120.Location = New System.Drawing.Point(30, 165)
        Me.lblFiltroTT120.Name = "lblFiltroTT120"
        Me.lblFiltroTT120.Text = "-"
        '
        'Label127
        '
        Me.Label127.AutoSize = True
        Me.Label127.Location = New System.Drawing.Point(30, 203)
        Me.Label127.Name = "Label127"
        resources.ApplyResources(Me.Label127, "Label127")
        '
        'txtMisuraTT120
        '
        Me.txtMisuraTT120.Location = New System.Drawing.Point(140, 200)
        Me.txtMisuraTT120.Name = "txtMisuraTT120"
        Me.txtMisuraTT120.ReadOnly = True
        Me.txtMisuraTT120.Size = New System.Drawing.Size(90, 20)
        '
        'lblUnitaMisuraTT120
        '
        Me.lblUnitaMisuraTT120.AutoSize = True
        Me.lblUnitaMisuraTT120.Location = New System.Drawing.Point(235, 203)
        Me.lblUnitaMisuraTT120.Name = "lblUnitaMisuraTT120"
        Me.lblUnitaMisuraTT120.Text = "-"
        '
        'Label129
        '
        Me.Label129.AutoSize = True
        Me.Label129.Location = New System.Drawing.Point(300, 203)
        Me.Label129.Name = "Label129"
        resources.ApplyResources(Me.Label129, "Label129")
        '
        'cmbUnitaMisuraTT120
        '
        Me.cmbUnitaMisuraTT120.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUnitaMisuraTT120.Location = New System.Drawing.Point(340, 200)
        Me.cmbUnitaMisuraTT120.Name = "cmbUnitaMisuraTT120"
        Me.cmbUnitaMisuraTT120.Size = New System.Drawing.Size(70, 21)
        Me.cmbUnitaMisuraTT120.Items.AddRange(New Object() {"°C", "°F"})
        '
        'pnlTT120
        '
        Me.pnlTT120.Controls.Add(Me.lblAutManTT120)
        Me.pnlTT120.Controls.Add(Me.txtUscitaPercTT120)
        Me.pnlTT120.Controls.Add(Me.Label122)
        Me.pnlTT120.Controls.Add(Me.txtUscitamATT120)
        Me.pnlTT120.Controls.Add(Me.Label126)
        Me.pnlTT120.Controls.Add(Me.btnAutManTT120)
        Me.pnlTT120.BackColor = System.Drawing.Color.LightSkyBlue
        Me.pnlTT120.Location = New System.Drawing.Point(30, 275)
        Me.pnlTT120.Name = "pnlTT120"
        Me.pnlTT120.Size = New System.Drawing.Size(400, 90)
        '
        'lblAutManTT120
        '
        Me.lblAutManTT120.AutoSize = True
        Me.lblAutManTT120.Location = New System.Drawing.Point(10, 10)
        Me.lblAutManTT120.Name = "lblAutManTT120"
        Me.lblAutManTT120.Text = "-"
        '
        'txtUscitaPercTT120
        '
        Me.txtUscitaPercTT120.Location = New System.Drawing.Point(10, 40)
        Me.txtUscitaPercTT120.Name = "txtUscitaPercTT120"
        Me.txtUscitaPercTT120.ReadOnly = True
        Me.txtUscitaPercTT120.Size = New System.Drawing.Size(80, 20)
        '
        'Label122
        '
        Me.Label122.AutoSize = True
        Me.Label122.Location = New System.Drawing.Point(93, 43)
        Me.Label122.Name = "Label122"
        Me.Label122.Text = "%"
        '
        'txtUscitamATT120
        '
        Me.txtUscitamATT120.Location = New System.Drawing.Point(130, 40)
        Me.txtUscitamATT120.Name = "txtUscitamATT120"
        Me.txtUscitamATT120.ReadOnly = True
        Me.txtUscitamATT120.Size = New System.Drawing.Size(80, 20)
        '
        'Label126
        '
        Me.Label126.AutoSize = True
        Me.Label126.Location = New System.Drawing.Point(213, 43)
        Me.Label126.Name = "Label126"
        Me.Label126.Text = "mA"
        '
        'btnAutManTT120
        '
        Me.btnAutManTT120.Location = New System.Drawing.Point(260, 36)
        Me.btnAutManTT120.Name = "btnAutManTT120"
        Me.btnAutManTT120.Size = New System.Drawing.Size(130, 27)
        resources.ApplyResources(Me.btnAutManTT120, "btnAutManTT120")
        '
        'pBarT120
        '
        Me.pBarT120.Location = New System.Drawing.Point(30, 375)
        Me.pBarT120.Name = "pBarT120"
        Me.pBarT120.Size = New System.Drawing.Size(400, 14)
        '
        'pnlFlagInternoT120
        '
        Me.pnlFlagInternoT120.BackColor = System.Drawing.Color.DarkGray
        Me.pnlFlagInternoT120.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlFlagInternoT120.Location = New System.Drawing.Point(470, 55)
        Me.pnlFlagInternoT120.Name = "pnlFlagInternoT120"
        Me.pnlFlagInternoT120.Size = New System.Drawing.Size(16, 16)
        '
        'Label131
        '
        Me.Label131.AutoSize = True
        Me.Label131.Location = New System.Drawing.Point(495, 57)
        Me.Label131.Name = "Label131"
        resources.ApplyResources(Me.Label131, "Label131")
        '
        'pnlFlag3T120
        '
        Me.pnlFlag3T120.BackColor = System.Drawing.Color.DarkGray
        Me.pnlFlag3T120.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlFlag3T120.Location = New System.Drawing.Point(470, 81)
        Me.pnlFlag3T120.Name = "pnlFlag3T120"
        Me.pnlFlag3T120.Size = New System.Drawing.Size(16, 16)
        '
        'Label132
        '
        Me.Label132.AutoSize = True
        Me.Label132.Location = New System.Drawing.Point(495, 83)
        Me.Label132.Name = "Label132"
        resources.ApplyResources(Me.Label132, "Label132")
        '
        'pnlFlag8T120
        '
        Me.pnlFlag8T120.BackColor = System.Drawing.Color.DarkGray
        Me.pnlFlag8T120.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlFlag8T120.Location = New System.Drawing.Point(470, 107)
        Me.pnlFlag8T120.Name = "pnlFlag8T120"
        Me.pnlFlag8T120.Size = New System.Drawing.Size(16, 16)
        '
        'Label133
        '
        Me.Label133.AutoSize = True
        Me.Label133.Location = New System.Drawing.Point(495, 109)
        Me.Label133.Name = "Label133"
        resources.ApplyResources(Me.Label133, "Label133")
        '
        'pnlFlag9T120
        '
        Me.pnlFlag9T120.BackColor = System.Drawing.Color.DarkGray
        Me.pnlFlag9T120.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlFlag9T120.Location = New System.Drawing.Point(470, 133)
        Me.pnlFlag9T120.Name = "pnlFlag9T120"
        Me.pnlFlag9T120.Size = New System.Drawing.Size(16, 16)
        '
        'Label135
        '
        Me.Label135.AutoSize = True
        Me.Label135.Location = New System.Drawing.Point(495, 135)
        Me.Label135.Name = "Label135"
        resources.ApplyResources(Me.Label135, "Label135")
        '
        'pnlFlag10T120
        '
        Me.pnlFlag10T120.BackColor = System.Drawing.Color.DarkGray
        Me.pnlFlag10T120.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlFlag10T120.Location = New System.Drawing.Point(470, 159)
        Me.pnlFlag10T120.Name = "pnlFlag10T120"
        Me.pnlFlag10T120.Size = New System.Drawing.Size(16, 16)
        '
        'Label136
        '
        Me.Label136.AutoSize = True
        Me.Label136.Location = New System.Drawing.Point(495, 161)
        Me.Label136.Name = "Label136"
        resources.ApplyResources(Me.Label136, "Label136")
        '
        'pnlFlag11T120
        '
        Me.pnlFlag11T120.BackColor = System.Drawing.Color.DarkGray
        Me.pnlFlag11T120.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlFlag11T120.Location = New System.Drawing.Point(470, 185)
        Me.pnlFlag11T120.Name = "pnlFlag11T120"
        Me.pnlFlag11T120.Size = New System.Drawing.Size(16, 16)
        '
        'Label137
        '
        Me.Label137.AutoSize = True
        Me.Label137.Location = New System.Drawing.Point(495, 187)
        Me.Label137.Name = "Label137"
        resources.ApplyResources(Me.Label137, "Label137")
        '
        'pnlFLag12T120
        '
        Me.pnlFLag12T120.BackColor = System.Drawing.Color.DarkGray
        Me.pnlFLag12T120.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlFLag12T120.Location = New System.Drawing.Point(470, 211)
        Me.pnlFLag12T120.Name = "pnlFLag12T120"
        Me.pnlFLag12T120.Size = New System.Drawing.Size(16, 16)
        '
        'Label138
        '
        Me.Label138.AutoSize = True
        Me.Label138.Location = New System.Drawing.Point(495, 213)
        Me.Label138.Name = "Label138"
        resources.ApplyResources(Me.Label138, "Label138")
        '
        'TabPage17
        '
        Me.TabPage17.Controls.Add(Me.Label141)
        Me.TabPage17.Controls.Add(Me.Label140)
        Me.TabPage17.Controls.Add(Me.cmbSensoreK120)
        Me.TabPage17.Controls.Add(Me.Label139)
        Me.TabPage17.Controls.Add(Me.cmbUnitaMisuraK120)
        Me.TabPage17.Controls.Add(Me.Label134)
        Me.TabPage17.Controls.Add(Me.cmbNfiliK120)
        Me.TabPage17.Controls.Add(Me.Label115)
        Me.TabPage17.Controls.Add(Me.cmbFiltroHzK120)
        Me.TabPage17.Controls.Add(Me.Label120)
        Me.TabPage17.Controls.Add(Me.txtOffsetK120)
        Me.TabPage17.Controls.Add(Me.lblOffsetK120)
        Me.TabPage17.Controls.Add(Me.btnOffsetK120)
        Me.TabPage17.Controls.Add(Me.Label119)
        Me.TabPage17.Controls.Add(Me.txtInizioScalaK120)
        Me.TabPage17.Controls.Add(Me.lblInizioScalaK120)
        Me.TabPage17.Controls.Add(Me.btnScalaK120)
        Me.TabPage17.Controls.Add(Me.Label118)
        Me.TabPage17.Controls.Add(Me.txtFineScalaK120)
        Me.TabPage17.Controls.Add(Me.lblFineScalaK120)
        Me.TabPage17.Controls.Add(Me.Label128)
        Me.TabPage17.Controls.Add(Me.Label96)
        Me.TabPage17.Controls.Add(Me.dip1)
        Me.TabPage17.Controls.Add(Me.Label97)
        Me.TabPage17.Controls.Add(Me.dip2)
        Me.TabPage17.Name = "TabPage17"
        Me.TabPage17.UseVisualStyleBackColor = True
        '
        'Label141
        '
        Me.Label141.AutoSize = True
        Me.Label141.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label141.Location = New System.Drawing.Point(20, 15)
        Me.Label141.Name = "Label141"
        resources.ApplyResources(Me.Label141, "Label141")
        '
        'Label140
        '
        Me.Label140.AutoSize = True
        Me.Label140.Location = New System.Drawing.Point(30, 63)
        Me.Label140.Name = "Label140"
        resources.ApplyResources(Me.Label140, "Label140")
        '
        'cmbSensoreK120
        '
        Me.cmbSensoreK120.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSensoreK120.Location = New System.Drawing.Point(200, 60)
        Me.cmbSensoreK120.Name = "cmbSensoreK120"
        Me.cmbSensoreK120.Size = New System.Drawing.Size(120, 21)
        Me.cmbSensoreK120.Items.AddRange(New Object() {"Pt100", "Ni100"})
        '
        'Label139
        '
        Me.Label139.AutoSize = True
        Me.Label139.Location = New System.Drawing.Point(30, 99)
        Me.Label139.Name = "Label139"
        resources.ApplyResources(Me.Label139, "Label139")
        '
        'cmbUnitaMisuraK120
        '
        Me.cmbUnitaMisuraK120.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUnitaMisuraK120.Location = New System.Drawing.Point(200, 96)
        Me.cmbUnitaMisuraK120.Name = "cmbUnitaMisuraK120"
        Me.cmbUnitaMisuraK120.Size = New System.Drawing.Size(100, 21)
        Me.cmbUnitaMisuraK120.Items.AddRange(New Object() {"°C", "°F"})
        '
        'Label134
        '
        Me.Label134.AutoSize = True
        Me.Label134.Location = New System.Drawing.Point(30, 135)
        Me.Label134.Name = "Label134"
        resources.ApplyResources(Me.Label134, "Label134")
        '
        'cmbNfiliK120
        '
        Me.cmbNfiliK120.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNfiliK120.Location = New System.Drawing.Point(200, 132)
        Me.cmbNfiliK120.Name = "cmbNfiliK120"
        Me.cmbNfiliK120.Size = New System.Drawing.Size(100, 21)
        Me.cmbNfiliK120.Items.AddRange(New Object() {resources.GetString("cmbNfiliK120.Items"), resources.GetString("cmbNfiliK120.Items1"), resources.GetString("cmbNfiliK120.Items2")})
        '
        'Label115
        '
        Me.Label115.AutoSize = True
        Me.Label115.Location = New System.Drawing.Point(30, 171)
        Me.Label115.Name = "Label115"
        resources.ApplyResources(Me.Label115, "Label115")
        '
        'cmbFiltroHzK120
        '
        Me.cmbFiltroHzK120.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFiltroHzK120.Location = New System.Drawing.Point(200, 168)
        Me.cmbFiltroHzK120.Name = "cmbFiltroHzK120"
        Me.cmbFiltroHzK120.Size = New System.Drawing.Size(100, 21)
        Me.cmbFiltroHzK120.Items.AddRange(New Object() {"50 Hz", "60 Hz"})
        '
        'Label120
        '
        Me.Label120.AutoSize = True
        Me.Label120.Location = New System.Drawing.Point(30, 207)
        Me.Label120.Name = "Label120"
        resources.ApplyResources(Me.Label120, "Label120")
        '
        'txtOffsetK120
        '
        Me.txtOffsetK120.Location = New System.Drawing.Point(200, 204)
        Me.txtOffsetK120.Name = "txtOffsetK120"
        Me.txtOffsetK120.ReadOnly = True
        Me.txtOffsetK120.Size = New System.Drawing.Size(80, 20)
        Me.txtOffsetK120.Text = "0"
        '
        'lblOffsetK120
        '
        Me.lblOffsetK120.AutoSize = True
        Me.lblOffsetK120.Location = New System.Drawing.Point(285, 207)
        Me.lblOffsetK120.Name = "lblOffsetK120"
        Me.lblOffsetK120.Text = "ohm"
        '
        'btnOffsetK120
        '
        Me.btnOffsetK120.Location = New System.Drawing.Point(340, 201)
        Me.btnOffsetK120.Name = "btnOffsetK120"
        Me.btnOffsetK120.Size = New System.Drawing.Size(180, 25)
        resources.ApplyResources(Me.btnOffsetK120, "btnOffsetK120")
        '
        'Label119
        '
        Me.Label119.AutoSize = True
        Me.Label119.Location = New System.Drawing.Point(30, 243)
        Me.Label119.Name = "Label119"
        resources.ApplyResources(Me.Label119, "Label119")
        '
        'txtInizioScalaK120
        '
        Me.txtInizioScalaK120.Location = New System.Drawing.Point(200, 240)
        Me.txtInizioScalaK120.Name = "txtInizioScalaK120"
        Me.txtInizioScalaK120.ReadOnly = True
        Me.txtInizioScalaK120.Size = New System.Drawing.Size(80, 20)
        Me.txtInizioScalaK120.Text = "0"
        '
        'lblInizioScalaK120
        '
        Me.lblInizioScalaK120.AutoSize = True
        Me.lblInizioScalaK120.Location = New System.Drawing.Point(285, 243)
        Me.lblInizioScalaK120.Name = "lblInizioScalaK120"
        Me.lblInizioScalaK120.Text = "°C"
        '
        'btnScalaK120
        '
        Me.btnScalaK120.Location = New System.Drawing.Point(340, 255)
        Me.btnScalaK120.Name = "btnScalaK120"
        Me.btnScalaK120.Size = New System.Drawing.Size(180, 25)
        resources.ApplyResources(Me.btnScalaK120, "btnScalaK120")
        '
        'Label118
        '
        Me.Label118.AutoSize = True
        Me.Label118.Location = New System.Drawing.Point(30, 279)
        Me.Label118.Name = "Label118"
        resources.ApplyResources(Me.Label118, "Label118")
        '
        'txtFineScalaK120
        '
        Me.txtFineScalaK120.Location = New System.Drawing.Point(200, 276)
        Me.txtFineScalaK120.Name = "txtFineScalaK120"
        Me.txtFineScalaK120.ReadOnly = True
        Me.txtFineScalaK120.Size = New System.Drawing.Size(80, 20)
        Me.txtFineScalaK120.Text = "100"
        '
        'lblFineScalaK120
        '
        Me.lblFineScalaK120.AutoSize = True
        Me.lblFineScalaK120.Location = New System.Drawing.Point(285, 279)
        Me.lblFineScalaK120.Name = "lblFineScalaK120"
        Me.lblFineScalaK120.Text = "°C"
        '
        'Label128
        '
        Me.Label128.AutoSize = True
        Me.Label128.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label128.Location = New System.Drawing.Point(560, 63)
        Me.Label128.Name = "Label128"
        resources.ApplyResources(Me.Label128, "Label128")
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.Location = New System.Drawing.Point(560, 86)
        Me.Label96.Name = "Label96"
        Me.Label96.Text = "SW1"
        '
        'dip1
        '
        Me.dip1.Location = New System.Drawing.Point(560, 101)
        Me.dip1.Name = "dip1"
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.Location = New System.Drawing.Point(560, 158)
        Me.Label97.Name = "Label97"
        Me.Label97.Text = "SW2"
        '
        'dip2
        '
        Me.dip2.Location = New System.Drawing.Point(560, 173)
        Me.dip2.Name = "dip2"
        '
        'TabPage18
        '
        Me.TabPage18.Controls.Add(Me.Label144)
        Me.TabPage18.Controls.Add(Me.Label143)
        Me.TabPage18.Controls.Add(Me.cmbUscitaModoK120)
        Me.TabPage18.Controls.Add(Me.Label142)
        Me.TabPage18.Controls.Add(Me.cmbUscitaOverK120)
        Me.TabPage18.Controls.Add(Me.Label117)
        Me.TabPage18.Controls.Add(Me.cmbUscitaFaultK120)
        Me.TabPage18.Controls.Add(Me.Label116)
        Me.TabPage18.Controls.Add(Me.cmbUscitaFiltroK120)
        Me.TabPage18.Name = "TabPage18"
        Me.TabPage18.UseVisualStyleBackColor = True
        '
        'Label144
        '
        Me.Label144.AutoSize = True
        Me.Label144.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label144.Location = New System.Drawing.Point(20, 15)
        Me.Label144.Name = "Label144"
        resources.ApplyResources(Me.Label144, "Label144")
        '
        'Label143
        '
        Me.Label143.AutoSize = True
        Me.Label143.Location = New System.Drawing.Point(30, 63)
        Me.Label143.Name = "Label143"
        resources.ApplyResources(Me.Label143, "Label143")
        '
        'cmbUscitaModoK120
        '
        Me.cmbUscitaModoK120.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUscitaModoK120.Location = New System.Drawing.Point(200, 60)
        Me.cmbUscitaModoK120.Name = "cmbUscitaModoK120"
        Me.cmbUscitaModoK120.Size = New System.Drawing.Size(200, 21)
        Me.cmbUscitaModoK120.Items.AddRange(New Object() {resources.GetString("cmbUscitaModoK120.Items"), resources.GetString("cmbUscitaModoK120.Items1")})
        '
        'Label142
        '
        Me.Label142.AutoSize = True
        Me.Label142.Location = New System.Drawing.Point(30, 99)
        Me.Label142.Name = "Label142"
        resources.ApplyResources(Me.Label142, "Label142")
        '
        'cmbUscitaOverK120
        '
        Me.cmbUscitaOverK120.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUscitaOverK120.Location = New System.Drawing.Point(200, 96)
        Me.cmbUscitaOverK120.Name = "cmbUscitaOverK120"
        Me.cmbUscitaOverK120.Size = New System.Drawing.Size(200, 21)
        Me.cmbUscitaOverK120.Items.AddRange(New Object() {resources.GetString("cmbUscitaOverK120.Items"), resources.GetString("cmbUscitaOverK120.Items1")})
        '
        'Label117
        '
        Me.Label117.AutoSize = True
        Me.Label117.Location = New System.Drawing.Point(30, 135)
        Me.Label117.Name = "Label117"
        resources.ApplyResources(Me.Label117, "Label117")
        '
        'cmbUscitaFaultK120
        '
        Me.cmbUscitaFaultK120.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUscitaFaultK120.Location = New System.Drawing.Point(200, 132)
        Me.cmbUscitaFaultK120.Name = "cmbUscitaFaultK120"
        Me.cmbUscitaFaultK120.Size = New System.Drawing.Size(200, 21)
        Me.cmbUscitaFaultK120.Items.AddRange(New Object() {resources.GetString("cmbUscitaFaultK120.Items"), resources.GetString("cmbUscitaFaultK120.Items1")})
        '
        'Label116
        '
        Me.Label116.AutoSize = True
        Me.Label116.Location = New System.Drawing.Point(30, 171)
        Me.Label116.Name = "Label116"
        resources.ApplyResources(Me.Label116, "Label116")
        '
        'cmbUscitaFiltroK120
        '
        Me.cmbUscitaFiltroK120.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUscitaFiltroK120.Location = New System.Drawing.Point(200, 168)
        Me.cmbUscitaFiltroK120.Name = "cmbUscitaFiltroK120"
        Me.cmbUscitaFiltroK120.Size = New System.Drawing.Size(200, 21)
        Me.cmbUscitaFiltroK120.Items.AddRange(New Object() {resources.GetString("cmbUscitaFiltroK120.Items"), "1", "2", "3", "4", "5", "6", "7", "8", "9"})
        '
        'TabPage19
        '
        Me.TabPage19.Controls.Add(Me.Label164)
        Me.TabPage19.Controls.Add(Me.lblSensoreTK120)
        Me.TabPage19.Controls.Add(Me.lblNfiliTK120)
        Me.TabPage19.Controls.Add(Me.lblInizioScalaTK120)
        Me.TabPage19.Controls.Add(Me.lblFineScalaTK120)
        Me.TabPage19.Controls.Add(Me.lblUscitaTK120)
        Me.TabPage19.Controls.Add(Me.lblFiltroTK120)
        Me.TabPage19.Controls.Add(Me.Label161)
        Me.TabPage19.Controls.Add(Me.txtMisuraTK120)
        Me.TabPage19.Controls.Add(Me.lblUnitaMisuraTK120)
        Me.TabPage19.Controls.Add(Me.Label163)
        Me.TabPage19.Controls.Add(Me.cmbUnitaMisuraTK120)
        Me.TabPage19.Controls.Add(Me.pnlAutManTK120)
        Me.TabPage19.Controls.Add(Me.pBarK120)
        Me.TabPage19.Controls.Add(Me.pnlFlagInternoTK120)
        Me.TabPage19.Controls.Add(Me.Label145)
        Me.TabPage19.Controls.Add(Me.pnlFlag3TK120)
        Me.TabPage19.Controls.Add(Me.Label146)
        Me.TabPage19.Controls.Add(Me.pnlFlag8TK120)
        Me.TabPage19.Controls.Add(Me.Label147)
        Me.TabPage19.Controls.Add(Me.pnlFlag9TK120)
        Me.TabPage19.Controls.Add(Me.Label148)
        Me.TabPage19.Controls.Add(Me.pnlFlag10TK120)
        Me.TabPage19.Controls.Add(Me.Label149)
        Me.TabPage19.Controls.Add(Me.pnlFlag11TK120)
        Me.TabPage19.Controls.Add(Me.Label150)
        Me.TabPage19.Controls.Add(Me.pnlFlag12TK120)
        Me.TabPage19.Controls.Add(Me.Label151)
        Me.TabPage19.Name = "TabPage19"
        Me.TabPage19.UseVisualStyleBackColor = True
        '
        'Label164
        '
        Me.Label164.AutoSize = True
        Me.Label164.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label164.Location = New System.Drawing.Point(20, 15)
        Me.Label164.Name = "Label164"
        resources.ApplyResources(Me.Label164, "Label164")
        '
        'lblSensoreTK120
        '
        Me.lblSensoreTK120.AutoSize = True
        Me.lblSensoreTK120.Location = New System.Drawing.Point(30, 55)
        Me.lblSensoreTK120.Name = "lblSensoreTK120"
        Me.lblSensoreTK120.Text = "-"
        '
        'lblNfiliTK120
        '
        Me.lblNfiliTK120.AutoSize = True
        Me.lblNfiliTK120.Location = New System.Drawing.Point(30, 77)
        Me.lblNfiliTK120.Name = "lblNfiliTK120"
        Me.lblNfiliTK120.Text = "-"
        '
        'lblInizioScalaTK120
        '
        Me.lblInizioScalaTK120.AutoSize = True
        Me.lblInizioScalaTK120.Location = New System.Drawing.Point(30, 99)
        Me.lblInizioScalaTK120.Name = "lblInizioScalaTK120"
        Me.lblInizioScalaTK120.Text = "-"
        '
        'lblFineScalaTK120
        '
        Me.lblFineScalaTK120.AutoSize = True
        Me.lblFineScalaTK120.Location = New System.Drawing.Point(30, 121)
        Me.lblFineScalaTK120.Name = "lblFineScalaTK120"
        Me.lblFineScalaTK120.Text = "-"
        '
        'lblUscitaTK120
        '
        Me.lblUscitaTK120.AutoSize = True
        Me.lblUscitaTK120.Location = New System.Drawing.Point(30, 143)
        Me.lblUscitaTK120.Name = "lblUscitaTK120"
        Me.lblUscitaTK120.Text = "-"
        '
        'lblFiltroTK120
        '
        Me.lblFiltroTK120.AutoSize = True
        Me.lblFiltroTK120.Location = New System.Drawing.Point(30, 165)
        Me.lblFiltroTK120.Name = "lblFiltroTK120"
        Me.lblFiltroTK120.Text = "-"
        '
        'Label161
        '
        Me.Label161.AutoSize = True
        Me.Label161.Location = New System.Drawing.Point(30, 203)
        Me.Label161.Name = "Label161"
        resources.ApplyResources(Me.Label161, "Label161")
        '
        'txtMisuraTK120
        '
        Me.txtMisuraTK120.Location = New System.Drawing.Point(140, 200)
        Me.txtMisuraTK120.Name = "txtMisuraTK120"
        Me.txtMisuraTK120.ReadOnly = True
        Me.txtMisuraTK120.Size = New System.Drawing.Size(90, 20)
        '
        'lblUnitaMisuraTK120
        '
        Me.lblUnitaMisuraTK120.AutoSize = True
        Me.lblUnitaMisuraTK120.Location = New System.Drawing.Point(235, 203)
        Me.lblUnitaMisuraTK120.Name = "lblUnitaMisuraTK120"
        Me.lblUnitaMisuraTK120.Text = "-"
        '
        'Label163
        '
        Me.Label163.AutoSize = True
        Me.Label163.Location = New System.Drawing.Point(300, 203)
        Me.Label163.Name = "Label163"
        resources.ApplyResources(Me.Label163, "Label163")
        '
        'cmbUnitaMisuraTK120
        '
        Me.cmbUnitaMisuraTK120.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUnitaMisuraTK120.Location = New System.Drawing.Point(340, 200)
        Me.cmbUnitaMisuraTK120.Name = "cmbUnitaMisuraTK120"
        Me.cmbUnitaMisuraTK120.Size = New System.Drawing.Size(70, 21)
        Me.cmbUnitaMisuraTK120.Items.AddRange(New Object() {"°C", "°F"})
        '
        'pnlAutManTK120
        '
        Me.pnlAutManTK120.Controls.Add(Me.lblAutManTK120)
        Me.pnlAutManTK120.Controls.Add(Me.txtUscitaPercTK120)
        Me.pnlAutManTK120.Controls.Add(Me.Label159)
        Me.pnlAutManTK120.Controls.Add(Me.txtUscitamATK120)
        Me.pnlAutManTK120.Controls.Add(Me.Label160)
        Me.pnlAutManTK120.Controls.Add(Me.btnAutManTK120)
        Me.pnlAutManTK120.BackColor = System.Drawing.Color.LightSkyBlue
        Me.pnlAutManTK120.Location = New System.Drawing.Point(30, 275)
        Me.pnlAutManTK120.Name = "pnlAutManTK120"
        Me.pnlAutManTK120.Size = New System.Drawing.Size(400, 90)
        '
        'lblAutManTK120
        '
        Me.lblAutManTK120.AutoSize = True
        Me.lblAutManTK120.Location = New System.Drawing.Point(10, 10)
        Me.lblAutManTK120.Name = "lblAutManTK120"
        Me.lblAutManTK120.Text = "-"
        '
        'txtUscitaPercTK120
        '
        Me.txtUscitaPercTK120.Location = New System.Drawing.Point(10, 40)
        Me.txtUscitaPercTK120.Name = "txtUscitaPercTK120"
        Me.txtUscitaPercTK120.ReadOnly = True
        Me.txtUscitaPercTK120.Size = New System.Drawing.Size(80, 20)
        '
        'Label159
        '
        Me.Label159.AutoSize = True
        Me.Label159.Location = New System.Drawing.Point(93, 43)
        Me.Label159.Name = "Label159"
        Me.Label159.Text = "%"
        '
        'txtUscitamATK120
        '
        Me.txtUscitamATK120.Location = New System.Drawing.Point(130, 40)
        Me.txtUscitamATK120.Name = "txtUscitamATK120"
        Me.txtUscitamATK120.ReadOnly = True
        Me.txtUscitamATK120.Size = New System.Drawing.Size(80, 20)
        '
        'Label160
        '
        Me.Label160.AutoSize = True
        Me.Label160.Location = New System.Drawing.Point(213, 43)
        Me.Label160.Name = "Label160"
        Me.Label160.Text = "mA"
        '
        'btnAutManTK120
        '
        Me.btnAutManTK120.Location = New System.Drawing.Point(260, 36)
        Me.btnAutManTK120.Name = "btnAutManTK120"
        Me.btnAutManTK120.Size = New System.Drawing.Size(130, 27)
        resources.ApplyResources(Me.btnAutManTK120, "btnAutManTK120")
        '
        'pBarK120
        '
        Me.pBarK120.Location = New System.Drawing.Point(30, 375)
        Me.pBarK120.Name = "pBarK120"
        Me.pBarK120.Size = New System.Drawing.Size(400, 14)
        '
        'pnlFlagInternoTK120
        '
        Me.pnlFlagInternoTK120.BackColor = System.Drawing.Color.DarkGray
        Me.pnlFlagInternoTK120.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlFlagInternoTK120.Location = New System.Drawing.Point(470, 55)
        Me.pnlFlagInternoTK120.Name = "pnlFlagInternoTK120"
        Me.pnlFlagInternoTK120.Size = New System.Drawing.Size(16, 16)
        '
        'Label145
        '
        Me.Label145.AutoSize = True
        Me.Label145.Location = New System.Drawing.Point(495, 57)
        Me.Label145.Name = "Label145"
        resources.ApplyResources(Me.Label145, "Label145")
        '
        'pnlFlag3TK120
        '
        Me.pnlFlag3TK120.BackColor = System.Drawing.Color.DarkGray
        Me.pnlFlag3TK120.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlFlag3TK120.Location = New System.Drawing.Point(470, 81)
        Me.pnlFlag3TK120.Name = "pnlFlag3TK120"
        Me.pnlFlag3TK120.Size = New System.Drawing.Size(16, 16)
        '
        'Label146
        '
        Me.Label146.AutoSize = True
        Me.Label146.Location = New System.Drawing.Point(495, 83)
        Me.Label146.Name = "Label146"
        resources.ApplyResources(Me.Label146, "Label146")
        '
        'pnlFlag8TK120
        '
        Me.pnlFlag8TK120.BackColor = System.Drawing.Color.DarkGray
        Me.pnlFlag8TK120.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlFlag8TK120.Location = New System.Drawing.Point(470, 107)
        Me.pnlFlag8TK120.Name = "pnlFlag8TK120"
        Me.pnlFlag8TK120.Size = New System.Drawing.Size(16, 16)
        '
        'Label147
        '
        Me.Label147.AutoSize = True
        Me.Label147.Location = New System.Drawing.Point(495, 109)
        Me.Label147.Name = "Label147"
        resources.ApplyResources(Me.Label147, "Label147")
        '
        'pnlFlag9TK120
        '
        Me.pnlFlag9TK120.BackColor = System.Drawing.Color.DarkGray
        Me.pnlFlag9TK120.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlFlag9TK120.Location = New System.Drawing.Point(470, 133)
        Me.pnlFlag9TK120.Name = "pnlFlag9TK120"
        Me.pnlFlag9TK120.Size = New System.Drawing.Size(16, 16)
        '
        'Label148
        '
        Me.Label148.AutoSize = True
        Me.Label148.Location = New System.Drawing.Point(495, 135)
        Me.Label148.Name = "Label148"
        resources.ApplyResources(Me.Label148, "Label148")
        '
        'pnlFlag10TK120
        '
        Me.pnlFlag10TK120.BackColor = System.Drawing.Color.DarkGray
        Me.pnlFlag10TK120.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlFlag10TK120.Location = New System.Drawing.Point(470, 159)
        Me.pnlFlag10TK120.Name = "pnlFlag10TK120"
        Me.pnlFlag10TK120.Size = New System.Drawing.Size(16, 16)
        '
        'Label149
        '
        Me.Label149.AutoSize = True
        Me.Label149.Location = New System.Drawing.Point(495, 161)
        Me.Label149.Name = "Label149"
        resources.ApplyResources(Me.Label149, "Label149")
        '
        'pnlFlag11TK120
        '
        Me.pnlFlag11TK120.BackColor = System.Drawing.Color.DarkGray
        Me.pnlFlag11TK120.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlFlag11TK120.Location = New System.Drawing.Point(470, 185)
        Me.pnlFlag11TK120.Name = "pnlFlag11TK120"
        Me.pnlFlag11TK120.Size = New System.Drawing.Size(16, 16)
        '
        'Label150
        '
        Me.Label150.AutoSize = True
        Me.Label150.Location = New System.Drawing.Point(495, 187)
        Me.Label150.Name = "Label150"
        resources.ApplyResources(Me.Label150, "Label150")
        '
        'pnlFlag12TK120
        '
        Me.pnlFlag12TK120.BackColor = System.Drawing.Color.DarkGray
        Me.pnlFlag12TK120.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlFlag12TK120.Location = New System.Drawing.Point(470, 211)
        Me.pnlFlag12TK120.Name = "pnlFlag12TK120"
        Me.pnlFlag12TK120.Size = New System.Drawing.Size(16, 16)
        '
        'Label151
        '
        Me.Label151.AutoSize = True
        Me.Label151.Location = New System.Drawing.Point(495, 213)
        Me.Label151.Name = "Label151"
        resources.ApplyResources(Me.Label151, "Label151")
        '
        'TabPage20
        '
        Me.TabPage20.Controls.Add(Me.Label186)
        Me.TabPage20.Controls.Add(Me.Label185)
        Me.TabPage20.Controls.Add(Me.Inpt_typeK121)
        Me.TabPage20.Controls.Add(Me.btnLinK121)
        Me.TabPage20.Controls.Add(Me.Label184)
        Me.TabPage20.Controls.Add(Me.cmbTempUnitK121)
        Me.TabPage20.Controls.Add(Me.lblNfiliK121)
        Me.TabPage20.Controls.Add(Me.cmbNfiliK121)
        Me.TabPage20.Controls.Add(Me.lblGiuntoK121)
        Me.TabPage20.Controls.Add(Me.cmbCJCK121)
        Me.TabPage20.Controls.Add(Me.lblOffsetK121)
        Me.TabPage20.Controls.Add(Me.txtOffsetK121)
        Me.TabPage20.Controls.Add(Me.lblOffsetUnitK121)
        Me.TabPage20.Controls.Add(Me.btnCorrezioneK121)
        Me.TabPage20.Controls.Add(Me.Label182)
        Me.TabPage20.Controls.Add(Me.txtInizioScalaK121)
        Me.TabPage20.Controls.Add(Me.lblUnitInizioScalaK121)
        Me.TabPage20.Controls.Add(Me.btnOutScaleK121)
        Me.TabPage20.Controls.Add(Me.Label181)
        Me.TabPage20.Controls.Add(Me.txtFondoScalaK121)
        Me.TabPage20.Controls.Add(Me.lblUnitFondoScalaK121)
        Me.TabPage20.Controls.Add(Me.Label174)
        Me.TabPage20.Controls.Add(Me.cmbTestJ3openK121)
        Me.TabPage20.Name = "TabPage20"
        Me.TabPage20.UseVisualStyleBackColor = True
        '
        'Label186
        '
        Me.Label186.AutoSize = True
        Me.Label186.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label186.Location = New System.Drawing.Point(20, 15)
        Me.Label186.Name = "Label186"
        resources.ApplyResources(Me.Label186, "Label186")
        '
        'Label185
        '
        Me.Label185.AutoSize = True
        Me.Label185.Location = New System.Drawing.Point(30, 63)
        Me.Label185.Name = "Label185"
        resources.ApplyResources(Me.Label185, "Label185")
        '
        'Inpt_typeK121
        '
        Me.Inpt_typeK121.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Inpt_typeK121.Location = New System.Drawing.Point(200, 60)
        Me.Inpt_typeK121.Name = "Inpt_typeK121"
        Me.Inpt_typeK121.Size = New System.Drawing.Size(260, 21)
        '
        'btnLinK121
        '
        Me.btnLinK121.Location = New System.Drawing.Point(480, 58)
        Me.btnLinK121.Name = "btnLinK121"
        Me.btnLinK121.Size = New System.Drawing.Size(180, 25)
        resources.ApplyResources(Me.btnLinK121, "btnLinK121")
        '
        'Label184
        '
        Me.Label184.AutoSize = True
        Me.Label184.Location = New System.Drawing.Point(30, 99)
        Me.Label184.Name = "Label184"
        resources.ApplyResources(Me.Label184, "Label184")
        '
        'cmbTempUnitK121
        '
        Me.cmbTempUnitK121.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTempUnitK121.Location = New System.Drawing.Point(200, 96)
        Me.cmbTempUnitK121.Name = "cmbTempUnitK121"
        Me.cmbTempUnitK121.Size = New System.Drawing.Size(100, 21)
        Me.cmbTempUnitK121.Items.AddRange(New Object() {"°C", "°F"})
        '
        'lblNfiliK121
        '
        Me.lblNfiliK121.AutoSize = True
        Me.lblNfiliK121.Location = New System.Drawing.Point(30, 135)
        Me.lblNfiliK121.Name = "lblNfiliK121"
        resources.ApplyResources(Me.lblNfiliK121, "lblNfiliK121")
        '
        'cmbNfiliK121
        '
        Me.cmbNfiliK121.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNfiliK121.Location = New System.Drawing.Point(200, 132)
        Me.cmbNfiliK121.Name = "cmbNfiliK121"
        Me.cmbNfiliK121.Size = New System.Drawing.Size(100, 21)
        Me.cmbNfiliK121.Items.AddRange(New Object() {resources.GetString("cmbNfiliK121.Items"), resources.GetString("cmbNfiliK121.Items1"), resources.GetString("cmbNfiliK121.Items2")})
        '
        'lblGiuntoK121
        '
        Me.lblGiuntoK121.AutoSize = True
        Me.lblGiuntoK121.Location = New System.Drawing.Point(30, 171)
        Me.lblGiuntoK121.Name = "lblGiuntoK121"
        resources.ApplyResources(Me.lblGiuntoK121, "lblGiuntoK121")
        '
        'cmbCJCK121
        '
        Me.cmbCJCK121.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCJCK121.Location = New System.Drawing.Point(200, 168)
        Me.cmbCJCK121.Name = "cmbCJCK121"
        Me.cmbCJCK121.Size = New System.Drawing.Size(100, 21)
        Me.cmbCJCK121.Items.AddRange(New Object() {resources.GetString("cmbCJCK121.Items"), resources.GetString("cmbCJCK121.Items1")})
        '
        'lblOffsetK121
        '
        Me.lblOffsetK121.AutoSize = True
        Me.lblOffsetK121.Location = New System.Drawing.Point(30, 207)
        Me.lblOffsetK121.Name = "lblOffsetK121"
        resources.ApplyResources(Me.lblOffsetK121, "lblOffsetK121")
        '
        'txtOffsetK121
        '
        Me.txtOffsetK121.Location = New System.Drawing.Point(200, 204)
        Me.txtOffsetK121.Name = "txtOffsetK121"
        Me.txtOffsetK121.Size = New System.Drawing.Size(80, 20)
        Me.txtOffsetK121.Text = "0"
        '
        'lblOffsetUnitK121
        '
        Me.lblOffsetUnitK121.AutoSize = True
        Me.lblOffsetUnitK121.Location = New System.Drawing.Point(285, 207)
        Me.lblOffsetUnitK121.Name = "lblOffsetUnitK121"
        Me.lblOffsetUnitK121.Text = "ohm"
        '
        'btnCorrezioneK121
        '
        Me.btnCorrezioneK121.Location = New System.Drawing.Point(340, 201)
        Me.btnCorrezioneK121.Name = "btnCorrezioneK121"
        Me.btnCorrezioneK121.Size = New System.Drawing.Size(180, 25)
        resources.ApplyResources(Me.btnCorrezioneK121, "btnCorrezioneK121")
        '
        'Label182
        '
        Me.Label182.AutoSize = True
        Me.Label182.Location = New System.Drawing.Point(30, 243)
        Me.Label182.Name = "Label182"
        resources.ApplyResources(Me.Label182, "Label182")
        '
        'txtInizioScalaK121
        '
        Me.txtInizioScalaK121.Location = New System.Drawing.Point(200, 240)
        Me.txtInizioScalaK121.Name = "txtInizioScalaK121"
        Me.txtInizioScalaK121.ReadOnly = True
        Me.txtInizioScalaK121.Size = New System.Drawing.Size(80, 20)
        Me.txtInizioScalaK121.Text = "0"
        '
        'lblUnitInizioScalaK121
        '
        Me.lblUnitInizioScalaK121.AutoSize = True
        Me.lblUnitInizioScalaK121.Location = New System.Drawing.Point(285, 243)
        Me.lblUnitInizioScalaK121.Name = "lblUnitInizioScalaK121"
        Me.lblUnitInizioScalaK121.Text = "°C"
        '
        'btnOutScaleK121
        '
        Me.btnOutScaleK121.Location = New System.Drawing.Point(340, 255)
        Me.btnOutScaleK121.Name = "btnOutScaleK121"
        Me.btnOutScaleK121.Size = New System.Drawing.Size(180, 25)
        resources.ApplyResources(Me.btnOutScaleK121, "btnOutScaleK121")
        '
        'Label181
        '
        Me.Label181.AutoSize = True
        Me.Label181.Location = New System.Drawing.Point(30, 279)
        Me.Label181.Name = "Label181"
        resources.ApplyResources(Me.Label181, "Label181")
        '
        'txtFondoScalaK121
        '
        Me.txtFondoScalaK121.Location = New System.Drawing.Point(200, 276)
        Me.txtFondoScalaK121.Name = "txtFondoScalaK121"
        Me.txtFondoScalaK121.ReadOnly = True
        Me.txtFondoScalaK121.Size = New System.Drawing.Size(80, 20)
        Me.txtFondoScalaK121.Text = "100"
        '
        'lblUnitFondoScalaK121
        '
        Me.lblUnitFondoScalaK121.AutoSize = True
        Me.lblUnitFondoScalaK121.Location = New System.Drawing.Point(285, 279)
        Me.lblUnitFondoScalaK121.Name = "lblUnitFondoScalaK121"
        Me.lblUnitFondoScalaK121.Text = "°C"
        '
        'Label174
        '
        Me.Label174.AutoSize = True
        Me.Label174.Location = New System.Drawing.Point(30, 315)
        Me.Label174.Name = "Label174"
        resources.ApplyResources(Me.Label174, "Label174")
        '
        'cmbTestJ3openK121
        '
        Me.cmbTestJ3openK121.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTestJ3openK121.Location = New System.Drawing.Point(200, 312)
        Me.cmbTestJ3openK121.Name = "cmbTestJ3openK121"
        Me.cmbTestJ3openK121.Size = New System.Drawing.Size(100, 21)
        Me.cmbTestJ3openK121.Items.AddRange(New Object() {resources.GetString("cmbTestJ3openK121.Items"), resources.GetString("cmbTestJ3openK121.Items1")})
        '
        'TabPage21
        '
        Me.TabPage21.Controls.Add(Me.Label192)
        Me.TabPage21.Controls.Add(Me.Label191)
        Me.TabPage21.Controls.Add(Me.cmbOutInvK121)
        Me.TabPage21.Controls.Add(Me.Label190)
        Me.TabPage21.Controls.Add(Me.cmbOutOverK121)
        Me.TabPage21.Controls.Add(Me.Label189)
        Me.TabPage21.Controls.Add(Me.cmbOutFaultK121)
        Me.TabPage21.Controls.Add(Me.Label188)
        Me.TabPage21.Controls.Add(Me.cmbFilterK121)
        Me.TabPage21.Name = "TabPage21"
        Me.TabPage21.UseVisualStyleBackColor = True
        '
        'Label192
        '
        Me.Label192.AutoSize = True
        Me.Label192.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label192.Location = New System.Drawing.Point(20, 15)
        Me.Label192.Name = "Label192"
        resources.ApplyResources(Me.Label192, "Label192")
        '
        'Label191
        '
        Me.Label191.AutoSize = True
        Me.Label191.Location = New System.Drawing.Point(30, 63)
        Me.Label191.Name = "Label191"
        resources.ApplyResources(Me.Label191, "Label191")
        '
        'cmbOutInvK121
        '
        Me.cmbOutInvK121.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOutInvK121.Location = New System.Drawing.Point(200, 60)
        Me.cmbOutInvK121.Name = "cmbOutInvK121"
        Me.cmbOutInvK121.Size = New System.Drawing.Size(200, 21)
        Me.cmbOutInvK121.Items.AddRange(New Object() {resources.GetString("cmbOutInvK121.Items"), resources.GetString("cmbOutInvK121.Items1")})
        '
        'Label190
        '
        Me.Label190.AutoSize = True
        Me.Label190.Location = New System.Drawing.Point(30, 99)
        Me.Label190.Name = "Label190"
        resources.ApplyResources(Me.Label190, "Label190")
        '
        'cmbOutOverK121
        '
        Me.cmbOutOverK121.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOutOverK121.Location = New System.Drawing.Point(200, 96)
        Me.cmbOutOverK121.Name = "cmbOutOverK121"
        Me.cmbOutOverK121.Size = New System.Drawing.Size(200, 21)
        Me.cmbOutOverK121.Items.AddRange(New Object() {resources.GetString("cmbOutOverK121.Items"), resources.GetString("cmbOutOverK121.Items1")})
        '
        'Label189
        '
        Me.Label189.AutoSize = True
        Me.Label189.Location = New System.Drawing.Point(30, 135)
        Me.Label189.Name = "Label189"
        resources.ApplyResources(Me.Label189, "Label189")
        '
        'cmbOutFaultK121
        '
        Me.cmbOutFaultK121.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOutFaultK121.Location = New System.Drawing.Point(200, 132)
        Me.cmbOutFaultK121.Name = "cmbOutFaultK121"
        Me.cmbOutFaultK121.Size = New System.Drawing.Size(200, 21)
        Me.cmbOutFaultK121.Items.AddRange(New Object() {resources.GetString("cmbOutFaultK121.Items"), resources.GetString("cmbOutFaultK121.Items1")})
        '
        'Label188
        '
        Me.Label188.AutoSize = True
        Me.Label188.Location = New System.Drawing.Point(30, 171)
        Me.Label188.Name = "Label188"
        resources.ApplyResources(Me.Label188, "Label188")
        '
        'cmbFilterK121
        '
        Me.cmbFilterK121.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFilterK121.Location = New System.Drawing.Point(200, 168)
        Me.cmbFilterK121.Name = "cmbFilterK121"
        Me.cmbFilterK121.Size = New System.Drawing.Size(200, 21)
        Me.cmbFilterK121.Items.AddRange(New Object() {resources.GetString("cmbFilterK121.Items"), "1", "2", "3", "4", "5", "6", "7", "8", "9"})
        '
        'TabPage22
        '
        Me.TabPage22.Controls.Add(Me.Label264)
        Me.TabPage22.Controls.Add(Me.lblTestSensoreK121)
        Me.TabPage22.Controls.Add(Me.lblTestNfiliK121)
        Me.TabPage22.Controls.Add(Me.lblTestInizioScalaK121)
        Me.TabPage22.Controls.Add(Me.lblTestFondoScalaK121)
        Me.TabPage22.Controls.Add(Me.lblTestUscitaK121)
        Me.TabPage22.Controls.Add(Me.lblTestFiltroK121)
        Me.TabPage22.Controls.Add(Me.Label262)
        Me.TabPage22.Controls.Add(Me.txtValMisK121)
        Me.TabPage22.Controls.Add(Me.lblValMisK121)
        Me.TabPage22.Controls.Add(Me.Label263)
        Me.TabPage22.Controls.Add(Me.cmbTestTempUnitK121)
        Me.TabPage22.Controls.Add(Me.lblCJCtestK121)
        Me.TabPage22.Controls.Add(Me.txtCJCK121)
        Me.TabPage22.Controls.Add(Me.lblCJCUnitK121)
        Me.TabPage22.Controls.Add(Me.Panel24)
        Me.TabPage22.Controls.Add(Me.pBarTestK121)
        Me.TabPage22.Controls.Add(Me.pnlFlagInternoK121)
        Me.TabPage22.Controls.Add(Me.Label247)
        Me.TabPage22.Controls.Add(Me.pnlFlag3K121)
        Me.TabPage22.Controls.Add(Me.Label249)
        Me.TabPage22.Controls.Add(Me.pnlFlag8K121)
        Me.TabPage22.Controls.Add(Me.Label250)
        Me.TabPage22.Controls.Add(Me.pnlFlag9K121)
        Me.TabPage22.Controls.Add(Me.Label251)
        Me.TabPage22.Controls.Add(Me.pnlFlag10K121)
        Me.TabPage22.Controls.Add(Me.Label252)
        Me.TabPage22.Controls.Add(Me.pnlFlag11K121)
        Me.TabPage22.Controls.Add(Me.Label253)
        Me.TabPage22.Controls.Add(Me.pnlFlag12K121)
        Me.TabPage22.Controls.Add(Me.Label254)
        Me.TabPage22.Controls.Add(Me.pnlFlag14K121)
        Me.TabPage22.Controls.Add(Me.Label255)
        Me.TabPage22.Controls.Add(Me.pnlFlag15K121)
        Me.TabPage22.Controls.Add(Me.Label256)
        Me.TabPage22.Name = "TabPage22"
        Me.TabPage22.UseVisualStyleBackColor = True
        '
        'Label264
        '
        Me.Label264.AutoSize = True
        Me.Label264.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label264.Location = New System.Drawing.Point(20, 15)
        Me.Label264.Name = "Label264"
        resources.ApplyResources(Me.Label264, "Label264")
        '
        'lblTestSensoreK121
        '
        Me.lblTestSensoreK121.AutoSize = True
        Me.lblTestSensoreK121.Location = New System.Drawing.Point(30, 55)
        Me.lblTestSensoreK121.Name = "lblTestSensoreK121"
        Me.lblTestSensoreK121.Text = "-"
        '
        'lblTestNfiliK121
        '
        Me.lblTestNfiliK121.AutoSize = True
        Me.lblTestNfiliK121.Location = New System.Drawing.Point(30, 77)
        Me.lblTestNfiliK121.Name = "lblTestNfiliK121"
        Me.lblTestNfiliK121.Text = "-"
        '
        'lblTestInizioScalaK121
        '
        Me.lblTestInizioScalaK121.AutoSize = True
        Me.lblTestInizioScalaK121.Location = New System.Drawing.Point(30, 99)
        Me.lblTestInizioScalaK121.Name = "lblTestInizioScalaK121"
        Me.lblTestInizioScalaK121.Text = "-"
        '
        'lblTestFondoScalaK121
        '
        Me.lblTestFondoScalaK121.AutoSize = True
        Me.lblTestFondoScalaK121.Location = New System.Drawing.Point(30, 121)
        Me.lblTestFondoScalaK121.Name = "lblTestFondoScalaK121"
        Me.lblTestFondoScalaK121.Text = "-"
        '
        'lblTestUscitaK121
        '
        Me.lblTestUscitaK121.AutoSize = True
        Me.lblTestUscitaK121.Location = New System.Drawing.Point(30, 143)
        Me.lblTestUscitaK121.Name = "lblTestUscitaK121"
        Me.lblTestUscitaK121.Text = "-"
        '
        'lblTestFiltroK121
        '
        Me.lblTestFiltroK121.AutoSize = True
        Me.lblTestFiltroK121.Location = New System.Drawing.Point(30, 165)
        Me.lblTestFiltroK121.Name = "lblTestFiltroK121"
        Me.lblTestFiltroK121.Text = "-"
        '
        'Label262
        '
        Me.Label262.AutoSize = True
        Me.Label262.Location = New System.Drawing.Point(30, 203)
        Me.Label262.Name = "Label262"
        resources.ApplyResources(Me.Label262, "Label262")
        '
        'txtValMisK121
        '
        Me.txtValMisK121.Location = New System.Drawing.Point(140, 200)
        Me.txtValMisK121.Name = "txtValMisK121"
        Me.txtValMisK121.ReadOnly = True
        Me.txtValMisK121.Size = New System.Drawing.Size(90, 20)
        '
        'lblValMisK121
        '
        Me.lblValMisK121.AutoSize = True
        Me.lblValMisK121.Location = New System.Drawing.Point(235, 203)
        Me.lblValMisK121.Name = "lblValMisK121"
        Me.lblValMisK121.Text = "-"
        '
        'Label263
        '
        Me.Label263.AutoSize = True
        Me.Label263.Location = New System.Drawing.Point(300, 203)
        Me.Label263.Name = "Label263"
        resources.ApplyResources(Me.Label263, "Label263")
        '
        'cmbTestTempUnitK121
        '
        Me.cmbTestTempUnitK121.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTestTempUnitK121.Location = New System.Drawing.Point(340, 200)
        Me.cmbTestTempUnitK121.Name = "cmbTestTempUnitK121"
        Me.cmbTestTempUnitK121.Size = New System.Drawing.Size(70, 21)
        Me.cmbTestTempUnitK121.Items.AddRange(New Object() {"°C", "°F"})
        '
        'lblCJCtestK121
        '
        Me.lblCJCtestK121.AutoSize = True
        Me.lblCJCtestK121.Location = New System.Drawing.Point(30, 235)
        Me.lblCJCtestK121.Name = "lblCJCtestK121"
        resources.ApplyResources(Me.lblCJCtestK121, "lblCJCtestK121")
        '
        'txtCJCK121
        '
        Me.txtCJCK121.Location = New System.Drawing.Point(140, 232)
        Me.txtCJCK121.Name = "txtCJCK121"
        Me.txtCJCK121.ReadOnly = True
        Me.txtCJCK121.Size = New System.Drawing.Size(90, 20)
        '
        'lblCJCUnitK121
        '
        Me.lblCJCUnitK121.AutoSize = True
        Me.lblCJCUnitK121.Location = New System.Drawing.Point(235, 235)
        Me.lblCJCUnitK121.Name = "lblCJCUnitK121"
        Me.lblCJCUnitK121.Text = "-"
        '
        'Panel24
        '
        Me.Panel24.Controls.Add(Me.Label183)
        Me.Panel24.Controls.Add(Me.lblTestAutManK121)
        Me.Panel24.Controls.Add(Me.txtOutPercK121)
        Me.Panel24.Controls.Add(Me.Label259)
        Me.Panel24.Controls.Add(Me.txtOutmAK121)
        Me.Panel24.Controls.Add(Me.Label260)
        Me.Panel24.Controls.Add(Me.btnAutManK121)
        Me.Panel24.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Panel24.Location = New System.Drawing.Point(30, 275)
        Me.Panel24.Name = "Panel24"
        Me.Panel24.Size = New System.Drawing.Size(400, 90)
        '
        'Label183
        '
        Me.Label183.AutoSize = True
        Me.Label183.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label183.Location = New System.Drawing.Point(10, 10)
        Me.Label183.Name = "Label183"
        resources.ApplyResources(Me.Label183, "Label183")
        '
        'lblTestAutManK121
        '
        Me.lblTestAutManK121.AutoSize = True
        Me.lblTestAutManK121.Location = New System.Drawing.Point(80, 10)
        Me.lblTestAutManK121.Name = "lblTestAutManK121"
        Me.lblTestAutManK121.Text = "-"
        '
        'txtOutPercK121
        '
        Me.txtOutPercK121.Location = New System.Drawing.Point(10, 40)
        Me.txtOutPercK121.Name = "txtOutPercK121"
        Me.txtOutPercK121.ReadOnly = True
        Me.txtOutPercK121.Size = New System.Drawing.Size(80, 20)
        '
        'Label259
        '
        Me.Label259.AutoSize = True
        Me.Label259.Location = New System.Drawing.Point(93, 43)
        Me.Label259.Name = "Label259"
        Me.Label259.Text = "%"
        '
        'txtOutmAK121
        '
        Me.txtOutmAK121.Location = New System.Drawing.Point(130, 40)
        Me.txtOutmAK121.Name = "txtOutmAK121"
        Me.txtOutmAK121.ReadOnly = True
        Me.txtOutmAK121.Size = New System.Drawing.Size(80, 20)
        '
        'Label260
        '
        Me.Label260.AutoSize = True
        Me.Label260.Location = New System.Drawing.Point(213, 43)
        Me.Label260.Name = "Label260"
        Me.Label260.Text = "mA"
        '
        'btnAutManK121
        '
        Me.btnAutManK121.Location = New System.Drawing.Point(260, 36)
        Me.btnAutManK121.Name = "btnAutManK121"
        Me.btnAutManK121.Size = New System.Drawing.Size(130, 27)
        resources.ApplyResources(Me.btnAutManK121, "btnAutManK121")
        '
        'pBarTestK121
        '
        Me.pBarTestK121.Location = New System.Drawing.Point(30, 375)
        Me.pBarTestK121.Name = "pBarTestK121"
        Me.pBarTestK121.Size = New System.Drawing.Size(400, 14)
        '
        'pnlFlagInternoK121
        '
        Me.pnlFlagInternoK121.BackColor = System.Drawing.Color.DarkGray
        Me.pnlFlagInternoK121.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlFlagInternoK121.Location = New System.Drawing.Point(470, 55)
        Me.pnlFlagInternoK121.Name = "pnlFlagInternoK121"
        Me.pnlFlagInternoK121.Size = New System.Drawing.Size(16, 16)
        '
        'Label247
        '
        Me.Label247.AutoSize = True
        Me.Label247.Location = New System.Drawing.Point(495, 57)
        Me.Label247.Name = "Label247"
        resources.ApplyResources(Me.Label247, "Label247")
        '
        'pnlFlag3K121
        '
        Me.pnlFlag3K121.BackColor = System.Drawing.Color.DarkGray
        Me.pnlFlag3K121.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlFlag3K121.Location = New System.Drawing.Point(470, 81)
        Me.pnlFlag3K121.Name = "pnlFlag3K121"
        Me.pnlFlag3K121.Size = New System.Drawing.Size(16, 16)
        '
        'Label249
        '
        Me.Label249.AutoSize = True
        Me.Label249.Location = New System.Drawing.Point(495, 83)
        Me.Label249.Name = "Label249"
        resources.ApplyResources(Me.Label249, "Label249")
        '
        'pnlFlag8K121
        '
        Me.pnlFlag8K121.BackColor = System.Drawing.Color.DarkGray
        Me.pnlFlag8K121.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlFlag8K121.Location = New System.Drawing.Point(470, 107)
        Me.pnlFlag8K121.Name = "pnlFlag8K121"
        Me.pnlFlag8K121.Size = New System.Drawing.Size(16, 16)
        '
        'Label250
        '
        Me.Label250.AutoSize = True
        Me.Label250.Location = New System.Drawing.Point(495, 109)
        Me.Label250.Name = "Label250"
        resources.ApplyResources(Me.Label250, "Label250")
        '
        'pnlFlag9K121
        '
        Me.pnlFlag9K121.BackColor = System.Drawing.Color.DarkGray
        Me.pnlFlag9K121.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlFlag9K121.Location = New System.Drawing.Point(470, 133)
        Me.pnlFlag9K121.Name = "pnlFlag9K121"
        Me.pnlFlag9K121.Size = New System.Drawing.Size(16, 16)
        '
        'Label251
        '
        Me.Label251.AutoSize = True
        Me.Label251.Location = New System.Drawing.Point(495, 135)
        Me.Label251.Name = "Label251"
        resources.ApplyResources(Me.Label251, "Label251")
        '
        'pnlFlag10K121
        '
        Me.pnlFlag10K121.BackColor = System.Drawing.Color.DarkGray
        Me.pnlFlag10K121.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlFlag10K121.Location = New System.Drawing.Point(470, 159)
        Me.pnlFlag10K121.Name = "pnlFlag10K121"
        Me.pnlFlag10K121.Size = New System.Drawing.Size(16, 16)
        '
        'Label252
        '
        Me.Label252.AutoSize = True
        Me.Label252.Location = New System.Drawing.Point(495, 161)
        Me.Label252.Name = "Label252"
        resources.ApplyResources(Me.Label252, "Label252")
        '
        'pnlFlag11K121
        '
        Me.pnlFlag11K121.BackColor = System.Drawing.Color.DarkGray
        Me.pnlFlag11K121.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlFlag11K121.Location = New System.Drawing.Point(470, 185)
        Me.pnlFlag11K121.Name = "pnlFlag11K121"
        Me.pnlFlag11K121.Size = New System.Drawing.Size(16, 16)
        '
        'Label253
        '
        Me.Label253.AutoSize = True
        Me.Label253.Location = New System.Drawing.Point(495, 187)
        Me.Label253.Name = "Label253"
        resources.ApplyResources(Me.Label253, "Label253")
        '
        'pnlFlag12K121
        '
        Me.pnlFlag12K121.BackColor = System.Drawing.Color.DarkGray
        Me.pnlFlag12K121.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlFlag12K121.Location = New System.Drawing.Point(470, 211)
        Me.pnlFlag12K121.Name = "pnlFlag12K121"
        Me.pnlFlag12K121.Size = New System.Drawing.Size(16, 16)
        '
        'Label254
        '
        Me.Label254.AutoSize = True
        Me.Label254.Location = New System.Drawing.Point(495, 213)
        Me.Label254.Name = "Label254"
        resources.ApplyResources(Me.Label254, "Label254")
        '
        'pnlFlag14K121
        '
        Me.pnlFlag14K121.BackColor = System.Drawing.Color.DarkGray
        Me.pnlFlag14K121.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlFlag14K121.Location = New System.Drawing.Point(470, 237)
        Me.pnlFlag14K121.Name = "pnlFlag14K121"
        Me.pnlFlag14K121.Size = New System.Drawing.Size(16, 16)
        '
        'Label255
        '
        Me.Label255.AutoSize = True
        Me.Label255.Location = New System.Drawing.Point(495, 239)
        Me.Label255.Name = "Label255"
        resources.ApplyResources(Me.Label255, "Label255")
        '
        'pnlFlag15K121
        '
        Me.pnlFlag15K121.BackColor = System.Drawing.Color.DarkGray
        Me.pnlFlag15K121.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlFlag15K121.Location = New System.Drawing.Point(470, 263)
        Me.pnlFlag15K121.Name = "pnlFlag15K121"
        Me.pnlFlag15K121.Size = New System.Drawing.Size(16, 16)
        '
        'Label256
        '
        Me.Label256.AutoSize = True
        Me.Label256.Location = New System.Drawing.Point(495, 265)
        Me.Label256.Name = "Label256"
        resources.ApplyResources(Me.Label256, "Label256")
        '
        'btnHome
        '
        Me.btnHome.BackColor = System.Drawing.Color.LightSkyBlue
        Me.btnHome.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHome.Image = My.Resources.Resources.home
        Me.btnHome.Location = New System.Drawing.Point(12, 534)
        Me.btnHome.Name = "btnHome"
        Me.btnHome.Size = New System.Drawing.Size(90, 36)
        resources.ApplyResources(Me.btnHome, "btnHome")
        Me.btnHome.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnHome.UseVisualStyleBackColor = False
        '
        'btnHelp
        '
        Me.btnHelp.BackColor = System.Drawing.Color.LightSkyBlue
        Me.btnHelp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp.Image = My.Resources.Resources.help_trasp
        Me.btnHelp.Location = New System.Drawing.Point(108, 534)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(90, 36)
        resources.ApplyResources(Me.btnHelp, "btnHelp")
        Me.btnHelp.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnHelp.UseVisualStyleBackColor = False
        '
        'txtStato
        '
        Me.txtStato.BackColor = System.Drawing.Color.LightSkyBlue
        Me.txtStato.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtStato.Location = New System.Drawing.Point(210, 545)
        Me.txtStato.Name = "txtStato"
        Me.txtStato.ReadOnly = True
        Me.txtStato.Size = New System.Drawing.Size(370, 14)
        '
        'btnIndietro
        '
        Me.btnIndietro.BackColor = System.Drawing.Color.LightSkyBlue
        Me.btnIndietro.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnIndietro.Image = My.Resources.Resources.indietro3_trasp_ok
        Me.btnIndietro.Location = New System.Drawing.Point(592, 534)
        Me.btnIndietro.Name = "btnIndietro"
        Me.btnIndietro.Size = New System.Drawing.Size(95, 36)
        resources.ApplyResources(Me.btnIndietro, "btnIndietro")
        Me.btnIndietro.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnIndietro.UseVisualStyleBackColor = False
        '
        'btnAvanti
        '
        Me.btnAvanti.BackColor = System.Drawing.Color.LightSkyBlue
        Me.btnAvanti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAvanti.Image = My.Resources.Resources.avanti3_trasp_ok
        Me.btnAvanti.Location = New System.Drawing.Point(693, 534)
        Me.btnAvanti.Name = "btnAvanti"
        Me.btnAvanti.Size = New System.Drawing.Size(95, 36)
        resources.ApplyResources(Me.btnAvanti, "btnAvanti")
        Me.btnAvanti.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAvanti.UseVisualStyleBackColor = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.LinguaToolStripMenuItem, Me.InformazioniToolStripMenuItem})
        Me.MenuStrip1.BackColor = System.Drawing.Color.SkyBlue
        Me.MenuStrip1.Name = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EsciToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        resources.ApplyResources(Me.FileToolStripMenuItem, "FileToolStripMenuItem")
        '
        'EsciToolStripMenuItem
        '
        Me.EsciToolStripMenuItem.Name = "EsciToolStripMenuItem"
        resources.ApplyResources(Me.EsciToolStripMenuItem, "EsciToolStripMenuItem")
        '
        'LinguaToolStripMenuItem
        '
        Me.LinguaToolStripMenuItem.Name = "LinguaToolStripMenuItem"
        resources.ApplyResources(Me.LinguaToolStripMenuItem, "LinguaToolStripMenuItem")
        '
        'InformazioniToolStripMenuItem
        '
        Me.InformazioniToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HelpT121ToolStripMenuItem, Me.VerificaAggiornamentoToolStripMenuItem})
        Me.InformazioniToolStripMenuItem.Name = "InformazioniToolStripMenuItem"
        resources.ApplyResources(Me.InformazioniToolStripMenuItem, "InformazioniToolStripMenuItem")
        '
        'HelpT121ToolStripMenuItem
        '
        Me.HelpT121ToolStripMenuItem.Name = "HelpT121ToolStripMenuItem"
        resources.ApplyResources(Me.HelpT121ToolStripMenuItem, "HelpT121ToolStripMenuItem")
        '
        'VerificaAggiornamentoToolStripMenuItem
        '
        Me.VerificaAggiornamentoToolStripMenuItem.Name = "VerificaAggiornamentoToolStripMenuItem"
        resources.ApplyResources(Me.VerificaAggiornamentoToolStripMenuItem, "VerificaAggiornamentoToolStripMenuItem")
        '
        'FormProceduraGuidata
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 580)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.btnHome)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.txtStato)
        Me.Controls.Add(Me.btnIndietro)
        Me.Controls.Add(Me.btnAvanti)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "FormProceduraGuidata"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "EasyLP"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.GroupBox45.ResumeLayout(False)
        Me.GroupBox45.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage9.PerformLayout()
        Me.TabPage10.ResumeLayout(False)
        Me.TabPage10.PerformLayout()
        Me.TabPage11.ResumeLayout(False)
        Me.TabPage11.PerformLayout()
        Me.TabPage12.ResumeLayout(False)
        Me.TabPage12.PerformLayout()
        Me.TabPage13.ResumeLayout(False)
        Me.TabPage13.PerformLayout()
        Me.Panel14.ResumeLayout(False)
        Me.Panel14.PerformLayout()
        Me.TabPage14.ResumeLayout(False)
        Me.TabPage14.PerformLayout()
        Me.TabPage15.ResumeLayout(False)
        Me.TabPage15.PerformLayout()
        Me.TabPage16.ResumeLayout(False)
        Me.TabPage16.PerformLayout()
        Me.pnlTT120.ResumeLayout(False)
        Me.pnlTT120.PerformLayout()
        Me.TabPage17.ResumeLayout(False)
        Me.TabPage17.PerformLayout()
        Me.TabPage18.ResumeLayout(False)
        Me.TabPage18.PerformLayout()
        Me.TabPage19.ResumeLayout(False)
        Me.TabPage19.PerformLayout()
        Me.pnlAutManTK120.ResumeLayout(False)
        Me.pnlAutManTK120.PerformLayout()
        Me.TabPage20.ResumeLayout(False)
        Me.TabPage20.PerformLayout()
        Me.TabPage21.ResumeLayout(False)
        Me.TabPage21.PerformLayout()
        Me.TabPage22.ResumeLayout(False)
        Me.TabPage22.PerformLayout()
        Me.Panel24.ResumeLayout(False)
        Me.Panel24.PerformLayout()
        CType(Me.mAOut_on_fail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
