' Declares the control arrays and state flags of a Windows Forms settings form, builds its
' controls through InitializeComponent in the constructor, and releases its components container
' on disposal.
Option Strict Off
Option Explicit On

Partial Public Class ModuleSettingsForm5
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Private cmdDO(3) As System.Windows.Forms.Button
    ''' <summary>
    ''' A VB array declaration gives the upper bound, so each of these holds four buttons, indices 0
    ''' to 3.
    ''' </summary>
    Private cmdCommFailSafe(3) As System.Windows.Forms.Button
    Private cmdPowerOnDO(3) As System.Windows.Forms.Button
    Private picDI(7) As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Upper bound 31 gives 32 buttons.
    ''' </summary>
    Private BitButtons(31) As System.Windows.Forms.Button
    ''' <summary>
    ''' Each label and text box array here holds 16 elements, indices 0 to 15.
    ''' </summary>
    Private lblC(15) As System.Windows.Forms.Label
    Private txtC(15) As System.Windows.Forms.TextBox
    Private lblT(15) As System.Windows.Forms.Label
    Private txtT(15) As System.Windows.Forms.TextBox
    Private lblCounter(15) As System.Windows.Forms.Label
    Private txtCounter(15) As System.Windows.Forms.TextBox
    Private lblTimer(15) As System.Windows.Forms.Label
    Private txtTimer(15) As System.Windows.Forms.TextBox

    Private m_flgExitUpdate As Boolean = False
    Private m_flgLoaded As Boolean = False
    Private m_iMonitorCount As Integer = -1
    Private m_flgPass As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on an explicit Dispose, not during finalization.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This sits in Finally so the base form is disposed even if disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
