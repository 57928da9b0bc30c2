Partial Class ModuleSettingsForm7
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Private cboInputCode(7) As ComboBox

    Private picDI(3) As PictureBox
    Private picBurnOut(7) As PictureBox
    Private cmdHelp(7) As Button

    Private txtAIOffset(7) As TextBox

    Private m_flgReadHigh As Boolean = True
    Private m_flgExitUpdate As Boolean = False      'to judge program is operating exit proc; If 'TRUE' don't receive Service Request

    Private m_iInputTypeCode0 As Int32 = -1
    Private m_iInputTypeCode1 As Int32 = -1
    Private m_iOutputTypeCode0 As Int32 = -1
    Private m_iOutputTypeCode1 As Int32 = -1

    Private m_iDisconnectedCount As Int32 = 0

    Private textIP(4) As TextBox
    Private textMask(4) As TextBox
    Private textGway(4) As TextBox
    Private m_iBurnOut As Int32 = 8

    Private m_GridCellBgColor As System.Drawing.Color = System.Drawing.Color.Azure
    Private m_GridCellBgColor2 As System.Drawing.Color = System.Drawing.Color.LightGoldenrodYellow

    Private m_flgLoaded As Boolean = False
    Private m_flgClick As Boolean = False

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
