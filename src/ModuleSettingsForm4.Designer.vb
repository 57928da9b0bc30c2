Partial Class ModuleSettingsForm4
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.txtAQ5PA = New System.Windows.Forms.TextBox
        Me.txtAQ4PA = New System.Windows.Forms.TextBox
        Me.txtAQ3PA = New System.Windows.Forms.TextBox
        Me.txtAQ2PA = New System.Windows.Forms.TextBox
        Me.txtAQ1PA = New System.Windows.Forms.TextBox
        Me.txtAQ0PA = New System.Windows.Forms.TextBox
        Me.txtAQ5PF = New System.Windows.Forms.TextBox
        Me.txtAQ4PF = New System.Windows.Forms.TextBox
        Me.txtAQ3PF = New System.Windows.Forms.TextBox
        Me.txtAQ2PF = New System.Windows.Forms.TextBox
        Me.txtAQ1PF = New System.Windows.Forms.TextBox
        Me.txtAQ0PF = New System.Windows.Forms.TextBox
        Me.txtAQ5PR = New System.Windows.Forms.TextBox
        Me.txtAQ4PR = New System.Windows.Forms.TextBox
        Me.txtAQ3PR = New System.Windows.Forms.TextBox
        Me.txtAQ2PR = New System.Windows.Forms.TextBox
        Me.txtAQ1PR = New System.Windows.Forms.TextBox
        Me.txtAQ0PR = New System.Windows.Forms.TextBox
        Me.txtAQ2ABA = New System.Windows.Forms.TextBox
        Me.txtAQ1ABA = New System.Windows.Forms.TextBox
        Me.txtAQ0ABA = New System.Windows.Forms.TextBox
        Me.txtAQ2ABF = New System.Windows.Forms.TextBox
        Me.txtAQ1ABF = New System.Windows.Forms.TextBox
        Me.txtAQ0ABF = New System.Windows.Forms.TextBox
        Me.GridAQ1 = New System.Windows.Forms.DataGridView
        Me.GridColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GridColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GridColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GridColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GridColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GridColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GridColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GridColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GridColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GridColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GridColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GridColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GridAQ2 = New System.Windows.Forms.DataGridView
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column15 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column16 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn20 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn21 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn22 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn23 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn24 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.txtAQ5CFS = New System.Windows.Forms.TextBox
        Me.txtAQ4CFS = New System.Windows.Forms.TextBox
        Me.txtAQ3CFS = New System.Windows.Forms.TextBox
        Me.txtAQ2CFS = New System.Windows.Forms.TextBox
        Me.txtAQ1CFS = New System.Windows.Forms.TextBox
        Me.txtAQ0CFS = New System.Windows.Forms.TextBox
        Me.txtAQ5PACFS = New System.Windows.Forms.TextBox
        Me.txtAQ4PACFS = New System.Windows.Forms.TextBox
        Me.txtAQ3PACFS = New System.Windows.Forms.TextBox
        Me.txtAQ2PACFS = New System.Windows.Forms.TextBox
        Me.txtAQ1PACFS = New System.Windows.Forms.TextBox
        Me.txtAQ0PACFS = New System.Windows.Forms.TextBox
        Me.txtAQ5PFCFS = New System.Windows.Forms.TextBox
        Me.txtAQ4PFCFS = New System.Windows.Forms.TextBox
        Me.txtAQ3PFCFS = New System.Windows.Forms.TextBox
        Me.txtAQ2PFCFS = New System.Windows.Forms.TextBox
        Me.txtAQ1PFCFS = New System.Windows.Forms.TextBox
        Me.txtAQ0PFCFS = New System.Windows.Forms.TextBox
        Me.txtAQ5PRCFS = New System.Windows.Forms.TextBox
        Me.txtAQ4PRCFS = New System.Windows.Forms.TextBox
        Me.txtAQ3PRCFS = New System.Windows.Forms.TextBox
        Me.txtAQ2PRCFS = New System.Windows.Forms.TextBox
        Me.txtAQ1PRCFS = New System.Windows.Forms.TextBox
        Me.txtAQ0PRCFS = New System.Windows.Forms.TextBox
        Me.txtAQ2ABACFS = New System.Windows.Forms.TextBox
        Me.txtAQ1ABACFS = New System.Windows.Forms.TextBox
        Me.txtAQ0ABACFS = New System.Windows.Forms.TextBox
        Me.txtAQ2ABFCFS = New System.Windows.Forms.TextBox
        Me.txtAQ1ABFCFS = New System.Windows.Forms.TextBox
        Me.txtAQ0ABFCFS = New System.Windows.Forms.TextBox
        Me.txtTimeoutCFS = New System.Windows.Forms.TextBox
        Me.txtAQ5POAO = New System.Windows.Forms.TextBox
        Me.txtAQ4POAO = New System.Windows.Forms.TextBox
        Me.txtAQ3POAO = New System.Windows.Forms.TextBox
        Me.txtAQ2POAO = New System.Windows.Forms.TextBox
        Me.txtAQ1POAO = New System.Windows.Forms.TextBox
        Me.txtAQ0POAO = New System.Windows.Forms.TextBox
        Me.txtAQ5PAPOAO = New System.Windows.Forms.TextBox
        Me.txtAQ4PAPOAO = New System.Windows.Forms.TextBox
        Me.txtAQ3PAPOAO = New System.Windows.Forms.TextBox
        Me.txtAQ2PAPOAO = New System.Windows.Forms.TextBox
        Me.txtAQ1PAPOAO = New System.Windows.Forms.TextBox
        Me.txtAQ0PAPOAO = New System.Windows.Forms.TextBox
        Me.txtAQ5PFPOAO = New System.Windows.Forms.TextBox
        Me.txtAQ4PFPOAO = New System.Windows.Forms.TextBox
        Me.txtAQ3PFPOAO = New System.Windows.Forms.TextBox
        Me.txtAQ2PFPOAO = New System.Windows.Forms.TextBox
        Me.txtAQ1PFPOAO = New System.Windows.Forms.TextBox
        Me.txtAQ0PFPOAO = New System.Windows.Forms.TextBox
        Me.txtAQ5PRPOAO = New System.Windows.Forms.TextBox
        Me.txtAQ4PRPOAO = New System.Windows.Forms.TextBox
        Me.txtAQ3PRPOAO = New System.Windows.Forms.TextBox
        Me.txtAQ2PRPOAO = New System.Windows.Forms.TextBox
        Me.txtAQ1PRPOAO = New System.Windows.Forms.TextBox
        Me.txtAQ0PRPOAO = New System.Windows.Forms.TextBox
        Me.txtAQ2ABAPOAO = New System.Windows.Forms.TextBox
        Me.txtAQ1ABAPOAO = New System.Windows.Forms.TextBox
        Me.txtAQ0ABAPOAO = New System.Windows.Forms.TextBox
        Me.txtAQ2ABFPOAO = New System.Windows.Forms.TextBox
        Me.txtAQ1ABFPOAO = New System.Windows.Forms.TextBox
        Me.txtAQ0ABFPOAO = New System.Windows.Forms.TextBox
        Me.txtAQOffset5 = New System.Windows.Forms.TextBox
        Me.txtAQOffset4 = New System.Windows.Forms.TextBox
        Me.txtAQOffset2 = New System.Windows.Forms.TextBox
        Me.txtAQOffset3 = New System.Windows.Forms.TextBox
        Me.txtAQOffset0 = New System.Windows.Forms.TextBox
        Me.txtAQOffset1 = New System.Windows.Forms.TextBox
        Me.txtTimeout = New System.Windows.Forms.TextBox
        Me.txtAQOffset15 = New System.Windows.Forms.TextBox
        Me.txtAQOffset14 = New System.Windows.Forms.TextBox
        Me.txtAQOffset12 = New System.Windows.Forms.TextBox
        Me.txtAQOffset13 = New System.Windows.Forms.TextBox
        Me.txtAQOffset10 = New System.Windows.Forms.TextBox
        Me.txtAQOffset11 = New System.Windows.Forms.TextBox
        Me.TimerSearch = New System.Windows.Forms.Timer(Me.components)
        Me.picModule = New System.Windows.Forms.Panel
        Me.SSTabAQ = New System.Windows.Forms.TabControl
        Me.TabAQ = New System.Windows.Forms.TabPage
        Me.lblAQ5 = New System.Windows.Forms.Label
        Me.lblAQ4 = New System.Windows.Forms.Label
        Me.lblAQ3 = New System.Windows.Forms.Label
        Me.lblAQ2 = New System.Windows.Forms.Label
        Me.lblAQ1 = New System.Windows.Forms.Label
        Me.txtAQ5 = New System.Windows.Forms.TextBox
        Me.txtAQ4 = New System.Windows.Forms.TextBox
        Me.cmdAQ5 = New System.Windows.Forms.Button
        Me.cmdAQ4 = New System.Windows.Forms.Button
        Me.txtAQ3 = New System.Windows.Forms.TextBox
        Me.txtAQ2 = New System.Windows.Forms.TextBox
        Me.cmdAQ3 = New System.Windows.Forms.Button
        Me.cmdAQ2 = New System.Windows.Forms.Button
        Me.txtAQ1 = New System.Windows.Forms.TextBox
        Me.txtAQ0 = New System.Windows.Forms.TextBox
        Me.lblAQ0 = New System.Windows.Forms.Label
        Me.cmdAQ1 = New System.Windows.Forms.Button
        Me.cmdAQ0 = New System.Windows.Forms.Button
        Me.TabPA = New System.Windows.Forms.TabPage
        Me.cmdAQ5PA = New System.Windows.Forms.Button
        Me.cmdAQ4PA = New System.Windows.Forms.Button
        Me.cmdAQ3PA = New System.Windows.Forms.Button
        Me.cmdAQ2PA = New System.Windows.Forms.Button
        Me.cmdAQ1PA = New System.Windows.Forms.Button
        Me.cmdAQ0PA = New System.Windows.Forms.Button
        Me.lblAQ4PA = New System.Windows.Forms.Label
        Me.lblAQ5PA = New System.Windows.Forms.Label
        Me.lblAQ2PA = New System.Windows.Forms.Label
        Me.lblAQ3PA = New System.Windows.Forms.Label
        Me.lblAQ0PA = New System.Windows.Forms.Label
        Me.lblAQ1PA = New System.Windows.Forms.Label
        Me.TabPF = New System.Windows.Forms.TabPage
        Me.cmdAQ5PF = New System.Windows.Forms.Button
        Me.cmdAQ4PF = New System.Windows.Forms.Button
        Me.cmdAQ3PF = New System.Windows.Forms.Button
        Me.cmdAQ2PF = New System.Windows.Forms.Button
        Me.cmdAQ1PF = New System.Windows.Forms.Button
        Me.cmdAQ0PF = New System.Windows.Forms.Button
        Me.lblAQ4PF = New System.Windows.Forms.Label
        Me.lblAQ5PF = New System.Windows.Forms.Label
        Me.lblAQ2PF = New System.Windows.Forms.Label
        Me.lblAQ3PF = New System.Windows.Forms.Label
        Me.lblAQ0PF = New System.Windows.Forms.Label
        Me.lblAQ1PF = New System.Windows.Forms.Label
        Me.TabPR = New System.Windows.Forms.TabPage
        Me.cmdAQ5PR = New System.Windows.Forms.Button
        Me.cmdAQ4PR = New System.Windows.Forms.Button
        Me.cmdAQ3PR = New System.Windows.Forms.Button
        Me.cmdAQ2PR = New System.Windows.Forms.Button
        Me.cmdAQ1PR = New System.Windows.Forms.Button
        Me.cmdAQ0PR = New System.Windows.Forms.Button
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Aq4PrLabel = New System.Windows.Forms.Label
        Me.Aq5PrLabel = New System.Windows.Forms.Label
        Me.Aq2PrLabel = New System.Windows.Forms.Label
        Me.Aq3PrLabel = New System.Windows.Forms.Label
        Me.Aq0PrLabel = New System.Windows.Forms.Label
        Me.Aq1PrLabel = New System.Windows.Forms.Label
        Me.TabABA = New System.Windows.Forms.TabPage
        Me.cmdAQ2ABA = New System.Windows.Forms.Button
        Me.cmdAQ1ABA = New System.Windows.Forms.Button
        Me.cmdAQ0ABA = New System.Windows.Forms.Button
        Me.Aq2AbaLabel = New System.Windows.Forms.Label
        Me.Aq0AbaLabel = New System.Windows.Forms.Label
        Me.Aq1AbaLabel = New System.Windows.Forms.Label
        Me.TabABF = New System.Windows.Forms.TabPage
        Me.Aq2AbfButton = New System.Windows.Forms.Button
        Me.Aq1AbfButton = New System.Windows.Forms.Button
        Me.Aq0AbfButton = New System.Windows.Forms.Button
        Me.Aq2AbfLabel = New System.Windows.Forms.Label
        Me.Aq0AbfLabel = New System.Windows.Forms.Label
        Me.Aq1AbfLabel = New System.Windows.Forms.Label
        Me.TabABD = New System.Windows.Forms.TabPage
        Me.lblAQ2ABD = New System.Windows.Forms.Label
        Me.lblAQ1ABD = New System.Windows.Forms.Label
        Me.lblAQ0ABD = New System.Windows.Forms.Label
        Me.cmdDO0 = New System.Windows.Forms.Button
        Me.cmdDO1 = New System.Windows.Forms.Button
        Me.cmdDO2 = New System.Windows.Forms.Button
        Me.SSTabAnalog = New System.Windows.Forms.TabControl
        Me.TabAnalog1 = New System.Windows.Forms.TabPage
        Me.TabAnalog2 = New System.Windows.Forms.TabPage
        Me.VScrollBar1 = New System.Windows.Forms.VScrollBar
        Me.SSTabModule = New System.Windows.Forms.TabControl
        Me.TabCFS = New System.Windows.Forms.TabPage
        Me.lblDisabled = New System.Windows.Forms.Label
        Me.TabSubCFS = New System.Windows.Forms.TabControl
        Me.TabAQCFS = New System.Windows.Forms.TabPage
        Me.Aq4CfsLabel = New System.Windows.Forms.Label
        Me.Aq5CfsLabel = New System.Windows.Forms.Label
        Me.Aq2CfsLabel = New System.Windows.Forms.Label
        Me.Aq3CfsLabel = New System.Windows.Forms.Label
        Me.Aq0CfsLabel = New System.Windows.Forms.Label
        Me.CfsLabel1 = New System.Windows.Forms.Label
        Me.TabPACFS = New System.Windows.Forms.TabPage
        Me.lblAQ4PACFS = New System.Windows.Forms.Label
        Me.lblAQ5PACFS = New System.Windows.Forms.Label
        Me.lblAQ2PACFS = New System.Windows.Forms.Label
        Me.lblAQ3PACFS = New System.Windows.Forms.Label
        Me.lblAQ0PACFS = New System.Windows.Forms.Label
        Me.lblAQ1PACFS = New System.Windows.Forms.Label
        Me.TabPFCFS = New System.Windows.Forms.TabPage
        Me.lblPFCFS_Title = New System.Windows.Forms.Label
        Me.lblPFCFS = New System.Windows.Forms.Label
        Me.lblAQ4PFCFS = New System.Windows.Forms.Label
        Me.lblAQ5PFCFS = New System.Windows.Forms.Label
        Me.lblAQ2PFCFS = New System.Windows.Forms.Label
        Me.lblAQ3PFCFS = New System.Windows.Forms.Label
        Me.lblAQ0PFCFS = New System.Windows.Forms.Label
        Me.lblAQ1PFCFS = New System.Windows.Forms.Label
        Me.TabPRCFS = New System.Windows.Forms.TabPage
        Me.lblAQ3PRCFS_percent = New System.Windows.Forms.Label
        Me.lblAQ2PRCFS_percent = New System.Windows.Forms.Label
        Me.lblAQ5PRCFS_percent = New System.Windows.Forms.Label
        Me.lblAQ1PRCFS_percent = New System.Windows.Forms.Label
        Me.lblAQ4PRCFS_percent = New System.Windows.Forms.Label
        Me.lblAQ0PRCFS_percent = New System.Windows.Forms.Label
        Me.lblAQ4PRCFS = New System.Windows.Forms.Label
        Me.lblAQ5PRCFS = New System.Windows.Forms.Label
        Me.lblAQ2PRCFS = New System.Windows.Forms.Label
        Me.lblAQ3PRCFS = New System.Windows.Forms.Label
        Me.lblAQ0PRCFS = New System.Windows.Forms.Label
        Me.lblAQ1PRCFS = New System.Windows.Forms.Label
        Me.TabABACFS = New System.Windows.Forms.TabPage
        Me.lblAQ2ABACFS = New System.Windows.Forms.Label
        Me.lblAQ0ABACFS = New System.Windows.Forms.Label
        Me.lblAQ1ABACFS = New System.Windows.Forms.Label
        Me.TabABFCFS = New System.Windows.Forms.TabPage
        Me.lblABFCFS_Title = New System.Windows.Forms.Label
        Me.lblABFCFS = New System.Windows.Forms.Label
        Me.AbfCfsLabel2 = New System.Windows.Forms.Label
        Me.AbfCfsLabel0 = New System.Windows.Forms.Label
        Me.AbfCfsLabel1 = New System.Windows.Forms.Label
        Me.TabABDCFS = New System.Windows.Forms.TabPage
        Me.grpAQ1ABDCFS = New System.Windows.Forms.GroupBox
        Me.optAQ11ABDCFS = New System.Windows.Forms.RadioButton
        Me.optAQ1ABDCFS = New System.Windows.Forms.RadioButton
        Me.grpAQ2ABDCFS = New System.Windows.Forms.GroupBox
        Me.optAQ21ABDCFS = New System.Windows.Forms.RadioButton
        Me.optAQ2ABDCFS = New System.Windows.Forms.RadioButton
        Me.grpAQ0ABDCFS = New System.Windows.Forms.GroupBox
        Me.optAQ01ABDCFS = New System.Windows.Forms.RadioButton
        Me.optAQ0ABDCFS = New System.Windows.Forms.RadioButton
        Me.lblCFSsec = New System.Windows.Forms.Label
        Me.lblTimeoutCFS = New System.Windows.Forms.Label
        Me.cmdUpdateCFS = New System.Windows.Forms.Button
        Me.cmdRestoreCFS = New System.Windows.Forms.Button
        Me.TabPOAO = New System.Windows.Forms.TabPage
        Me.TabSubPOAO = New System.Windows.Forms.TabControl
        Me.TabAQPOAO = New System.Windows.Forms.TabPage
        Me.PoaoLabel4 = New System.Windows.Forms.Label
        Me.PoaoLabel5 = New System.Windows.Forms.Label
        Me.PoaoLabel2 = New System.Windows.Forms.Label
        Me.PoaoLabel3 = New System.Windows.Forms.Label
        Me.PoaoLabel0 = New System.Windows.Forms.Label
        Me.PoaoLabel1 = New System.Windows.Forms.Label
        Me.TabPAPOAO = New System.Windows.Forms.TabPage
        Me.lblAQ4PAPOAO = New System.Windows.Forms.Label
        Me.lblAQ5PAPOAO = New System.Windows.Forms.Label
        Me.lblAQ2PAPOAO = New System.Windows.Forms.Label
        Me.lblAQ3PAPOAO = New System.Windows.Forms.Label
        Me.lblAQ0PAPOAO = New System.Windows.Forms.Label
        Me.lblAQ1PAPOAO = New System.Windows.Forms.Label
        Me.TabPFPOAO = New System.Windows.Forms.TabPage
        Me.lblPFPOAO_Title = New System.Windows.Forms.Label
        Me.lblPFPOAO = New System.Windows.Forms.Label
        Me.lblAQ4PFPOAO = New System.Windows.Forms.Label
        Me.lblAQ5PFPOAO = New System.Windows.Forms.Label
        Me.lblAQ2PFPOAO = New System.Windows.Forms.Label
        Me.lblAQ3PFPOAO = New System.Windows.Forms.Label
        Me.lblAQ0PFPOAO = New System.Windows.Forms.Label
        Me.lblAQ1PFPOAO = New System.Windows.Forms.Label
        Me.TabPRPOAO = New System.Windows.Forms.TabPage
        Me.lblAQ3PRPOAO_percent = New System.Windows.Forms.Label
        Me.lblAQ2PRPOAO_percent = New System.Windows.Forms.Label
        Me.lblAQ5PRPOAO_percent = New System.Windows.Forms.Label
        Me.lblAQ1PRPOAO_percent = New System.Windows.Forms.Label
        Me.lblAQ4PRPOAO_percent = New System.Windows.Forms.Label
        Me.lblAQ0PRPOAO_percent = New System.Windows.Forms.Label
        Me.lblAQ4PRPOAO = New System.Windows.Forms.Label
        Me.lblAQ5PRPOAO = New System.Windows.Forms.Label
        Me.lblAQ2PRPOAO = New System.Windows.Forms.Label
        Me.lblAQ3PRPOAO = New System.Windows.Forms.Label
        Me.lblAQ0PRPOAO = New System.Windows.Forms.Label
        Me.lblAQ1PRPOAO = New System.Windows.Forms.Label
        Me.TabABAPOAO = New System.Windows.Forms.TabPage
        Me.lblAQ2ABAPOAO = New System.Windows.Forms.Label
        Me.lblAQ0ABAPOAO = New System.Windows.Forms.Label
        Me.lblAQ1ABAPOAO = New System.Windows.Forms.Label
        Me.TabABFPOAO = New System.Windows.Forms.TabPage
        Me.lblABFPOAO_Title = New System.Windows.Forms.Label
        Me.lblABFPOAO = New System.Windows.Forms.Label
        Me.lblAQ2ABFPOAO = New System.Windows.Forms.Label
        Me.lblAQ0ABFPOAO = New System.Windows.Forms.Label
        Me.lblAQ1ABFPOAO = New System.Windows.Forms.Label
        Me.TabABDPOAO = New System.Windows.Forms.TabPage
        Me.grpAQ1ABDPOAO = New System.Windows.Forms.GroupBox
        Me.optAQ11ABDPOAO = New System.Windows.Forms.RadioButton
        Me.optAQ1ABDPOAO = New System.Windows.Forms.RadioButton
        Me.grpAQ2ABDPOAO = New System.Windows.Forms.GroupBox
        Me.optAQ21ABDPOAO = New System.Windows.Forms.RadioButton
        Me.optAQ2ABDPOAO = New System.Windows.Forms.RadioButton
        Me.grpAQ0ABDPOAO = New System.Windows.Forms.GroupBox
        Me.optAQ01ABDPOAO = New System.Windows.Forms.RadioButton
        Me.optAQ0ABDPOAO = New System.Windows.Forms.RadioButton
        Me.cmdUpdatePOAO = New System.Windows.Forms.Button
        Me.cmdRestorePOAO = New System.Windows.Forms.Button
        Me.TabTypeCode = New System.Windows.Forms.TabPage
        Me.lblCode4 = New System.Windows.Forms.Label
        Me.lblCode5 = New System.Windows.Forms.Label
        Me.lblCode2 = New System.Windows.Forms.Label
        Me.lblCode3 = New System.Windows.Forms.Label
        Me.lblCode0 = New System.Windows.Forms.Label
        Me.lblCode1 = New System.Windows.Forms.Label
        Me.cboCodeOut5 = New System.Windows.Forms.ComboBox
        Me.cboCodeOut4 = New System.Windows.Forms.ComboBox
        Me.cboCodeOut3 = New System.Windows.Forms.ComboBox
        Me.cboCodeOut2 = New System.Windows.Forms.ComboBox
        Me.cboCodeOut1 = New System.Windows.Forms.ComboBox
        Me.cboCodeOut0 = New System.Windows.Forms.ComboBox
        Me.cmdUpdateCode = New System.Windows.Forms.Button
        Me.cmdRestoreCode = New System.Windows.Forms.Button
        Me.TabEnabled = New System.Windows.Forms.TabPage
        Me.lblTip2 = New System.Windows.Forms.Label
        Me.lblTip1 = New System.Windows.Forms.Label
        Me.grpABPhaseEnabled = New System.Windows.Forms.GroupBox
        Me.chkABPhase2 = New System.Windows.Forms.CheckBox
        Me.chkABPhase1 = New System.Windows.Forms.CheckBox
        Me.chkABPhase0 = New System.Windows.Forms.CheckBox
        Me.cmdUpdateEnabled = New System.Windows.Forms.Button
        Me.cmdRestoreEnabled = New System.Windows.Forms.Button
        Me.grpPMWEnabled = New System.Windows.Forms.GroupBox
        Me.chkPWM5 = New System.Windows.Forms.CheckBox
        Me.chkPWM4 = New System.Windows.Forms.CheckBox
        Me.chkPWM3 = New System.Windows.Forms.CheckBox
        Me.chkPWM2 = New System.Windows.Forms.CheckBox
        Me.chkPWM1 = New System.Windows.Forms.CheckBox
        Me.chkPWM0 = New System.Windows.Forms.CheckBox
        Me.TabMisc = New System.Windows.Forms.TabPage
        Me.grpAQOffset10 = New System.Windows.Forms.GroupBox
        Me.lblMisAQ14 = New System.Windows.Forms.Label
        Me.lblMisAQ15 = New System.Windows.Forms.Label
        Me.lblMisceCalibration10 = New System.Windows.Forms.Label
        Me.lblMisAQ12 = New System.Windows.Forms.Label
        Me.lblMisAQ13 = New System.Windows.Forms.Label
        Me.lblMisAQ10 = New System.Windows.Forms.Label
        Me.lblMisAQ11 = New System.Windows.Forms.Label
        Me.cmdUpdateMisc = New System.Windows.Forms.Button
        Me.cmdRestoreMisc = New System.Windows.Forms.Button
        Me.grpAQOffset = New System.Windows.Forms.GroupBox
        Me.MiscLabel4 = New System.Windows.Forms.Label
        Me.MiscLabel5 = New System.Windows.Forms.Label
        Me.lblMisceCalibration = New System.Windows.Forms.Label
        Me.MiscLabel2 = New System.Windows.Forms.Label
        Me.MiscLabel3 = New System.Windows.Forms.Label
        Me.MiscLabel0 = New System.Windows.Forms.Label
        Me.MiscLabel1 = New System.Windows.Forms.Label
        Me.grpARModules = New System.Windows.Forms.GroupBox
        Me.TimeoutUnitLabel = New System.Windows.Forms.Label
        Me.lblTimeout = New System.Windows.Forms.Label
        Me.lblSerialNumber = New System.Windows.Forms.Label
        Me.lblSN = New System.Windows.Forms.Label
        Me.txtDataBit = New System.Windows.Forms.TextBox
        Me.lblDataBit = New System.Windows.Forms.Label
        Me.cmdUp = New System.Windows.Forms.Button
        Me.cmdDown = New System.Windows.Forms.Button
        Me.txtDec = New System.Windows.Forms.TextBox
        Me.cmdUpdateModuleCommParameter = New System.Windows.Forms.Button
        Me.lblFirmware = New System.Windows.Forms.Label
        Me.txtVer = New System.Windows.Forms.TextBox
        Me.cboProtocol = New System.Windows.Forms.ComboBox
        Me.lblProtocol = New System.Windows.Forms.Label
        Me.cboStopBits = New System.Windows.Forms.ComboBox
        Me.lblStopBit = New System.Windows.Forms.Label
        Me.cboParity = New System.Windows.Forms.ComboBox
        Me.lblParity = New System.Windows.Forms.Label
        Me.cboBaudRate = New System.Windows.Forms.ComboBox
        Me.lblDec = New System.Windows.Forms.Label
        Me.lblHex = New System.Windows.Forms.Label
        Me.txtHex = New System.Windows.Forms.TextBox
        Me.lblBaudRate = New System.Windows.Forms.Label
        Me.lblStation = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.GridAQ1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridAQ2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.picModule.SuspendLayout()
        Me.SSTabAQ.SuspendLayout()
        Me.TabAQ.SuspendLayout()
        Me.TabPA.SuspendLayout()
        Me.TabPF.SuspendLayout()
        Me.TabPR.SuspendLayout()
        Me.TabABA.SuspendLayout()
        Me.TabABF.SuspendLayout()
        Me.TabABD.SuspendLayout()
        Me.SSTabAnalog.SuspendLayout()
        Me.TabAnalog1.SuspendLayout()
        Me.TabAnalog2.SuspendLayout()
        Me.SSTabModule.SuspendLayout()
        Me.TabCFS.SuspendLayout()
        Me.TabSubCFS.SuspendLayout()
        Me.TabAQCFS.SuspendLayout()
        Me.TabPACFS.SuspendLayout()
        Me.TabPFCFS.SuspendLayout()
        Me.TabPRCFS.SuspendLayout()
        Me.TabABACFS.SuspendLayout()
        Me.TabABFCFS.SuspendLayout()
        Me.TabABDCFS.SuspendLayout()
        Me.grpAQ1ABDCFS.SuspendLayout()
        Me.grpAQ2ABDCFS.SuspendLayout()
        Me.grpAQ0ABDCFS.SuspendLayout()
        Me.TabPOAO.SuspendLayout()
        Me.TabSubPOAO.SuspendLayout()
        Me.TabAQPOAO.SuspendLayout()
        Me.TabPAPOAO.SuspendLayout()
        Me.TabPFPOAO.SuspendLayout()
        Me.TabPRPOAO.SuspendLayout()
        Me.TabABAPOAO.SuspendLayout()
        Me.TabABFPOAO.SuspendLayout()
        Me.TabABDPOAO.SuspendLayout()
        Me.grpAQ1ABDPOAO.SuspendLayout()
        Me.grpAQ2ABDPOAO.SuspendLayout()
        Me.grpAQ0ABDPOAO.SuspendLayout()
        Me.TabTypeCode.SuspendLayout()
        Me.TabEnabled.SuspendLayout()
        Me.grpABPhaseEnabled.SuspendLayout()
        Me.grpPMWEnabled.SuspendLayout()
        Me.TabMisc.SuspendLayout()
        Me.grpAQOffset10.SuspendLayout()
        Me.grpAQOffset.SuspendLayout()
        Me.grpARModules.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtAQ5PA
        '
        Me.txtAQ5PA.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ5PA.Location = New System.Drawing.Point(362, 29)
        Me.txtAQ5PA.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ5PA.MaxLength = 4
        Me.txtAQ5PA.Name = "txtAQ5PA"
        Me.txtAQ5PA.ReadOnly = True
        Me.txtAQ5PA.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ5PA.TabIndex = 110
        Me.ToolTip1.SetToolTip(Me.txtAQ5PA, "0 ~ 4000")
        '
        'txtAQ4PA
        '
        Me.txtAQ4PA.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ4PA.Location = New System.Drawing.Point(221, 29)
        Me.txtAQ4PA.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ4PA.MaxLength = 4
        Me.txtAQ4PA.Name = "txtAQ4PA"
        Me.txtAQ4PA.ReadOnly = True
        Me.txtAQ4PA.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ4PA.TabIndex = 108
        Me.ToolTip1.SetToolTip(Me.txtAQ4PA, "0 ~ 4000")
        '
        'txtAQ3PA
        '
        Me.txtAQ3PA.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ3PA.Location = New System.Drawing.Point(80, 29)
        Me.txtAQ3PA.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ3PA.MaxLength = 4
        Me.txtAQ3PA.Name = "txtAQ3PA"
        Me.txtAQ3PA.ReadOnly = True
        Me.txtAQ3PA.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ3PA.TabIndex = 106
        Me.ToolTip1.SetToolTip(Me.txtAQ3PA, "0 ~ 4000")
        '
        'txtAQ2PA
        '
        Me.txtAQ2PA.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ2PA.Location = New System.Drawing.Point(362, 7)
        Me.txtAQ2PA.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ2PA.MaxLength = 4
        Me.txtAQ2PA.Name = "txtAQ2PA"
        Me.txtAQ2PA.ReadOnly = True
        Me.txtAQ2PA.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ2PA.TabIndex = 104
        Me.ToolTip1.SetToolTip(Me.txtAQ2PA, "0 ~ 4000")
        '
        'txtAQ1PA
        '
        Me.txtAQ1PA.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ1PA.Location = New System.Drawing.Point(221, 7)
        Me.txtAQ1PA.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ1PA.MaxLength = 4
        Me.txtAQ1PA.Name = "txtAQ1PA"
        Me.txtAQ1PA.ReadOnly = True
        Me.txtAQ1PA.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ1PA.TabIndex = 102
        Me.ToolTip1.SetToolTip(Me.txtAQ1PA, "0 ~ 4000")
        '
        'txtAQ0PA
        '
        Me.txtAQ0PA.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ0PA.Location = New System.Drawing.Point(80, 7)
        Me.txtAQ0PA.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ0PA.MaxLength = 4
        Me.txtAQ0PA.Name = "txtAQ0PA"
        Me.txtAQ0PA.ReadOnly = True
        Me.txtAQ0PA.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ0PA.TabIndex = 100
        Me.ToolTip1.SetToolTip(Me.txtAQ0PA, "0 ~ 4000")
        '
        'txtAQ5PF
        '
        Me.txtAQ5PF.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ5PF.Location = New System.Drawing.Point(362, 29)
        Me.txtAQ5PF.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ5PF.MaxLength = 5
        Me.txtAQ5PF.Name = "txtAQ5PF"
        Me.txtAQ5PF.ReadOnly = True
        Me.txtAQ5PF.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ5PF.TabIndex = 110
        Me.ToolTip1.SetToolTip(Me.txtAQ5PF, "10 ~ 10000")
        '
        'txtAQ4PF
        '
        Me.txtAQ4PF.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ4PF.Location = New System.Drawing.Point(221, 29)
        Me.txtAQ4PF.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ4PF.MaxLength = 5
        Me.txtAQ4PF.Name = "txtAQ4PF"
        Me.txtAQ4PF.ReadOnly = True
        Me.txtAQ4PF.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ4PF.TabIndex = 108
        Me.ToolTip1.SetToolTip(Me.txtAQ4PF, "10 ~ 10000")
        '
        'txtAQ3PF
        '
        Me.txtAQ3PF.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ3PF.Location = New System.Drawing.Point(80, 29)
        Me.txtAQ3PF.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ3PF.MaxLength = 5
        Me.txtAQ3PF.Name = "txtAQ3PF"
        Me.txtAQ3PF.ReadOnly = True
        Me.txtAQ3PF.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ3PF.TabIndex = 106
        Me.ToolTip1.SetToolTip(Me.txtAQ3PF, "10 ~ 10000")
        '
        'txtAQ2PF
        '
        Me.txtAQ2PF.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ2PF.Location = New System.Drawing.Point(362, 7)
        Me.txtAQ2PF.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ2PF.MaxLength = 5
        Me.txtAQ2PF.Name = "txtAQ2PF"
        Me.txtAQ2PF.ReadOnly = True
        Me.txtAQ2PF.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ2PF.TabIndex = 104
        Me.ToolTip1.SetToolTip(Me.txtAQ2PF, "10 ~ 10000")
        '
        'txtAQ1PF
        '
        Me.txtAQ1PF.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ1PF.Location = New System.Drawing.Point(221, 7)
        Me.txtAQ1PF.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ1PF.MaxLength = 5
        Me.txtAQ1PF.Name = "txtAQ1PF"
        Me.txtAQ1PF.ReadOnly = True
        Me.txtAQ1PF.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ1PF.TabIndex = 102
        Me.ToolTip1.SetToolTip(Me.txtAQ1PF, "10 ~ 10000")
        '
        'txtAQ0PF
        '
        Me.txtAQ0PF.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ0PF.Location = New System.Drawing.Point(80, 7)
        Me.txtAQ0PF.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ0PF.MaxLength = 5
        Me.txtAQ0PF.Name = "txtAQ0PF"
        Me.txtAQ0PF.ReadOnly = True
        Me.txtAQ0PF.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ0PF.TabIndex = 100
        Me.ToolTip1.SetToolTip(Me.txtAQ0PF, "10 ~ 10000")
        '
        'txtAQ5PR
        '
        Me.txtAQ5PR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ5PR.Location = New System.Drawing.Point(362, 29)
        Me.txtAQ5PR.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ5PR.MaxLength = 3
        Me.txtAQ5PR.Name = "txtAQ5PR"
        Me.txtAQ5PR.ReadOnly = True
        Me.txtAQ5PR.Size = New System.Drawing.Size(56, 21)
        Me.txtAQ5PR.TabIndex = 110
        Me.ToolTip1.SetToolTip(Me.txtAQ5PR, "0 ~ 100")
        '
        'txtAQ4PR
        '
        Me.txtAQ4PR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ4PR.Location = New System.Drawing.Point(221, 29)
        Me.txtAQ4PR.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ4PR.MaxLength = 3
        Me.txtAQ4PR.Name = "txtAQ4PR"
        Me.txtAQ4PR.ReadOnly = True
        Me.txtAQ4PR.Size = New System.Drawing.Size(56, 21)
        Me.txtAQ4PR.TabIndex = 108
        Me.ToolTip1.SetToolTip(Me.txtAQ4PR, "0 ~ 100")
        '
        'txtAQ3PR
        '
        Me.txtAQ3PR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ3PR.Location = New System.Drawing.Point(80, 29)
        Me.txtAQ3PR.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ3PR.MaxLength = 3
        Me.txtAQ3PR.Name = "txtAQ3PR"
        Me.txtAQ3PR.ReadOnly = True
        Me.txtAQ3PR.Size = New System.Drawing.Size(56, 21)
        Me.txtAQ3PR.TabIndex = 106
        Me.ToolTip1.SetToolTip(Me.txtAQ3PR, "0 ~ 100")
        '
        'txtAQ2PR
        '
        Me.txtAQ2PR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ2PR.Location = New System.Drawing.Point(362, 7)
        Me.txtAQ2PR.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ2PR.MaxLength = 3
        Me.txtAQ2PR.Name = "txtAQ2PR"
        Me.txtAQ2PR.ReadOnly = True
        Me.txtAQ2PR.Size = New System.Drawing.Size(56, 21)
        Me.txtAQ2PR.TabIndex = 104
        Me.ToolTip1.SetToolTip(Me.txtAQ2PR, "0 ~ 100")
        '
        'txtAQ1PR
        '
        Me.txtAQ1PR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ1PR.Location = New System.Drawing.Point(221, 7)
        Me.txtAQ1PR.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ1PR.MaxLength = 3
        Me.txtAQ1PR.Name = "txtAQ1PR"
        Me.txtAQ1PR.ReadOnly = True
        Me.txtAQ1PR.Size = New System.Drawing.Size(56, 21)
        Me.txtAQ1PR.TabIndex = 102
        Me.ToolTip1.SetToolTip(Me.txtAQ1PR, "0 ~ 100")
        '
        'txtAQ0PR
        '
        Me.txtAQ0PR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ0PR.Location = New System.Drawing.Point(80, 7)
        Me.txtAQ0PR.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ0PR.MaxLength = 3
        Me.txtAQ0PR.Name = "txtAQ0PR"
        Me.txtAQ0PR.ReadOnly = True
        Me.txtAQ0PR.Size = New System.Drawing.Size(56, 21)
        Me.txtAQ0PR.TabIndex = 100
        Me.ToolTip1.SetToolTip(Me.txtAQ0PR, "0 ~ 100")
        '
        'txtAQ2ABA
        '
        Me.txtAQ2ABA.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ2ABA.Location = New System.Drawing.Point(490, 19)
        Me.txtAQ2ABA.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ2ABA.MaxLength = 4
        Me.txtAQ2ABA.Name = "txtAQ2ABA"
        Me.txtAQ2ABA.ReadOnly = True
        Me.txtAQ2ABA.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ2ABA.TabIndex = 104
        Me.ToolTip1.SetToolTip(Me.txtAQ2ABA, "0 ~ 4000")
        '
        'txtAQ1ABA
        '
        Me.txtAQ1ABA.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ1ABA.Location = New System.Drawing.Point(303, 19)
        Me.txtAQ1ABA.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ1ABA.MaxLength = 4
        Me.txtAQ1ABA.Name = "txtAQ1ABA"
        Me.txtAQ1ABA.ReadOnly = True
        Me.txtAQ1ABA.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ1ABA.TabIndex = 102
        Me.ToolTip1.SetToolTip(Me.txtAQ1ABA, "0 ~ 4000")
        '
        'txtAQ0ABA
        '
        Me.txtAQ0ABA.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ0ABA.Location = New System.Drawing.Point(116, 19)
        Me.txtAQ0ABA.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ0ABA.MaxLength = 4
        Me.txtAQ0ABA.Name = "txtAQ0ABA"
        Me.txtAQ0ABA.ReadOnly = True
        Me.txtAQ0ABA.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ0ABA.TabIndex = 100
        Me.ToolTip1.SetToolTip(Me.txtAQ0ABA, "0 ~ 4000")
        '
        'txtAQ2ABF
        '
        Me.txtAQ2ABF.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ2ABF.Location = New System.Drawing.Point(491, 19)
        Me.txtAQ2ABF.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ2ABF.MaxLength = 5
        Me.txtAQ2ABF.Name = "txtAQ2ABF"
        Me.txtAQ2ABF.ReadOnly = True
        Me.txtAQ2ABF.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ2ABF.TabIndex = 104
        Me.ToolTip1.SetToolTip(Me.txtAQ2ABF, "10 ~ 10000")
        '
        'txtAQ1ABF
        '
        Me.txtAQ1ABF.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ1ABF.Location = New System.Drawing.Point(303, 19)
        Me.txtAQ1ABF.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ1ABF.MaxLength = 5
        Me.txtAQ1ABF.Name = "txtAQ1ABF"
        Me.txtAQ1ABF.ReadOnly = True
        Me.txtAQ1ABF.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ1ABF.TabIndex = 102
        Me.ToolTip1.SetToolTip(Me.txtAQ1ABF, "10 ~ 10000")
        '
        'txtAQ0ABF
        '
        Me.txtAQ0ABF.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ0ABF.Location = New System.Drawing.Point(116, 19)
        Me.txtAQ0ABF.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ0ABF.MaxLength = 5
        Me.txtAQ0ABF.Name = "txtAQ0ABF"
        Me.txtAQ0ABF.ReadOnly = True
        Me.txtAQ0ABF.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ0ABF.TabIndex = 100
        Me.ToolTip1.SetToolTip(Me.txtAQ0ABF, "10 ~ 10000")
        '
        'GridAQ1
        '
        Me.GridAQ1.AllowUserToAddRows = False
        Me.GridAQ1.AllowUserToDeleteRows = False
        Me.GridAQ1.AllowUserToResizeColumns = False
        Me.GridAQ1.AllowUserToResizeRows = False
        Me.GridAQ1.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridAQ1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.GridAQ1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridAQ1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.GridColumn1, Me.GridColumn2, Me.GridColumn3, Me.GridColumn4, Me.GridColumn5, Me.GridColumn6, Me.GridColumn7, Me.GridColumn8, Me.GridColumn9, Me.GridColumn10, Me.GridColumn11, Me.GridColumn12})
        Me.GridAQ1.Location = New System.Drawing.Point(10, 8)
        Me.GridAQ1.Name = "GridAQ1"
        Me.GridAQ1.RowHeadersWidth = 60
        Me.GridAQ1.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.GridAQ1.RowTemplate.Height = 20
        Me.GridAQ1.RowTemplate.ReadOnly = True
        Me.GridAQ1.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.GridAQ1.Size = New System.Drawing.Size(607, 144)
        Me.GridAQ1.TabIndex = 234
        Me.ToolTip1.SetToolTip(Me.GridAQ1, "Modbus address")
        '
        'GridColumn1
        '
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridColumn1.DefaultCellStyle = DataGridViewCellStyle2
        Me.GridColumn1.HeaderText = "40097"
        Me.GridColumn1.Name = "C1"
        Me.GridColumn1.ReadOnly = True
        Me.GridColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.GridColumn1.Width = 65
        '
        'GridColumn2
        '
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridColumn2.DefaultCellStyle = DataGridViewCellStyle3
        Me.GridColumn2.HeaderText = "  "
        Me.GridColumn2.Name = "C2"
        Me.GridColumn2.ReadOnly = True
        Me.GridColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.GridColumn2.Width = 31
        '
        'GridColumn3
        '
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridColumn3.DefaultCellStyle = DataGridViewCellStyle4
        Me.GridColumn3.HeaderText = "40113"
        Me.GridColumn3.Name = "C3"
        Me.GridColumn3.ReadOnly = True
        Me.GridColumn3.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.GridColumn3.Width = 65
        '
        'GridColumn4
        '
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridColumn4.DefaultCellStyle = DataGridViewCellStyle5
        Me.GridColumn4.HeaderText = "  "
        Me.GridColumn4.Name = "C4"
        Me.GridColumn4.ReadOnly = True
        Me.GridColumn4.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.GridColumn4.Width = 31
        '
        'GridColumn5
        '
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridColumn5.DefaultCellStyle = DataGridViewCellStyle6
        Me.GridColumn5.HeaderText = "40129"
        Me.GridColumn5.Name = "C5"
        Me.GridColumn5.ReadOnly = True
        Me.GridColumn5.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridColumn5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.GridColumn5.Width = 65
        '
        'GridColumn6
        '
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridColumn6.DefaultCellStyle = DataGridViewCellStyle7
        Me.GridColumn6.HeaderText = "  "
        Me.GridColumn6.Name = "C6"
        Me.GridColumn6.ReadOnly = True
        Me.GridColumn6.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridColumn6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.GridColumn6.Width = 31
        '
        'GridColumn7
        '
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridColumn7.DefaultCellStyle = DataGridViewCellStyle8
        Me.GridColumn7.HeaderText = "40145"
        Me.GridColumn7.Name = "C7"
        Me.GridColumn7.ReadOnly = True
        Me.GridColumn7.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridColumn7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.GridColumn7.Width = 65
        '
        'GridColumn8
        '
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridColumn8.DefaultCellStyle = DataGridViewCellStyle9
        Me.GridColumn8.HeaderText = "  "
        Me.GridColumn8.Name = "C8"
        Me.GridColumn8.ReadOnly = True
        Me.GridColumn8.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridColumn8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.GridColumn8.Width = 31
        '
        'GridColumn9
        '
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridColumn9.DefaultCellStyle = DataGridViewCellStyle10
        Me.GridColumn9.HeaderText = "40609"
        Me.GridColumn9.Name = "C9"
        Me.GridColumn9.ReadOnly = True
        Me.GridColumn9.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridColumn9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.GridColumn9.Width = 65
        '
        'GridColumn10
        '
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridColumn10.DefaultCellStyle = DataGridViewCellStyle11
        Me.GridColumn10.HeaderText = "  "
        Me.GridColumn10.Name = "C10"
        Me.GridColumn10.ReadOnly = True
        Me.GridColumn10.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridColumn10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.GridColumn10.Width = 31
        '
        'GridColumn11
        '
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.GridColumn11.DefaultCellStyle = DataGridViewCellStyle12
        Me.GridColumn11.HeaderText = "40641"
        Me.GridColumn11.Name = "C11"
        Me.GridColumn11.ReadOnly = True
        Me.GridColumn11.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridColumn11.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.GridColumn11.Width = 65
        '
        'GridColumn12
        '
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridColumn12.DefaultCellStyle = DataGridViewCellStyle13
        Me.GridColumn12.HeaderText = "  "
        Me.GridColumn12.Name = "C12"
        Me.GridColumn12.ReadOnly = True
        Me.GridColumn12.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridColumn12.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.GridColumn12.Width = 31
        '
        'GridAQ2
        '
        Me.GridAQ2.AllowUserToAddRows = False
        Me.GridAQ2.AllowUserToDeleteRows = False
        Me.GridAQ2.AllowUserToResizeColumns = False
        Me.GridAQ2.AllowUserToResizeRows = False
        Me.GridAQ2.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Arial", 8.0!)
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridAQ2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.GridAQ2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridAQ2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column13, Me.Column14, Me.Column15, Me.Column16, Me.DataGridViewTextBoxColumn17, Me.DataGridViewTextBoxColumn18, Me.DataGridViewTextBoxColumn19, Me.DataGridViewTextBoxColumn20, Me.DataGridViewTextBoxColumn21, Me.DataGridViewTextBoxColumn22, Me.DataGridViewTextBoxColumn23, Me.DataGridViewTextBoxColumn24})
        Me.GridAQ2.Location = New System.Drawing.Point(10, 8)
        Me.GridAQ2.Name = "GridAQ2"
        Me.GridAQ2.RowHeadersWidth = 60
        Me.GridAQ2.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.GridAQ2.RowTemplate.Height = 20
        Me.GridAQ2.RowTemplate.ReadOnly = True
        Me.GridAQ2.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.GridAQ2.Size = New System.Drawing.Size(545, 144)
        Me.GridAQ2.TabIndex = 243
        Me.ToolTip1.SetToolTip(Me.GridAQ2, "Modbus address")
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
        InitializeComponentPart7()
    End Sub
#End Region
End Class
