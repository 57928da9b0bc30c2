Partial Class ModuleSettingsForm4
    Inherits System.Windows.Forms.Form

    Friend WithEvents TimerSearch As System.Windows.Forms.Timer
End Class
