Partial Class ModuleSettingsForm4
    Inherits System.Windows.Forms.Form

    Friend WithEvents chkPWM5 As System.Windows.Forms.CheckBox
    Friend WithEvents chkPWM4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkPWM3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkPWM2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkPWM1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkPWM0 As System.Windows.Forms.CheckBox
    Friend WithEvents chkABPhase2 As System.Windows.Forms.CheckBox
    Friend WithEvents lblDisabled As System.Windows.Forms.Label
    Friend WithEvents lblTip2 As System.Windows.Forms.Label
    Friend WithEvents lblTip1 As System.Windows.Forms.Label
    Friend WithEvents lblPFCFS_Title As System.Windows.Forms.Label
    Friend WithEvents lblPFCFS As System.Windows.Forms.Label
    Friend WithEvents lblPFPOAO_Title As System.Windows.Forms.Label
    Friend WithEvents lblPFPOAO As System.Windows.Forms.Label
    Friend WithEvents lblABFCFS_Title As System.Windows.Forms.Label
    Friend WithEvents lblABFCFS As System.Windows.Forms.Label
    Friend WithEvents lblABFPOAO_Title As System.Windows.Forms.Label
    Friend WithEvents lblABFPOAO As System.Windows.Forms.Label
    Friend WithEvents lblAQ2ABD As System.Windows.Forms.Label
    Friend WithEvents lblAQ1ABD As System.Windows.Forms.Label
    Friend WithEvents lblAQ0ABD As System.Windows.Forms.Label
    Friend WithEvents cmdDO0 As System.Windows.Forms.Button
    Friend WithEvents cmdDO1 As System.Windows.Forms.Button
    Friend WithEvents cmdDO2 As System.Windows.Forms.Button
    Friend WithEvents TabABDCFS As System.Windows.Forms.TabPage
    Friend WithEvents grpAQ1ABDCFS As System.Windows.Forms.GroupBox
    Friend WithEvents optAQ11ABDCFS As System.Windows.Forms.RadioButton
    Friend WithEvents optAQ1ABDCFS As System.Windows.Forms.RadioButton
    Friend WithEvents grpAQ2ABDCFS As System.Windows.Forms.GroupBox
    Friend WithEvents optAQ21ABDCFS As System.Windows.Forms.RadioButton
    Friend WithEvents optAQ2ABDCFS As System.Windows.Forms.RadioButton
    Friend WithEvents grpAQ0ABDCFS As System.Windows.Forms.GroupBox
    Friend WithEvents optAQ01ABDCFS As System.Windows.Forms.RadioButton
    Friend WithEvents optAQ0ABDCFS As System.Windows.Forms.RadioButton
    Friend WithEvents TabABDPOAO As System.Windows.Forms.TabPage
    Friend WithEvents grpAQ1ABDPOAO As System.Windows.Forms.GroupBox
    Friend WithEvents optAQ11ABDPOAO As System.Windows.Forms.RadioButton
    Friend WithEvents optAQ1ABDPOAO As System.Windows.Forms.RadioButton
    Friend WithEvents grpAQ2ABDPOAO As System.Windows.Forms.GroupBox
    Friend WithEvents optAQ21ABDPOAO As System.Windows.Forms.RadioButton
    Friend WithEvents optAQ2ABDPOAO As System.Windows.Forms.RadioButton
    Friend WithEvents grpAQ0ABDPOAO As System.Windows.Forms.GroupBox
    Friend WithEvents optAQ01ABDPOAO As System.Windows.Forms.RadioButton
    Friend WithEvents optAQ0ABDPOAO As System.Windows.Forms.RadioButton
End Class
