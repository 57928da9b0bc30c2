Partial Class DigitalOutputForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents picModule As System.Windows.Forms.Panel
    Friend WithEvents grpARModules As System.Windows.Forms.GroupBox
    Friend WithEvents txtDataBit As System.Windows.Forms.TextBox
    Friend WithEvents lblDataBit As System.Windows.Forms.Label
    Friend WithEvents cmdUp As System.Windows.Forms.Button
    Friend WithEvents cmdDown As System.Windows.Forms.Button
    Friend WithEvents txtDec As System.Windows.Forms.TextBox
    Friend WithEvents lblCSEnable As System.Windows.Forms.Label
    Friend WithEvents txtCSEnable As System.Windows.Forms.TextBox
    Friend WithEvents txtCSFlag As System.Windows.Forms.TextBox
    Friend WithEvents cmdUpdateModuleCommParameter As System.Windows.Forms.Button
    Friend WithEvents lblFirmware As System.Windows.Forms.Label
    Friend WithEvents txtVer As System.Windows.Forms.TextBox
    Friend WithEvents cboProtocol As System.Windows.Forms.ComboBox
    Friend WithEvents lblProtocol As System.Windows.Forms.Label
    Friend WithEvents cboStopBits As System.Windows.Forms.ComboBox
    Friend WithEvents lblStopBit As System.Windows.Forms.Label
    Friend WithEvents cboParity As System.Windows.Forms.ComboBox
    Friend WithEvents lblParity As System.Windows.Forms.Label
    Friend WithEvents cboBaudRate As System.Windows.Forms.ComboBox
    Friend WithEvents lblDec As System.Windows.Forms.Label
    Friend WithEvents lblCSFlag As System.Windows.Forms.Label
    Friend WithEvents lblHex As System.Windows.Forms.Label
    Friend WithEvents txtHex As System.Windows.Forms.TextBox
    Friend WithEvents lblBaudRate As System.Windows.Forms.Label
    Friend WithEvents lblStation As System.Windows.Forms.Label
    Friend WithEvents SSTabModule As System.Windows.Forms.TabControl
    Friend WithEvents TabMapping As System.Windows.Forms.TabPage
    Friend WithEvents GridMapping As System.Windows.Forms.DataGridView
    Friend WithEvents TabCFS As System.Windows.Forms.TabPage
    Friend WithEvents cmdUpdateCFS As System.Windows.Forms.Button
    Friend WithEvents cmdRestoreCFS As System.Windows.Forms.Button
    Friend WithEvents lblsec As System.Windows.Forms.Label
    Friend WithEvents txtTimeoutCFS As System.Windows.Forms.TextBox
    Friend WithEvents lblTimeoutCFS As System.Windows.Forms.Label
    Friend WithEvents cmdCommFailSafe8 As System.Windows.Forms.Button
    Friend WithEvents cmdCommFailSafe9 As System.Windows.Forms.Button
    Friend WithEvents cmdCommFailSafe10 As System.Windows.Forms.Button
    Friend WithEvents cmdCommFailSafe11 As System.Windows.Forms.Button
    Friend WithEvents cmdCommFailSafe4 As System.Windows.Forms.Button
    Friend WithEvents cmdCommFailSafe5 As System.Windows.Forms.Button
    Friend WithEvents cmdCommFailSafe6 As System.Windows.Forms.Button
    Friend WithEvents cmdCommFailSafe7 As System.Windows.Forms.Button
    Friend WithEvents cmdCommFailSafe0 As System.Windows.Forms.Button
    Friend WithEvents cmdCommFailSafe1 As System.Windows.Forms.Button
    Friend WithEvents cmdCommFailSafe2 As System.Windows.Forms.Button
    Friend WithEvents cmdCommFailSafe3 As System.Windows.Forms.Button
    Friend WithEvents TabPODO As System.Windows.Forms.TabPage
    Friend WithEvents cmdUpdatePODO As System.Windows.Forms.Button
    Friend WithEvents cmdRestorePODO As System.Windows.Forms.Button
    Friend WithEvents cmdPowerOnDO8 As System.Windows.Forms.Button
    Friend WithEvents cmdPowerOnDO9 As System.Windows.Forms.Button

End Class
