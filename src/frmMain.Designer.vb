Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Dim Node1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("PC")
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.MenuItemFile = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemSave = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuItemExit = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemTools = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemSearch = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemSearchStop = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemRefresh = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemLanguage = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemEng = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemCHS = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemCHT = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemContents = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemContents_CHT = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuItemAbout = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ToolbarSave = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolbarSearch = New System.Windows.Forms.ToolStripButton
        Me.ToolbarSearchStop = New System.Windows.Forms.ToolStripButton
        Me.ToolbarRefresh = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolbarContents = New System.Windows.Forms.ToolStripButton
        Me.ToolbarAbout = New System.Windows.Forms.ToolStripButton
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.Status1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.Status2 = New System.Windows.Forms.ToolStripStatusLabel
        Me.Status3 = New System.Windows.Forms.ToolStripStatusLabel
        Me.Status4 = New System.Windows.Forms.ToolStripStatusLabel
        Me.Status5 = New System.Windows.Forms.ToolStripStatusLabel
        Me.TreeView1 = New System.Windows.Forms.TreeView
        Me.Image21 = New System.Windows.Forms.ImageList(Me.components)
        Me.lblSupport = New System.Windows.Forms.Label
        Me.lbl_1000 = New System.Windows.Forms.Label
        Me.picRoot = New System.Windows.Forms.Panel
        Me.lbl_5191 = New System.Windows.Forms.Label
        Me.lbl_5290 = New System.Windows.Forms.Label
        Me.lbl_5190 = New System.Windows.Forms.Label
        Me.lbl_5289 = New System.Windows.Forms.Label
        Me.lbl_5288 = New System.Windows.Forms.Label
        Me.lbl_3450 = New System.Windows.Forms.Label
        Me.lbl_6189 = New System.Windows.Forms.Label
        Me.lbl_6188 = New System.Windows.Forms.Label
        Me.lbl_5189 = New System.Windows.Forms.Label
        Me.lbl_5188 = New System.Windows.Forms.Label
        Me.lbl_2189 = New System.Windows.Forms.Label
        Me.lbl_2188 = New System.Windows.Forms.Label
        Me.lbl_1069 = New System.Windows.Forms.Label
        Me.lbl_1068 = New System.Windows.Forms.Label
        Me.lbl_1058 = New System.Windows.Forms.Label
        Me.lbl_1057 = New System.Windows.Forms.Label
        Me.Model1010Label = New System.Windows.Forms.Label
        Me.Model1189Label = New System.Windows.Forms.Label
        Me.Model1188Label = New System.Windows.Forms.Label
        Me.lbl_Controller = New System.Windows.Forms.Label
        Me.Model3016ULabel = New System.Windows.Forms.Label
        Me.lbl_4848 = New System.Windows.Forms.Label
        Me.lbl_4000 = New System.Windows.Forms.Label
        Me.OSLabel = New System.Windows.Forms.Label
        Me.lbl_3016 = New System.Windows.Forms.Label
        Me.lbl_3000 = New System.Windows.Forms.Label
        Me.lbl_1055S = New System.Windows.Forms.Label
        Me.lbl_1055 = New System.Windows.Forms.Label
        Me.lbl_1060 = New System.Windows.Forms.Label
        Me.Model1051Label = New System.Windows.Forms.Label
        Me.picCOM = New System.Windows.Forms.Panel
        Me.grpDelay = New System.Windows.Forms.GroupBox
        Me.lblMSec2 = New System.Windows.Forms.Label
        Me.txtDelay = New System.Windows.Forms.TextBox
        Me.grpTimeout = New System.Windows.Forms.GroupBox
        Me.lblMSec1 = New System.Windows.Forms.Label
        Me.txtTimeout = New System.Windows.Forms.TextBox
        Me.grpBaudRate = New System.Windows.Forms.GroupBox
        Me.chkBaudRate15 = New System.Windows.Forms.CheckBox
        Me.chkBaudRate14 = New System.Windows.Forms.CheckBox
        Me.chkBaudRate13 = New System.Windows.Forms.CheckBox
        Me.chkBaudRate12 = New System.Windows.Forms.CheckBox
        Me.chkBaudRate11 = New System.Windows.Forms.CheckBox
        Me.chkBaudRate10 = New System.Windows.Forms.CheckBox
        Me.chkBaudRate9 = New System.Windows.Forms.CheckBox
        Me.chkBaudRate8 = New System.Windows.Forms.CheckBox
        Me.chkBaudRate7 = New System.Windows.Forms.CheckBox
        Me.chkBaudRate6 = New System.Windows.Forms.CheckBox
        Me.chkBaudRate5 = New System.Windows.Forms.CheckBox
        Me.chkBaudRate4 = New System.Windows.Forms.CheckBox
        Me.chkBaudRate3 = New System.Windows.Forms.CheckBox
        Me.chkBaudRate2 = New System.Windows.Forms.CheckBox
        Me.chkBaudRate1 = New System.Windows.Forms.CheckBox
        Me.chkBaudRate0 = New System.Windows.Forms.CheckBox
        Me.grpSettings = New System.Windows.Forms.GroupBox
        Me.radSettings5 = New System.Windows.Forms.RadioButton
        Me.radSettings4 = New System.Windows.Forms.RadioButton
        Me.radSettings3 = New System.Windows.Forms.RadioButton
        Me.radSettings2 = New System.Windows.Forms.RadioButton
        Me.radSettings1 = New System.Windows.Forms.RadioButton
        Me.radSettings0 = New System.Windows.Forms.RadioButton
        Me.grpStationNo = New System.Windows.Forms.GroupBox
        Me.lblHex1 = New System.Windows.Forms.Label
        Me.lblHex0 = New System.Windows.Forms.Label
        Me.txtStation1 = New System.Windows.Forms.TextBox
        Me.txtStation0 = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.grpModbus = New System.Windows.Forms.GroupBox
        Me.chkModbus1 = New System.Windows.Forms.CheckBox
        Me.chkModbus0 = New System.Windows.Forms.CheckBox
        Me.TimerDisplay = New System.Windows.Forms.Timer(Me.components)
        Me.picModule = New System.Windows.Forms.Panel
        Me.SSTabRFValue = New System.Windows.Forms.TabControl
        Me.TabCounter = New System.Windows.Forms.TabPage
        Me.lblRFSettings12 = New System.Windows.Forms.Label
        Me.lblRFSettings11 = New System.Windows.Forms.Label
        Me.btnRFMoreInfo1 = New System.Windows.Forms.Button
        Me.Label73 = New System.Windows.Forms.Label
        Me.Label74 = New System.Windows.Forms.Label
        Me.Label75 = New System.Windows.Forms.Label
        Me.Label77 = New System.Windows.Forms.Label
        Me.txtCounter12 = New System.Windows.Forms.TextBox
        Me.txtCounter13 = New System.Windows.Forms.TextBox
        Me.txtCounter14 = New System.Windows.Forms.TextBox
        Me.txtCounter15 = New System.Windows.Forms.TextBox
        Me.Label76 = New System.Windows.Forms.Label
        Me.Label78 = New System.Windows.Forms.Label
        Me.Label79 = New System.Windows.Forms.Label
        Me.txtCounter8 = New System.Windows.Forms.TextBox
        Me.txtCounter9 = New System.Windows.Forms.TextBox
        Me.txtCounter10 = New System.Windows.Forms.TextBox
        Me.txtCounter11 = New System.Windows.Forms.TextBox
        Me.Label80 = New System.Windows.Forms.Label
        Me.Label68 = New System.Windows.Forms.Label
        Me.Label69 = New System.Windows.Forms.Label
        Me.Label70 = New System.Windows.Forms.Label
        Me.Label66 = New System.Windows.Forms.Label
        Me.txtCounter4 = New System.Windows.Forms.TextBox
        Me.txtCounter5 = New System.Windows.Forms.TextBox
        Me.txtCounter6 = New System.Windows.Forms.TextBox
        Me.txtCounter7 = New System.Windows.Forms.TextBox
        Me.Label71 = New System.Windows.Forms.Label
        Me.Label67 = New System.Windows.Forms.Label
        Me.Label65 = New System.Windows.Forms.Label
        Me.txtCounter0 = New System.Windows.Forms.TextBox
        Me.txtCounter1 = New System.Windows.Forms.TextBox
        Me.txtCounter2 = New System.Windows.Forms.TextBox
        Me.txtCounter3 = New System.Windows.Forms.TextBox
        Me.Label64 = New System.Windows.Forms.Label
        Me.cmdRFSettings1 = New System.Windows.Forms.Button
        Me.TabTimer = New System.Windows.Forms.TabPage
        Me.lblRFSettings22 = New System.Windows.Forms.Label
        Me.lblRFSettings21 = New System.Windows.Forms.Label
        Me.btnRFMoreInfo2 = New System.Windows.Forms.Button
        Me.cmdRFSettings2 = New System.Windows.Forms.Button
        Me.Label82 = New System.Windows.Forms.Label
        Me.Label83 = New System.Windows.Forms.Label
        Me.Label84 = New System.Windows.Forms.Label
        Me.Label85 = New System.Windows.Forms.Label
        Me.Label86 = New System.Windows.Forms.Label
        Me.Label87 = New System.Windows.Forms.Label
        Me.Label88 = New System.Windows.Forms.Label
        Me.txtTimer8 = New System.Windows.Forms.TextBox
        Me.txtTimer9 = New System.Windows.Forms.TextBox
        Me.txtTimer10 = New System.Windows.Forms.TextBox
        Me.txtTimer11 = New System.Windows.Forms.TextBox
        Me.txtTimer12 = New System.Windows.Forms.TextBox
        Me.txtTimer13 = New System.Windows.Forms.TextBox
        Me.txtTimer14 = New System.Windows.Forms.TextBox
        Me.txtTimer15 = New System.Windows.Forms.TextBox
        Me.Label89 = New System.Windows.Forms.Label
        Me.Label90 = New System.Windows.Forms.Label
        Me.Label91 = New System.Windows.Forms.Label
        Me.Label92 = New System.Windows.Forms.Label
        Me.Label93 = New System.Windows.Forms.Label
        Me.Label94 = New System.Windows.Forms.Label
        Me.Label95 = New System.Windows.Forms.Label
        Me.Label96 = New System.Windows.Forms.Label
        Me.txtTimer0 = New System.Windows.Forms.TextBox
        Me.txtTimer1 = New System.Windows.Forms.TextBox
        Me.txtTimer2 = New System.Windows.Forms.TextBox
        Me.txtTimer3 = New System.Windows.Forms.TextBox
        Me.txtTimer4 = New System.Windows.Forms.TextBox
        Me.txtTimer5 = New System.Windows.Forms.TextBox
        Me.txtTimer6 = New System.Windows.Forms.TextBox
        Me.txtTimer7 = New System.Windows.Forms.TextBox
        Me.Label97 = New System.Windows.Forms.Label
        Me.TabSC = New System.Windows.Forms.TabPage
        Me.lblRFSettings32 = New System.Windows.Forms.Label
        Me.lblRFSettings31 = New System.Windows.Forms.Label
        Me.btnRFMoreInfo3 = New System.Windows.Forms.Button
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.cmdRFStop = New System.Windows.Forms.Button
        Me.cmdRFRun = New System.Windows.Forms.Button
        Me.cmdRFSettings3 = New System.Windows.Forms.Button
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.cmdRFRestore = New System.Windows.Forms.Button
        Me.cmdRFUpdate = New System.Windows.Forms.Button
        Me.optClearRFValue = New System.Windows.Forms.RadioButton
        Me.optKeepRFValue = New System.Windows.Forms.RadioButton
        Me.TabControlMode = New System.Windows.Forms.TabPage
        Me.btnRFMoreInfo4 = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cmdRFWrite = New System.Windows.Forms.Button
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.cmdRFControlModeRestore = New System.Windows.Forms.Button
        Me.cmdRFControlModeUpdate = New System.Windows.Forms.Button
        Me.optSpecial = New System.Windows.Forms.RadioButton
        Me.optLogicalGate = New System.Windows.Forms.RadioButton
        Me.TabControlButton = New System.Windows.Forms.TabPage
        Me.lblRFSettings52 = New System.Windows.Forms.Label
        Me.lblRFSettings51 = New System.Windows.Forms.Label
        Me.btnRFMoreInfo5 = New System.Windows.Forms.Button
        Me.cmdRFSettings5 = New System.Windows.Forms.Button
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.cmdRFButtonRestore = New System.Windows.Forms.Button
        Me.cmdRFButtonUpdate = New System.Windows.Forms.Button
        Me.optRunWithoutButton = New System.Windows.Forms.RadioButton
        Me.optRunWithButton = New System.Windows.Forms.RadioButton
        Me.grpAudio = New System.Windows.Forms.GroupBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.cmdAudioSettings = New System.Windows.Forms.Button
        Me.Label35 = New System.Windows.Forms.Label
        Me.txtSection = New System.Windows.Forms.TextBox
        Me.cmdLouder = New System.Windows.Forms.Button
        Me.cmdStopSec = New System.Windows.Forms.Button
        Me.cmdCycle = New System.Windows.Forms.Button
        Me.cmdPlaySec = New System.Windows.Forms.Button
        Me.cmdSofter = New System.Windows.Forms.Button
        Me.grpARModules = New System.Windows.Forms.GroupBox
        Me.lblMS = New System.Windows.Forms.Label
        Me.txtRFWait = New System.Windows.Forms.TextBox
        Me.lblRFWait = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label63 = New System.Windows.Forms.Label
        Me.cmdUp = New System.Windows.Forms.Button
        Me.cmdDown = New System.Windows.Forms.Button
        Me.txtDec = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.txtCSEnable = New System.Windows.Forms.TextBox
        Me.txtCSFlag = New System.Windows.Forms.TextBox
        Me.cmdUpdateModuleCommParameter = New System.Windows.Forms.Button
        Me.Label25 = New System.Windows.Forms.Label
        Me.txtVer = New System.Windows.Forms.TextBox
        Me.cboProtocol = New System.Windows.Forms.ComboBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.cboStopBits = New System.Windows.Forms.ComboBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.cboParity = New System.Windows.Forms.ComboBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.cboBaudRate = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtHex = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.grpARController = New System.Windows.Forms.GroupBox
        Me.txtStop1188 = New System.Windows.Forms.TextBox
        Me.Label103 = New System.Windows.Forms.Label
        Me.txtProtocol1188 = New System.Windows.Forms.TextBox
        Me.txtData1188 = New System.Windows.Forms.TextBox
        Me.txtParity1188 = New System.Windows.Forms.TextBox
        Me.txtDec1188 = New System.Windows.Forms.TextBox
        Me.txtBaudRate1188 = New System.Windows.Forms.TextBox
        Me.Label104 = New System.Windows.Forms.Label
        Me.txtVer1188 = New System.Windows.Forms.TextBox
        Me.Label105 = New System.Windows.Forms.Label
        Me.Label106 = New System.Windows.Forms.Label
        Me.Label107 = New System.Windows.Forms.Label
        Me.Label108 = New System.Windows.Forms.Label
        Me.Label109 = New System.Windows.Forms.Label
        Me.txtHex1188 = New System.Windows.Forms.TextBox
        Me.Label110 = New System.Windows.Forms.Label
        Me.Label111 = New System.Windows.Forms.Label
        Me.grpAI_BurnOutSignal = New System.Windows.Forms.GroupBox
        Me.lblAI_BO_Signal6 = New System.Windows.Forms.Label
        Me.txtAI_BO_Signal6 = New System.Windows.Forms.TextBox
        Me.lblAI_BO_Signal5 = New System.Windows.Forms.Label
        Me.txtAI_BO_Signal5 = New System.Windows.Forms.TextBox
        Me.lblAI_BO_Signal4 = New System.Windows.Forms.Label
        Me.txtAI_BO_Signal4 = New System.Windows.Forms.TextBox
        Me.grpAI = New System.Windows.Forms.GroupBox
        Me.lblAI7 = New System.Windows.Forms.Label
        Me.lblAI6 = New System.Windows.Forms.Label
        Me.lblAI5 = New System.Windows.Forms.Label
        Me.lblAI4 = New System.Windows.Forms.Label
        Me.txtAI7 = New System.Windows.Forms.TextBox
        Me.txtAI6 = New System.Windows.Forms.TextBox
        Me.txtAI5 = New System.Windows.Forms.TextBox
        Me.txtAI4 = New System.Windows.Forms.TextBox
        Me.lblAI3 = New System.Windows.Forms.Label
        Me.lblAI2 = New System.Windows.Forms.Label
        Me.lblAI1 = New System.Windows.Forms.Label
        Me.lblAI0 = New System.Windows.Forms.Label
        Me.txtAI3 = New System.Windows.Forms.TextBox
        Me.txtAI2 = New System.Windows.Forms.TextBox
        Me.txtAI1 = New System.Windows.Forms.TextBox
        Me.txtAI0 = New System.Windows.Forms.TextBox
        Me.grpAO = New System.Windows.Forms.GroupBox
        Me.cmdAQ1 = New System.Windows.Forms.Button
        Me.cmdAQ0 = New System.Windows.Forms.Button
        Me.lblAQ1 = New System.Windows.Forms.Label
        Me.txtAQ1 = New System.Windows.Forms.TextBox
        Me.lblAQ0 = New System.Windows.Forms.Label
        Me.txtAQ0 = New System.Windows.Forms.TextBox
        Me.grpDI = New System.Windows.Forms.GroupBox
        Me.txtDI = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.cmdDI8 = New System.Windows.Forms.Button
        Me.cmdDI9 = New System.Windows.Forms.Button
        Me.cmdDI10 = New System.Windows.Forms.Button
        Me.cmdDI11 = New System.Windows.Forms.Button
        Me.cmdDI12 = New System.Windows.Forms.Button
        Me.cmdDI13 = New System.Windows.Forms.Button
        Me.cmdDI14 = New System.Windows.Forms.Button
        Me.cmdDI15 = New System.Windows.Forms.Button
        Me.cmdDI0 = New System.Windows.Forms.Button
        Me.cmdDI1 = New System.Windows.Forms.Button
        Me.cmdDI2 = New System.Windows.Forms.Button
        Me.cmdDI3 = New System.Windows.Forms.Button
        Me.cmdDI4 = New System.Windows.Forms.Button
        Me.cmdDI5 = New System.Windows.Forms.Button
        Me.cmdDI6 = New System.Windows.Forms.Button
        Me.cmdDI7 = New System.Windows.Forms.Button
        Me.SSTabModule = New System.Windows.Forms.TabControl
        Me.TabMapping = New System.Windows.Forms.TabPage
        Me.GridMapping = New System.Windows.Forms.DataGridView
        Me.TabCFS = New System.Windows.Forms.TabPage
        Me.cmdAnaloInfo = New System.Windows.Forms.Button
        Me.lblAQ1CFS = New System.Windows.Forms.Label
        Me.txtAQ1CFS = New System.Windows.Forms.TextBox
        Me.lblAQ0CFS = New System.Windows.Forms.Label
        Me.txtAQ0CFS = New System.Windows.Forms.TextBox
        Me.cmdUpdateCFS = New System.Windows.Forms.Button
        Me.cmdRestoreCFS = New System.Windows.Forms.Button
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtTimeoutCFS = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.cmdCommFailSafe8 = New System.Windows.Forms.Button
        Me.cmdCommFailSafe9 = New System.Windows.Forms.Button
        Me.cmdCommFailSafe10 = New System.Windows.Forms.Button
        Me.cmdCommFailSafe11 = New System.Windows.Forms.Button
        Me.cmdCommFailSafe4 = New System.Windows.Forms.Button
        Me.cmdCommFailSafe5 = New System.Windows.Forms.Button
        Me.cmdCommFailSafe6 = New System.Windows.Forms.Button
        Me.cmdCommFailSafe7 = New System.Windows.Forms.Button
        Me.cmdCommFailSafe0 = New System.Windows.Forms.Button
        Me.cmdCommFailSafe1 = New System.Windows.Forms.Button
        Me.cmdCommFailSafe2 = New System.Windows.Forms.Button
        Me.cmdCommFailSafe3 = New System.Windows.Forms.Button
        Me.TabPODO = New System.Windows.Forms.TabPage
        Me.cmdAnaloInfo2 = New System.Windows.Forms.Button
        Me.lblAQ1POAO = New System.Windows.Forms.Label
        Me.txtAQ1POAO = New System.Windows.Forms.TextBox
        Me.lblAQ0POAO = New System.Windows.Forms.Label
        Me.txtAQ0POAO = New System.Windows.Forms.TextBox
        Me.cmdUpdatePODO = New System.Windows.Forms.Button
        Me.cmdRestorePODO = New System.Windows.Forms.Button
        Me.cmdPowerOnDO8 = New System.Windows.Forms.Button
        Me.cmdPowerOnDO9 = New System.Windows.Forms.Button
        Me.cmdPowerOnDO10 = New System.Windows.Forms.Button
        Me.cmdPowerOnDO11 = New System.Windows.Forms.Button
        Me.cmdPowerOnDO4 = New System.Windows.Forms.Button
        Me.cmdPowerOnDO5 = New System.Windows.Forms.Button
        Me.cmdPowerOnDO6 = New System.Windows.Forms.Button
        Me.cmdPowerOnDO7 = New System.Windows.Forms.Button
        Me.cmdPowerOnDO0 = New System.Windows.Forms.Button
        Me.cmdPowerOnDO1 = New System.Windows.Forms.Button
        Me.cmdPowerOnDO2 = New System.Windows.Forms.Button
        Me.cmdPowerOnDO3 = New System.Windows.Forms.Button
        Me.TabAQType = New System.Windows.Forms.TabPage
        Me.cmdAnaloInfo3 = New System.Windows.Forms.Button
        Me.cmdUpdateAQType = New System.Windows.Forms.Button
        Me.cmdRestoreAQType = New System.Windows.Forms.Button
        Me.cboAQType1 = New System.Windows.Forms.ComboBox
        Me.cboAQType0 = New System.Windows.Forms.ComboBox
        Me.lblAQType1 = New System.Windows.Forms.Label
        Me.lblAQType0 = New System.Windows.Forms.Label
        Me.TabIDCode = New System.Windows.Forms.TabPage
        Me.cmdUpdateIDCode = New System.Windows.Forms.Button
        Me.cmdRestoreIDCode = New System.Windows.Forms.Button
        Me.txtIDCode3 = New System.Windows.Forms.TextBox
        Me.lblIDCode = New System.Windows.Forms.Label
        Me.txtIDCode1 = New System.Windows.Forms.TextBox
        Me.TabCFSAudio = New System.Windows.Forms.TabPage
        Me.Label38 = New System.Windows.Forms.Label
        Me.cboPlayModeCFS = New System.Windows.Forms.ComboBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.txtSectionCFS = New System.Windows.Forms.TextBox
        Me.txtTimeoutAudio = New System.Windows.Forms.TextBox
        Me.cmdUpdateCFSAudio = New System.Windows.Forms.Button
        Me.cmdRestoreCFSAudio = New System.Windows.Forms.Button
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.TabPOAO = New System.Windows.Forms.TabPage
        Me.Label39 = New System.Windows.Forms.Label
        Me.cboPlayModePOAO = New System.Windows.Forms.ComboBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.txtSectionPOAO = New System.Windows.Forms.TextBox
        Me.cmdUpdatePOAO = New System.Windows.Forms.Button
        Me.cmdRestorePOAO = New System.Windows.Forms.Button
        Me.TabDongle = New System.Windows.Forms.TabPage
        Me.TabTimeSwitch = New System.Windows.Forms.TabPage
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label61 = New System.Windows.Forms.Label
        Me.txtNextOpTime2 = New System.Windows.Forms.TextBox
        Me.picWTimerCh2 = New System.Windows.Forms.PictureBox
        Me.Label62 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.picWTimerCh1 = New System.Windows.Forms.PictureBox
        Me.Label53 = New System.Windows.Forms.Label
        Me.txtNextOpTime1 = New System.Windows.Forms.TextBox
        Me.Label49 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.cmdUpdateRTC = New System.Windows.Forms.Button
        Me.cmdRestoreRTC = New System.Windows.Forms.Button
        Me.cboWeekdayRTC = New System.Windows.Forms.ComboBox
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.txtSecRTC = New System.Windows.Forms.TextBox
        Me.txtMinRTC = New System.Windows.Forms.TextBox
        Me.txtHourRTC = New System.Windows.Forms.TextBox
        Me.Label54 = New System.Windows.Forms.Label
        Me.cmdWTimer = New System.Windows.Forms.Button
        Me.TabController = New System.Windows.Forms.TabPage
        Me.cmdWiFiSettings = New System.Windows.Forms.Button
        Me.cmdDBController = New System.Windows.Forms.Button
        Me.grp1188RTC = New System.Windows.Forms.GroupBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtControllerRTCCalibration = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.cmdControllerSyncRTC = New System.Windows.Forms.Button
        Me.cboControllerRTCMonth = New System.Windows.Forms.ComboBox
        Me.cboControllerRTCDay = New System.Windows.Forms.ComboBox
        Me.Label118 = New System.Windows.Forms.Label
        Me.Label117 = New System.Windows.Forms.Label
        Me.Label116 = New System.Windows.Forms.Label
        Me.txtControllerRTCWeekday = New System.Windows.Forms.TextBox
        Me.cmdControllerUpdateRTC = New System.Windows.Forms.Button
        Me.cmdControllerRestoreRTC = New System.Windows.Forms.Button
        Me.cboControllerRTCYear = New System.Windows.Forms.ComboBox
        Me.Label112 = New System.Windows.Forms.Label
        Me.Label113 = New System.Windows.Forms.Label
        Me.Label114 = New System.Windows.Forms.Label
        Me.txtControllerRTCSec = New System.Windows.Forms.TextBox
        Me.txtControllerRTCMin = New System.Windows.Forms.TextBox
        Me.txtControllerRTCHour = New System.Windows.Forms.TextBox
        Me.Label115 = New System.Windows.Forms.Label
        Me.TabRFSettings = New System.Windows.Forms.TabPage
        Me.lblRFRange5 = New System.Windows.Forms.Label
        Me.lblRFSyncTime = New System.Windows.Forms.Label
        Me.txtRFSyncTime = New System.Windows.Forms.TextBox
        Me.lblRFRange4 = New System.Windows.Forms.Label
        Me.lblRFRange2 = New System.Windows.Forms.Label
        Me.lblRFRange1 = New System.Windows.Forms.Label
        Me.lblRFRange3 = New System.Windows.Forms.Label
        Me.lblK = New System.Windows.Forms.Label
        Me.cboRFModel = New System.Windows.Forms.ComboBox
        Me.lblRFGroup = New System.Windows.Forms.Label
        Me.txtRFGroup = New System.Windows.Forms.TextBox
        Me.lblRFDataRate = New System.Windows.Forms.Label
        Me.txtRFDataRate = New System.Windows.Forms.TextBox
        Me.lblRFModel = New System.Windows.Forms.Label
        Me.lblRFID = New System.Windows.Forms.Label
        Me.txtRFID = New System.Windows.Forms.TextBox
        Me.lblRFChannel = New System.Windows.Forms.Label
        Me.txtRFChannel = New System.Windows.Forms.TextBox
        Me.lblRFPower = New System.Windows.Forms.Label
        Me.txtRFPower = New System.Windows.Forms.TextBox
        Me.cmdUpdateRF = New System.Windows.Forms.Button
        Me.cmdRestoreRF = New System.Windows.Forms.Button
        Me.GridControllerCOM = New System.Windows.Forms.DataGridView
        Me.ComColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.C1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.C2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.C3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.C4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.C5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.C6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.C7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.C8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.C9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.C10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.C11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.grpTimeSwitch = New System.Windows.Forms.GroupBox
        Me.txtWriteIn = New System.Windows.Forms.TextBox
        Me.Label58 = New System.Windows.Forms.Label
        Me.txtStopTS = New System.Windows.Forms.TextBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.txtProtocolTS = New System.Windows.Forms.TextBox
        Me.txtDataTS = New System.Windows.Forms.TextBox
        Me.txtParityTS = New System.Windows.Forms.TextBox
        Me.txtDecTS = New System.Windows.Forms.TextBox
        Me.txtBaudRateTS = New System.Windows.Forms.TextBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.txtVerTS = New System.Windows.Forms.TextBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.txtHexTS = New System.Windows.Forms.TextBox
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.grpDO = New System.Windows.Forms.GroupBox
        Me.txtDO = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.cmdDO8 = New System.Windows.Forms.Button
        Me.cmdDO9 = New System.Windows.Forms.Button
        Me.cmdDO10 = New System.Windows.Forms.Button
        Me.cmdDO11 = New System.Windows.Forms.Button
        Me.cmdDO0 = New System.Windows.Forms.Button
        Me.cmdDO1 = New System.Windows.Forms.Button
        Me.cmdDO2 = New System.Windows.Forms.Button
        Me.cmdDO3 = New System.Windows.Forms.Button
        Me.cmdDO4 = New System.Windows.Forms.Button
        Me.cmdDO5 = New System.Windows.Forms.Button
        Me.cmdDO6 = New System.Windows.Forms.Button
        Me.cmdDO7 = New System.Windows.Forms.Button
        Me.picMonitorAll = New System.Windows.Forms.Panel
        Me.lblMsgDB = New System.Windows.Forms.Label
        Me.cmdDBStop = New System.Windows.Forms.Button
        Me.cmdDBWrite = New System.Windows.Forms.Button
        Me.txtInterval = New System.Windows.Forms.TextBox
        Me.optMin = New System.Windows.Forms.RadioButton
        Me.optSec = New System.Windows.Forms.RadioButton
        Me.panDetailedDesc = New System.Windows.Forms.Panel
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label119 = New System.Windows.Forms.Label
        Me.Label120 = New System.Windows.Forms.Label
        Me.Label121 = New System.Windows.Forms.Label
        Me.Label122 = New System.Windows.Forms.Label
        Me.Label123 = New System.Windows.Forms.Label
        Me.Label124 = New System.Windows.Forms.Label
        Me.Label125 = New System.Windows.Forms.Label
        Me.Label126 = New System.Windows.Forms.Label
        Me.Label127 = New System.Windows.Forms.Label
        Me.Label128 = New System.Windows.Forms.Label
        Me.Label129 = New System.Windows.Forms.Label
        Me.Label130 = New System.Windows.Forms.Label
        Me.Label131 = New System.Windows.Forms.Label
        Me.Label132 = New System.Windows.Forms.Label
        Me.Label133 = New System.Windows.Forms.Label
        Me.Label134 = New System.Windows.Forms.Label
        Me.Label135 = New System.Windows.Forms.Label
        Me.Label136 = New System.Windows.Forms.Label
        Me.Label137 = New System.Windows.Forms.Label
        Me.Label138 = New System.Windows.Forms.Label
        Me.Label139 = New System.Windows.Forms.Label
        Me.Label140 = New System.Windows.Forms.Label
        Me.Label141 = New System.Windows.Forms.Label
        Me.Label142 = New System.Windows.Forms.Label
        Me.Label143 = New System.Windows.Forms.Label
        Me.Label144 = New System.Windows.Forms.Label
        Me.cmdDetailedDesc = New System.Windows.Forms.Button
        Me.GridMonitorAll = New System.Windows.Forms.DataGridView
        Me.M0 = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.M1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.M2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.M3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.M4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.M5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.M6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.M7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.M8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.M9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.M10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.M11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.M12 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.M13 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cmdDataBase = New System.Windows.Forms.Button
        Me.picNone = New System.Windows.Forms.Panel
        Me.lblMessage = New System.Windows.Forms.Label
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.TimerSearch = New System.Windows.Forms.Timer(Me.components)
        Me.TimerSearchAudio = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtDelayEthernet = New System.Windows.Forms.TextBox
        Me.txtTimeoutEthernet = New System.Windows.Forms.TextBox
        Me.txtTimeoutConnect = New System.Windows.Forms.TextBox
        Me.txtPortTx = New System.Windows.Forms.TextBox
        Me.txtPortRx = New System.Windows.Forms.TextBox
        Me.txtServerIP = New System.Windows.Forms.TextBox
        Me.TimerSearchWTimer = New System.Windows.Forms.Timer(Me.components)
        Me.Image16 = New System.Windows.Forms.ImageList(Me.components)
        Me.TimerSearch1188 = New System.Windows.Forms.Timer(Me.components)
        Me.TimerInsertMonitor = New System.Windows.Forms.Timer(Me.components)
        Me.TimerMsgLog = New System.Windows.Forms.Timer(Me.components)
        Me.picEthernet = New System.Windows.Forms.Panel
        Me.grpEthernet3 = New System.Windows.Forms.GroupBox
        Me.txtIP4 = New System.Windows.Forms.TextBox
        Me.txtIP3 = New System.Windows.Forms.TextBox
        Me.txtIP2 = New System.Windows.Forms.TextBox
        Me.lblP3 = New System.Windows.Forms.Label
        Me.lblP2 = New System.Windows.Forms.Label
        Me.txtIP1 = New System.Windows.Forms.TextBox
        Me.lblP1 = New System.Windows.Forms.Label
        Me.lblRx = New System.Windows.Forms.Label
        Me.lblTx = New System.Windows.Forms.Label
        Me.lblPortRx = New System.Windows.Forms.Label
        Me.lblMSec3 = New System.Windows.Forms.Label
        Me.lblTimeoutConnect = New System.Windows.Forms.Label
        Me.lblPortTx = New System.Windows.Forms.Label
        Me.lblIP = New System.Windows.Forms.Label
        Me.grpEthernet0 = New System.Windows.Forms.GroupBox
        Me.cboConnection = New System.Windows.Forms.ComboBox
        Me.grpEthernet2 = New System.Windows.Forms.GroupBox
        Me.lblHexE1 = New System.Windows.Forms.Label
        Me.lblHexE0 = New System.Windows.Forms.Label
        Me.txtStationE1 = New System.Windows.Forms.TextBox
        Me.txtStationE0 = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.grpEthernet5 = New System.Windows.Forms.GroupBox
        Me.lblMSec5 = New System.Windows.Forms.Label
        Me.grpEthernet4 = New System.Windows.Forms.GroupBox
        Me.lblMSec4 = New System.Windows.Forms.Label
        Me.grpEthernet1 = New System.Windows.Forms.GroupBox
        Me.chkModbusE1 = New System.Windows.Forms.CheckBox
        Me.chkModbusE0 = New System.Windows.Forms.CheckBox
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.picRoot.SuspendLayout()
        Me.picCOM.SuspendLayout()
        Me.grpDelay.SuspendLayout()
        Me.grpTimeout.SuspendLayout()
        Me.grpBaudRate.SuspendLayout()
        Me.grpSettings.SuspendLayout()
        Me.grpStationNo.SuspendLayout()
        Me.grpModbus.SuspendLayout()
        Me.picModule.SuspendLayout()
        Me.SSTabRFValue.SuspendLayout()
        Me.TabCounter.SuspendLayout()
        Me.TabTimer.SuspendLayout()
        Me.TabSC.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.TabControlMode.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.TabControlButton.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.grpAudio.SuspendLayout()
        Me.grpARModules.SuspendLayout()
        Me.grpARController.SuspendLayout()
        Me.grpAI_BurnOutSignal.SuspendLayout()
        Me.grpAI.SuspendLayout()
        Me.grpAO.SuspendLayout()
        Me.grpDI.SuspendLayout()
        Me.SSTabModule.SuspendLayout()
        Me.TabMapping.SuspendLayout()
        CType(Me.GridMapping, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabCFS.SuspendLayout()
        Me.TabPODO.SuspendLayout()
        Me.TabAQType.SuspendLayout()
        Me.TabIDCode.SuspendLayout()
        Me.TabCFSAudio.SuspendLayout()
        Me.TabPOAO.SuspendLayout()
        Me.TabTimeSwitch.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.picWTimerCh2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.picWTimerCh1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.TabController.SuspendLayout()
        Me.grp1188RTC.SuspendLayout()
        Me.TabRFSettings.SuspendLayout()
        CType(Me.GridControllerCOM, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpTimeSwitch.SuspendLayout()
        Me.grpDO.SuspendLayout()
        Me.picMonitorAll.SuspendLayout()
        Me.panDetailedDesc.SuspendLayout()
        CType(Me.GridMonitorAll, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.picNone.SuspendLayout()
        Me.picEthernet.SuspendLayout()
        Me.grpEthernet3.SuspendLayout()
        Me.grpEthernet0.SuspendLayout()
        Me.grpEthernet2.SuspendLayout()
        Me.grpEthernet5.SuspendLayout()
        Me.grpEthernet4.SuspendLayout()
        Me.grpEthernet1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItemFile, Me.MenuItemTools, Me.MenuItemLanguage, Me.MenuItemHelp})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(912, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'MenuItemFile
        '
        Me.MenuItemFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItemSave, Me.ToolStripMenuItem1, Me.MenuItemExit})
        Me.MenuItemFile.Name = "MenuItemFile"
        Me.MenuItemFile.Size = New System.Drawing.Size(39, 20)
        Me.MenuItemFile.Text = "&File"
        '
        'MenuItemSave
        '
        Me.MenuItemSave.Name = "MenuItemSave"
        Me.MenuItemSave.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.MenuItemSave.Size = New System.Drawing.Size(142, 22)
        Me.MenuItemSave.Text = "&Save"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(139, 6)
        '
        'MenuItemExit
        '
        Me.MenuItemExit.Name = "MenuItemExit"
        Me.MenuItemExit.Size = New System.Drawing.Size(142, 22)
        Me.MenuItemExit.Text = "E&xit"
        '
        'MenuItemTools
        '
        Me.MenuItemTools.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItemSearch, Me.MenuItemSearchStop, Me.MenuItemRefresh})
        Me.MenuItemTools.Name = "MenuItemTools"
        Me.MenuItemTools.Size = New System.Drawing.Size(50, 20)
        Me.MenuItemTools.Text = "&Tools"
        '
        'MenuItemSearch
        '
        Me.MenuItemSearch.Name = "MenuItemSearch"
        Me.MenuItemSearch.Size = New System.Drawing.Size(234, 22)
        Me.MenuItemSearch.Text = "Search for modules"
        '
        'MenuItemSearchStop
        '
        Me.MenuItemSearchStop.Name = "MenuItemSearchStop"
        Me.MenuItemSearchStop.Size = New System.Drawing.Size(234, 22)
        Me.MenuItemSearchStop.Text = "Stop searching"
        '
        'MenuItemRefresh
        '
        Me.MenuItemRefresh.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuItemRefresh.Name = "MenuItemRefresh"
        Me.MenuItemRefresh.Size = New System.Drawing.Size(234, 22)
        Me.MenuItemRefresh.Text = "Refresh COM ports / Ethernet"
        '
        'MenuItemLanguage
        '
        Me.MenuItemLanguage.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItemEng, Me.MenuItemCHS, Me.MenuItemCHT})
        Me.MenuItemLanguage.Name = "MenuItemLanguage"
        Me.MenuItemLanguage.Size = New System.Drawing.Size(75, 20)
        Me.MenuItemLanguage.Text = "&Language"
        '
        'MenuItemEng
        '
        Me.MenuItemEng.Name = "MenuItemEng"
        Me.MenuItemEng.Size = New System.Drawing.Size(182, 22)
        Me.MenuItemEng.Text = "English"
        '
        'MenuItemCHS
        '
        Me.MenuItemCHS.Name = "MenuItemCHS"
        Me.MenuItemCHS.Size = New System.Drawing.Size(182, 22)
        Me.MenuItemCHS.Text = "Simplified Chinese"
        '
        'MenuItemCHT
        '
        Me.MenuItemCHT.Name = "MenuItemCHT"
        Me.MenuItemCHT.Size = New System.Drawing.Size(182, 22)
        Me.MenuItemCHT.Text = "Traditional Chinese"
        '
        'MenuItemHelp
        '
        Me.MenuItemHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItemContents, Me.MenuItemContents_CHT, Me.ToolStripMenuItem2, Me.MenuItemAbout})
        Me.MenuItemHelp.Name = "MenuItemHelp"
        Me.MenuItemHelp.Size = New System.Drawing.Size(45, 20)
        Me.MenuItemHelp.Text = "&Help"
        '
        'MenuItemContents
        '
        Me.MenuItemContents.Name = "MenuItemContents"
        Me.MenuItemContents.Size = New System.Drawing.Size(156, 22)
        Me.MenuItemContents.Text = "&Contents"
        '
        'MenuItemContents_CHT
        '
        Me.MenuItemContents_CHT.Name = "MenuItemContents_CHT"
        Me.MenuItemContents_CHT.Size = New System.Drawing.Size(156, 22)
        Me.MenuItemContents_CHT.Text = "C&ontents_CHT"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(153, 6)
        '
        'MenuItemAbout
        '
        Me.MenuItemAbout.Name = "MenuItemAbout"
        Me.MenuItemAbout.Size = New System.Drawing.Size(156, 22)
        Me.MenuItemAbout.Text = "&About me"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolbarSave, Me.ToolStripSeparator1, Me.ToolbarSearch, Me.ToolbarSearchStop, Me.ToolbarRefresh, Me.ToolStripSeparator2, Me.ToolbarContents, Me.ToolbarAbout})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(912, 39)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolbarSave
        '
        Me.ToolbarSave.BackColor = System.Drawing.Color.Transparent
        Me.ToolbarSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolbarSave.Image = CType(resources.GetObject("ToolbarSave.Image"), System.Drawing.Image)
        Me.ToolbarSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolbarSave.Name = "ToolbarSave"
        Me.ToolbarSave.Size = New System.Drawing.Size(36, 36)
        Me.ToolbarSave.ToolTipText = "Save"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 39)
        '
        'ToolbarSearch
        '
        Me.ToolbarSearch.BackColor = System.Drawing.SystemColors.Control
        Me.ToolbarSearch.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolbarSearch.Image = CType(resources.GetObject("ToolbarSearch.Image"), System.Drawing.Image)
        Me.ToolbarSearch.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolbarSearch.Name = "ToolbarSearch"
        Me.ToolbarSearch.Size = New System.Drawing.Size(36, 36)
        Me.ToolbarSearch.ToolTipText = "Search for modules"
        '
        'ToolbarSearchStop
        '
        Me.ToolbarSearchStop.BackColor = System.Drawing.SystemColors.Control
        Me.ToolbarSearchStop.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolbarSearchStop.Image = CType(resources.GetObject("ToolbarSearchStop.Image"), System.Drawing.Image)
        Me.ToolbarSearchStop.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolbarSearchStop.Name = "ToolbarSearchStop"
        Me.ToolbarSearchStop.Size = New System.Drawing.Size(36, 36)
        Me.ToolbarSearchStop.Text = "Stop"
        Me.ToolbarSearchStop.TextDirection = System.Windows.Forms.ToolStripTextDirection.Horizontal
        Me.ToolbarSearchStop.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.ToolbarSearchStop.ToolTipText = "Stop searching"
        '
        'ToolbarRefresh
        '
        Me.ToolbarRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolbarRefresh.Image = CType(resources.GetObject("ToolbarRefresh.Image"), System.Drawing.Image)
        Me.ToolbarRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolbarRefresh.Name = "ToolbarRefresh"
        Me.ToolbarRefresh.Size = New System.Drawing.Size(36, 36)
        Me.ToolbarRefresh.ToolTipText = "Refresh COM ports"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 39)
        '
        'ToolbarContents
        '
        Me.ToolbarContents.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolbarContents.Image = CType(resources.GetObject("ToolbarContents.Image"), System.Drawing.Image)
        Me.ToolbarContents.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolbarContents.Name = "ToolbarContents"
        Me.ToolbarContents.Size = New System.Drawing.Size(36, 36)
        Me.ToolbarContents.ToolTipText = "Contents"
        '
        'ToolbarAbout
        '
        Me.ToolbarAbout.BackColor = System.Drawing.SystemColors.Control
        Me.ToolbarAbout.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolbarAbout.Image = CType(resources.GetObject("ToolbarAbout.Image"), System.Drawing.Image)
        Me.ToolbarAbout.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolbarAbout.Name = "ToolbarAbout"
        Me.ToolbarAbout.Size = New System.Drawing.Size(36, 36)
        Me.ToolbarAbout.ToolTipText = "About me"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Status1, Me.Status2, Me.Status3, Me.Status4, Me.Status5})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 700)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(912, 24)
        Me.StatusStrip1.TabIndex = 2
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'Status1
        '
        Me.Status1.AutoSize = False
        Me.Status1.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.Status1.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.Status1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status1.Name = "Status1"
        Me.Status1.Size = New System.Drawing.Size(75, 19)
        Me.Status1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Status2
        '
        Me.Status2.AutoSize = False
        Me.Status2.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.Status2.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.Status2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status2.Name = "Status2"
        Me.Status2.Size = New System.Drawing.Size(150, 19)
        Me.Status2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Status3
        '
        Me.Status3.AutoSize = False
        Me.Status3.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.Status3.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.Status3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status3.Name = "Status3"
        Me.Status3.Size = New System.Drawing.Size(175, 19)
        Me.Status3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Status4
        '
        Me.Status4.AutoSize = False
        Me.Status4.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.Status4.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.Status4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status4.Image = CType(resources.GetObject("Status4.Image"), System.Drawing.Image)
        Me.Status4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Status4.Name = "Status4"
        Me.Status4.Size = New System.Drawing.Size(270, 19)
        Me.Status4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Status5
        '
        Me.Status5.AutoSize = False
        Me.Status5.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.Status5.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.Status5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status5.ForeColor = System.Drawing.Color.Red
        Me.Status5.Name = "Status5"
        Me.Status5.Size = New System.Drawing.Size(227, 19)
        Me.Status5.Spring = True
        Me.Status5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TreeView1
        '
        Me.TreeView1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TreeView1.ImageIndex = 0
        Me.TreeView1.ImageList = Me.Image21
        Me.TreeView1.Location = New System.Drawing.Point(4, 67)
        Me.TreeView1.Margin = New System.Windows.Forms.Padding(2)
        Me.TreeView1.Name = "TreeView1"
        Node1.ImageIndex = 0
        Node1.Name = "Node0"
        Node1.Text = "PC"
        Me.TreeView1.Nodes.AddRange(New System.Windows.Forms.TreeNode() {Node1})
        Me.TreeView1.SelectedImageIndex = 0
        Me.TreeView1.Size = New System.Drawing.Size(192, 63)
        Me.TreeView1.TabIndex = 3
        '
        'Image21
        '
        Me.Image21.ImageStream = CType(resources.GetObject("Image21.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.Image21.TransparentColor = System.Drawing.Color.Transparent
        Me.Image21.Images.SetKeyName(0, "PC.ico")
        Me.Image21.Images.SetKeyName(1, "COM.ico")
        Me.Image21.Images.SetKeyName(2, "COM_Selected.ico")
        Me.Image21.Images.SetKeyName(3, "AR_RTU.ico")
        Me.Image21.Images.SetKeyName(4, "AR_RTU_Selected.ico")
        Me.Image21.Images.SetKeyName(5, "AR_ASC.ico")
        Me.Image21.Images.SetKeyName(6, "AR_ASC_Selected.ico")
        Me.Image21.Images.SetKeyName(7, "AR_00.ico")
        Me.Image21.Images.SetKeyName(8, "AR_00_Selected.ico")
        Me.Image21.Images.SetKeyName(9, "AR_ALL.ico")
        Me.Image21.Images.SetKeyName(10, "AR_ALL_Selected.ico")
        Me.Image21.Images.SetKeyName(11, "TS4848_RTU.ico")
        Me.Image21.Images.SetKeyName(12, "TS4848_RTU_Selected.ico")
        Me.Image21.Images.SetKeyName(13, "TS4848_ASC.ico")
        Me.Image21.Images.SetKeyName(14, "TS4848_ASC_Selected.ico")
        Me.Image21.Images.SetKeyName(15, "Dongle.ico")
        Me.Image21.Images.SetKeyName(16, "Dongle_Selected.ico")
        Me.Image21.Images.SetKeyName(17, "Ethernet.ico")
        Me.Image21.Images.SetKeyName(18, "Ethernet_Selected.ico")
        Me.Image21.Images.SetKeyName(19, "Network.ico")
        Me.Image21.Images.SetKeyName(20, "Serial.ico")
        '
        'lblSupport
        '
        Me.lblSupport.AutoSize = True
        Me.lblSupport.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSupport.Location = New System.Drawing.Point(30, 65)
        Me.lblSupport.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblSupport.Name = "lblSupport"
        Me.lblSupport.Size = New System.Drawing.Size(341, 15)
        Me.lblSupport.TabIndex = 15
        Me.lblSupport.Text = "Support the following controllers, modules and time switches"
        '
        'lbl_1000
        '
        Me.lbl_1000.AutoSize = True
        Me.lbl_1000.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_1000.Location = New System.Drawing.Point(30, 205)
        Me.lbl_1000.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_1000.Name = "lbl_1000"
        Me.lbl_1000.Size = New System.Drawing.Size(124, 15)
        Me.lbl_1000.TabIndex = 16
        Me.lbl_1000.Text = "1000 Series Modules"
        '
        'picRoot
        '
        Me.picRoot.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picRoot.Controls.Add(Me.lbl_5191)
        Me.picRoot.Controls.Add(Me.lbl_5290)
        Me.picRoot.Controls.Add(Me.lbl_5190)
        Me.picRoot.Controls.Add(Me.lbl_5289)
        Me.picRoot.Controls.Add(Me.lbl_5288)
        Me.picRoot.Controls.Add(Me.lbl_3450)
        Me.picRoot.Controls.Add(Me.lbl_6189)
        Me.picRoot.Controls.Add(Me.lbl_6188)
        Me.picRoot.Controls.Add(Me.lbl_5189)
        Me.picRoot.Controls.Add(Me.lbl_5188)
        Me.picRoot.Controls.Add(Me.lbl_2189)
        Me.picRoot.Controls.Add(Me.lbl_2188)
        Me.picRoot.Controls.Add(Me.lbl_1069)
        Me.picRoot.Controls.Add(Me.lbl_1068)
        Me.picRoot.Controls.Add(Me.lbl_1058)
        Me.picRoot.Controls.Add(Me.lbl_1057)
        Me.picRoot.Controls.Add(Me.Model1010Label)
        Me.picRoot.Controls.Add(Me.Model1189Label)
        Me.picRoot.Controls.Add(Me.Model1188Label)
        Me.picRoot.Controls.Add(Me.lbl_Controller)
        Me.picRoot.Controls.Add(Me.Model3016ULabel)
        Me.picRoot.Controls.Add(Me.lbl_4848)
        Me.picRoot.Controls.Add(Me.lbl_4000)
        Me.picRoot.Controls.Add(Me.OSLabel)
        Me.picRoot.Controls.Add(Me.lbl_3016)
        Me.picRoot.Controls.Add(Me.lbl_3000)
        Me.picRoot.Controls.Add(Me.lbl_1055S)
        Me.picRoot.Controls.Add(Me.lbl_1055)
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
        Me.InitializeComponentPart6()
        Me.InitializeComponentPart7()
        Me.InitializeComponentPart8()
        Me.InitializeComponentPart9()
    End Sub

End Class
