<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMotorSettings
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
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
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents SSTabMain As System.Windows.Forms.TabControl
    Friend WithEvents TabStepC1 As System.Windows.Forms.TabPage
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtButtonMode1 As System.Windows.Forms.TextBox
    Friend WithEvents lblButtonMode1 As System.Windows.Forms.Label
    Friend WithEvents grpTableMode1 As System.Windows.Forms.GroupBox
    Friend WithEvents grpControlMode1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdUpdateCh1 As System.Windows.Forms.Button
    Friend WithEvents cmdRestoreCh1 As System.Windows.Forms.Button
    Friend WithEvents Grid1 As System.Windows.Forms.DataGridView
    Friend WithEvents TabStepC2 As System.Windows.Forms.TabPage
    Friend WithEvents TabDCC1 As System.Windows.Forms.TabPage
    Friend WithEvents TabDCC2 As System.Windows.Forms.TabPage
    Friend WithEvents TabDCC3 As System.Windows.Forms.TabPage
    Friend WithEvents TabDCC4 As System.Windows.Forms.TabPage
    Friend WithEvents optRepeat1 As System.Windows.Forms.RadioButton
    Friend WithEvents optSingle1 As System.Windows.Forms.RadioButton
    Friend WithEvents optTableMode1 As System.Windows.Forms.RadioButton
    Friend WithEvents optButtonMode1 As System.Windows.Forms.RadioButton
    Friend WithEvents grpControlMode2 As System.Windows.Forms.GroupBox
    Friend WithEvents optTableMode2 As System.Windows.Forms.RadioButton
    Friend WithEvents optButtonMode2 As System.Windows.Forms.RadioButton
    Friend WithEvents cmdUpdateCh2 As System.Windows.Forms.Button
    Friend WithEvents cmdRestoreCh2 As System.Windows.Forms.Button
    Friend WithEvents cmdUpdateCh3 As System.Windows.Forms.Button
    Friend WithEvents cmdRestoreCh3 As System.Windows.Forms.Button
    Friend WithEvents grpControlMode3 As System.Windows.Forms.GroupBox
    Friend WithEvents optTableMode3 As System.Windows.Forms.RadioButton
    Friend WithEvents optButtonMode3 As System.Windows.Forms.RadioButton
    Friend WithEvents grpControlMode4 As System.Windows.Forms.GroupBox
    Friend WithEvents optTableMode4 As System.Windows.Forms.RadioButton
    Friend WithEvents optButtonMode4 As System.Windows.Forms.RadioButton
    Friend WithEvents cmdUpdateCh4 As System.Windows.Forms.Button
    Friend WithEvents cmdRestoreCh4 As System.Windows.Forms.Button
    Friend WithEvents grpControlMode5 As System.Windows.Forms.GroupBox
    Friend WithEvents optTableMode5 As System.Windows.Forms.RadioButton
    Friend WithEvents optButtonMode5 As System.Windows.Forms.RadioButton
    Friend WithEvents cmdUpdateCh5 As System.Windows.Forms.Button
    Friend WithEvents cmdRestoreCh5 As System.Windows.Forms.Button
    Friend WithEvents grpControlMode6 As System.Windows.Forms.GroupBox
    Friend WithEvents optTableMode6 As System.Windows.Forms.RadioButton
    Friend WithEvents optButtonMode6 As System.Windows.Forms.RadioButton
    Friend WithEvents cmdUpdateCh6 As System.Windows.Forms.Button
    Friend WithEvents cmdRestoreCh6 As System.Windows.Forms.Button
    Friend WithEvents grpTableMode2 As System.Windows.Forms.GroupBox
    Friend WithEvents optRepeat2 As System.Windows.Forms.RadioButton
    Friend WithEvents optSingle2 As System.Windows.Forms.RadioButton
    Friend WithEvents grpTableMode3 As System.Windows.Forms.GroupBox
    Friend WithEvents optRepeat3 As System.Windows.Forms.RadioButton
    Friend WithEvents optSingle3 As System.Windows.Forms.RadioButton
    Friend WithEvents grpTableMode4 As System.Windows.Forms.GroupBox
    Friend WithEvents optRepeat4 As System.Windows.Forms.RadioButton
    Friend WithEvents optSingle4 As System.Windows.Forms.RadioButton
    Friend WithEvents grpTableMode5 As System.Windows.Forms.GroupBox
    Friend WithEvents optRepeat5 As System.Windows.Forms.RadioButton
    Friend WithEvents optSingle5 As System.Windows.Forms.RadioButton
    Friend WithEvents grpTableMode6 As System.Windows.Forms.GroupBox
    Friend WithEvents optRepeat6 As System.Windows.Forms.RadioButton
    Friend WithEvents optSingle6 As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtButtonMode2 As System.Windows.Forms.TextBox
    Friend WithEvents lblButtonMode2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtButtonMode3 As System.Windows.Forms.TextBox
    Friend WithEvents lblButtonMode3 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtButtonMode4 As System.Windows.Forms.TextBox
    Friend WithEvents lblButtonMode4 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtButtonMode5 As System.Windows.Forms.TextBox
    Friend WithEvents lblButtonMode5 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtButtonMode6 As System.Windows.Forms.TextBox
    Friend WithEvents lblButtonMode6 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtFrequency3 As System.Windows.Forms.TextBox
    Friend WithEvents lblFrequency1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtFrequency5 As System.Windows.Forms.TextBox
    Friend WithEvents lblFrequency2 As System.Windows.Forms.Label
    Friend WithEvents Grid3 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewComboBoxColumn1 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents c1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents c2 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents c3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents c4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Grid2 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewComboBoxColumn2 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Grid4 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewComboBoxColumn3 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Grid5 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewComboBoxColumn4 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Grid6 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewComboBoxColumn5 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
