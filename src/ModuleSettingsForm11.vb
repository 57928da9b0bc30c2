' Declares a settings form that keeps its controls in fixed-size arrays, along with type codes, a
' counter and status flags; the constructor builds the controls through InitializeComponent, and
' Dispose releases the component container.
Partial Public Class ModuleSettingsForm11
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each of these arrays has eight slots, indexes 0 through 7, all starting as Nothing.
    ''' </summary>
    Private cboInputCode(0 To 7) As ComboBox
    Private picBurnOut(0 To 7) As PictureBox
    Private cmdHelp(0 To 7) As Button
    Private txtAIOffset(0 To 7) As TextBox

    Private m_flgExitUpdate As Boolean = False      '20101019

    Private m_iInputTypeCode0 As Integer = -1   '20090423
    Private m_iInputTypeCode1 As Integer = -1   '20090423
    Private m_iOutputTypeCode0 As Integer = -1  '20090423
    Private m_iOutputTypeCode1 As Integer = -1  '20090423

    Private m_iDisconnectedCount As Integer = 0    '20110922

    ''' <summary>
    ''' These address arrays hold five text boxes each, indexes 0 through 4.
    ''' </summary>
    Private textIP(0 To 4) As TextBox
    Private textMask(0 To 4) As TextBox
    Private textGway(0 To 4) As TextBox

    Private m_iBurnOut As Integer = 8    '20090403

    Private txtAIAlias(0 To 7) As TextBox

    Private m_GridCellBgColor As Color = Color.Azure
    Private m_GridCellBgColor2 As Color = Color.LightGoldenrodYellow

    Private m_flgLoaded As Boolean = False    '20100423

    Private m_flgClick As Boolean = False   '20110414

    Private m_iMonitorCount As Integer = -1 '20120206

    Private m_flgAuto As Boolean = False    '20120208

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The container is released only on an explicit Dispose, not during finalization, and
            ' only when it exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Finally runs the base Form's cleanup even if disposing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
