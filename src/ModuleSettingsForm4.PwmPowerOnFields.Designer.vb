Partial Class ModuleSettingsForm4
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtAQ0PAPOAO As System.Windows.Forms.TextBox
    Friend WithEvents lblAQ4PAPOAO As System.Windows.Forms.Label
    Friend WithEvents lblAQ5PAPOAO As System.Windows.Forms.Label
    Friend WithEvents lblAQ2PAPOAO As System.Windows.Forms.Label
    Friend WithEvents lblAQ3PAPOAO As System.Windows.Forms.Label
    Friend WithEvents lblAQ0PAPOAO As System.Windows.Forms.Label
    Friend WithEvents lblAQ1PAPOAO As System.Windows.Forms.Label
    Friend WithEvents SectionTwoTab As System.Windows.Forms.TabPage
    Friend WithEvents txtAQ5PFPOAO As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ4PFPOAO As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ3PFPOAO As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ2PFPOAO As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ1PFPOAO As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ0PFPOAO As System.Windows.Forms.TextBox
    Friend WithEvents SectionTwoLabel4 As System.Windows.Forms.Label
    Friend WithEvents SectionTwoLabel5 As System.Windows.Forms.Label
    Friend WithEvents SectionTwoLabel2 As System.Windows.Forms.Label
    Friend WithEvents SectionTwoLabel3 As System.Windows.Forms.Label
    Friend WithEvents SectionTwoLabel0 As System.Windows.Forms.Label
    Friend WithEvents SectionTwoLabel1 As System.Windows.Forms.Label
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
    Friend WithEvents SectionThreeLabel4 As System.Windows.Forms.Label
    Friend WithEvents SectionThreeLabel5 As System.Windows.Forms.Label
    Friend WithEvents SectionThreeLabel2 As System.Windows.Forms.Label
    Friend WithEvents SectionThreeLabel3 As System.Windows.Forms.Label
    Friend WithEvents SectionThreeLabel0 As System.Windows.Forms.Label
    Friend WithEvents SectionThreeLabel1 As System.Windows.Forms.Label
    Friend WithEvents TabABAPOAO As System.Windows.Forms.TabPage
    Friend WithEvents txtAQ2ABAPOAO As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ1ABAPOAO As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ0ABAPOAO As System.Windows.Forms.TextBox
    Friend WithEvents lblAQ2ABAPOAO As System.Windows.Forms.Label
End Class
