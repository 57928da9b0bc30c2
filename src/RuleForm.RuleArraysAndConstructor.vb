Partial Public Class RuleForm
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Public f_lblInput(2) As Label
    ''' <summary>
    ''' VB array bounds are the highest index, so each array holds one slot more than its bound:
    ''' 128 rules, sixteen timers and counters, and (2) three labels.
    ''' </summary>
    Public f_structRule(f_iRuleMaxIndex) As structRule
    Public f_arrTimerIndex(f_iTimerMaxIndex) As Boolean
    Public f_arrCounterIndex(f_iCounterMaxIndex) As Boolean
    Public f_arrEntityIndex(f_iEntityMaxIndex) As Boolean
    Public f_arrMFlagIndex(f_iMFlagMaxIndex) As Boolean
    Private picRule(f_iRuleMaxIndex) As PictureBox
    Private lblRule(f_iRuleMaxIndex) As Label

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
