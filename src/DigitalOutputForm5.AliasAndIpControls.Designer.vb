Partial Public Class DigitalOutputForm5
    Inherits System.Windows.Forms.Form

    Friend WithEvents cmdDefaultAlias As System.Windows.Forms.Button
    Friend WithEvents cmdClearAlias As System.Windows.Forms.Button
    Friend WithEvents cmdUpdateEthernet As System.Windows.Forms.Button
    Friend WithEvents TabAlias As System.Windows.Forms.TabPage
    Friend WithEvents cmdRestoreAlias As System.Windows.Forms.Button
    Friend WithEvents cmdUpdateAlias As System.Windows.Forms.Button
    Friend WithEvents grpDOAlias As System.Windows.Forms.GroupBox
    Friend WithEvents txtDQ3 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtDQ2 As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txtDQ1 As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents txtDQ0 As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents cmdRestoreEthernet As System.Windows.Forms.Button
    Friend WithEvents cboProtocolEthernet As System.Windows.Forms.ComboBox
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents txtID As System.Windows.Forms.TextBox
    Friend WithEvents lblID As System.Windows.Forms.Label
    Friend WithEvents optUseIP As System.Windows.Forms.RadioButton
    Friend WithEvents optDHCP As System.Windows.Forms.RadioButton
    Friend WithEvents grpIP As System.Windows.Forms.GroupBox
    Friend WithEvents txtIP4 As System.Windows.Forms.TextBox
    Friend WithEvents txtIP3 As System.Windows.Forms.TextBox
    Friend WithEvents txtIP2 As System.Windows.Forms.TextBox
    Friend WithEvents txtIP1 As System.Windows.Forms.TextBox
    Friend WithEvents lblP2 As System.Windows.Forms.Label
    Friend WithEvents lblP1 As System.Windows.Forms.Label
    Friend WithEvents txtGway4 As System.Windows.Forms.TextBox
    Friend WithEvents txtGway3 As System.Windows.Forms.TextBox
    Friend WithEvents txtGway2 As System.Windows.Forms.TextBox
    Friend WithEvents lblG3 As System.Windows.Forms.Label
    Friend WithEvents lblG2 As System.Windows.Forms.Label
    Friend WithEvents txtGway1 As System.Windows.Forms.TextBox
    Friend WithEvents lblG1 As System.Windows.Forms.Label
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents txtMask4 As System.Windows.Forms.TextBox
    Friend WithEvents txtMask3 As System.Windows.Forms.TextBox
    Friend WithEvents txtMask2 As System.Windows.Forms.TextBox
    Friend WithEvents lblM3 As System.Windows.Forms.Label
    Friend WithEvents lblM2 As System.Windows.Forms.Label
    Friend WithEvents txtMask1 As System.Windows.Forms.TextBox
End Class
