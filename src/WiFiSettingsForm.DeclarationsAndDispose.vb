Partial Public Class WiFiSettingsForm
    Inherits System.Windows.Forms.Form

    '為 Windows Form 設計工具的必要項
    ''' <summary>
    ''' VB array bounds give the upper index, so (3) holds four controls, indexed 0 to 3, and (1)
    ''' holds two.
    ''' </summary>
    Private cboInputCode(3) As System.Windows.Forms.ComboBox
    Private cmdDO(1) As System.Windows.Forms.Button
    Private cmdCommFailSafe(1) As System.Windows.Forms.Button
    Private cmdPowerOnDO(1) As System.Windows.Forms.Button
    Private _digitalInputPictures(1) As System.Windows.Forms.PictureBox
    Private picBurnOut(3) As System.Windows.Forms.PictureBox
    Private txtAIOffset(3) As System.Windows.Forms.TextBox

    '============================================================================
    ' Flag indicate if we should skip the check on CheckedChanged event procedure
    '============================================================================

    Private m_flgExitUpdate As Boolean = False
    Private m_iInputTypeCode0 As Integer = -1 '-1: initial value
    Private m_iInputTypeCode1 As Integer = -1 '-1: initial value
    Private m_iOutputTypeCode0 As Integer = -1 '-1: initial value
    Private m_iOutputTypeCode1 As Integer = -1 '-1: initial value


    ''' <summary>
    ''' Each of these arrays has five slots, indexed 0 to 4.
    ''' </summary>
    Dim textIP(4) As Windows.Forms.TextBox
    Dim textMask(4) As Windows.Forms.TextBox
    Dim textGway(4) As Windows.Forms.TextBox


    Dim m_iBurnOut As Integer = 4


    Private m_GridCellBgColor As Color = Color.Azure
    Private m_GridCellBgColor2 As Color = Color.LightGoldenrodYellow
    Private m_flgLoaded As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Managed components are released only on an explicit Dispose, and only if the
            ' container exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so the base form is disposed even if disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
