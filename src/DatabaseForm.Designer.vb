Partial Class DatabaseForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DatabaseForm))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdDBStop = New System.Windows.Forms.Button
        Me.cmdDBWrite = New System.Windows.Forms.Button
        Me.cmdExcel = New System.Windows.Forms.Button
        Me.cmdDelete = New System.Windows.Forms.Button
        Me.cmdQuery = New System.Windows.Forms.Button
        Me.cmdSetPens = New System.Windows.Forms.Button
        Me.cmdPen1 = New System.Windows.Forms.Button
        Me.cmdPen3 = New System.Windows.Forms.Button
        Me.cmdPen5 = New System.Windows.Forms.Button
        Me.cmdPen7 = New System.Windows.Forms.Button
        Me.cmdPen2 = New System.Windows.Forms.Button
        Me.cmdPen4 = New System.Windows.Forms.Button
        Me.cmdPen6 = New System.Windows.Forms.Button
        Me.cmdPen8 = New System.Windows.Forms.Button
        Me.cmdSwitch1 = New System.Windows.Forms.Button
        Me.cmdAlarm1 = New System.Windows.Forms.Button
        Me.cmdAlarm5 = New System.Windows.Forms.Button
        Me.cmdAlarm7 = New System.Windows.Forms.Button
        Me.cmdAlarm8 = New System.Windows.Forms.Button
        Me.cmdAlarm6 = New System.Windows.Forms.Button
        Me.cmdAlarm4 = New System.Windows.Forms.Button
        Me.cmdAlarm2 = New System.Windows.Forms.Button
        Me.cmdTagInfo1 = New System.Windows.Forms.Button
        Me.cmdTagInfo2 = New System.Windows.Forms.Button
        Me.cmdTagInfo3 = New System.Windows.Forms.Button
        Me.cmdTagInfo4 = New System.Windows.Forms.Button
        Me.cmdTagInfo5 = New System.Windows.Forms.Button
        Me.cmdTagInfo6 = New System.Windows.Forms.Button
        Me.cmdTagInfo7 = New System.Windows.Forms.Button
        Me.cmdTagInfo8 = New System.Windows.Forms.Button
        Me.cmdTagInfo01 = New System.Windows.Forms.Button
        Me.cmdTagInfo02 = New System.Windows.Forms.Button
        Me.cmdTagInfo03 = New System.Windows.Forms.Button
        Me.cmdTagInfo04 = New System.Windows.Forms.Button
        Me.cmdTagInfo08 = New System.Windows.Forms.Button
        Me.cmdTagInfo07 = New System.Windows.Forms.Button
        Me.cmdTagInfo06 = New System.Windows.Forms.Button
        Me.cmdTagInfo05 = New System.Windows.Forms.Button
        Me.cmdSwitch8 = New System.Windows.Forms.Button
        Me.cmdSwitch6 = New System.Windows.Forms.Button
        Me.cmdSwitch4 = New System.Windows.Forms.Button
        Me.cmdSwitch2 = New System.Windows.Forms.Button
        Me.cmdSwitch7 = New System.Windows.Forms.Button
        Me.cmdSwitch5 = New System.Windows.Forms.Button
        Me.cmdAlarm3 = New System.Windows.Forms.Button
        Me.cmdSwitch3 = New System.Windows.Forms.Button
        Me.cmdPaint = New System.Windows.Forms.Button
        Me.cmdOpenDB = New System.Windows.Forms.Button
        Me.btnPrevious2 = New System.Windows.Forms.Button
        Me.btnNext2 = New System.Windows.Forms.Button
        Me.btnLast2 = New System.Windows.Forms.Button
        Me.btnFirst2 = New System.Windows.Forms.Button
        Me.btnRollBack2 = New System.Windows.Forms.Button
        Me.btnAdd2 = New System.Windows.Forms.Button
        Me.btnUpdate2 = New System.Windows.Forms.Button
        Me.btnDel2 = New System.Windows.Forms.Button
        Me.btnCommit2 = New System.Windows.Forms.Button
        Me.btnQuery2 = New System.Windows.Forms.Button
        Me.btnPrevious1 = New System.Windows.Forms.Button
        Me.btnNext1 = New System.Windows.Forms.Button
        Me.btnLast1 = New System.Windows.Forms.Button
        Me.btnFirst1 = New System.Windows.Forms.Button
        Me.btnRollBack1 = New System.Windows.Forms.Button
        Me.btnAdd1 = New System.Windows.Forms.Button
        Me.btnUpdate1 = New System.Windows.Forms.Button
        Me.btnDel1 = New System.Windows.Forms.Button
        Me.btnCommit1 = New System.Windows.Forms.Button
        Me.btnQuery1 = New System.Windows.Forms.Button
        Me.btnTagHelp = New System.Windows.Forms.Button
        Me.btnRollBack = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.btnUpdate = New System.Windows.Forms.Button
        Me.btnDel = New System.Windows.Forms.Button
        Me.btnCommit = New System.Windows.Forms.Button
        Me.btnQuery = New System.Windows.Forms.Button
        Me.cmdMainSwitch = New System.Windows.Forms.Button
        Me.cmdAudioFile = New System.Windows.Forms.Button
        Me.cmdMainAlarm = New System.Windows.Forms.Button
        Me.lblDataR8 = New System.Windows.Forms.Label
        Me.lblDataR6 = New System.Windows.Forms.Label
        Me.lblDataR4 = New System.Windows.Forms.Label
        Me.lblDataR2 = New System.Windows.Forms.Label
        Me.lblDataR7 = New System.Windows.Forms.Label
        Me.lblDataR5 = New System.Windows.Forms.Label
        Me.lblDataR3 = New System.Windows.Forms.Label
        Me.lblDataR1 = New System.Windows.Forms.Label
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.StatusPolling = New System.Windows.Forms.ToolStripStatusLabel
        Me.StatusMessage = New System.Windows.Forms.ToolStripStatusLabel
        Me.ProgressBar1 = New System.Windows.Forms.ToolStripProgressBar
        Me.Status2 = New System.Windows.Forms.ToolStripStatusLabel
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SSTabMain = New System.Windows.Forms.TabControl
        Me.TabController = New System.Windows.Forms.TabPage
        Me.SSTabController = New System.Windows.Forms.TabControl
        Me.TabSystemInfo = New System.Windows.Forms.TabPage
        Me.grpLastShutdown = New System.Windows.Forms.GroupBox
        Me.lblLastShutTime = New System.Windows.Forms.Label
        Me.lblLastShutDate = New System.Windows.Forms.Label
        Me.lblTime = New System.Windows.Forms.Label
        Me.lblDate = New System.Windows.Forms.Label
        Me.grpTempProtectPoint = New System.Windows.Forms.GroupBox
        Me.TempProtectPointLowLabel = New System.Windows.Forms.Label
        Me.lblTPPHigh = New System.Windows.Forms.Label
        Me.lblProtectLowTemp = New System.Windows.Forms.Label
        Me.lblProtectHighTemp = New System.Windows.Forms.Label
        Me.GridCommRatio = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn65 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn66 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn67 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Label6 = New System.Windows.Forms.Label
        Me.grpBasicInfo = New System.Windows.Forms.GroupBox
        Me.lblFirmware = New System.Windows.Forms.Label
        Me.lblSerialNumber = New System.Windows.Forms.Label
        Me.lblInterTemp = New System.Windows.Forms.Label
        Me.FirmwareVersionLabel = New System.Windows.Forms.Label
        Me.SerialNoLabel = New System.Windows.Forms.Label
        Me.lblTemp = New System.Windows.Forms.Label
        Me.grpMisc = New System.Windows.Forms.GroupBox
        Me.ScanTimeFlagShortLabel = New System.Windows.Forms.Label
        Me.lblScanTimeFlag = New System.Windows.Forms.Label
        Me.lblPowerOnCount = New System.Windows.Forms.Label
        Me.lblPowerOnHour = New System.Windows.Forms.Label
        Me.lblScanCycleTime = New System.Windows.Forms.Label
        Me.lblDownloadNum = New System.Windows.Forms.Label
        Me.lblControllerFault = New System.Windows.Forms.Label
        Me.lblLCMCtrol = New System.Windows.Forms.Label
        Me.PowerOnCountShortLabel = New System.Windows.Forms.Label
        Me.PowerOnHourShortLabel = New System.Windows.Forms.Label
        Me.ScanCycleTimeShortLabel = New System.Windows.Forms.Label
        Me.DownloadNumShortLabel = New System.Windows.Forms.Label
        Me.ControllerFaultShortLabel = New System.Windows.Forms.Label
        Me.LcmShortLabel = New System.Windows.Forms.Label
        Me.grpHistTemp = New System.Windows.Forms.GroupBox
        Me.lblHisTempMax = New System.Windows.Forms.Label
        Me.lblHisTempMin = New System.Windows.Forms.Label
        Me.lblHistMaxTemp = New System.Windows.Forms.Label
        Me.lblHistMinTemp = New System.Windows.Forms.Label
        Me.grpSysStatus = New System.Windows.Forms.GroupBox
        Me.lblSysStatus2 = New System.Windows.Forms.Label
        Me.lblSysStatus1 = New System.Windows.Forms.Label
        Me.lblStatus2 = New System.Windows.Forms.Label
        Me.lblStatus1 = New System.Windows.Forms.Label
        Me.grpRedund = New System.Windows.Forms.GroupBox
        Me.lblRedunStatus = New System.Windows.Forms.Label
        Me.lblRedunSyncTime = New System.Windows.Forms.Label
        Me.lblRedunSelect = New System.Windows.Forms.Label
        Me.lblStatus = New System.Windows.Forms.Label
        Me.OverTempLabel = New System.Windows.Forms.Label
        Me.lblCond = New System.Windows.Forms.Label
        Me.TabTagName = New System.Windows.Forms.TabPage
        Me.SSTabTagName = New System.Windows.Forms.TabControl
        Me.TabCategory = New System.Windows.Forms.TabPage
        Me.grpSubClass = New System.Windows.Forms.GroupBox
        Me.SDesc = New System.Windows.Forms.TextBox
        Me.SubID = New System.Windows.Forms.TextBox
        Me.lblAlarmSDescChi = New System.Windows.Forms.Label
        Me.lblSubID = New System.Windows.Forms.Label
        Me.lblSubStatus = New System.Windows.Forms.Label
        Me.lblSubRecord = New System.Windows.Forms.Label
        Me.GridCategorySub = New System.Windows.Forms.DataGridView
        Me.grpMainClass = New System.Windows.Forms.GroupBox
        Me.lblNotes3 = New System.Windows.Forms.Label
        Me.lblNotes2 = New System.Windows.Forms.Label
        Me.lblNotes1 = New System.Windows.Forms.Label
        Me.lblNotes = New System.Windows.Forms.Label
        Me.btnImport = New System.Windows.Forms.Button
        Me.MDesc = New System.Windows.Forms.TextBox
        Me.MainID = New System.Windows.Forms.TextBox
        Me.lblAlarmMDescChi = New System.Windows.Forms.Label
        Me.lblMainID = New System.Windows.Forms.Label
        Me.lblMainStatus = New System.Windows.Forms.Label
        Me.lblMainRecord = New System.Windows.Forms.Label
        Me.GridCategoryMain = New System.Windows.Forms.DataGridView
        Me.TabTag = New System.Windows.Forms.TabPage
        Me.lblStatusTag = New System.Windows.Forms.Label
        Me.lblRecordTag = New System.Windows.Forms.Label
        Me.Category = New System.Windows.Forms.TextBox
        Me.lblCategory = New System.Windows.Forms.Label
        Me.Tags = New System.Windows.Forms.TextBox
        Me.lblTag = New System.Windows.Forms.Label
        Me.sAlias = New System.Windows.Forms.TextBox
        Me.lblAlias = New System.Windows.Forms.Label
        Me.lblSCateTag = New System.Windows.Forms.Label
        Me.cboSCateTag = New System.Windows.Forms.ComboBox
        Me.lblMCateTag = New System.Windows.Forms.Label
        Me.cboMCateTag = New System.Windows.Forms.ComboBox
        Me.btnPrevious = New System.Windows.Forms.Button
        Me.btnNext = New System.Windows.Forms.Button
        Me.btnLast = New System.Windows.Forms.Button
        Me.btnFirst = New System.Windows.Forms.Button
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.TabDigital = New System.Windows.Forms.TabPage
        Me.SSTabDigital = New System.Windows.Forms.TabControl
        Me.TabIO = New System.Windows.Forms.TabPage
        Me.lblDisplayDIO = New System.Windows.Forms.Label
        Me.cboDisplayDIO = New System.Windows.Forms.ComboBox
        Me.lblSCateDIO = New System.Windows.Forms.Label
        Me.cboSCateDIO = New System.Windows.Forms.ComboBox
        Me.lblMCateDIO = New System.Windows.Forms.Label
        Me.cboMCateDIO = New System.Windows.Forms.ComboBox
        Me.optOutputForceOn = New System.Windows.Forms.RadioButton
        Me.optInputForceOff = New System.Windows.Forms.RadioButton
        Me.optOutputForceOff = New System.Windows.Forms.RadioButton
        Me.optInputForceOn = New System.Windows.Forms.RadioButton
        Me.optOutput = New System.Windows.Forms.RadioButton
        Me.optInput = New System.Windows.Forms.RadioButton
        Me.GridDigitalDisplay = New System.Windows.Forms.DataGridView
        Me.SubGridColumn0 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SubGridColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SubGridColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SubGridColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SubGridColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SubGridColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SubGridColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SubGridColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SubGridColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SubGridColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SubGridColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SubGridColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SubGridColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SubGridColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SubGridColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SubGridColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SubGridColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TabFlag = New System.Windows.Forms.TabPage
        Me.lblDisplayDFlag = New System.Windows.Forms.Label
        Me.cboDisplayDFlag = New System.Windows.Forms.ComboBox
        Me.lblSCateDFlag = New System.Windows.Forms.Label
        Me.cboSCateDFlag = New System.Windows.Forms.ComboBox
        Me.lblMCateDFlag = New System.Windows.Forms.Label
        Me.cboMCateDFlag = New System.Windows.Forms.ComboBox
        Me.GridDigitalFlagDisplay = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.optFlagBottom = New System.Windows.Forms.RadioButton
        Me.optFlagTop = New System.Windows.Forms.RadioButton
        Me.TabMisc = New System.Windows.Forms.TabPage
        Me.GridShiftRegister = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn20 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn21 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn22 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn23 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn24 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Label12 = New System.Windows.Forms.Label
        Me.TabAnalog = New System.Windows.Forms.TabPage
        Me.SSTabAnalog = New System.Windows.Forms.TabControl
        Me.TabAnalogIO = New System.Windows.Forms.TabPage
        Me.cboUnit2 = New System.Windows.Forms.ComboBox
        Me.cboUnit1 = New System.Windows.Forms.ComboBox
        Me.GridAIQ = New System.Windows.Forms.DataGridView
        Me.cTag = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cValue = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cUnit = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.lblDisplayAIO = New System.Windows.Forms.Label
        Me.cboDisplayAIO = New System.Windows.Forms.ComboBox
        Me.lblSCateAIO = New System.Windows.Forms.Label
        Me.cboSCateAIO = New System.Windows.Forms.ComboBox
        Me.lblMCateAIO = New System.Windows.Forms.Label
        Me.cboMCateAIO = New System.Windows.Forms.ComboBox
        Me.lblFormat1 = New System.Windows.Forms.Label
        Me.cboFormat1 = New System.Windows.Forms.ComboBox
        Me.optAnalogOutput = New System.Windows.Forms.RadioButton
        Me.optAnalogInput = New System.Windows.Forms.RadioButton
        Me.GridAnalogDisplay = New System.Windows.Forms.DataGridView
        Me.C00 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.C01 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.C02 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.C03 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.C04 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.C05 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.C06 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.C07 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.C08 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.C09 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.C0A = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.C0B = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.C0C = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.C0D = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.C0E = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.C0F = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.C0G = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.C0H = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TabAnalogFlag = New System.Windows.Forms.TabPage
        Me.lblDisplayAFlag = New System.Windows.Forms.Label
        Me.cboDisplayAFlag = New System.Windows.Forms.ComboBox
        Me.lblSCateAFlag = New System.Windows.Forms.Label
        Me.cboSCateAFlag = New System.Windows.Forms.ComboBox
        Me.lblMCateAFlag = New System.Windows.Forms.Label
        Me.cboMCateAFlag = New System.Windows.Forms.ComboBox
        Me.lblFormat2 = New System.Windows.Forms.Label
        Me.cboFormat2 = New System.Windows.Forms.ComboBox
        Me.GridAnalogFlagDisplay = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn49 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn50 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn51 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn52 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn53 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn54 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn55 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn56 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn57 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn58 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn59 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn60 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn61 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn62 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn63 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn64 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.optAnalogFlagBottom = New System.Windows.Forms.RadioButton
        Me.optAnalogFlagTop = New System.Windows.Forms.RadioButton
        Me.TabCateAllTags = New System.Windows.Forms.TabPage
        Me.lblAllTagsAFlag = New System.Windows.Forms.Label
        Me.lblAllTagsAQ = New System.Windows.Forms.Label
        Me.lblAllTagsAI = New System.Windows.Forms.Label
        Me.GridTagAFlag = New System.Windows.Forms.DataGridView
        Me.TagAFlag = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ValueAFlag = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AliasAFlag = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IndexAFlag = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GridTagAQ = New System.Windows.Forms.DataGridView
        Me.TagAQ = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ValueAQ = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AliasAQ = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IndexAQ = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.lblAllTagsDFlag = New System.Windows.Forms.Label
        Me.lblAllTagsDQ = New System.Windows.Forms.Label
        Me.lblAllTagsDI = New System.Windows.Forms.Label
        Me.GridTagAI = New System.Windows.Forms.DataGridView
        Me.TagAI = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ValueAI = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AliasAI = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IndexAI = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GridTagDFlag = New System.Windows.Forms.DataGridView
        Me.TagDFlag = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ValueDFlag = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AliasDFlag = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IndexDFlag = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GridTagDQ = New System.Windows.Forms.DataGridView
        Me.TagDQ = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ValueDQ = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AliasDQ = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IndexDQ = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.lblSCateAllTags = New System.Windows.Forms.Label
        Me.cboSCateAllTags = New System.Windows.Forms.ComboBox
        Me.lblMCateAllTags = New System.Windows.Forms.Label
        Me.cboMCateAllTags = New System.Windows.Forms.ComboBox
        Me.GridTagDI = New System.Windows.Forms.DataGridView
        Me.TagDI = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ValueDI = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AliasDI = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IndexDI = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TabFunBlock = New System.Windows.Forms.TabPage
        Me.GridFunBlock = New System.Windows.Forms.DataGridView
        Me.FBC1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FBC2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FBC3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FBC4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FBC5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FBC8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FBC9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FBC10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FBC11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.cboFormat3 = New System.Windows.Forms.ComboBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.txtDigital = New System.Windows.Forms.TextBox
        Me.txtAnalog = New System.Windows.Forms.TextBox
        Me.optFunBlock16 = New System.Windows.Forms.RadioButton
        Me.optFunBlock15 = New System.Windows.Forms.RadioButton
        Me.optFunBlock14 = New System.Windows.Forms.RadioButton
        Me.optFunBlock12 = New System.Windows.Forms.RadioButton
        Me.optFunBlock13 = New System.Windows.Forms.RadioButton
        Me.optFunBlock11 = New System.Windows.Forms.RadioButton
        Me.optFunBlock10 = New System.Windows.Forms.RadioButton
        Me.optFunBlock9 = New System.Windows.Forms.RadioButton
        Me.optFunBlock8 = New System.Windows.Forms.RadioButton
        Me.optFunBlock7 = New System.Windows.Forms.RadioButton
        Me.optFunBlock6 = New System.Windows.Forms.RadioButton
        Me.optFunBlock4 = New System.Windows.Forms.RadioButton
        Me.optFunBlock5 = New System.Windows.Forms.RadioButton
        Me.optFunBlock3 = New System.Windows.Forms.RadioButton
        Me.optFunBlock2 = New System.Windows.Forms.RadioButton
        Me.optFunBlock1 = New System.Windows.Forms.RadioButton
        Me.TabDatabase = New System.Windows.Forms.TabPage
        Me.lblDisplayDB = New System.Windows.Forms.Label
        Me.cboDisplayDB = New System.Windows.Forms.ComboBox
        Me.lblSCateDB = New System.Windows.Forms.Label
        Me.cboSCateDB = New System.Windows.Forms.ComboBox
        Me.lblMCateDB = New System.Windows.Forms.Label
        Me.cboMCateDB = New System.Windows.Forms.ComboBox
        Me.grpInterval = New System.Windows.Forms.GroupBox
        Me.txtInterval = New System.Windows.Forms.TextBox
        Me.cboInterval = New System.Windows.Forms.ComboBox
        Me.grpHexDec = New System.Windows.Forms.GroupBox
        Me.cboFormatDB = New System.Windows.Forms.ComboBox
        Me.lblSelection = New System.Windows.Forms.Label
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.cboDBFirmware = New System.Windows.Forms.ComboBox
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.cboDBSNum = New System.Windows.Forms.ComboBox
        Me.GridDatabase = New System.Windows.Forms.DataGridView
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.cboDBProtocol = New System.Windows.Forms.ComboBox
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.cboDBSettings = New System.Windows.Forms.ComboBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.cboDBStatus = New System.Windows.Forms.ComboBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.cboDBID = New System.Windows.Forms.ComboBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.cboDBCOM = New System.Windows.Forms.ComboBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.cboDBDayTo = New System.Windows.Forms.ComboBox
        Me.cboDBMonthTo = New System.Windows.Forms.ComboBox
        Me.cboDBYearTo = New System.Windows.Forms.ComboBox
        Me.cboDBMinTo = New System.Windows.Forms.ComboBox
        Me.cboDBHourTo = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cboDBMinFrom = New System.Windows.Forms.ComboBox
        Me.cboDBHourFrom = New System.Windows.Forms.ComboBox
        Me.cboDBDayFrom = New System.Windows.Forms.ComboBox
        Me.cboDBMonthFrom = New System.Windows.Forms.ComboBox
        Me.cboDBYearFrom = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.MenuSelection = New System.Windows.Forms.ToolStripMenuItem
        Me.ItemSysInfo = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ItemDigital = New System.Windows.Forms.ToolStripMenuItem
        Me.ItemDIO = New System.Windows.Forms.ToolStripMenuItem
        Me.ItemI1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ItemI2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ItemI3 = New System.Windows.Forms.ToolStripMenuItem
        Me.ItemI4 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.ItemO1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ItemO2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.ItemIFOn1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ItemIFOn2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ItemIFOn3 = New System.Windows.Forms.ToolStripMenuItem
        Me.ItemIFOn4 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.ItemIFOff1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ItemIFOff2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ItemIFOff3 = New System.Windows.Forms.ToolStripMenuItem
        Me.ItemIFOff4 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.ItemOFOn1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ItemOFOn2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.ItemOFOff1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ItemOFOff2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ItemDFlag = New System.Windows.Forms.ToolStripMenuItem
        Me.ItemM1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ItemM2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ItemM3 = New System.Windows.Forms.ToolStripMenuItem
        Me.ItemM4 = New System.Windows.Forms.ToolStripMenuItem
        Me.ItemM5 = New System.Windows.Forms.ToolStripMenuItem
        Me.ItemM6 = New System.Windows.Forms.ToolStripMenuItem
        Me.ItemM7 = New System.Windows.Forms.ToolStripMenuItem
        Me.ItemM8 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ItemMisc = New System.Windows.Forms.ToolStripMenuItem
        Me.ItemShiftRegisters = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.ItemAnalog = New System.Windows.Forms.ToolStripMenuItem
        Me.ItemAIO = New System.Windows.Forms.ToolStripMenuItem
        Me.ItemAI = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator
        Me.ItemAO = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator
        Me.ItemAFlag = New System.Windows.Forms.ToolStripMenuItem
        Me.ItemAM1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ItemAM2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ItemAM3 = New System.Windows.Forms.ToolStripMenuItem
        Me.ItemAM4 = New System.Windows.Forms.ToolStripMenuItem
        Me.ItemAM5 = New System.Windows.Forms.ToolStripMenuItem
        Me.ItemAM6 = New System.Windows.Forms.ToolStripMenuItem
        Me.ItemAM7 = New System.Windows.Forms.ToolStripMenuItem
        Me.ItemAM8 = New System.Windows.Forms.ToolStripMenuItem
        Me.lblRecords = New System.Windows.Forms.Label
        Me.TabHistTrend = New System.Windows.Forms.TabPage
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.AxChartSpace1 = New AxOWC11.AxChartSpace
        Me.GroupBox14 = New System.Windows.Forms.GroupBox
        Me.cboFirmware = New System.Windows.Forms.ComboBox
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.cboProtocol = New System.Windows.Forms.ComboBox
        Me.GroupBox12 = New System.Windows.Forms.GroupBox
        Me.cboSettings = New System.Windows.Forms.ComboBox
        Me.GroupBox13 = New System.Windows.Forms.GroupBox
        Me.cboStatus = New System.Windows.Forms.ComboBox
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.optLine = New System.Windows.Forms.RadioButton
        Me.optColumn = New System.Windows.Forms.RadioButton
        Me.GroupBox23 = New System.Windows.Forms.GroupBox
        Me.cboSNum = New System.Windows.Forms.ComboBox
        Me.GroupBox22 = New System.Windows.Forms.GroupBox
        Me.lblPen8 = New System.Windows.Forms.Label
        Me.lblPen7 = New System.Windows.Forms.Label
        Me.lblPen6 = New System.Windows.Forms.Label
        Me.lblPen5 = New System.Windows.Forms.Label
        Me.lblPen4 = New System.Windows.Forms.Label
        Me.lblPen3 = New System.Windows.Forms.Label
        Me.lblPen2 = New System.Windows.Forms.Label
        Me.lblPen1 = New System.Windows.Forms.Label
        Me.GroupBox17 = New System.Windows.Forms.GroupBox
        Me.lblDisplay = New System.Windows.Forms.Label
        Me.Length120Option = New System.Windows.Forms.RadioButton
        Me.Length90Option = New System.Windows.Forms.RadioButton
        Me.Length60Option = New System.Windows.Forms.RadioButton
        Me.Label7 = New System.Windows.Forms.Label
        Me.Length30Option = New System.Windows.Forms.RadioButton
        Me.hscDisplay = New System.Windows.Forms.HScrollBar
        Me.GroupBox18 = New System.Windows.Forms.GroupBox
        Me.cboID = New System.Windows.Forms.ComboBox
        Me.GroupBox19 = New System.Windows.Forms.GroupBox
        Me.cboCOM = New System.Windows.Forms.ComboBox
        Me.GroupBox20 = New System.Windows.Forms.GroupBox
        Me.cboHourTo = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.cboDayTo = New System.Windows.Forms.ComboBox
        Me.cboMonthTo = New System.Windows.Forms.ComboBox
        Me.cboYearTo = New System.Windows.Forms.ComboBox
        Me.cboMinTo = New System.Windows.Forms.ComboBox
        Me.GroupBox21 = New System.Windows.Forms.GroupBox
        Me.cboHourFrom = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.cboMinFrom = New System.Windows.Forms.ComboBox
        Me.cboDayFrom = New System.Windows.Forms.ComboBox
        Me.cboMonthFrom = New System.Windows.Forms.ComboBox
        Me.cboYearFrom = New System.Windows.Forms.ComboBox
        Me.TabRTTrend = New System.Windows.Forms.TabPage
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblRTStatusII = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblRTStatus = New System.Windows.Forms.Label
        Me.grpPen8 = New System.Windows.Forms.GroupBox
        Me.AxChartPen8 = New AxOWC11.AxChartSpace
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.lblLowL8 = New System.Windows.Forms.Label
        Me.lblLowR8 = New System.Windows.Forms.Label
        Me.lblHighL8 = New System.Windows.Forms.Label
        Me.lblHighR8 = New System.Windows.Forms.Label
        Me.PenV8 = New System.Windows.Forms.Panel
        Me.Pen89 = New System.Windows.Forms.Panel
        Me.lblPercentR8 = New System.Windows.Forms.Label
        Me.lblPercentL8 = New System.Windows.Forms.Label
        Me.Pen80 = New System.Windows.Forms.Panel
        Me.Pen81 = New System.Windows.Forms.Panel
        Me.Pen82 = New System.Windows.Forms.Panel
        Me.Pen83 = New System.Windows.Forms.Panel
        Me.Pen84 = New System.Windows.Forms.Panel
        Me.Pen85 = New System.Windows.Forms.Panel
        Me.Pen86 = New System.Windows.Forms.Panel
        Me.Pen87 = New System.Windows.Forms.Panel
        Me.Pen88 = New System.Windows.Forms.Panel
        Me.lblValL8 = New System.Windows.Forms.Label
        Me.lblValR8 = New System.Windows.Forms.Label
        Me.lblMaxL8 = New System.Windows.Forms.Label
        Me.lblMaxR8 = New System.Windows.Forms.Label
        Me.lblDataL8 = New System.Windows.Forms.Label
        Me.grpPen6 = New System.Windows.Forms.GroupBox
        Me.AxChartPen6 = New AxOWC11.AxChartSpace
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.lblLowL6 = New System.Windows.Forms.Label
        Me.lblLowR6 = New System.Windows.Forms.Label
        Me.lblHighL6 = New System.Windows.Forms.Label
        Me.lblHighR6 = New System.Windows.Forms.Label
        Me.PenV6 = New System.Windows.Forms.Panel
        Me.Pen69 = New System.Windows.Forms.Panel
        Me.lblPercentR6 = New System.Windows.Forms.Label
        Me.lblPercentL6 = New System.Windows.Forms.Label
        Me.Pen60 = New System.Windows.Forms.Panel
        Me.Pen61 = New System.Windows.Forms.Panel
        Me.Pen62 = New System.Windows.Forms.Panel
        Me.Pen63 = New System.Windows.Forms.Panel
        Me.Pen64 = New System.Windows.Forms.Panel
        Me.Pen65 = New System.Windows.Forms.Panel
        Me.Pen66 = New System.Windows.Forms.Panel
        Me.Pen67 = New System.Windows.Forms.Panel
        Me.Pen68 = New System.Windows.Forms.Panel
        Me.lblValL6 = New System.Windows.Forms.Label
        Me.lblValR6 = New System.Windows.Forms.Label
        Me.lblMaxL6 = New System.Windows.Forms.Label
        Me.lblMaxR6 = New System.Windows.Forms.Label
        Me.lblDataL6 = New System.Windows.Forms.Label
        Me.grpPen4 = New System.Windows.Forms.GroupBox
        Me.AxChartPen4 = New AxOWC11.AxChartSpace
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.lblLowL4 = New System.Windows.Forms.Label
        Me.lblLowR4 = New System.Windows.Forms.Label
        Me.lblHighL4 = New System.Windows.Forms.Label
        Me.lblHighR4 = New System.Windows.Forms.Label
        Me.PenV4 = New System.Windows.Forms.Panel
        Me.Pen49 = New System.Windows.Forms.Panel
        Me.lblPercentR4 = New System.Windows.Forms.Label
        Me.lblPercentL4 = New System.Windows.Forms.Label
        Me.Pen40 = New System.Windows.Forms.Panel
        Me.Pen41 = New System.Windows.Forms.Panel
        Me.Pen42 = New System.Windows.Forms.Panel
        Me.Pen43 = New System.Windows.Forms.Panel
        Me.Pen44 = New System.Windows.Forms.Panel
        Me.Pen45 = New System.Windows.Forms.Panel
        Me.Pen46 = New System.Windows.Forms.Panel
        Me.Pen47 = New System.Windows.Forms.Panel
        Me.Pen48 = New System.Windows.Forms.Panel
        Me.lblValL4 = New System.Windows.Forms.Label
        Me.lblValR4 = New System.Windows.Forms.Label
        Me.lblMaxL4 = New System.Windows.Forms.Label
        Me.lblMaxR4 = New System.Windows.Forms.Label
        Me.lblDataL4 = New System.Windows.Forms.Label
        Me.grpPen2 = New System.Windows.Forms.GroupBox
        Me.AxChartPen2 = New AxOWC11.AxChartSpace
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lblLowL2 = New System.Windows.Forms.Label
        Me.lblLowR2 = New System.Windows.Forms.Label
        Me.lblHighL2 = New System.Windows.Forms.Label
        Me.lblHighR2 = New System.Windows.Forms.Label
        Me.PenV2 = New System.Windows.Forms.Panel
        Me.Pen29 = New System.Windows.Forms.Panel
        Me.lblPercentR2 = New System.Windows.Forms.Label
        Me.lblPercentL2 = New System.Windows.Forms.Label
        Me.Pen20 = New System.Windows.Forms.Panel
        Me.Pen21 = New System.Windows.Forms.Panel
        Me.Pen22 = New System.Windows.Forms.Panel
        Me.Pen23 = New System.Windows.Forms.Panel
        Me.Pen24 = New System.Windows.Forms.Panel
        Me.Pen25 = New System.Windows.Forms.Panel
        Me.Pen26 = New System.Windows.Forms.Panel
        Me.Pen27 = New System.Windows.Forms.Panel
        Me.Pen28 = New System.Windows.Forms.Panel
        Me.lblValL2 = New System.Windows.Forms.Label
        Me.lblValR2 = New System.Windows.Forms.Label
        Me.lblMaxL2 = New System.Windows.Forms.Label
        Me.lblMaxR2 = New System.Windows.Forms.Label
        Me.lblDataL2 = New System.Windows.Forms.Label
        Me.grpPen7 = New System.Windows.Forms.GroupBox
        Me.AxChartPen7 = New AxOWC11.AxChartSpace
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.lblLowL7 = New System.Windows.Forms.Label
        Me.lblLowR7 = New System.Windows.Forms.Label
        Me.lblHighL7 = New System.Windows.Forms.Label
        Me.lblHighR7 = New System.Windows.Forms.Label
        Me.PenV7 = New System.Windows.Forms.Panel
        Me.Pen79 = New System.Windows.Forms.Panel
        Me.lblPercentR7 = New System.Windows.Forms.Label
        Me.lblPercentL7 = New System.Windows.Forms.Label
        Me.Pen70 = New System.Windows.Forms.Panel
        Me.Pen71 = New System.Windows.Forms.Panel
        Me.Pen72 = New System.Windows.Forms.Panel
        Me.Pen73 = New System.Windows.Forms.Panel
        Me.Pen74 = New System.Windows.Forms.Panel
        Me.Pen75 = New System.Windows.Forms.Panel
        Me.Pen76 = New System.Windows.Forms.Panel
        Me.Pen77 = New System.Windows.Forms.Panel
        Me.Pen78 = New System.Windows.Forms.Panel
        Me.lblValL7 = New System.Windows.Forms.Label
        Me.lblValR7 = New System.Windows.Forms.Label
        Me.lblMaxL7 = New System.Windows.Forms.Label
        Me.lblMaxR7 = New System.Windows.Forms.Label
        Me.lblDataL7 = New System.Windows.Forms.Label
        Me.grpPen5 = New System.Windows.Forms.GroupBox
        Me.AxChartPen5 = New AxOWC11.AxChartSpace
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.lblLowL5 = New System.Windows.Forms.Label
        Me.lblLowR5 = New System.Windows.Forms.Label
        Me.lblHighL5 = New System.Windows.Forms.Label
        Me.lblHighR5 = New System.Windows.Forms.Label
        Me.PenV5 = New System.Windows.Forms.Panel
        Me.Pen59 = New System.Windows.Forms.Panel
        Me.lblPercentR5 = New System.Windows.Forms.Label
        Me.lblPercentL5 = New System.Windows.Forms.Label
        Me.Pen50 = New System.Windows.Forms.Panel
        Me.Pen51 = New System.Windows.Forms.Panel
        Me.Pen52 = New System.Windows.Forms.Panel
        Me.Pen53 = New System.Windows.Forms.Panel
        Me.Pen54 = New System.Windows.Forms.Panel
        Me.Pen55 = New System.Windows.Forms.Panel
        Me.Pen56 = New System.Windows.Forms.Panel
        Me.Pen57 = New System.Windows.Forms.Panel
        Me.Pen58 = New System.Windows.Forms.Panel
        Me.lblValL5 = New System.Windows.Forms.Label
        Me.lblValR5 = New System.Windows.Forms.Label
        Me.lblMaxL5 = New System.Windows.Forms.Label
        Me.lblMaxR5 = New System.Windows.Forms.Label
        Me.lblDataL5 = New System.Windows.Forms.Label
        Me.grpPen3 = New System.Windows.Forms.GroupBox
        Me.AxChartPen3 = New AxOWC11.AxChartSpace
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.lblLowL3 = New System.Windows.Forms.Label
        Me.lblLowR3 = New System.Windows.Forms.Label
        Me.lblHighL3 = New System.Windows.Forms.Label
        Me.lblHighR3 = New System.Windows.Forms.Label
        Me.PenV3 = New System.Windows.Forms.Panel
        Me.PenPanel39 = New System.Windows.Forms.Panel
        Me.PenPanel30 = New System.Windows.Forms.Panel
        Me.PenPanel31 = New System.Windows.Forms.Panel
        Me.PenPanel32 = New System.Windows.Forms.Panel
        Me.PenPanel33 = New System.Windows.Forms.Panel
        Me.PenPanel34 = New System.Windows.Forms.Panel
        Me.PenPanel35 = New System.Windows.Forms.Panel
        Me.PenPanel36 = New System.Windows.Forms.Panel
        Me.PenPanel37 = New System.Windows.Forms.Panel
        Me.PenPanel38 = New System.Windows.Forms.Panel
        Me.lblPercentR3 = New System.Windows.Forms.Label
        Me.lblPercentL3 = New System.Windows.Forms.Label
        Me.lblValL3 = New System.Windows.Forms.Label
        Me.lblValR3 = New System.Windows.Forms.Label
        Me.lblMaxL3 = New System.Windows.Forms.Label
        Me.lblMaxR3 = New System.Windows.Forms.Label
        Me.lblDataL3 = New System.Windows.Forms.Label
        Me.grpPen1 = New System.Windows.Forms.GroupBox
        Me.AxChartPen1 = New AxOWC11.AxChartSpace
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblLowL1 = New System.Windows.Forms.Label
        Me.lblLowR1 = New System.Windows.Forms.Label
        Me.lblHighL1 = New System.Windows.Forms.Label
        Me.lblHighR1 = New System.Windows.Forms.Label
        Me.PenV1 = New System.Windows.Forms.Panel
        Me.Pen19 = New System.Windows.Forms.Panel
        Me.lblPercentR1 = New System.Windows.Forms.Label
        Me.lblPercentL1 = New System.Windows.Forms.Label
        Me.Pen10 = New System.Windows.Forms.Panel
        Me.Pen11 = New System.Windows.Forms.Panel
        Me.Pen12 = New System.Windows.Forms.Panel
        Me.Pen13 = New System.Windows.Forms.Panel
        Me.Pen14 = New System.Windows.Forms.Panel
        Me.Pen15 = New System.Windows.Forms.Panel
        Me.Pen16 = New System.Windows.Forms.Panel
        Me.Pen17 = New System.Windows.Forms.Panel
        Me.Pen18 = New System.Windows.Forms.Panel
        Me.lblValL1 = New System.Windows.Forms.Label
        Me.lblValR1 = New System.Windows.Forms.Label
        Me.lblMaxL1 = New System.Windows.Forms.Label
        Me.lblMaxR1 = New System.Windows.Forms.Label
        Me.lblDataL1 = New System.Windows.Forms.Label
        Me.Image16 = New System.Windows.Forms.ImageList(Me.components)
        Me.TimerMonitor = New System.Windows.Forms.Timer(Me.components)
        Me.TimerDisplay = New System.Windows.Forms.Timer(Me.components)
        Me.TimerRealTime = New System.Windows.Forms.Timer(Me.components)
        Me.TimerAlarm = New System.Windows.Forms.Timer(Me.components)
        Me.OpenAudioFile = New System.Windows.Forms.OpenFileDialog
        Me.OpenCategoryFile = New System.Windows.Forms.OpenFileDialog
        Me.OpenDatabaseFile = New System.Windows.Forms.OpenFileDialog
        Me.StatusStrip1.SuspendLayout()
        Me.SSTabMain.SuspendLayout()
        Me.TabController.SuspendLayout()
        Me.SSTabController.SuspendLayout()
        Me.TabSystemInfo.SuspendLayout()
        Me.grpLastShutdown.SuspendLayout()
        Me.grpTempProtectPoint.SuspendLayout()
        CType(Me.GridCommRatio, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpBasicInfo.SuspendLayout()
        Me.grpMisc.SuspendLayout()
        Me.grpHistTemp.SuspendLayout()
        Me.grpSysStatus.SuspendLayout()
        Me.grpRedund.SuspendLayout()
        Me.TabTagName.SuspendLayout()
        Me.SSTabTagName.SuspendLayout()
        Me.TabCategory.SuspendLayout()
        Me.grpSubClass.SuspendLayout()
        CType(Me.GridCategorySub, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpMainClass.SuspendLayout()
        CType(Me.GridCategoryMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabTag.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabDigital.SuspendLayout()
        Me.SSTabDigital.SuspendLayout()
        Me.TabIO.SuspendLayout()
        CType(Me.GridDigitalDisplay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabFlag.SuspendLayout()
        CType(Me.GridDigitalFlagDisplay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabMisc.SuspendLayout()
        CType(Me.GridShiftRegister, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabAnalog.SuspendLayout()
        Me.SSTabAnalog.SuspendLayout()
        Me.TabAnalogIO.SuspendLayout()
        CType(Me.GridAIQ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridAnalogDisplay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabAnalogFlag.SuspendLayout()
        CType(Me.GridAnalogFlagDisplay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabCateAllTags.SuspendLayout()
        CType(Me.GridTagAFlag, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridTagAQ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridTagAI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridTagDFlag, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridTagDQ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridTagDI, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabFunBlock.SuspendLayout()
        CType(Me.GridFunBlock, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabDatabase.SuspendLayout()
        Me.grpInterval.SuspendLayout()
        Me.grpHexDec.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        CType(Me.GridDatabase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.TabHistTrend.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxChartSpace1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox23.SuspendLayout()
        Me.GroupBox22.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        Me.GroupBox20.SuspendLayout()
        Me.GroupBox21.SuspendLayout()
        Me.TabRTTrend.SuspendLayout()
        Me.grpPen8.SuspendLayout()
        CType(Me.AxChartPen8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel8.SuspendLayout()
        Me.grpPen6.SuspendLayout()
        CType(Me.AxChartPen6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        Me.grpPen4.SuspendLayout()
        CType(Me.AxChartPen4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.grpPen2.SuspendLayout()
        CType(Me.AxChartPen2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.grpPen7.SuspendLayout()
        CType(Me.AxChartPen7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel7.SuspendLayout()
        Me.grpPen5.SuspendLayout()
        CType(Me.AxChartPen5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        Me.grpPen3.SuspendLayout()
        CType(Me.AxChartPen3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.grpPen1.SuspendLayout()
        CType(Me.AxChartPen1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdDBStop
        '
        Me.cmdDBStop.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDBStop.Font = New System.Drawing.Font("新細明體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDBStop.Image = CType(resources.GetObject("cmdDBStop.Image"), System.Drawing.Image)
        Me.cmdDBStop.Location = New System.Drawing.Point(10, 79)
        Me.cmdDBStop.Name = "cmdDBStop"
        Me.cmdDBStop.Size = New System.Drawing.Size(33, 33)
        Me.cmdDBStop.TabIndex = 99
        Me.ToolTip1.SetToolTip(Me.cmdDBStop, "Stop inserting data into Database")
        Me.cmdDBStop.UseVisualStyleBackColor = False
        '
        'cmdDBWrite
        '
        Me.cmdDBWrite.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDBWrite.Font = New System.Drawing.Font("新細明體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDBWrite.Image = CType(resources.GetObject("cmdDBWrite.Image"), System.Drawing.Image)
        Me.cmdDBWrite.Location = New System.Drawing.Point(43, 79)
        Me.cmdDBWrite.Name = "cmdDBWrite"
        Me.cmdDBWrite.Size = New System.Drawing.Size(33, 33)
        Me.cmdDBWrite.TabIndex = 98
        Me.ToolTip1.SetToolTip(Me.cmdDBWrite, "Insert data into Database")
        Me.cmdDBWrite.UseVisualStyleBackColor = False
        '
        'cmdExcel
        '
        Me.cmdExcel.Image = CType(resources.GetObject("cmdExcel.Image"), System.Drawing.Image)
        Me.cmdExcel.Location = New System.Drawing.Point(76, 126)
        Me.cmdExcel.Name = "cmdExcel"
        Me.cmdExcel.Size = New System.Drawing.Size(33, 33)
        Me.cmdExcel.TabIndex = 93
        Me.ToolTip1.SetToolTip(Me.cmdExcel, "Export data to Excel")
        Me.cmdExcel.UseVisualStyleBackColor = True
        '
        'cmdDelete
        '
        Me.cmdDelete.Image = CType(resources.GetObject("cmdDelete.Image"), System.Drawing.Image)
        Me.cmdDelete.Location = New System.Drawing.Point(43, 126)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(33, 33)
        Me.cmdDelete.TabIndex = 92
        Me.ToolTip1.SetToolTip(Me.cmdDelete, "Delete")
        Me.cmdDelete.UseVisualStyleBackColor = True
        '
        'cmdQuery
        '
        Me.cmdQuery.Image = CType(resources.GetObject("cmdQuery.Image"), System.Drawing.Image)
        Me.cmdQuery.Location = New System.Drawing.Point(10, 126)
        Me.cmdQuery.Name = "cmdQuery"
        Me.cmdQuery.Size = New System.Drawing.Size(33, 33)
        Me.cmdQuery.TabIndex = 91
        Me.ToolTip1.SetToolTip(Me.cmdQuery, "Query")
        Me.cmdQuery.UseVisualStyleBackColor = True
        '
        'cmdSetPens
        '
        Me.cmdSetPens.Location = New System.Drawing.Point(361, 30)
        Me.cmdSetPens.Name = "cmdSetPens"
        Me.cmdSetPens.Size = New System.Drawing.Size(23, 23)
        Me.cmdSetPens.TabIndex = 122
        Me.cmdSetPens.Text = ".."
        Me.ToolTip1.SetToolTip(Me.cmdSetPens, "Set pens")
        Me.cmdSetPens.UseVisualStyleBackColor = True
        '
        'cmdPen1
        '
        Me.cmdPen1.Image = CType(resources.GetObject("cmdPen1.Image"), System.Drawing.Image)
        Me.cmdPen1.Location = New System.Drawing.Point(30, 89)
        Me.cmdPen1.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdPen1.Name = "cmdPen1"
        Me.cmdPen1.Size = New System.Drawing.Size(20, 20)
        Me.cmdPen1.TabIndex = 177
        Me.ToolTip1.SetToolTip(Me.cmdPen1, "Settings of Pen1")
        Me.cmdPen1.UseVisualStyleBackColor = True
        '
        'cmdPen3
        '
        Me.cmdPen3.Image = CType(resources.GetObject("cmdPen3.Image"), System.Drawing.Image)
        Me.cmdPen3.Location = New System.Drawing.Point(31, 89)
        Me.cmdPen3.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdPen3.Name = "cmdPen3"
        Me.cmdPen3.Size = New System.Drawing.Size(20, 20)
        Me.cmdPen3.TabIndex = 177
        Me.ToolTip1.SetToolTip(Me.cmdPen3, "Settings of Pen3")
        Me.cmdPen3.UseVisualStyleBackColor = True
        '
        'cmdPen5
        '
        Me.cmdPen5.Image = CType(resources.GetObject("cmdPen5.Image"), System.Drawing.Image)
        Me.cmdPen5.Location = New System.Drawing.Point(31, 89)
        Me.cmdPen5.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdPen5.Name = "cmdPen5"
        Me.cmdPen5.Size = New System.Drawing.Size(20, 20)
        Me.cmdPen5.TabIndex = 177
        Me.ToolTip1.SetToolTip(Me.cmdPen5, "Settings of Pen5")
        Me.cmdPen5.UseVisualStyleBackColor = True
        '
        'cmdPen7
        '
        Me.cmdPen7.Image = CType(resources.GetObject("cmdPen7.Image"), System.Drawing.Image)
        Me.cmdPen7.Location = New System.Drawing.Point(31, 89)
        Me.cmdPen7.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdPen7.Name = "cmdPen7"
        Me.cmdPen7.Size = New System.Drawing.Size(20, 20)
        Me.cmdPen7.TabIndex = 177
        Me.ToolTip1.SetToolTip(Me.cmdPen7, "Settings of Pen7")
        Me.cmdPen7.UseVisualStyleBackColor = True
        '
        'cmdPen2
        '
        Me.cmdPen2.Image = CType(resources.GetObject("cmdPen2.Image"), System.Drawing.Image)
        Me.cmdPen2.Location = New System.Drawing.Point(31, 89)
        Me.cmdPen2.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdPen2.Name = "cmdPen2"
        Me.cmdPen2.Size = New System.Drawing.Size(20, 20)
        Me.cmdPen2.TabIndex = 178
        Me.ToolTip1.SetToolTip(Me.cmdPen2, "Settings of Pen2")
        Me.cmdPen2.UseVisualStyleBackColor = True
        '
        'cmdPen4
        '
        Me.cmdPen4.Image = CType(resources.GetObject("cmdPen4.Image"), System.Drawing.Image)
        Me.cmdPen4.Location = New System.Drawing.Point(31, 89)
        Me.cmdPen4.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdPen4.Name = "cmdPen4"
        Me.cmdPen4.Size = New System.Drawing.Size(20, 20)
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
        InitializeComponentPart7()
        InitializeComponentPart8()
        InitializeComponentPart9()
        InitializeComponentPart10()
    End Sub

End Class
