Partial Class DatabaseForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents cmdAlarm7 As System.Windows.Forms.Button
    Friend WithEvents cmdAlarm5 As System.Windows.Forms.Button
    Friend WithEvents grpInterval As System.Windows.Forms.GroupBox
    Friend WithEvents cboInterval As System.Windows.Forms.ComboBox
    Friend WithEvents txtInterval As System.Windows.Forms.TextBox
    Friend WithEvents cboFormatDB As System.Windows.Forms.ComboBox

    Friend WithEvents lblSCateDIO As System.Windows.Forms.Label
    Friend WithEvents cboSCateDIO As System.Windows.Forms.ComboBox
    Friend WithEvents lblMCateDIO As System.Windows.Forms.Label
    Friend WithEvents cboMCateDIO As System.Windows.Forms.ComboBox
    Friend WithEvents lblSCateDFlag As System.Windows.Forms.Label
    Friend WithEvents cboSCateDFlag As System.Windows.Forms.ComboBox
    Friend WithEvents lblMCateDFlag As System.Windows.Forms.Label
    Friend WithEvents cboMCateDFlag As System.Windows.Forms.ComboBox

    Friend WithEvents lblDisplayDIO As System.Windows.Forms.Label
    Friend WithEvents cboDisplayDIO As System.Windows.Forms.ComboBox
    Friend WithEvents lblDisplayDFlag As System.Windows.Forms.Label
    Friend WithEvents cboDisplayDFlag As System.Windows.Forms.ComboBox
    Friend WithEvents lblDisplayAIO As System.Windows.Forms.Label
    Friend WithEvents cboDisplayAIO As System.Windows.Forms.ComboBox
    Friend WithEvents lblSCateAIO As System.Windows.Forms.Label
    Friend WithEvents cboSCateAIO As System.Windows.Forms.ComboBox
    Friend WithEvents lblMCateAIO As System.Windows.Forms.Label
    Friend WithEvents cboMCateAIO As System.Windows.Forms.ComboBox
    Friend WithEvents lblDisplayAFlag As System.Windows.Forms.Label
    Friend WithEvents cboDisplayAFlag As System.Windows.Forms.ComboBox
    Friend WithEvents lblSCateAFlag As System.Windows.Forms.Label
    Friend WithEvents cboSCateAFlag As System.Windows.Forms.ComboBox
    Friend WithEvents lblMCateAFlag As System.Windows.Forms.Label
    Friend WithEvents cboMCateAFlag As System.Windows.Forms.ComboBox
    Friend WithEvents TabCateAllTags As System.Windows.Forms.TabPage
    Friend WithEvents GridTagDI As System.Windows.Forms.DataGridView
    Friend WithEvents lblAllTagsDQ As System.Windows.Forms.Label
    Friend WithEvents lblAllTagsDI As System.Windows.Forms.Label
    Friend WithEvents GridTagAI As System.Windows.Forms.DataGridView
    Friend WithEvents GridTagDFlag As System.Windows.Forms.DataGridView
    Friend WithEvents GridTagDQ As System.Windows.Forms.DataGridView
    Friend WithEvents lblSCateAllTags As System.Windows.Forms.Label
    Friend WithEvents cboSCateAllTags As System.Windows.Forms.ComboBox
    Friend WithEvents lblMCateAllTags As System.Windows.Forms.Label

End Class
