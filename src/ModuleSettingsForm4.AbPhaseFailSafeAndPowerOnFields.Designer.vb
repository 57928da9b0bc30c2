Partial Class ModuleSettingsForm4
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblAQ3PRCFS As System.Windows.Forms.Label
    Friend WithEvents lblAQ0PRCFS As System.Windows.Forms.Label
    Friend WithEvents lblAQ1PRCFS As System.Windows.Forms.Label
    Friend WithEvents TabABACFS As System.Windows.Forms.TabPage
    Friend WithEvents txtAQ2ABACFS As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ1ABACFS As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ0ABACFS As System.Windows.Forms.TextBox
    Friend WithEvents lblAQ2ABACFS As System.Windows.Forms.Label
    Friend WithEvents lblAQ0ABACFS As System.Windows.Forms.Label
    Friend WithEvents lblAQ1ABACFS As System.Windows.Forms.Label
    Friend WithEvents TabABFCFS As System.Windows.Forms.TabPage
    Friend WithEvents txtAQ2ABFCFS As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ1ABFCFS As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ0ABFCFS As System.Windows.Forms.TextBox
    Friend WithEvents AbfCfsLabel2 As System.Windows.Forms.Label
    Friend WithEvents AbfCfsLabel0 As System.Windows.Forms.Label
    Friend WithEvents AbfCfsLabel1 As System.Windows.Forms.Label
    Friend WithEvents lblCFSsec As System.Windows.Forms.Label
    Friend WithEvents txtTimeoutCFS As System.Windows.Forms.TextBox
    Friend WithEvents lblTimeoutCFS As System.Windows.Forms.Label
    Friend WithEvents cmdUpdateCFS As System.Windows.Forms.Button
    Friend WithEvents cmdRestoreCFS As System.Windows.Forms.Button
    Friend WithEvents TabPOAO As System.Windows.Forms.TabPage
    Friend WithEvents TabSubPOAO As System.Windows.Forms.TabControl
    Friend WithEvents TabAQPOAO As System.Windows.Forms.TabPage
    Friend WithEvents txtAQ5POAO As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ4POAO As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ3POAO As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ2POAO As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ1POAO As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ0POAO As System.Windows.Forms.TextBox
    Friend WithEvents PoaoLabel4 As System.Windows.Forms.Label
    Friend WithEvents PoaoLabel5 As System.Windows.Forms.Label
    Friend WithEvents lblAQ2POAO As System.Windows.Forms.Label
    Friend WithEvents PoaoLabel3 As System.Windows.Forms.Label
    Friend WithEvents PoaoLabel0 As System.Windows.Forms.Label
    Friend WithEvents PoaoLabel1 As System.Windows.Forms.Label
    Friend WithEvents TabPAPOAO As System.Windows.Forms.TabPage
    Friend WithEvents txtAQ5PAPOAO As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ4PAPOAO As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ3PAPOAO As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ2PAPOAO As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ1PAPOAO As System.Windows.Forms.TextBox
End Class
