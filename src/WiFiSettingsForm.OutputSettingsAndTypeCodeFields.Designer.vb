Partial Class WiFiSettingsForm
	Inherits System.Windows.Forms.Form
#Region "Windows 窗体设计器生成的代码 "

	Friend WithEvents lblHexBurnout As System.Windows.Forms.Label
	Friend WithEvents AOGroupBox As System.Windows.Forms.GroupBox
	Friend WithEvents AQ1Label As System.Windows.Forms.Label
	Friend WithEvents AQ0Label As System.Windows.Forms.Label
	Friend WithEvents txtAQ1 As System.Windows.Forms.TextBox
	Friend WithEvents txtAQ0 As System.Windows.Forms.TextBox
	Friend WithEvents Register40018Label As System.Windows.Forms.Label
	Friend WithEvents Register40017Label As System.Windows.Forms.Label
	Friend WithEvents AQ1Button As System.Windows.Forms.Button
	Friend WithEvents AQ0Button As System.Windows.Forms.Button
	Friend WithEvents SSTabModule As System.Windows.Forms.TabControl
	Friend WithEvents TabSettings As System.Windows.Forms.TabPage
	Friend WithEvents cmdUpdatePODO As System.Windows.Forms.Button
	Friend WithEvents cmdRestorePODO As System.Windows.Forms.Button
	Friend WithEvents cmdUpdateCFS As System.Windows.Forms.Button
	Friend WithEvents cmdRestoreCFS As System.Windows.Forms.Button
	Friend WithEvents grpPODO As System.Windows.Forms.GroupBox
	Friend WithEvents AQ1POAOLabel As System.Windows.Forms.Label
	Friend WithEvents AQ0POAOLabel As System.Windows.Forms.Label
	Friend WithEvents txtAQ1POAO As System.Windows.Forms.TextBox
	Friend WithEvents txtAQ0POAO As System.Windows.Forms.TextBox
	Friend WithEvents cmdPowerOnDO0 As System.Windows.Forms.Button
	Friend WithEvents cmdPowerOnDO1 As System.Windows.Forms.Button
	Friend WithEvents CFSGroupBox As System.Windows.Forms.GroupBox
	Friend WithEvents AQ1CFSLabel As System.Windows.Forms.Label
	Friend WithEvents AQ0CFSLabel As System.Windows.Forms.Label
	Friend WithEvents txtAQ1CFS As System.Windows.Forms.TextBox
	Friend WithEvents txtAQ0CFS As System.Windows.Forms.TextBox
	Friend WithEvents lblmsec As System.Windows.Forms.Label
	Friend WithEvents txtTimeoutCFS As System.Windows.Forms.TextBox
	Friend WithEvents lblTimeoutCFS As System.Windows.Forms.Label
	Friend WithEvents cmdCommFailSafe0 As System.Windows.Forms.Button
	Friend WithEvents cmdCommFailSafe1 As System.Windows.Forms.Button
	Friend WithEvents TabTypeCode As System.Windows.Forms.TabPage
	Friend WithEvents cmdUpdateCodeOutput As System.Windows.Forms.Button
	Friend WithEvents cmdRestoreCodeOutput As System.Windows.Forms.Button
	Friend WithEvents grpOutputType As System.Windows.Forms.GroupBox
	Friend WithEvents TCAQ1Label As System.Windows.Forms.Label
	Friend WithEvents TCAQ0Label As System.Windows.Forms.Label
	Friend WithEvents cboCodeOut1 As System.Windows.Forms.ComboBox
	Friend WithEvents cboCodeOut0 As System.Windows.Forms.ComboBox
	Friend WithEvents grpInputType As System.Windows.Forms.GroupBox
	Friend WithEvents lblTCAI3 As System.Windows.Forms.Label
	Friend WithEvents lblTCAI2 As System.Windows.Forms.Label
	Friend WithEvents lblTCAI1 As System.Windows.Forms.Label
	Friend WithEvents lblTCAI0 As System.Windows.Forms.Label
	Friend WithEvents cboCode3 As System.Windows.Forms.ComboBox
	Friend WithEvents cboCode2 As System.Windows.Forms.ComboBox
	Friend WithEvents cboCode1 As System.Windows.Forms.ComboBox
	Friend WithEvents cboCode0 As System.Windows.Forms.ComboBox
	Friend WithEvents cmdUpdateCode As System.Windows.Forms.Button
	Friend WithEvents cmdRestoreCode As System.Windows.Forms.Button
	Friend WithEvents TabWiFi As System.Windows.Forms.TabPage
	Friend WithEvents grpPort As System.Windows.Forms.GroupBox
	Friend WithEvents txtRPort As System.Windows.Forms.TextBox
	Friend WithEvents lblRPort As System.Windows.Forms.Label
#End Region
End Class
