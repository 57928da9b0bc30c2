Partial Public Class ModuleSettingsForm10
    Inherits System.Windows.Forms.Form
End Class
