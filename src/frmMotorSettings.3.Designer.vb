Partial Class frmMotorSettings
    Inherits System.Windows.Forms.Form

End Class
