Partial Public Class AnalogIoForm
    Inherits System.Windows.Forms.Form
#Region "Designer Code"
#End Region
End Class
