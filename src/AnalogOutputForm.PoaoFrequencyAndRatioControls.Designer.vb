Partial Class AnalogOutputForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtAQ6PFPOAO As System.Windows.Forms.TextBox
    Friend WithEvents PfPoaoBox5 As System.Windows.Forms.TextBox
    Friend WithEvents PfPoaoBox4 As System.Windows.Forms.TextBox
    Friend WithEvents PfPoaoBox3 As System.Windows.Forms.TextBox
    Friend WithEvents PfPoaoBox2 As System.Windows.Forms.TextBox
    Friend WithEvents PfPoaoBox1 As System.Windows.Forms.TextBox
    Friend WithEvents PfPoaoBox0 As System.Windows.Forms.TextBox
    Friend WithEvents lblAQ6PFPOAO As System.Windows.Forms.Label
    Friend WithEvents lblAQ7PFPOAO As System.Windows.Forms.Label
    Friend WithEvents lblAQ4PFPOAO As System.Windows.Forms.Label
    Friend WithEvents lblAQ5PFPOAO As System.Windows.Forms.Label
    Friend WithEvents lblAQ2PFPOAO As System.Windows.Forms.Label
    Friend WithEvents lblAQ3PFPOAO As System.Windows.Forms.Label
    Friend WithEvents lblAQ0PFPOAO As System.Windows.Forms.Label
    Friend WithEvents lblAQ1PFPOAO As System.Windows.Forms.Label
    Friend WithEvents TabPRPOAO As System.Windows.Forms.TabPage
    Friend WithEvents txtAQ7PRPOAO As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ6PRPOAO As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ5PRPOAO As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ4PRPOAO As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ3PRPOAO As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ2PRPOAO As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ1PRPOAO As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ0PRPOAO As System.Windows.Forms.TextBox
    Friend WithEvents lblAQ6PRPOAO As System.Windows.Forms.Label
    Friend WithEvents lblAQ7PRPOAO As System.Windows.Forms.Label
    Friend WithEvents lblAQ4PRPOAO As System.Windows.Forms.Label
    Friend WithEvents lblAQ5PRPOAO As System.Windows.Forms.Label
    Friend WithEvents lblAQ2PRPOAO As System.Windows.Forms.Label
    Friend WithEvents lblAQ3PRPOAO As System.Windows.Forms.Label
    Friend WithEvents lblAQ0PRPOAO As System.Windows.Forms.Label
    Friend WithEvents lblAQ1PRPOAO As System.Windows.Forms.Label
    Friend WithEvents TabABAPOAO As System.Windows.Forms.TabPage
    Friend WithEvents txtAQ3ABAPOAO As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ2ABAPOAO As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ1ABAPOAO As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ0ABAPOAO As System.Windows.Forms.TextBox
    Friend WithEvents lblAQ2ABAPOAO As System.Windows.Forms.Label
End Class
