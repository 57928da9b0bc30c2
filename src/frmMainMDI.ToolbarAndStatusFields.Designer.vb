Partial Class frmMainMDI
    Inherits System.Windows.Forms.Form

    Friend WithEvents MenuItemContents_CHT As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItemAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolbarSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolbarSearch As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolbarSearchStop As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolbarRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolbarContents As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolbarAbout As System.Windows.Forms.ToolStripButton
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents Status1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Status2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Status3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Status4 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Image16 As System.Windows.Forms.ImageList
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Status5 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TimerDisplay As System.Windows.Forms.Timer
End Class
