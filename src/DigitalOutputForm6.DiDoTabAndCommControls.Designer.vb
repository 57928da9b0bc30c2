Partial Class DigitalOutputForm6
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    Friend WithEvents picModule As System.Windows.Forms.Panel
	Friend WithEvents grpDI As System.Windows.Forms.GroupBox
	Friend WithEvents txtDI As System.Windows.Forms.TextBox
	Friend WithEvents Label27 As System.Windows.Forms.Label
	Friend WithEvents grpDO As System.Windows.Forms.GroupBox
	Friend WithEvents txtDO As System.Windows.Forms.TextBox
	Friend WithEvents Label28 As System.Windows.Forms.Label
	Friend WithEvents cmdDO0 As System.Windows.Forms.Button
	Friend WithEvents cmdDO1 As System.Windows.Forms.Button
	Friend WithEvents cmdDO2 As System.Windows.Forms.Button
	Friend WithEvents cmdDO3 As System.Windows.Forms.Button
	Friend WithEvents SSTabModule As System.Windows.Forms.TabControl
	Friend WithEvents TabMapping As System.Windows.Forms.TabPage
	Friend WithEvents GridMapping As System.Windows.Forms.DataGridView
	Friend WithEvents TabCFS As System.Windows.Forms.TabPage
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents cmdUpdateCFS As System.Windows.Forms.Button
	Friend WithEvents cmdRestoreCFS As System.Windows.Forms.Button
	Friend WithEvents Label19 As System.Windows.Forms.Label
	Friend WithEvents txtTimeoutCFS As System.Windows.Forms.TextBox
	Friend WithEvents Label18 As System.Windows.Forms.Label
	Friend WithEvents cmdCommFailSafe0 As System.Windows.Forms.Button
	Friend WithEvents cmdCommFailSafe1 As System.Windows.Forms.Button
	Friend WithEvents cmdCommFailSafe2 As System.Windows.Forms.Button
	Friend WithEvents cmdCommFailSafe3 As System.Windows.Forms.Button
	Friend WithEvents TabPODO As System.Windows.Forms.TabPage
	Friend WithEvents cmdUpdatePODO As System.Windows.Forms.Button
	Friend WithEvents cmdRestorePODO As System.Windows.Forms.Button
	Friend WithEvents cmdPowerOnDO0 As System.Windows.Forms.Button
	Friend WithEvents cmdPowerOnDO1 As System.Windows.Forms.Button
	Friend WithEvents cmdPowerOnDO2 As System.Windows.Forms.Button
	Friend WithEvents cmdPowerOnDO3 As System.Windows.Forms.Button
	Friend WithEvents grpARModules As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents cmdUp As System.Windows.Forms.Button
    Friend WithEvents cmdDown As System.Windows.Forms.Button
    Friend WithEvents txtDec As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtCSEnable As System.Windows.Forms.TextBox
    Friend WithEvents txtCSFlag As System.Windows.Forms.TextBox
    Friend WithEvents cmdUpdateModuleCommParameter As System.Windows.Forms.Button
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtVer As System.Windows.Forms.TextBox
    Friend WithEvents cboProtocol As System.Windows.Forms.ComboBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents cboStopBits As System.Windows.Forms.ComboBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents cboParity As System.Windows.Forms.ComboBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents cboBaudRate As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
#End Region
End Class
