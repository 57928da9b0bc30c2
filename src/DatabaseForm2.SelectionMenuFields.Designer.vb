Partial Class DatabaseForm2
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "


    Friend WithEvents cmdDBStop As System.Windows.Forms.Button
	Friend WithEvents cmdDBWrite As System.Windows.Forms.Button
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents MenuSelection As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItemSysInfo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ItemDigital As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItemDIO As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItemI1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItemI2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItemI3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItemI4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ItemO1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItemO2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ItemIFOn1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItemIFOn2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItemIFOn3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItemIFOn4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ItemIFOff1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItemIFOff2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItemIFOff3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItemIFOff4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ItemOFOn1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItemOFOn2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ItemOFOff1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItemOFOff2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ItemDFlag As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItemM1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItemM2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItemM3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItemM4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItemM5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItemM6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItemM7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItemM8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ItemMisc As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItemShiftRegisters As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ItemAnalog As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItemAIO As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItemAI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ItemAO As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ItemAFlag As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItemAM1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItemAM2 As System.Windows.Forms.ToolStripMenuItem
#End Region 
End Class
