Partial Class AnalogOutputForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents AbPhase1Box As System.Windows.Forms.TextBox
    Friend WithEvents AbPhase0Box As System.Windows.Forms.TextBox
    Friend WithEvents AbfcfsCaption2 As System.Windows.Forms.Label
    Friend WithEvents AbfcfsCaption3 As System.Windows.Forms.Label
    Friend WithEvents AbfcfsCaption0 As System.Windows.Forms.Label
    Friend WithEvents AbfcfsCaption1 As System.Windows.Forms.Label
    Friend WithEvents TabSubPOAO As System.Windows.Forms.TabControl
    Friend WithEvents TabAQPOAO As System.Windows.Forms.TabPage
    Friend WithEvents txtAQ7POAO As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ6POAO As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ5POAO As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ4POAO As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ3POAO As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ2POAO As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ1POAO As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ0POAO As System.Windows.Forms.TextBox
    Friend WithEvents PoaoCaption6 As System.Windows.Forms.Label
    Friend WithEvents PoaoCaption7 As System.Windows.Forms.Label
    Friend WithEvents PoaoCaption4 As System.Windows.Forms.Label
    Friend WithEvents PoaoCaption5 As System.Windows.Forms.Label
    Friend WithEvents PoaoCaption2 As System.Windows.Forms.Label
    Friend WithEvents PoaoCaption3 As System.Windows.Forms.Label
    Friend WithEvents PoaoCaption0 As System.Windows.Forms.Label
    Friend WithEvents PoaoCaption1 As System.Windows.Forms.Label
    Friend WithEvents TabPAPOAO As System.Windows.Forms.TabPage
    Friend WithEvents txtAQ7PAPOAO As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ6PAPOAO As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ5PAPOAO As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ4PAPOAO As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ3PAPOAO As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ2PAPOAO As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ1PAPOAO As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ0PAPOAO As System.Windows.Forms.TextBox
    Friend WithEvents lblAQ6PAPOAO As System.Windows.Forms.Label
    Friend WithEvents lblAQ7PAPOAO As System.Windows.Forms.Label
    Friend WithEvents lblAQ4PAPOAO As System.Windows.Forms.Label
    Friend WithEvents lblAQ5PAPOAO As System.Windows.Forms.Label
    Friend WithEvents lblAQ2PAPOAO As System.Windows.Forms.Label
    Friend WithEvents lblAQ3PAPOAO As System.Windows.Forms.Label
    Friend WithEvents lblAQ0PAPOAO As System.Windows.Forms.Label
    Friend WithEvents lblAQ1PAPOAO As System.Windows.Forms.Label
    Friend WithEvents PfpoaoTabPage As System.Windows.Forms.TabPage
    Friend WithEvents txtAQ7PFPOAO As System.Windows.Forms.TextBox
End Class
