Partial Class DatabaseForm3
    Inherits System.Windows.Forms.Form

    Friend WithEvents optFunBlock6 As System.Windows.Forms.RadioButton
    Friend WithEvents optFunBlock4 As System.Windows.Forms.RadioButton
    Friend WithEvents optFunBlock5 As System.Windows.Forms.RadioButton
    Friend WithEvents optFunBlock3 As System.Windows.Forms.RadioButton
    Friend WithEvents optFunBlock2 As System.Windows.Forms.RadioButton
    Friend WithEvents optFunBlock1 As System.Windows.Forms.RadioButton
    Friend WithEvents TabDatabase As System.Windows.Forms.TabPage
    Protected WithEvents cmdOpenDB As System.Windows.Forms.Button
    Friend WithEvents lblDisplayDB As System.Windows.Forms.Label
    Friend WithEvents cboDisplayDB As System.Windows.Forms.ComboBox
    Friend WithEvents lblSCateDB As System.Windows.Forms.Label
    Friend WithEvents cboSCateDB As System.Windows.Forms.ComboBox
    Friend WithEvents lblMCateDB As System.Windows.Forms.Label
    Friend WithEvents cboMCateDB As System.Windows.Forms.ComboBox
    Friend WithEvents grpInterval As System.Windows.Forms.GroupBox
    Friend WithEvents txtInterval As System.Windows.Forms.TextBox
    Friend WithEvents cboInterval As System.Windows.Forms.ComboBox
    Friend WithEvents grpHexDec As System.Windows.Forms.GroupBox
    Friend WithEvents cboFormatDB As System.Windows.Forms.ComboBox
    Friend WithEvents lblSelection As System.Windows.Forms.Label
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents cboDBFirmware As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents cboDBSNum As System.Windows.Forms.ComboBox
    Friend WithEvents GridDatabase As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents cboDBProtocol As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents cboDBSettings As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents cboDBStatus As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents cboDBID As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents cboDBCOM As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cboDBDayTo As System.Windows.Forms.ComboBox
    Friend WithEvents cboDBMonthTo As System.Windows.Forms.ComboBox
    Friend WithEvents cboDBYearTo As System.Windows.Forms.ComboBox
End Class
