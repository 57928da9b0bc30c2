Partial Class ModuleSettingsForm7
    Inherits System.Windows.Forms.Form

    Friend WithEvents AnalogInput4Label As System.Windows.Forms.Label
    Friend WithEvents AnalogInput5Label As System.Windows.Forms.Label
    Friend WithEvents AnalogInput2Label As System.Windows.Forms.Label
    Friend WithEvents AnalogInput3Label As System.Windows.Forms.Label
    Friend WithEvents AnalogInput0Label As System.Windows.Forms.Label
    Friend WithEvents AnalogInput1Label As System.Windows.Forms.Label
    Friend WithEvents TipLabel As System.Windows.Forms.Label
    Friend WithEvents lblMisceCalibration As System.Windows.Forms.Label
End Class
