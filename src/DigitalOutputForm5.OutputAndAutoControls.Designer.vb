Partial Class DigitalOutputForm5
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    Friend WithEvents cmdDO3 As System.Windows.Forms.Button
    Friend WithEvents txtDO As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents cmdDO0 As System.Windows.Forms.Button
    Friend WithEvents picModule As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents cmdDO6 As System.Windows.Forms.Button
    Friend WithEvents cmdDO7 As System.Windows.Forms.Button
    Friend WithEvents cmdDO4 As System.Windows.Forms.Button
    Friend WithEvents cmdDO5 As System.Windows.Forms.Button
    Friend WithEvents ChannelValueTextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ChannelValueTextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ChannelValueTextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ChannelValueTextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmdCommFailSafe6 As System.Windows.Forms.Button
    Friend WithEvents cmdCommFailSafe7 As System.Windows.Forms.Button
    Friend WithEvents cmdCommFailSafe4 As System.Windows.Forms.Button
    Friend WithEvents cmdCommFailSafe5 As System.Windows.Forms.Button
    Friend WithEvents cmdPowerOnDO6 As System.Windows.Forms.Button
    Friend WithEvents cmdPowerOnDO7 As System.Windows.Forms.Button
    Friend WithEvents cmdPowerOnDO4 As System.Windows.Forms.Button
    Friend WithEvents cmdPowerOnDO5 As System.Windows.Forms.Button
    Friend WithEvents txtRPort As System.Windows.Forms.TextBox
    Friend WithEvents lblRPort As System.Windows.Forms.Label
    Friend WithEvents lblAutoSec As System.Windows.Forms.Label
    Friend WithEvents lblAuto As System.Windows.Forms.Label
    Friend WithEvents chkAuto As System.Windows.Forms.CheckBox
    Friend WithEvents txtAuto As System.Windows.Forms.TextBox
    Friend WithEvents cmdReset As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
#End Region
End Class
