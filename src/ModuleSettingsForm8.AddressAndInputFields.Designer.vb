Partial Class ModuleSettingsForm8
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    Friend WithEvents txtGway4 As System.Windows.Forms.TextBox
	Friend WithEvents txtGway3 As System.Windows.Forms.TextBox
	Friend WithEvents txtGway2 As System.Windows.Forms.TextBox
    Friend WithEvents GatewayLabel3 As System.Windows.Forms.Label
	Friend WithEvents GatewayLabel2 As System.Windows.Forms.Label
	Friend WithEvents txtGway1 As System.Windows.Forms.TextBox
	Friend WithEvents GatewayLabel1 As System.Windows.Forms.Label
	Friend WithEvents Label81 As System.Windows.Forms.Label
	Friend WithEvents txtMask4 As System.Windows.Forms.TextBox
	Friend WithEvents txtMask3 As System.Windows.Forms.TextBox
	Friend WithEvents txtMask2 As System.Windows.Forms.TextBox
	Friend WithEvents MaskLabel3 As System.Windows.Forms.Label
	Friend WithEvents MaskLabel2 As System.Windows.Forms.Label
	Friend WithEvents txtMask1 As System.Windows.Forms.TextBox
	Friend WithEvents MaskLabel1 As System.Windows.Forms.Label
	Friend WithEvents txtMask As System.Windows.Forms.TextBox
	Friend WithEvents lblP3 As System.Windows.Forms.Label
	Friend WithEvents lblMask As System.Windows.Forms.Label
	Friend WithEvents IPLabel As System.Windows.Forms.Label
	Friend WithEvents txtIP As System.Windows.Forms.TextBox
	Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
	Friend WithEvents txtMAC As System.Windows.Forms.TextBox
	Friend WithEvents lblMAC As System.Windows.Forms.Label
	Friend WithEvents cboChannel As System.Windows.Forms.ComboBox
	Friend WithEvents txtPassword As System.Windows.Forms.TextBox
	Friend WithEvents txtSSID As System.Windows.Forms.TextBox
	Friend WithEvents chkEncryption As System.Windows.Forms.CheckBox
	Friend WithEvents lblPower As System.Windows.Forms.Label
	Friend WithEvents lblChannel As System.Windows.Forms.Label
	Friend WithEvents lblPassword As System.Windows.Forms.Label
	Friend WithEvents lblSSID As System.Windows.Forms.Label
	Friend WithEvents lblMode As System.Windows.Forms.Label
	Friend WithEvents Label35 As System.Windows.Forms.Label
	Friend WithEvents InputPictureBox6 As System.Windows.Forms.PictureBox
	Friend WithEvents InputPictureBox7 As System.Windows.Forms.PictureBox
	Friend WithEvents Label37 As System.Windows.Forms.Label
	Friend WithEvents InputPictureBox4 As System.Windows.Forms.PictureBox
	Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
	Friend WithEvents InputPictureBox5 As System.Windows.Forms.PictureBox
	Friend WithEvents InputGroupBox As System.Windows.Forms.GroupBox
	Friend WithEvents Label51 As System.Windows.Forms.Label
	Friend WithEvents InputPictureBox2 As System.Windows.Forms.PictureBox
	Friend WithEvents InputPictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cmdDI1 As System.Windows.Forms.Label
    Friend WithEvents InputPictureBox0 As System.Windows.Forms.PictureBox
    Friend WithEvents InputPictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents txtDI As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents picModule As System.Windows.Forms.Panel
    Friend WithEvents VScrollBar1 As System.Windows.Forms.VScrollBar
    Friend WithEvents grpARModules As System.Windows.Forms.GroupBox
    Friend WithEvents cboBaudRate As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtHex As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
#End Region
End Class
