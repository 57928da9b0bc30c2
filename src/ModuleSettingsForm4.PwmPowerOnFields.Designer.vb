Partial Class ModuleSettingsForm4
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtAQ0PAPOAO As System.Windows.Forms.TextBox
    Friend WithEvents lblAQ4PAPOAO As System.Windows.Forms.Label
    Friend WithEvents lblAQ5PAPOAO As System.Windows.Forms.Label
    Friend WithEvents lblAQ2PAPOAO As System.Windows.Forms.Label
    Friend WithEvents lblAQ3PAPOAO As System.Windows.Forms.Label
    Friend WithEvents lblAQ0PAPOAO As System.Windows.Forms.Label
    Friend WithEvents lblAQ1PAPOAO As System.Windows.Forms.Label
    Friend WithEvents TabPFPOAO As System.Windows.Forms.TabPage
    Friend WithEvents txtAQ5PFPOAO As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ4PFPOAO As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ3PFPOAO As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ2PFPOAO As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ1PFPOAO As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ0PFPOAO As System.Windows.Forms.TextBox
    Friend WithEvents lblAQ4PFPOAO As System.Windows.Forms.Label
    Friend WithEvents lblAQ5PFPOAO As System.Windows.Forms.Label
    Friend WithEvents lblAQ2PFPOAO As System.Windows.Forms.Label
    Friend WithEvents lblAQ3PFPOAO As System.Windows.Forms.Label
    Friend WithEvents lblAQ0PFPOAO As System.Windows.Forms.Label
    Friend WithEvents lblAQ1PFPOAO As System.Windows.Forms.Label
    Friend WithEvents TabPRPOAO As System.Windows.Forms.TabPage
    Friend WithEvents lblAQ3PRPOAO_percent As System.Windows.Forms.Label
    Friend WithEvents lblAQ2PRPOAO_percent As System.Windows.Forms.Label
    Friend WithEvents lblAQ5PRPOAO_percent As System.Windows.Forms.Label
    Friend WithEvents lblAQ1PRPOAO_percent As System.Windows.Forms.Label
    Friend WithEvents lblAQ4PRPOAO_percent As System.Windows.Forms.Label
    Friend WithEvents lblAQ0PRPOAO_percent As System.Windows.Forms.Label
    Friend WithEvents txtAQ5PRPOAO As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ4PRPOAO As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ3PRPOAO As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ2PRPOAO As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ1PRPOAO As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ0PRPOAO As System.Windows.Forms.TextBox
    Friend WithEvents lblAQ4PRPOAO As System.Windows.Forms.Label
    Friend WithEvents lblAQ5PRPOAO As System.Windows.Forms.Label
    Friend WithEvents lblAQ2PRPOAO As System.Windows.Forms.Label
    Friend WithEvents lblAQ3PRPOAO As System.Windows.Forms.Label
    Friend WithEvents lblAQ0PRPOAO As System.Windows.Forms.Label
    Friend WithEvents lblAQ1PRPOAO As System.Windows.Forms.Label
    Friend WithEvents TabABAPOAO As System.Windows.Forms.TabPage
    Friend WithEvents txtAQ2ABAPOAO As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ1ABAPOAO As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ0ABAPOAO As System.Windows.Forms.TextBox
    Friend WithEvents lblAQ2ABAPOAO As System.Windows.Forms.Label
End Class
