<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAudioSettings
    Inherits System.Windows.Forms.Form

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

    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolbarOpen As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolbarSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolbarSaveAs As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolbarInsert As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolbarAppend As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolbarDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents TimerPlay As System.Windows.Forms.Timer
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents Status1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TimerRecord As System.Windows.Forms.Timer
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolbarExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents SSTab As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblDuration As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TBarVolume As System.Windows.Forms.TrackBar
    Friend WithEvents lblPercent As System.Windows.Forms.Label
    Friend WithEvents TBarDuration As System.Windows.Forms.TrackBar
    Friend WithEvents cmdStopPlay As System.Windows.Forms.Button
    Friend WithEvents cmdPause As System.Windows.Forms.Button
    Friend WithEvents cmdPlay As System.Windows.Forms.Button
    Friend WithEvents txtFile As System.Windows.Forms.TextBox
    Friend WithEvents cmdUp As System.Windows.Forms.Button
    Friend WithEvents cmdDown As System.Windows.Forms.Button
    Friend WithEvents GridFiles As System.Windows.Forms.DataGridView
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents GridSection As System.Windows.Forms.DataGridView
    Friend WithEvents cmdUpload As System.Windows.Forms.Button
    Friend WithEvents cmdSofter As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents No As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C22 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C23 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C24 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SectionColumn25 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SectionColumn26 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SectionColumn27 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SectionColumn28 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SectionColumn29 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SectionColumn30 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SectionColumn31 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SectionColumn32 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolbarNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdClear As System.Windows.Forms.Button
    Friend WithEvents cmdRecord As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblTotalDuration As System.Windows.Forms.Label
    Friend WithEvents cmdPlaySec As System.Windows.Forms.Button
    Friend WithEvents cmdCycle As System.Windows.Forms.Button
    Friend WithEvents cmdStopSec As System.Windows.Forms.Button
    Friend WithEvents cmdLouder As System.Windows.Forms.Button
    Friend WithEvents cmdDownload As System.Windows.Forms.Button
    Friend WithEvents Title1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Title2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Title3 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
