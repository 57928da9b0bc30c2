Partial Class AnalogOutputForm
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.picModule = New System.Windows.Forms.Panel
		Me.SSTabAQ = New System.Windows.Forms.TabControl
		Me.TabAQ = New System.Windows.Forms.TabPage
		Me.lblAQ7 = New System.Windows.Forms.Label
		Me.lblAQ6 = New System.Windows.Forms.Label
		Me.lblAQ5 = New System.Windows.Forms.Label
		Me.lblAQ4 = New System.Windows.Forms.Label
		Me.lblAQ3 = New System.Windows.Forms.Label
		Me.lblAQ2 = New System.Windows.Forms.Label
		Me.lblAQ1 = New System.Windows.Forms.Label
		Me.txtAQ7 = New System.Windows.Forms.TextBox
		Me.txtAQ6 = New System.Windows.Forms.TextBox
		Me.cmdAQ7 = New System.Windows.Forms.Button
		Me.cmdAQ6 = New System.Windows.Forms.Button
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
		Me.cmdAQ7PA = New System.Windows.Forms.Button
		Me.cmdAQ6PA = New System.Windows.Forms.Button
		Me.cmdAQ5PA = New System.Windows.Forms.Button
		Me.cmdAQ4PA = New System.Windows.Forms.Button
		Me.cmdAQ3PA = New System.Windows.Forms.Button
		Me.cmdAQ2PA = New System.Windows.Forms.Button
		Me.cmdAQ1PA = New System.Windows.Forms.Button
		Me.cmdAQ0PA = New System.Windows.Forms.Button
		Me.txtAQ7PA = New System.Windows.Forms.TextBox
		Me.txtAQ6PA = New System.Windows.Forms.TextBox
		Me.txtAQ5PA = New System.Windows.Forms.TextBox
		Me.txtAQ4PA = New System.Windows.Forms.TextBox
		Me.txtAQ3PA = New System.Windows.Forms.TextBox
		Me.txtAQ2PA = New System.Windows.Forms.TextBox
		Me.txtAQ1PA = New System.Windows.Forms.TextBox
		Me.txtAQ0PA = New System.Windows.Forms.TextBox
		Me.PaLabel6 = New System.Windows.Forms.Label
		Me.PaLabel7 = New System.Windows.Forms.Label
		Me.PaLabel4 = New System.Windows.Forms.Label
		Me.PaLabel5 = New System.Windows.Forms.Label
		Me.PaLabel2 = New System.Windows.Forms.Label
		Me.PaLabel3 = New System.Windows.Forms.Label
		Me.PaLabel0 = New System.Windows.Forms.Label
		Me.PaLabel1 = New System.Windows.Forms.Label
		Me.TabPF = New System.Windows.Forms.TabPage
		Me.AqPfButton7 = New System.Windows.Forms.Button
		Me.AqPfButton6 = New System.Windows.Forms.Button
		Me.AqPfButton5 = New System.Windows.Forms.Button
		Me.AqPfButton4 = New System.Windows.Forms.Button
		Me.AqPfButton3 = New System.Windows.Forms.Button
		Me.AqPfButton2 = New System.Windows.Forms.Button
		Me.AqPfButton1 = New System.Windows.Forms.Button
		Me.AqPfButton0 = New System.Windows.Forms.Button
		Me.PfTextBox7 = New System.Windows.Forms.TextBox
		Me.PfTextBox6 = New System.Windows.Forms.TextBox
		Me.PfTextBox5 = New System.Windows.Forms.TextBox
		Me.PfTextBox4 = New System.Windows.Forms.TextBox
		Me.PfTextBox3 = New System.Windows.Forms.TextBox
		Me.PfTextBox2 = New System.Windows.Forms.TextBox
		Me.PfTextBox1 = New System.Windows.Forms.TextBox
		Me.PfTextBox0 = New System.Windows.Forms.TextBox
		Me.PfLabel6 = New System.Windows.Forms.Label
		Me.PfLabel7 = New System.Windows.Forms.Label
		Me.PfLabel4 = New System.Windows.Forms.Label
		Me.PfLabel5 = New System.Windows.Forms.Label
		Me.PfLabel2 = New System.Windows.Forms.Label
		Me.PfLabel3 = New System.Windows.Forms.Label
		Me.PfLabel0 = New System.Windows.Forms.Label
		Me.PfLabel1 = New System.Windows.Forms.Label
		Me.TabPR = New System.Windows.Forms.TabPage
		Me.cmdAQ7PR = New System.Windows.Forms.Button
		Me.cmdAQ6PR = New System.Windows.Forms.Button
		Me.cmdAQ5PR = New System.Windows.Forms.Button
		Me.cmdAQ4PR = New System.Windows.Forms.Button
		Me.cmdAQ3PR = New System.Windows.Forms.Button
		Me.cmdAQ2PR = New System.Windows.Forms.Button
		Me.cmdAQ1PR = New System.Windows.Forms.Button
		Me.cmdAQ0PR = New System.Windows.Forms.Button
		Me.Label35 = New System.Windows.Forms.Label
		Me.Label36 = New System.Windows.Forms.Label
		Me.Label37 = New System.Windows.Forms.Label
		Me.Label38 = New System.Windows.Forms.Label
		Me.Label39 = New System.Windows.Forms.Label
		Me.Label40 = New System.Windows.Forms.Label
		Me.Label41 = New System.Windows.Forms.Label
		Me.Label42 = New System.Windows.Forms.Label
		Me.txtAQ7PR = New System.Windows.Forms.TextBox
		Me.txtAQ6PR = New System.Windows.Forms.TextBox
		Me.txtAQ5PR = New System.Windows.Forms.TextBox
		Me.txtAQ4PR = New System.Windows.Forms.TextBox
		Me.txtAQ3PR = New System.Windows.Forms.TextBox
		Me.txtAQ2PR = New System.Windows.Forms.TextBox
		Me.txtAQ1PR = New System.Windows.Forms.TextBox
		Me.txtAQ0PR = New System.Windows.Forms.TextBox
		Me.lblAQ6PR = New System.Windows.Forms.Label
		Me.lblAQ7PR = New System.Windows.Forms.Label
		Me.lblAQ4PR = New System.Windows.Forms.Label
		Me.lblAQ5PR = New System.Windows.Forms.Label
		Me.lblAQ2PR = New System.Windows.Forms.Label
		Me.lblAQ3PR = New System.Windows.Forms.Label
		Me.lblAQ0PR = New System.Windows.Forms.Label
		Me.lblAQ1PR = New System.Windows.Forms.Label
		Me.TabABA = New System.Windows.Forms.TabPage
		Me.cmdAQ3ABA = New System.Windows.Forms.Button
		Me.cmdAQ2ABA = New System.Windows.Forms.Button
		Me.cmdAQ1ABA = New System.Windows.Forms.Button
		Me.cmdAQ0ABA = New System.Windows.Forms.Button
		Me.txtAQ3ABA = New System.Windows.Forms.TextBox
		Me.txtAQ2ABA = New System.Windows.Forms.TextBox
		Me.txtAQ1ABA = New System.Windows.Forms.TextBox
		Me.txtAQ0ABA = New System.Windows.Forms.TextBox
		Me.SectionALabel2 = New System.Windows.Forms.Label
		Me.SectionALabel3 = New System.Windows.Forms.Label
		Me.SectionALabel0 = New System.Windows.Forms.Label
		Me.SectionALabel1 = New System.Windows.Forms.Label
		Me.TabABF = New System.Windows.Forms.TabPage
		Me.AqAbfButton3 = New System.Windows.Forms.Button
		Me.AqAbfButton2 = New System.Windows.Forms.Button
		Me.AqAbfButton1 = New System.Windows.Forms.Button
		Me.AqAbfButton0 = New System.Windows.Forms.Button
		Me.txtAQ3ABF = New System.Windows.Forms.TextBox
		Me.txtAQ2ABF = New System.Windows.Forms.TextBox
		Me.txtAQ1ABF = New System.Windows.Forms.TextBox
		Me.txtAQ0ABF = New System.Windows.Forms.TextBox
		Me.SectionFLabel2 = New System.Windows.Forms.Label
		Me.SectionFLabel3 = New System.Windows.Forms.Label
		Me.SectionFLabel0 = New System.Windows.Forms.Label
		Me.SectionFLabel1 = New System.Windows.Forms.Label
		Me.TabABD = New System.Windows.Forms.TabPage
		Me.lblAQ3ABD = New System.Windows.Forms.Label
		Me.lblAQ2ABD = New System.Windows.Forms.Label
		Me.lblAQ1ABD = New System.Windows.Forms.Label
		Me.lblAQ0ABD = New System.Windows.Forms.Label
		Me.cmdDO0 = New System.Windows.Forms.Button
		Me.cmdDO1 = New System.Windows.Forms.Button
		Me.cmdDO2 = New System.Windows.Forms.Button
		Me.cmdDO3 = New System.Windows.Forms.Button
		Me.SSTabAnalog = New System.Windows.Forms.TabControl
		Me.TabAnalog1 = New System.Windows.Forms.TabPage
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
		Me.TabAnalog2 = New System.Windows.Forms.TabPage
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
		Me.VScrollBar1 = New System.Windows.Forms.VScrollBar
		Me.SSTabModule = New System.Windows.Forms.TabControl
		Me.TabCFS = New System.Windows.Forms.TabPage
		Me.lblDisabled = New System.Windows.Forms.Label
		Me.TabSubCFS = New System.Windows.Forms.TabControl
		Me.TabAQCFS = New System.Windows.Forms.TabPage
		Me.txtAQ7CFS = New System.Windows.Forms.TextBox
		Me.txtAQ6CFS = New System.Windows.Forms.TextBox
		Me.txtAQ5CFS = New System.Windows.Forms.TextBox
		Me.txtAQ4CFS = New System.Windows.Forms.TextBox
		Me.txtAQ3CFS = New System.Windows.Forms.TextBox
		Me.txtAQ2CFS = New System.Windows.Forms.TextBox
		Me.txtAQ1CFS = New System.Windows.Forms.TextBox
		Me.txtAQ0CFS = New System.Windows.Forms.TextBox
		Me.AqCfsLabel6 = New System.Windows.Forms.Label
		Me.AqCfsLabel7 = New System.Windows.Forms.Label
		Me.AqCfsLabel4 = New System.Windows.Forms.Label
		Me.AqCfsLabel5 = New System.Windows.Forms.Label
		Me.AqCfsLabel2 = New System.Windows.Forms.Label
		Me.AqCfsLabel3 = New System.Windows.Forms.Label
		Me.AqCfsLabel0 = New System.Windows.Forms.Label
		Me.AqCfsLabel1 = New System.Windows.Forms.Label
		Me.TabPACFS = New System.Windows.Forms.TabPage
		Me.txtAQ7PACFS = New System.Windows.Forms.TextBox
		Me.txtAQ6PACFS = New System.Windows.Forms.TextBox
		Me.txtAQ5PACFS = New System.Windows.Forms.TextBox
		Me.txtAQ4PACFS = New System.Windows.Forms.TextBox
		Me.txtAQ3PACFS = New System.Windows.Forms.TextBox
		Me.txtAQ2PACFS = New System.Windows.Forms.TextBox
		Me.txtAQ1PACFS = New System.Windows.Forms.TextBox
		Me.txtAQ0PACFS = New System.Windows.Forms.TextBox
		Me.lblAQ6PACFS = New System.Windows.Forms.Label
		Me.lblAQ7PACFS = New System.Windows.Forms.Label
		Me.lblAQ4PACFS = New System.Windows.Forms.Label
		Me.lblAQ5PACFS = New System.Windows.Forms.Label
		Me.lblAQ2PACFS = New System.Windows.Forms.Label
		Me.lblAQ3PACFS = New System.Windows.Forms.Label
		Me.lblAQ0PACFS = New System.Windows.Forms.Label
		Me.lblAQ1PACFS = New System.Windows.Forms.Label
		Me.PfCfsTab = New System.Windows.Forms.TabPage
		Me.lblPFCFS_Title = New System.Windows.Forms.Label
		Me.lblPFCFS = New System.Windows.Forms.Label
		Me.AqPfCfsTextBox7 = New System.Windows.Forms.TextBox
		Me.AqPfCfsTextBox6 = New System.Windows.Forms.TextBox
		Me.AqPfCfsTextBox5 = New System.Windows.Forms.TextBox
		Me.PfcfsInput4 = New System.Windows.Forms.TextBox
		Me.PfcfsInput3 = New System.Windows.Forms.TextBox
		Me.PfcfsInput2 = New System.Windows.Forms.TextBox
		Me.PfcfsInput1 = New System.Windows.Forms.TextBox
		Me.PfcfsInput0 = New System.Windows.Forms.TextBox
		Me.PfcfsCaption6 = New System.Windows.Forms.Label
		Me.PfcfsCaption7 = New System.Windows.Forms.Label
		Me.PfcfsCaption4 = New System.Windows.Forms.Label
		Me.PfcfsCaption5 = New System.Windows.Forms.Label
		Me.PfcfsCaption2 = New System.Windows.Forms.Label
		Me.PfcfsCaption3 = New System.Windows.Forms.Label
		Me.PfcfsCaption0 = New System.Windows.Forms.Label
		Me.PfcfsCaption1 = New System.Windows.Forms.Label
		Me.TabPRCFS = New System.Windows.Forms.TabPage
		Me.lblAQ7PRCFS_percent = New System.Windows.Forms.Label
		Me.lblAQ3PRCFS_percent = New System.Windows.Forms.Label
		Me.lblAQ6PRCFS_percent = New System.Windows.Forms.Label
		Me.lblAQ2PRCFS_percent = New System.Windows.Forms.Label
		Me.lblAQ5PRCFS_percent = New System.Windows.Forms.Label
		Me.lblAQ1PRCFS_percent = New System.Windows.Forms.Label
		Me.lblAQ4PRCFS_percent = New System.Windows.Forms.Label
		Me.lblAQ0PRCFS_percent = New System.Windows.Forms.Label
		Me.txtAQ7PRCFS = New System.Windows.Forms.TextBox
		Me.txtAQ6PRCFS = New System.Windows.Forms.TextBox
		Me.txtAQ5PRCFS = New System.Windows.Forms.TextBox
		Me.txtAQ4PRCFS = New System.Windows.Forms.TextBox
		Me.txtAQ3PRCFS = New System.Windows.Forms.TextBox
		Me.txtAQ2PRCFS = New System.Windows.Forms.TextBox
		Me.txtAQ1PRCFS = New System.Windows.Forms.TextBox
		Me.txtAQ0PRCFS = New System.Windows.Forms.TextBox
		Me.PrcfsCaption6 = New System.Windows.Forms.Label
		Me.PrcfsCaption7 = New System.Windows.Forms.Label
		Me.PrcfsCaption4 = New System.Windows.Forms.Label
		Me.PrcfsCaption5 = New System.Windows.Forms.Label
		Me.PrcfsCaption2 = New System.Windows.Forms.Label
		Me.PrcfsCaption3 = New System.Windows.Forms.Label
		Me.PrcfsCaption0 = New System.Windows.Forms.Label
		Me.PrcfsCaption1 = New System.Windows.Forms.Label
		Me.TabABACFS = New System.Windows.Forms.TabPage
		Me.txtAQ3ABACFS = New System.Windows.Forms.TextBox
		Me.txtAQ2ABACFS = New System.Windows.Forms.TextBox
		Me.txtAQ1ABACFS = New System.Windows.Forms.TextBox
		Me.txtAQ0ABACFS = New System.Windows.Forms.TextBox
		Me.lblAQ2ABACFS = New System.Windows.Forms.Label
		Me.lblAQ3ABACFS = New System.Windows.Forms.Label
		Me.lblAQ0ABACFS = New System.Windows.Forms.Label
		Me.lblAQ1ABACFS = New System.Windows.Forms.Label
		Me.TabABFCFS = New System.Windows.Forms.TabPage
		Me.lblABFCFS_Title = New System.Windows.Forms.Label
		Me.lblABFCFS = New System.Windows.Forms.Label
		Me.AbPhase3Box = New System.Windows.Forms.TextBox
		Me.AbPhase2Box = New System.Windows.Forms.TextBox
		Me.AbPhase1Box = New System.Windows.Forms.TextBox
		Me.AbPhase0Box = New System.Windows.Forms.TextBox
		Me.AbfcfsCaption2 = New System.Windows.Forms.Label
		Me.AbfcfsCaption3 = New System.Windows.Forms.Label
		Me.AbfcfsCaption0 = New System.Windows.Forms.Label
		Me.AbfcfsCaption1 = New System.Windows.Forms.Label
		Me.TabABDCFS = New System.Windows.Forms.TabPage
		Me.grpAQ3ABDCFS = New System.Windows.Forms.GroupBox
		Me.optAQ31ABDCFS = New System.Windows.Forms.RadioButton
		Me.optAQ3ABDCFS = New System.Windows.Forms.RadioButton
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
		Me.txtTimeoutCFS = New System.Windows.Forms.TextBox
		Me.lblTimeoutCFS = New System.Windows.Forms.Label
		Me.cmdUpdateCFS = New System.Windows.Forms.Button
		Me.cmdRestoreCFS = New System.Windows.Forms.Button
		Me.TabPOAO = New System.Windows.Forms.TabPage
		Me.TabSubPOAO = New System.Windows.Forms.TabControl
		Me.TabAQPOAO = New System.Windows.Forms.TabPage
		Me.txtAQ7POAO = New System.Windows.Forms.TextBox
		Me.txtAQ6POAO = New System.Windows.Forms.TextBox
		Me.txtAQ5POAO = New System.Windows.Forms.TextBox
		Me.txtAQ4POAO = New System.Windows.Forms.TextBox
		Me.txtAQ3POAO = New System.Windows.Forms.TextBox
		Me.txtAQ2POAO = New System.Windows.Forms.TextBox
		Me.txtAQ1POAO = New System.Windows.Forms.TextBox
		Me.txtAQ0POAO = New System.Windows.Forms.TextBox
		Me.PoaoCaption6 = New System.Windows.Forms.Label
		Me.PoaoCaption7 = New System.Windows.Forms.Label
		Me.PoaoCaption4 = New System.Windows.Forms.Label
		Me.PoaoCaption5 = New System.Windows.Forms.Label
		Me.PoaoCaption2 = New System.Windows.Forms.Label
		Me.PoaoCaption3 = New System.Windows.Forms.Label
		Me.PoaoCaption0 = New System.Windows.Forms.Label
		Me.PoaoCaption1 = New System.Windows.Forms.Label
		Me.TabPAPOAO = New System.Windows.Forms.TabPage
		Me.txtAQ7PAPOAO = New System.Windows.Forms.TextBox
		Me.txtAQ6PAPOAO = New System.Windows.Forms.TextBox
		Me.txtAQ5PAPOAO = New System.Windows.Forms.TextBox
		Me.txtAQ4PAPOAO = New System.Windows.Forms.TextBox
		Me.txtAQ3PAPOAO = New System.Windows.Forms.TextBox
		Me.txtAQ2PAPOAO = New System.Windows.Forms.TextBox
		Me.txtAQ1PAPOAO = New System.Windows.Forms.TextBox
		Me.txtAQ0PAPOAO = New System.Windows.Forms.TextBox
		Me.lblAQ6PAPOAO = New System.Windows.Forms.Label
		Me.lblAQ7PAPOAO = New System.Windows.Forms.Label
		Me.lblAQ4PAPOAO = New System.Windows.Forms.Label
		Me.lblAQ5PAPOAO = New System.Windows.Forms.Label
		Me.lblAQ2PAPOAO = New System.Windows.Forms.Label
		Me.lblAQ3PAPOAO = New System.Windows.Forms.Label
		Me.lblAQ0PAPOAO = New System.Windows.Forms.Label
		Me.lblAQ1PAPOAO = New System.Windows.Forms.Label
		Me.PfpoaoTabPage = New System.Windows.Forms.TabPage
		Me.lblPFPOAO_Title = New System.Windows.Forms.Label
		Me.lblPFPOAO = New System.Windows.Forms.Label
		Me.txtAQ7PFPOAO = New System.Windows.Forms.TextBox
		Me.txtAQ6PFPOAO = New System.Windows.Forms.TextBox
		Me.PfPoaoBox5 = New System.Windows.Forms.TextBox
		Me.PfPoaoBox4 = New System.Windows.Forms.TextBox
		Me.PfPoaoBox3 = New System.Windows.Forms.TextBox
		Me.PfPoaoBox2 = New System.Windows.Forms.TextBox
		Me.PfPoaoBox1 = New System.Windows.Forms.TextBox
		Me.PfPoaoBox0 = New System.Windows.Forms.TextBox
		Me.lblAQ6PFPOAO = New System.Windows.Forms.Label
		Me.lblAQ7PFPOAO = New System.Windows.Forms.Label
		Me.lblAQ4PFPOAO = New System.Windows.Forms.Label
		Me.lblAQ5PFPOAO = New System.Windows.Forms.Label
		Me.lblAQ2PFPOAO = New System.Windows.Forms.Label
		Me.lblAQ3PFPOAO = New System.Windows.Forms.Label
		Me.lblAQ0PFPOAO = New System.Windows.Forms.Label
		Me.lblAQ1PFPOAO = New System.Windows.Forms.Label
		Me.TabPRPOAO = New System.Windows.Forms.TabPage
		Me.lblAQ7PRPOAO_percent = New System.Windows.Forms.Label
		Me.lblAQ3PRPOAO_percent = New System.Windows.Forms.Label
		Me.lblAQ6PRPOAO_percent = New System.Windows.Forms.Label
		Me.lblAQ2PRPOAO_percent = New System.Windows.Forms.Label
		Me.lblAQ5PRPOAO_percent = New System.Windows.Forms.Label
		Me.lblAQ1PRPOAO_percent = New System.Windows.Forms.Label
		Me.lblAQ4PRPOAO_percent = New System.Windows.Forms.Label
		Me.lblAQ0PRPOAO_percent = New System.Windows.Forms.Label
		Me.txtAQ7PRPOAO = New System.Windows.Forms.TextBox
		Me.txtAQ6PRPOAO = New System.Windows.Forms.TextBox
		Me.txtAQ5PRPOAO = New System.Windows.Forms.TextBox
		Me.txtAQ4PRPOAO = New System.Windows.Forms.TextBox
		Me.txtAQ3PRPOAO = New System.Windows.Forms.TextBox
		Me.txtAQ2PRPOAO = New System.Windows.Forms.TextBox
		Me.txtAQ1PRPOAO = New System.Windows.Forms.TextBox
		Me.txtAQ0PRPOAO = New System.Windows.Forms.TextBox
		Me.lblAQ6PRPOAO = New System.Windows.Forms.Label
		Me.lblAQ7PRPOAO = New System.Windows.Forms.Label
		Me.lblAQ4PRPOAO = New System.Windows.Forms.Label
		Me.lblAQ5PRPOAO = New System.Windows.Forms.Label
		Me.lblAQ2PRPOAO = New System.Windows.Forms.Label
		Me.lblAQ3PRPOAO = New System.Windows.Forms.Label
		Me.lblAQ0PRPOAO = New System.Windows.Forms.Label
		Me.lblAQ1PRPOAO = New System.Windows.Forms.Label
		Me.TabABAPOAO = New System.Windows.Forms.TabPage
		Me.txtAQ3ABAPOAO = New System.Windows.Forms.TextBox
		Me.txtAQ2ABAPOAO = New System.Windows.Forms.TextBox
		Me.txtAQ1ABAPOAO = New System.Windows.Forms.TextBox
		Me.txtAQ0ABAPOAO = New System.Windows.Forms.TextBox
		Me.lblAQ2ABAPOAO = New System.Windows.Forms.Label
		Me.lblAQ3ABAPOAO = New System.Windows.Forms.Label
		Me.lblAQ0ABAPOAO = New System.Windows.Forms.Label
		Me.lblAQ1ABAPOAO = New System.Windows.Forms.Label
		Me.TabABFPOAO = New System.Windows.Forms.TabPage
		Me.lblABFPOAO_Title = New System.Windows.Forms.Label
		Me.lblABFPOAO = New System.Windows.Forms.Label
		Me.AbValueBox3 = New System.Windows.Forms.TextBox
		Me.AbValueBox2 = New System.Windows.Forms.TextBox
		Me.AbValueBox1 = New System.Windows.Forms.TextBox
		Me.AbValueBox0 = New System.Windows.Forms.TextBox
		Me.lblAQ2ABFPOAO = New System.Windows.Forms.Label
		Me.lblAQ3ABFPOAO = New System.Windows.Forms.Label
		Me.lblAQ0ABFPOAO = New System.Windows.Forms.Label
		Me.lblAQ1ABFPOAO = New System.Windows.Forms.Label
		Me.TabABDPOAO = New System.Windows.Forms.TabPage
		Me.grpAQ3ABDPOAO = New System.Windows.Forms.GroupBox
		Me.optAQ31ABDPOAO = New System.Windows.Forms.RadioButton
		Me.optAQ3ABDPOAO = New System.Windows.Forms.RadioButton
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
		Me.TabEnabled = New System.Windows.Forms.TabPage
		Me.lblTip2 = New System.Windows.Forms.Label
		Me.lblTip1 = New System.Windows.Forms.Label
		Me.grpABPhaseEnabled = New System.Windows.Forms.GroupBox
		Me.chkABPhase3 = New System.Windows.Forms.CheckBox
		Me.chkABPhase2 = New System.Windows.Forms.CheckBox
		Me.chkABPhase1 = New System.Windows.Forms.CheckBox
		Me.chkABPhase0 = New System.Windows.Forms.CheckBox
		Me.cmdUpdateEnabled = New System.Windows.Forms.Button
		Me.cmdRestoreEnabled = New System.Windows.Forms.Button
		Me.grpPMWEnabled = New System.Windows.Forms.GroupBox
		Me.chkPMW7 = New System.Windows.Forms.CheckBox
		Me.chkPMW6 = New System.Windows.Forms.CheckBox
		Me.chkPMW5 = New System.Windows.Forms.CheckBox
		Me.chkPMW4 = New System.Windows.Forms.CheckBox
		Me.chkPMW3 = New System.Windows.Forms.CheckBox
		Me.chkPMW2 = New System.Windows.Forms.CheckBox
		Me.chkPMW1 = New System.Windows.Forms.CheckBox
		Me.chkPMW0 = New System.Windows.Forms.CheckBox
		Me.TabMisc = New System.Windows.Forms.TabPage
		Me.cmdUpdateMisc = New System.Windows.Forms.Button
		Me.cmdRestoreMisc = New System.Windows.Forms.Button
		Me.grpAQOffset = New System.Windows.Forms.GroupBox
		Me.txtAQOffset7 = New System.Windows.Forms.TextBox
		Me.txtAQOffset6 = New System.Windows.Forms.TextBox
		Me.txtAQOffset5 = New System.Windows.Forms.TextBox
		Me.txtAQOffset4 = New System.Windows.Forms.TextBox
		Me.lblMisAQ6 = New System.Windows.Forms.Label
		Me.lblMisAQ7 = New System.Windows.Forms.Label
		Me.lblMisAQ4 = New System.Windows.Forms.Label
		Me.lblMisAQ5 = New System.Windows.Forms.Label
		Me.lblMisceCalibration = New System.Windows.Forms.Label
		Me.txtAQOffset2 = New System.Windows.Forms.TextBox
		Me.lblMisAQ2 = New System.Windows.Forms.Label
		Me.txtAQOffset3 = New System.Windows.Forms.TextBox
		Me.lblMisAQ3 = New System.Windows.Forms.Label
		Me.txtAQOffset0 = New System.Windows.Forms.TextBox
		Me.lblMisAQ0 = New System.Windows.Forms.Label
		Me.txtAQOffset1 = New System.Windows.Forms.TextBox
		Me.lblMisAQ1 = New System.Windows.Forms.Label
		Me.grpARModules = New System.Windows.Forms.GroupBox
		Me.lblms = New System.Windows.Forms.Label
		Me.txtTimeout = New System.Windows.Forms.TextBox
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
		Me.TimerSearch = New System.Windows.Forms.Timer(Me.components)
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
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
		CType(Me.GridAQ1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.TabAnalog2.SuspendLayout()
		CType(Me.GridAQ2, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SSTabModule.SuspendLayout()
		Me.TabCFS.SuspendLayout()
		Me.TabSubCFS.SuspendLayout()
		Me.TabAQCFS.SuspendLayout()
		Me.TabPACFS.SuspendLayout()
		Me.PfCfsTab.SuspendLayout()
		Me.TabPRCFS.SuspendLayout()
		Me.TabABACFS.SuspendLayout()
		Me.TabABFCFS.SuspendLayout()
		Me.TabABDCFS.SuspendLayout()
		Me.grpAQ3ABDCFS.SuspendLayout()
		Me.grpAQ1ABDCFS.SuspendLayout()
		Me.grpAQ2ABDCFS.SuspendLayout()
		Me.grpAQ0ABDCFS.SuspendLayout()
		Me.TabPOAO.SuspendLayout()
		Me.TabSubPOAO.SuspendLayout()
		Me.TabAQPOAO.SuspendLayout()
		Me.TabPAPOAO.SuspendLayout()
		Me.PfpoaoTabPage.SuspendLayout()
		Me.TabPRPOAO.SuspendLayout()
		Me.TabABAPOAO.SuspendLayout()
		Me.TabABFPOAO.SuspendLayout()
		Me.TabABDPOAO.SuspendLayout()
		Me.grpAQ3ABDPOAO.SuspendLayout()
		Me.grpAQ1ABDPOAO.SuspendLayout()
		Me.grpAQ2ABDPOAO.SuspendLayout()
		Me.grpAQ0ABDPOAO.SuspendLayout()
		Me.TabEnabled.SuspendLayout()
		Me.grpABPhaseEnabled.SuspendLayout()
		Me.grpPMWEnabled.SuspendLayout()
		Me.TabMisc.SuspendLayout()
		Me.grpAQOffset.SuspendLayout()
		Me.grpARModules.SuspendLayout()
		Me.SuspendLayout()
		'
		'picModule
		'
		Me.picModule.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.picModule.Controls.Add(Me.SSTabAQ)
		Me.picModule.Controls.Add(Me.SSTabAnalog)
		Me.picModule.Controls.Add(Me.VScrollBar1)
		Me.picModule.Controls.Add(Me.SSTabModule)
		Me.picModule.Controls.Add(Me.grpARModules)
		Me.picModule.Location = New System.Drawing.Point(3, 5)
		Me.picModule.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.picModule.Name = "picModule"
		Me.picModule.Size = New System.Drawing.Size(759, 625)
		Me.picModule.TabIndex = 4
		'
		'SSTabAQ
		'
		Me.SSTabAQ.Controls.Add(Me.TabAQ)
		Me.SSTabAQ.Controls.Add(Me.TabPA)
		Me.SSTabAQ.Controls.Add(Me.TabPF)
		Me.SSTabAQ.Controls.Add(Me.TabPR)
		Me.SSTabAQ.Controls.Add(Me.TabABA)
		Me.SSTabAQ.Controls.Add(Me.TabABF)
		Me.SSTabAQ.Controls.Add(Me.TabABD)
		Me.SSTabAQ.Location = New System.Drawing.Point(12, 296)
		Me.SSTabAQ.Name = "SSTabAQ"
		Me.SSTabAQ.SelectedIndex = 0
		Me.SSTabAQ.Size = New System.Drawing.Size(706, 84)
		Me.SSTabAQ.TabIndex = 71
		'
		'TabAQ
		'
		Me.TabAQ.BackColor = System.Drawing.SystemColors.Control
		Me.TabAQ.Controls.Add(Me.lblAQ7)
		Me.TabAQ.Controls.Add(Me.lblAQ6)
		Me.TabAQ.Controls.Add(Me.lblAQ5)
		Me.TabAQ.Controls.Add(Me.lblAQ4)
		Me.TabAQ.Controls.Add(Me.lblAQ3)
		Me.TabAQ.Controls.Add(Me.lblAQ2)
		Me.TabAQ.Controls.Add(Me.lblAQ1)
		Me.TabAQ.Controls.Add(Me.txtAQ7)
		Me.TabAQ.Controls.Add(Me.txtAQ6)
		Me.TabAQ.Controls.Add(Me.cmdAQ7)
		Me.TabAQ.Controls.Add(Me.cmdAQ6)
		Me.TabAQ.Controls.Add(Me.txtAQ5)
		Me.TabAQ.Controls.Add(Me.txtAQ4)
		Me.TabAQ.Controls.Add(Me.cmdAQ5)
		Me.TabAQ.Controls.Add(Me.cmdAQ4)
		Me.TabAQ.Controls.Add(Me.txtAQ3)
		Me.TabAQ.Controls.Add(Me.txtAQ2)
		Me.TabAQ.Controls.Add(Me.cmdAQ3)
		Me.TabAQ.Controls.Add(Me.cmdAQ2)
		Me.TabAQ.Controls.Add(Me.txtAQ1)
		Me.TabAQ.Controls.Add(Me.txtAQ0)
		Me.TabAQ.Controls.Add(Me.lblAQ0)
		Me.TabAQ.Controls.Add(Me.cmdAQ1)
		Me.TabAQ.Controls.Add(Me.cmdAQ0)
		Me.TabAQ.Location = New System.Drawing.Point(4, 22)
		Me.TabAQ.Name = "TabAQ"
		Me.TabAQ.Padding = New System.Windows.Forms.Padding(3)
		Me.TabAQ.Size = New System.Drawing.Size(698, 58)
		Me.TabAQ.TabIndex = 0
		Me.TabAQ.Text = " AQ "
		'
		'lblAQ7
		'
		Me.lblAQ7.Font = New System.Drawing.Font("Arial", 8.25!)
		Me.lblAQ7.Location = New System.Drawing.Point(454, 32)
		Me.lblAQ7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
		Me.lblAQ7.Name = "lblAQ7"
		Me.lblAQ7.Size = New System.Drawing.Size(29, 14)
		Me.lblAQ7.TabIndex = 242
		Me.lblAQ7.Text = "AQ7"
		Me.lblAQ7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblAQ6
		'
		Me.lblAQ6.Font = New System.Drawing.Font("Arial", 8.25!)
		Me.lblAQ6.Location = New System.Drawing.Point(313, 32)
		Me.lblAQ6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
		Me.lblAQ6.Name = "lblAQ6"
		Me.lblAQ6.Size = New System.Drawing.Size(29, 14)
		Me.lblAQ6.TabIndex = 241
		Me.lblAQ6.Text = "AQ6"
		Me.lblAQ6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblAQ5
		'
		Me.lblAQ5.Font = New System.Drawing.Font("Arial", 8.25!)
		Me.lblAQ5.Location = New System.Drawing.Point(172, 32)
		Me.lblAQ5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
		Me.lblAQ5.Name = "lblAQ5"
		Me.lblAQ5.Size = New System.Drawing.Size(29, 14)
		Me.lblAQ5.TabIndex = 240
		Me.lblAQ5.Text = "AQ5"
		Me.lblAQ5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblAQ4
		'
		Me.lblAQ4.Font = New System.Drawing.Font("Arial", 8.25!)
		Me.lblAQ4.Location = New System.Drawing.Point(31, 32)
		Me.lblAQ4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
		Me.lblAQ4.Name = "lblAQ4"
		Me.lblAQ4.Size = New System.Drawing.Size(29, 14)
		Me.lblAQ4.TabIndex = 239
		Me.lblAQ4.Text = "AQ4"
		Me.lblAQ4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblAQ3
		'
		Me.lblAQ3.Font = New System.Drawing.Font("Arial", 8.25!)
		Me.lblAQ3.Location = New System.Drawing.Point(454, 10)
		Me.lblAQ3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
		Me.lblAQ3.Name = "lblAQ3"
		Me.lblAQ3.Size = New System.Drawing.Size(29, 14)
		Me.lblAQ3.TabIndex = 238
		Me.lblAQ3.Text = "AQ3"
		Me.lblAQ3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblAQ2
		'
		Me.lblAQ2.Font = New System.Drawing.Font("Arial", 8.25!)
		Me.lblAQ2.Location = New System.Drawing.Point(313, 10)
		Me.lblAQ2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
		Me.lblAQ2.Name = "lblAQ2"
		Me.lblAQ2.Size = New System.Drawing.Size(29, 14)
		Me.lblAQ2.TabIndex = 237
		Me.lblAQ2.Text = "AQ2"
		Me.lblAQ2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblAQ1
		'
		Me.lblAQ1.Font = New System.Drawing.Font("Arial", 8.25!)
		Me.lblAQ1.Location = New System.Drawing.Point(172, 10)
		Me.lblAQ1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
		Me.lblAQ1.Name = "lblAQ1"
		Me.lblAQ1.Size = New System.Drawing.Size(29, 14)
		Me.lblAQ1.TabIndex = 236
		Me.lblAQ1.Text = "AQ1"
		Me.lblAQ1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'txtAQ7
		'
		Me.txtAQ7.Font = New System.Drawing.Font("Arial", 9.0!)
		Me.txtAQ7.Location = New System.Drawing.Point(484, 29)
		Me.txtAQ7.Margin = New System.Windows.Forms.Padding(2)
		Me.txtAQ7.MaxLength = 4
		Me.txtAQ7.Name = "txtAQ7"
		Me.txtAQ7.ReadOnly = True
		Me.txtAQ7.Size = New System.Drawing.Size(54, 21)
		Me.txtAQ7.TabIndex = 114
		'
		'txtAQ6
		'
		Me.txtAQ6.Font = New System.Drawing.Font("Arial", 9.0!)
		Me.txtAQ6.Location = New System.Drawing.Point(343, 29)
		Me.txtAQ6.Margin = New System.Windows.Forms.Padding(2)
		Me.txtAQ6.MaxLength = 4
		Me.txtAQ6.Name = "txtAQ6"
		Me.txtAQ6.ReadOnly = True
		Me.txtAQ6.Size = New System.Drawing.Size(54, 21)
		Me.txtAQ6.TabIndex = 112
		'
		'cmdAQ7
		'
		Me.cmdAQ7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdAQ7.Location = New System.Drawing.Point(539, 29)
		Me.cmdAQ7.Margin = New System.Windows.Forms.Padding(2)
		Me.cmdAQ7.Name = "cmdAQ7"
		Me.cmdAQ7.Size = New System.Drawing.Size(21, 21)
		Me.cmdAQ7.TabIndex = 115
		Me.cmdAQ7.Text = ".."
		Me.cmdAQ7.UseVisualStyleBackColor = True
		'
		'cmdAQ6
		'
		Me.cmdAQ6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdAQ6.Location = New System.Drawing.Point(398, 29)
		Me.cmdAQ6.Margin = New System.Windows.Forms.Padding(2)
		Me.cmdAQ6.Name = "cmdAQ6"
		Me.cmdAQ6.Size = New System.Drawing.Size(21, 21)
		Me.cmdAQ6.TabIndex = 113
		Me.cmdAQ6.Text = ".."
		Me.cmdAQ6.UseVisualStyleBackColor = True
		'
		'txtAQ5
		'
		Me.txtAQ5.Font = New System.Drawing.Font("Arial", 9.0!)
		Me.txtAQ5.Location = New System.Drawing.Point(202, 29)
		Me.txtAQ5.Margin = New System.Windows.Forms.Padding(2)
		Me.txtAQ5.MaxLength = 4
		Me.txtAQ5.Name = "txtAQ5"
		Me.txtAQ5.ReadOnly = True
		Me.txtAQ5.Size = New System.Drawing.Size(54, 21)
		Me.txtAQ5.TabIndex = 110
		'
		'txtAQ4
		'
		Me.txtAQ4.Font = New System.Drawing.Font("Arial", 9.0!)
		Me.txtAQ4.Location = New System.Drawing.Point(61, 29)
		Me.txtAQ4.Margin = New System.Windows.Forms.Padding(2)
		Me.txtAQ4.MaxLength = 4
		Me.txtAQ4.Name = "txtAQ4"
		Me.txtAQ4.ReadOnly = True
		Me.txtAQ4.Size = New System.Drawing.Size(54, 21)
		Me.txtAQ4.TabIndex = 108
		'
		'cmdAQ5
		'
		Me.cmdAQ5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdAQ5.Location = New System.Drawing.Point(257, 29)
		Me.cmdAQ5.Margin = New System.Windows.Forms.Padding(2)
		Me.cmdAQ5.Name = "cmdAQ5"
		Me.cmdAQ5.Size = New System.Drawing.Size(21, 21)
		Me.cmdAQ5.TabIndex = 111
		Me.cmdAQ5.Text = ".."
		Me.cmdAQ5.UseVisualStyleBackColor = True
		'
		'cmdAQ4
		'
		Me.cmdAQ4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdAQ4.Location = New System.Drawing.Point(116, 29)
		Me.cmdAQ4.Margin = New System.Windows.Forms.Padding(2)
		Me.cmdAQ4.Name = "cmdAQ4"
		Me.cmdAQ4.Size = New System.Drawing.Size(21, 21)
		Me.cmdAQ4.TabIndex = 109
		Me.cmdAQ4.Text = ".."
		Me.cmdAQ4.UseVisualStyleBackColor = True
		'
		'txtAQ3
		'
		Me.txtAQ3.Font = New System.Drawing.Font("Arial", 9.0!)
		Me.txtAQ3.Location = New System.Drawing.Point(484, 7)
		Me.txtAQ3.Margin = New System.Windows.Forms.Padding(2)
		Me.txtAQ3.MaxLength = 4
		Me.txtAQ3.Name = "txtAQ3"
		Me.txtAQ3.ReadOnly = True
		Me.txtAQ3.Size = New System.Drawing.Size(54, 21)
		Me.txtAQ3.TabIndex = 106
		'
		'txtAQ2
		'
		Me.txtAQ2.Font = New System.Drawing.Font("Arial", 9.0!)
		Me.txtAQ2.Location = New System.Drawing.Point(343, 7)
		Me.txtAQ2.Margin = New System.Windows.Forms.Padding(2)
		Me.txtAQ2.MaxLength = 4
		Me.txtAQ2.Name = "txtAQ2"
		Me.txtAQ2.ReadOnly = True
		Me.txtAQ2.Size = New System.Drawing.Size(54, 21)
		Me.txtAQ2.TabIndex = 104
		'
		'cmdAQ3
		'
		Me.cmdAQ3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdAQ3.Location = New System.Drawing.Point(539, 7)
		Me.cmdAQ3.Margin = New System.Windows.Forms.Padding(2)
		Me.cmdAQ3.Name = "cmdAQ3"
		Me.cmdAQ3.Size = New System.Drawing.Size(21, 21)
		Me.cmdAQ3.TabIndex = 107
		Me.cmdAQ3.Text = ".."
		Me.cmdAQ3.UseVisualStyleBackColor = True
		'
		'cmdAQ2
		'
		Me.cmdAQ2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdAQ2.Location = New System.Drawing.Point(398, 7)
		Me.cmdAQ2.Margin = New System.Windows.Forms.Padding(2)
		Me.cmdAQ2.Name = "cmdAQ2"
		Me.cmdAQ2.Size = New System.Drawing.Size(21, 21)
		Me.cmdAQ2.TabIndex = 105
		Me.cmdAQ2.Text = ".."
		Me.cmdAQ2.UseVisualStyleBackColor = True
		'
		'txtAQ1
		'
		Me.txtAQ1.Font = New System.Drawing.Font("Arial", 9.0!)
		Me.txtAQ1.Location = New System.Drawing.Point(202, 7)
		Me.txtAQ1.Margin = New System.Windows.Forms.Padding(2)
		Me.txtAQ1.MaxLength = 4
		Me.txtAQ1.Name = "txtAQ1"
		Me.txtAQ1.ReadOnly = True
		Me.txtAQ1.Size = New System.Drawing.Size(54, 21)
		Me.txtAQ1.TabIndex = 102
		'
		'txtAQ0
		'
		Me.txtAQ0.Font = New System.Drawing.Font("Arial", 9.0!)
		Me.txtAQ0.Location = New System.Drawing.Point(61, 7)
		Me.txtAQ0.Margin = New System.Windows.Forms.Padding(2)
		Me.txtAQ0.MaxLength = 4
		Me.txtAQ0.Name = "txtAQ0"
		Me.txtAQ0.ReadOnly = True
		Me.txtAQ0.Size = New System.Drawing.Size(54, 21)
		Me.txtAQ0.TabIndex = 100
		'
		'lblAQ0
		'
		Me.lblAQ0.Font = New System.Drawing.Font("Arial", 8.25!)
		Me.lblAQ0.Location = New System.Drawing.Point(31, 10)
		Me.lblAQ0.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
		Me.lblAQ0.Name = "lblAQ0"
		Me.lblAQ0.Size = New System.Drawing.Size(29, 14)
		Me.lblAQ0.TabIndex = 223
		Me.lblAQ0.Text = "AQ0"
		Me.lblAQ0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'cmdAQ1
		'
		Me.cmdAQ1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdAQ1.Location = New System.Drawing.Point(257, 7)
		Me.cmdAQ1.Margin = New System.Windows.Forms.Padding(2)
		Me.cmdAQ1.Name = "cmdAQ1"
		Me.cmdAQ1.Size = New System.Drawing.Size(21, 21)
		Me.cmdAQ1.TabIndex = 103
		Me.cmdAQ1.Text = ".."
		Me.cmdAQ1.UseVisualStyleBackColor = True
		'
		'cmdAQ0
		'
		Me.cmdAQ0.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdAQ0.Location = New System.Drawing.Point(116, 7)
		Me.cmdAQ0.Margin = New System.Windows.Forms.Padding(2)
		Me.cmdAQ0.Name = "cmdAQ0"
		Me.cmdAQ0.Size = New System.Drawing.Size(21, 21)
		Me.cmdAQ0.TabIndex = 101
		Me.cmdAQ0.Text = ".."
		Me.cmdAQ0.UseVisualStyleBackColor = True
		'
		'TabPA
		'
		Me.TabPA.BackColor = System.Drawing.SystemColors.Control
		Me.TabPA.Controls.Add(Me.cmdAQ7PA)
		Me.TabPA.Controls.Add(Me.cmdAQ6PA)
		Me.TabPA.Controls.Add(Me.cmdAQ5PA)
		Me.TabPA.Controls.Add(Me.cmdAQ4PA)
		Me.TabPA.Controls.Add(Me.cmdAQ3PA)
		Me.TabPA.Controls.Add(Me.cmdAQ2PA)
		Me.TabPA.Controls.Add(Me.cmdAQ1PA)
		Me.TabPA.Controls.Add(Me.cmdAQ0PA)
		Me.TabPA.Controls.Add(Me.txtAQ7PA)
		Me.TabPA.Controls.Add(Me.txtAQ6PA)
		Me.TabPA.Controls.Add(Me.txtAQ5PA)
		Me.TabPA.Controls.Add(Me.txtAQ4PA)
		Me.TabPA.Controls.Add(Me.txtAQ3PA)
		Me.TabPA.Controls.Add(Me.txtAQ2PA)
		Me.TabPA.Controls.Add(Me.txtAQ1PA)
		Me.TabPA.Controls.Add(Me.txtAQ0PA)
		Me.TabPA.Controls.Add(Me.PaLabel6)
		Me.TabPA.Controls.Add(Me.PaLabel7)
		Me.TabPA.Controls.Add(Me.PaLabel4)
		Me.TabPA.Controls.Add(Me.PaLabel5)
		Me.TabPA.Controls.Add(Me.PaLabel2)
		Me.TabPA.Controls.Add(Me.PaLabel3)
		Me.TabPA.Controls.Add(Me.PaLabel0)
		Me.TabPA.Controls.Add(Me.PaLabel1)
		Me.TabPA.Location = New System.Drawing.Point(4, 22)
		Me.TabPA.Name = "TabPA"
		Me.TabPA.Padding = New System.Windows.Forms.Padding(3)
		Me.TabPA.Size = New System.Drawing.Size(698, 58)
		Me.TabPA.TabIndex = 1
		Me.TabPA.Text = "PWM Amplitude"
		'
		'cmdAQ7PA
		'
		Me.cmdAQ7PA.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdAQ7PA.Location = New System.Drawing.Point(539, 29)
		Me.cmdAQ7PA.Margin = New System.Windows.Forms.Padding(2)
		Me.cmdAQ7PA.Name = "cmdAQ7PA"
		Me.cmdAQ7PA.Size = New System.Drawing.Size(21, 21)
		Me.cmdAQ7PA.TabIndex = 115
		Me.cmdAQ7PA.Text = ".."
		Me.cmdAQ7PA.UseVisualStyleBackColor = True
		'
		'cmdAQ6PA
		'
		Me.cmdAQ6PA.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdAQ6PA.Location = New System.Drawing.Point(398, 29)
		Me.cmdAQ6PA.Margin = New System.Windows.Forms.Padding(2)
		Me.cmdAQ6PA.Name = "cmdAQ6PA"
		Me.cmdAQ6PA.Size = New System.Drawing.Size(21, 21)
		Me.cmdAQ6PA.TabIndex = 113
		Me.cmdAQ6PA.Text = ".."
		Me.cmdAQ6PA.UseVisualStyleBackColor = True
		'
		'cmdAQ5PA
		'
		Me.cmdAQ5PA.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdAQ5PA.Location = New System.Drawing.Point(257, 29)
		Me.cmdAQ5PA.Margin = New System.Windows.Forms.Padding(2)
		Me.cmdAQ5PA.Name = "cmdAQ5PA"
		Me.cmdAQ5PA.Size = New System.Drawing.Size(21, 21)
		Me.cmdAQ5PA.TabIndex = 111
		Me.cmdAQ5PA.Text = ".."
		Me.cmdAQ5PA.UseVisualStyleBackColor = True
		'
		'cmdAQ4PA
		'
		Me.cmdAQ4PA.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdAQ4PA.Location = New System.Drawing.Point(116, 29)
		Me.cmdAQ4PA.Margin = New System.Windows.Forms.Padding(2)
		Me.cmdAQ4PA.Name = "cmdAQ4PA"
		Me.cmdAQ4PA.Size = New System.Drawing.Size(21, 21)
		Me.cmdAQ4PA.TabIndex = 109
		Me.cmdAQ4PA.Text = ".."
		Me.cmdAQ4PA.UseVisualStyleBackColor = True
		'
		'cmdAQ3PA
		'
		Me.cmdAQ3PA.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdAQ3PA.Location = New System.Drawing.Point(539, 7)
		Me.cmdAQ3PA.Margin = New System.Windows.Forms.Padding(2)
		Me.cmdAQ3PA.Name = "cmdAQ3PA"
		Me.cmdAQ3PA.Size = New System.Drawing.Size(21, 21)
		Me.cmdAQ3PA.TabIndex = 107
		Me.cmdAQ3PA.Text = ".."
		Me.cmdAQ3PA.UseVisualStyleBackColor = True
		'
		'cmdAQ2PA
		'
		Me.cmdAQ2PA.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdAQ2PA.Location = New System.Drawing.Point(398, 7)
		Me.cmdAQ2PA.Margin = New System.Windows.Forms.Padding(2)
		Me.cmdAQ2PA.Name = "cmdAQ2PA"
		Me.cmdAQ2PA.Size = New System.Drawing.Size(21, 21)
		Me.cmdAQ2PA.TabIndex = 105
		Me.cmdAQ2PA.Text = ".."
		Me.cmdAQ2PA.UseVisualStyleBackColor = True
		'
		'cmdAQ1PA
		'
		Me.cmdAQ1PA.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		InitializeComponentPart2()
		InitializeComponentPart3()
		InitializeComponentPart4()
		InitializeComponentPart5()
		InitializeComponentPart6()
		InitializeComponentPart7()
	End Sub
#End Region
End Class
