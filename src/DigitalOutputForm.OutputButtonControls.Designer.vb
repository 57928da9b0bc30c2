Partial Class DigitalOutputForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents cmdPowerOnDO10 As System.Windows.Forms.Button
    Friend WithEvents cmdPowerOnDO11 As System.Windows.Forms.Button
    Friend WithEvents cmdPowerOnDO4 As System.Windows.Forms.Button
    Friend WithEvents cmdPowerOnDO5 As System.Windows.Forms.Button
    Friend WithEvents cmdPowerOnDO6 As System.Windows.Forms.Button
    Friend WithEvents cmdPowerOnDO7 As System.Windows.Forms.Button
    Friend WithEvents cmdPowerOnDO0 As System.Windows.Forms.Button
    Friend WithEvents cmdPowerOnDO1 As System.Windows.Forms.Button
    Friend WithEvents cmdPowerOnDO2 As System.Windows.Forms.Button
    Friend WithEvents cmdPowerOnDO3 As System.Windows.Forms.Button
    Friend WithEvents grpDO As System.Windows.Forms.GroupBox
    Friend WithEvents txtDO As System.Windows.Forms.TextBox
    Friend WithEvents lblHexDO As System.Windows.Forms.Label
    Friend WithEvents cmdDO8 As System.Windows.Forms.Button
    Friend WithEvents cmdDO9 As System.Windows.Forms.Button
    Friend WithEvents cmdDO10 As System.Windows.Forms.Button
    Friend WithEvents cmdDO11 As System.Windows.Forms.Button
    Friend WithEvents cmdDO0 As System.Windows.Forms.Button
    Friend WithEvents cmdDO1 As System.Windows.Forms.Button
    Friend WithEvents cmdDO2 As System.Windows.Forms.Button
    Friend WithEvents cmdDO3 As System.Windows.Forms.Button
    Friend WithEvents cmdDO4 As System.Windows.Forms.Button
    Friend WithEvents cmdDO5 As System.Windows.Forms.Button
    Friend WithEvents cmdDO6 As System.Windows.Forms.Button
    Friend WithEvents cmdDO7 As System.Windows.Forms.Button
    Friend WithEvents TimerSearch As System.Windows.Forms.Timer
    Friend WithEvents VScrollBar1 As System.Windows.Forms.VScrollBar
End Class
