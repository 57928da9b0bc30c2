' Declares the form's per-channel control arrays, cached type codes and state flags, builds the
' designer layout in the constructor, and releases the designer components on disposal.
Partial Public Class ModuleSettingsForm6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' VB array sizes are upper indexes, so (3) gives four elements, 0 to 3, and (1) gives two.
    ''' </summary>
    Private cboInputCode(3) As Windows.Forms.ComboBox
    Private cmdDO(1) As Windows.Forms.Button
    Private cmdCommFailSafe(1) As Windows.Forms.Button
    Private cmdPowerOnDO(1) As Windows.Forms.Button
    Private DigitalInputPictures(1) As Windows.Forms.PictureBox
    Private picBurnOut(3) As Windows.Forms.PictureBox
    Private txtAIOffset(3) As Windows.Forms.TextBox

    Private m_flgExitUpdate As Boolean = False

    Private m_iInputTypeCode0 As Integer = -1
    Private m_iInputTypeCode1 As Integer = -1
    Private m_iOutputTypeCode0 As Integer = -1
    Private m_iOutputTypeCode1 As Integer = -1

    ''' <summary>
    ''' Upper bound 4 gives five text boxes each, indexes 0 to 4.
    ''' </summary>
    Private textIP(4) As TextBox
    Private textMask(4) As TextBox
    Private textGway(4) As TextBox

    Private m_iBurnOut As Integer = 4

    Private m_GridCellBgColor As Color = Color.Azure
    Private m_GridCellBgColor2 As Color = Color.LightGoldenrodYellow

    Private m_flgLoaded As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only when disposing is True, not on the finalizer path.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Because this is in Finally, the base form is disposed even if releasing the
            ' components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
