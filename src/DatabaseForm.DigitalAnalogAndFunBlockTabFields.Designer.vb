Partial Class DatabaseForm
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	Friend WithEvents optInputForceOn As System.Windows.Forms.RadioButton
	Friend WithEvents optOutput As System.Windows.Forms.RadioButton
	Friend WithEvents optInput As System.Windows.Forms.RadioButton
	Friend WithEvents GridDigitalDisplay As System.Windows.Forms.DataGridView
	Friend WithEvents TabFlag As System.Windows.Forms.TabPage
    Friend WithEvents GridDigitalFlagDisplay As System.Windows.Forms.DataGridView
    Friend WithEvents optFlagBottom As System.Windows.Forms.RadioButton
	Friend WithEvents optFlagTop As System.Windows.Forms.RadioButton
	Friend WithEvents TabMisc As System.Windows.Forms.TabPage
	Friend WithEvents GridShiftRegister As System.Windows.Forms.DataGridView
	Friend WithEvents DataGridViewTextBoxColumn17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn20 As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents DataGridViewTextBoxColumn21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn22 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn23 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn24 As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents Label12 As System.Windows.Forms.Label
	Friend WithEvents TabAnalog As System.Windows.Forms.TabPage
	Friend WithEvents SSTabAnalog As System.Windows.Forms.TabControl
	Friend WithEvents TabAnalogIO As System.Windows.Forms.TabPage
	Friend WithEvents optAnalogOutput As System.Windows.Forms.RadioButton
	Friend WithEvents optAnalogInput As System.Windows.Forms.RadioButton
	Friend WithEvents GridAnalogDisplay As System.Windows.Forms.DataGridView
    Friend WithEvents TabAnalogFlag As System.Windows.Forms.TabPage
    Friend WithEvents GridAnalogFlagDisplay As System.Windows.Forms.DataGridView
    Friend WithEvents optAnalogFlagBottom As System.Windows.Forms.RadioButton
	Friend WithEvents optAnalogFlagTop As System.Windows.Forms.RadioButton
	Friend WithEvents TabFunBlock As System.Windows.Forms.TabPage
	Friend WithEvents GridFunBlock As System.Windows.Forms.DataGridView
	Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
	Friend WithEvents txtDigital As System.Windows.Forms.TextBox
	Friend WithEvents txtAnalog As System.Windows.Forms.TextBox
	Friend WithEvents optFunBlock16 As System.Windows.Forms.RadioButton
	Friend WithEvents optFunBlock15 As System.Windows.Forms.RadioButton
	Friend WithEvents optFunBlock14 As System.Windows.Forms.RadioButton
	Friend WithEvents optFunBlock12 As System.Windows.Forms.RadioButton
	Friend WithEvents optFunBlock13 As System.Windows.Forms.RadioButton
	Friend WithEvents optFunBlock11 As System.Windows.Forms.RadioButton
	Friend WithEvents optFunBlock10 As System.Windows.Forms.RadioButton
	Friend WithEvents optFunBlock9 As System.Windows.Forms.RadioButton
	Friend WithEvents optFunBlock8 As System.Windows.Forms.RadioButton
	Friend WithEvents optFunBlock7 As System.Windows.Forms.RadioButton
	Friend WithEvents optFunBlock6 As System.Windows.Forms.RadioButton
	Friend WithEvents optFunBlock4 As System.Windows.Forms.RadioButton
	Friend WithEvents optFunBlock5 As System.Windows.Forms.RadioButton
	Friend WithEvents optFunBlock3 As System.Windows.Forms.RadioButton
#End Region
End Class
