Partial Public Class AnalogOutputForm
    Inherits System.Windows.Forms.Form

#Region "Controls"
    Friend WithEvents cmdUpdatePOAO As System.Windows.Forms.Button
    Friend WithEvents cmdRestorePOAO As System.Windows.Forms.Button
    Friend WithEvents TabSubCFS As System.Windows.Forms.TabControl
    Friend WithEvents TabAQCFS As System.Windows.Forms.TabPage
    Friend WithEvents txtAQ7CFS As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ6CFS As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ5CFS As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ4CFS As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ3CFS As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ2CFS As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ1CFS As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ0CFS As System.Windows.Forms.TextBox
    Friend WithEvents AqCfsLabel6 As System.Windows.Forms.Label
    Friend WithEvents AqCfsLabel7 As System.Windows.Forms.Label
    Friend WithEvents AqCfsLabel4 As System.Windows.Forms.Label
    Friend WithEvents AqCfsLabel5 As System.Windows.Forms.Label
    Friend WithEvents AqCfsLabel2 As System.Windows.Forms.Label
    Friend WithEvents AqCfsLabel3 As System.Windows.Forms.Label
    Friend WithEvents AqCfsLabel0 As System.Windows.Forms.Label
    Friend WithEvents AqCfsLabel1 As System.Windows.Forms.Label
    Friend WithEvents TabPACFS As System.Windows.Forms.TabPage
    Friend WithEvents TabPRCFS As System.Windows.Forms.TabPage
    Friend WithEvents TabABACFS As System.Windows.Forms.TabPage
    Friend WithEvents TabABFCFS As System.Windows.Forms.TabPage
    Friend WithEvents PfCfsTab As System.Windows.Forms.TabPage
    Friend WithEvents txtAQ7PACFS As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ6PACFS As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ5PACFS As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ4PACFS As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ3PACFS As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ2PACFS As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ1PACFS As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ0PACFS As System.Windows.Forms.TextBox
    Friend WithEvents lblAQ6PACFS As System.Windows.Forms.Label
    Friend WithEvents lblAQ7PACFS As System.Windows.Forms.Label
    Friend WithEvents lblAQ4PACFS As System.Windows.Forms.Label
    Friend WithEvents lblAQ5PACFS As System.Windows.Forms.Label
    Friend WithEvents lblAQ2PACFS As System.Windows.Forms.Label
    Friend WithEvents lblAQ3PACFS As System.Windows.Forms.Label
    Friend WithEvents lblAQ0PACFS As System.Windows.Forms.Label
    Friend WithEvents lblAQ1PACFS As System.Windows.Forms.Label
    Friend WithEvents AqPfCfsTextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents AqPfCfsTextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents AqPfCfsTextBox5 As System.Windows.Forms.TextBox
#End Region
End Class
