Partial Public Class RuleForm
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Public f_lblInput(2) As Label
    ''' <summary>
    ''' VB array bounds are the highest index, so (127) holds 128 rules, (15) sixteen slots, and (2)
    ''' three labels.
    ''' </summary>
    Public f_structRule(127) As structRule
    Public f_arrTimerIndex(15) As Boolean
    Public f_arrCounterIndex(15) As Boolean
    Public f_arrEntityIndex(6) As Boolean
    Public f_arrMFlagIndex(31) As Boolean
    Private picRule(127) As PictureBox
    Private lblRule(127) As Label

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so the base form is still disposed if disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
