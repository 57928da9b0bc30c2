Partial Class ModuleSettingsForm4
    Inherits System.Windows.Forms.Form

    Friend WithEvents CfsLabel1 As System.Windows.Forms.Label
    Friend WithEvents TabPACFS As System.Windows.Forms.TabPage
    Friend WithEvents txtAQ5PACFS As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ4PACFS As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ3PACFS As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ2PACFS As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ1PACFS As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ0PACFS As System.Windows.Forms.TextBox
    Friend WithEvents lblAQ4PACFS As System.Windows.Forms.Label
    Friend WithEvents lblAQ5PACFS As System.Windows.Forms.Label
    Friend WithEvents lblAQ2PACFS As System.Windows.Forms.Label
    Friend WithEvents lblAQ3PACFS As System.Windows.Forms.Label
    Friend WithEvents lblAQ0PACFS As System.Windows.Forms.Label
    Friend WithEvents lblAQ1PACFS As System.Windows.Forms.Label
    Friend WithEvents TabPFCFS As System.Windows.Forms.TabPage
    Friend WithEvents txtAQ5PFCFS As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ4PFCFS As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ3PFCFS As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ2PFCFS As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ1PFCFS As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ0PFCFS As System.Windows.Forms.TextBox
    Friend WithEvents lblAQ4PFCFS As System.Windows.Forms.Label
    Friend WithEvents lblAQ5PFCFS As System.Windows.Forms.Label
    Friend WithEvents lblAQ2PFCFS As System.Windows.Forms.Label
    Friend WithEvents lblAQ3PFCFS As System.Windows.Forms.Label
    Friend WithEvents lblAQ0PFCFS As System.Windows.Forms.Label
    Friend WithEvents lblAQ1PFCFS As System.Windows.Forms.Label
    Friend WithEvents TabPRCFS As System.Windows.Forms.TabPage
    Friend WithEvents lblAQ3PRCFS_percent As System.Windows.Forms.Label
    Friend WithEvents lblAQ2PRCFS_percent As System.Windows.Forms.Label
    Friend WithEvents lblAQ5PRCFS_percent As System.Windows.Forms.Label
    Friend WithEvents lblAQ1PRCFS_percent As System.Windows.Forms.Label
    Friend WithEvents lblAQ4PRCFS_percent As System.Windows.Forms.Label
    Friend WithEvents lblAQ0PRCFS_percent As System.Windows.Forms.Label
    Friend WithEvents txtAQ5PRCFS As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ4PRCFS As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ3PRCFS As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ2PRCFS As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ1PRCFS As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ0PRCFS As System.Windows.Forms.TextBox
    Friend WithEvents lblAQ4PRCFS As System.Windows.Forms.Label
    Friend WithEvents lblAQ5PRCFS As System.Windows.Forms.Label
    Friend WithEvents lblAQ2PRCFS As System.Windows.Forms.Label
End Class
