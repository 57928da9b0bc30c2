Partial Public Class WiFiSettingsForm
    Inherits System.Windows.Forms.Form
#Region "Windows 窗体设计器生成的代码 "
#End Region
End Class
