Partial Class frmAnalogInfo
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents StatusMessage As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Status2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents SSTabMain As System.Windows.Forms.TabControl
    Friend WithEvents TabDatabase As System.Windows.Forms.TabPage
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
    Friend WithEvents cboDBMinTo As System.Windows.Forms.ComboBox
    Friend WithEvents cboDBHourTo As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cboDBMinFrom As System.Windows.Forms.ComboBox
    Friend WithEvents cboDBHourFrom As System.Windows.Forms.ComboBox
    Friend WithEvents cboDBDayFrom As System.Windows.Forms.ComboBox
    Friend WithEvents cboDBMonthFrom As System.Windows.Forms.ComboBox
    Friend WithEvents cboDBYearFrom As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdDBStop As System.Windows.Forms.Button
    Friend WithEvents cmdDBWrite As System.Windows.Forms.Button
End Class
