Partial Class AnalogOutputForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents PfcfsInput4 As System.Windows.Forms.TextBox
    Friend WithEvents PfcfsInput3 As System.Windows.Forms.TextBox
    Friend WithEvents PfcfsInput2 As System.Windows.Forms.TextBox
    Friend WithEvents PfcfsInput1 As System.Windows.Forms.TextBox
    Friend WithEvents PfcfsInput0 As System.Windows.Forms.TextBox
    Friend WithEvents PfcfsCaption6 As System.Windows.Forms.Label
    Friend WithEvents PfcfsCaption7 As System.Windows.Forms.Label
    Friend WithEvents PfcfsCaption4 As System.Windows.Forms.Label
    Friend WithEvents PfcfsCaption5 As System.Windows.Forms.Label
    Friend WithEvents PfcfsCaption2 As System.Windows.Forms.Label
    Friend WithEvents PfcfsCaption3 As System.Windows.Forms.Label
    Friend WithEvents PfcfsCaption0 As System.Windows.Forms.Label
    Friend WithEvents PfcfsCaption1 As System.Windows.Forms.Label
    Friend WithEvents txtAQ7PRCFS As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ6PRCFS As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ5PRCFS As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ4PRCFS As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ3PRCFS As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ2PRCFS As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ1PRCFS As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ0PRCFS As System.Windows.Forms.TextBox
    Friend WithEvents PrcfsCaption6 As System.Windows.Forms.Label
    Friend WithEvents PrcfsCaption7 As System.Windows.Forms.Label
    Friend WithEvents PrcfsCaption4 As System.Windows.Forms.Label
    Friend WithEvents PrcfsCaption5 As System.Windows.Forms.Label
    Friend WithEvents PrcfsCaption2 As System.Windows.Forms.Label
    Friend WithEvents PrcfsCaption3 As System.Windows.Forms.Label
    Friend WithEvents PrcfsCaption0 As System.Windows.Forms.Label
    Friend WithEvents PrcfsCaption1 As System.Windows.Forms.Label
    Friend WithEvents txtAQ3ABACFS As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ2ABACFS As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ1ABACFS As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ0ABACFS As System.Windows.Forms.TextBox
    Friend WithEvents lblAQ2ABACFS As System.Windows.Forms.Label
    Friend WithEvents lblAQ3ABACFS As System.Windows.Forms.Label
    Friend WithEvents lblAQ0ABACFS As System.Windows.Forms.Label
    Friend WithEvents lblAQ1ABACFS As System.Windows.Forms.Label
    Friend WithEvents AbPhase3Box As System.Windows.Forms.TextBox
    Friend WithEvents AbPhase2Box As System.Windows.Forms.TextBox
End Class
