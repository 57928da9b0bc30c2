Partial Class AnalogOutputForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents PfValue6Text As System.Windows.Forms.TextBox
    Friend WithEvents PfPoaoBox5 As System.Windows.Forms.TextBox
    Friend WithEvents PfPoaoBox4 As System.Windows.Forms.TextBox
    Friend WithEvents PfPoaoBox3 As System.Windows.Forms.TextBox
    Friend WithEvents PfPoaoBox2 As System.Windows.Forms.TextBox
    Friend WithEvents PfPoaoBox1 As System.Windows.Forms.TextBox
    Friend WithEvents PfPoaoBox0 As System.Windows.Forms.TextBox
    Friend WithEvents PrimaryLabel6 As System.Windows.Forms.Label
    Friend WithEvents PrimaryLabel7 As System.Windows.Forms.Label
    Friend WithEvents PrimaryLabel4 As System.Windows.Forms.Label
    Friend WithEvents PrimaryLabel5 As System.Windows.Forms.Label
    Friend WithEvents PrimaryLabel2 As System.Windows.Forms.Label
    Friend WithEvents PrimaryLabel3 As System.Windows.Forms.Label
    Friend WithEvents PrimaryLabel0 As System.Windows.Forms.Label
    Friend WithEvents PrimaryLabel1 As System.Windows.Forms.Label
    Friend WithEvents TabPRPOAO As System.Windows.Forms.TabPage
    Friend WithEvents txtAQ7PRPOAO As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ6PRPOAO As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ5PRPOAO As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ4PRPOAO As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ3PRPOAO As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ2PRPOAO As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ1PRPOAO As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ0PRPOAO As System.Windows.Forms.TextBox
    Friend WithEvents SecondaryLabel6 As System.Windows.Forms.Label
    Friend WithEvents SecondaryLabel7 As System.Windows.Forms.Label
    Friend WithEvents SecondaryLabel4 As System.Windows.Forms.Label
    Friend WithEvents SecondaryLabel5 As System.Windows.Forms.Label
    Friend WithEvents SecondaryLabel2 As System.Windows.Forms.Label
    Friend WithEvents SecondaryLabel3 As System.Windows.Forms.Label
    Friend WithEvents SecondaryLabel0 As System.Windows.Forms.Label
    Friend WithEvents SecondaryLabel1 As System.Windows.Forms.Label
    Friend WithEvents TabABAPOAO As System.Windows.Forms.TabPage
    Friend WithEvents txtAQ3ABAPOAO As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ2ABAPOAO As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ1ABAPOAO As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ0ABAPOAO As System.Windows.Forms.TextBox
    Friend WithEvents lblAQ2ABAPOAO As System.Windows.Forms.Label
End Class
