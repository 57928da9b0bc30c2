Partial Class ModuleSettingsForm4
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    Friend WithEvents Aq2AbfButton As System.Windows.Forms.Button
    Friend WithEvents Aq1AbfButton As System.Windows.Forms.Button
    Friend WithEvents Aq0AbfButton As System.Windows.Forms.Button
    Friend WithEvents txtAQ2ABF As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ1ABF As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ0ABF As System.Windows.Forms.TextBox
    Friend WithEvents Aq2AbfLabel As System.Windows.Forms.Label
    Friend WithEvents Aq0AbfLabel As System.Windows.Forms.Label
    Friend WithEvents Aq1AbfLabel As System.Windows.Forms.Label
    Friend WithEvents TabAnalog1 As System.Windows.Forms.TabPage
    Friend WithEvents GridAQ1 As System.Windows.Forms.DataGridView
    Friend WithEvents TabAnalog2 As System.Windows.Forms.TabPage
    Friend WithEvents GridAQ2 As System.Windows.Forms.DataGridView
    Friend WithEvents TabCFS As System.Windows.Forms.TabPage
    Friend WithEvents TabSubCFS As System.Windows.Forms.TabControl
    Friend WithEvents TabAQCFS As System.Windows.Forms.TabPage
    Friend WithEvents txtAQ5CFS As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ4CFS As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ3CFS As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ2CFS As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ1CFS As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ0CFS As System.Windows.Forms.TextBox
    Friend WithEvents Aq4CfsLabel As System.Windows.Forms.Label
    Friend WithEvents Aq5CfsLabel As System.Windows.Forms.Label
    Friend WithEvents Aq2CfsLabel As System.Windows.Forms.Label
    Friend WithEvents Aq3CfsLabel As System.Windows.Forms.Label
    Friend WithEvents Aq0CfsLabel As System.Windows.Forms.Label
#End Region
End Class
