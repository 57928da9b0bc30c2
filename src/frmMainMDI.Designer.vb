Partial Class frmMainMDI
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMainMDI))
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.MenuItemFile = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemSave = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuItemExit = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemTools = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemSearch = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemSearchStop = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemRefresh = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemLanguage = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemEng = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemCHS = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemCHT = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemContents = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemContents_CHT = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuItemAbout = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ToolbarSave = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolbarSearch = New System.Windows.Forms.ToolStripButton
        Me.ToolbarSearchStop = New System.Windows.Forms.ToolStripButton
        Me.ToolbarRefresh = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolbarContents = New System.Windows.Forms.ToolStripButton
        Me.ToolbarAbout = New System.Windows.Forms.ToolStripButton
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.Status1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.Status2 = New System.Windows.Forms.ToolStripStatusLabel
        Me.Status3 = New System.Windows.Forms.ToolStripStatusLabel
        Me.Status4 = New System.Windows.Forms.ToolStripStatusLabel
        Me.Status5 = New System.Windows.Forms.ToolStripStatusLabel
        Me.Image16 = New System.Windows.Forms.ImageList(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.TimerDisplay = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItemFile, Me.MenuItemTools, Me.MenuItemLanguage, Me.MenuItemHelp})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(984, 24)
        Me.MenuStrip1.TabIndex = 9
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'MenuItemFile
        '
        Me.MenuItemFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItemSave, Me.ToolStripMenuItem1, Me.MenuItemExit})
        Me.MenuItemFile.Name = "MenuItemFile"
        Me.MenuItemFile.Size = New System.Drawing.Size(39, 20)
        Me.MenuItemFile.Text = "&File"
        '
        'MenuItemSave
        '
        Me.MenuItemSave.Name = "MenuItemSave"
        Me.MenuItemSave.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.MenuItemSave.Size = New System.Drawing.Size(142, 22)
        Me.MenuItemSave.Text = "&Save"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(139, 6)
        '
        'MenuItemExit
        '
        Me.MenuItemExit.Name = "MenuItemExit"
        Me.MenuItemExit.Size = New System.Drawing.Size(142, 22)
        Me.MenuItemExit.Text = "E&xit"
        '
        'MenuItemTools
        '
        Me.MenuItemTools.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItemSearch, Me.MenuItemSearchStop, Me.MenuItemRefresh})
        Me.MenuItemTools.Name = "MenuItemTools"
        Me.MenuItemTools.Size = New System.Drawing.Size(49, 20)
        Me.MenuItemTools.Text = "&Tools"
        '
        'MenuItemSearch
        '
        Me.MenuItemSearch.Name = "MenuItemSearch"
        Me.MenuItemSearch.Size = New System.Drawing.Size(234, 22)
        Me.MenuItemSearch.Text = "Search for modules"
        '
        'MenuItemSearchStop
        '
        Me.MenuItemSearchStop.Name = "MenuItemSearchStop"
        Me.MenuItemSearchStop.Size = New System.Drawing.Size(234, 22)
        Me.MenuItemSearchStop.Text = "Stop searching"
        '
        'MenuItemRefresh
        '
        Me.MenuItemRefresh.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuItemRefresh.Name = "MenuItemRefresh"
        Me.MenuItemRefresh.Size = New System.Drawing.Size(234, 22)
        Me.MenuItemRefresh.Text = "Refresh COM ports / Ethernet"
        '
        'MenuItemLanguage
        '
        Me.MenuItemLanguage.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItemEng, Me.MenuItemCHS, Me.MenuItemCHT})
        Me.MenuItemLanguage.Name = "MenuItemLanguage"
        Me.MenuItemLanguage.Size = New System.Drawing.Size(75, 20)
        Me.MenuItemLanguage.Text = "&Language"
        '
        'MenuItemEng
        '
        Me.MenuItemEng.Name = "MenuItemEng"
        Me.MenuItemEng.Size = New System.Drawing.Size(182, 22)
        Me.MenuItemEng.Text = "English"
        '
        'MenuItemCHS
        '
        Me.MenuItemCHS.Name = "MenuItemCHS"
        Me.MenuItemCHS.Size = New System.Drawing.Size(182, 22)
        Me.MenuItemCHS.Text = "Simplified Chinese"
        '
        'MenuItemCHT
        '
        Me.MenuItemCHT.Name = "MenuItemCHT"
        Me.MenuItemCHT.Size = New System.Drawing.Size(182, 22)
        Me.MenuItemCHT.Text = "Traditional Chinese"
        '
        'MenuItemHelp
        '
        Me.MenuItemHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItemContents, Me.MenuItemContents_CHT, Me.ToolStripMenuItem2, Me.MenuItemAbout})
        Me.MenuItemHelp.Name = "MenuItemHelp"
        Me.MenuItemHelp.Size = New System.Drawing.Size(45, 20)
        Me.MenuItemHelp.Text = "&Help"
        '
        'MenuItemContents
        '
        Me.MenuItemContents.Name = "MenuItemContents"
        Me.MenuItemContents.Size = New System.Drawing.Size(156, 22)
        Me.MenuItemContents.Text = "&Contents"
        '
        'MenuItemContents_CHT
        '
        Me.MenuItemContents_CHT.Name = "MenuItemContents_CHT"
        Me.MenuItemContents_CHT.Size = New System.Drawing.Size(156, 22)
        Me.MenuItemContents_CHT.Text = "C&ontents_CHT"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(153, 6)
        '
        'MenuItemAbout
        '
        Me.MenuItemAbout.Name = "MenuItemAbout"
        Me.MenuItemAbout.Size = New System.Drawing.Size(156, 22)
        Me.MenuItemAbout.Text = "&About me"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolbarSave, Me.ToolStripSeparator1, Me.ToolbarSearch, Me.ToolbarSearchStop, Me.ToolbarRefresh, Me.ToolStripSeparator2, Me.ToolbarContents, Me.ToolbarAbout})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(984, 39)
        Me.ToolStrip1.TabIndex = 10
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolbarSave
        '
        Me.ToolbarSave.BackColor = System.Drawing.Color.Transparent
        Me.ToolbarSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolbarSave.Image = CType(resources.GetObject("ToolbarSave.Image"), System.Drawing.Image)
        Me.ToolbarSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolbarSave.Name = "ToolbarSave"
        Me.ToolbarSave.Size = New System.Drawing.Size(36, 36)
        Me.ToolbarSave.ToolTipText = "Save"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 39)
        '
        'ToolbarSearch
        '
        Me.ToolbarSearch.BackColor = System.Drawing.SystemColors.Control
        Me.ToolbarSearch.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolbarSearch.Image = CType(resources.GetObject("ToolbarSearch.Image"), System.Drawing.Image)
        Me.ToolbarSearch.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolbarSearch.Name = "ToolbarSearch"
        Me.ToolbarSearch.Size = New System.Drawing.Size(36, 36)
        Me.ToolbarSearch.ToolTipText = "Search for modules"
        '
        'ToolbarSearchStop
        '
        Me.ToolbarSearchStop.BackColor = System.Drawing.SystemColors.Control
        Me.ToolbarSearchStop.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolbarSearchStop.Image = CType(resources.GetObject("ToolbarSearchStop.Image"), System.Drawing.Image)
        Me.ToolbarSearchStop.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolbarSearchStop.Name = "ToolbarSearchStop"
        Me.ToolbarSearchStop.Size = New System.Drawing.Size(36, 36)
        Me.ToolbarSearchStop.Text = "Stop"
        Me.ToolbarSearchStop.TextDirection = System.Windows.Forms.ToolStripTextDirection.Horizontal
        Me.ToolbarSearchStop.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.ToolbarSearchStop.ToolTipText = "Stop searching"
        '
        'ToolbarRefresh
        '
        Me.ToolbarRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolbarRefresh.Image = CType(resources.GetObject("ToolbarRefresh.Image"), System.Drawing.Image)
        Me.ToolbarRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolbarRefresh.Name = "ToolbarRefresh"
        Me.ToolbarRefresh.Size = New System.Drawing.Size(36, 36)
        Me.ToolbarRefresh.ToolTipText = "Refresh COM ports"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 39)
        '
        'ToolbarContents
        '
        Me.ToolbarContents.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolbarContents.Image = CType(resources.GetObject("ToolbarContents.Image"), System.Drawing.Image)
        Me.ToolbarContents.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolbarContents.Name = "ToolbarContents"
        Me.ToolbarContents.Size = New System.Drawing.Size(36, 36)
        Me.ToolbarContents.ToolTipText = "Contents"
        '
        'ToolbarAbout
        '
        Me.ToolbarAbout.BackColor = System.Drawing.SystemColors.Control
        Me.ToolbarAbout.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolbarAbout.Image = CType(resources.GetObject("ToolbarAbout.Image"), System.Drawing.Image)
        Me.ToolbarAbout.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolbarAbout.Name = "ToolbarAbout"
        Me.ToolbarAbout.Size = New System.Drawing.Size(36, 36)
        Me.ToolbarAbout.ToolTipText = "About me"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Status1, Me.Status2, Me.Status3, Me.Status4, Me.Status5})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 717)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(984, 24)
        Me.StatusStrip1.TabIndex = 11
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'Status1
        '
        Me.Status1.AutoSize = False
        Me.Status1.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.Status1.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.Status1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status1.Name = "Status1"
        Me.Status1.Size = New System.Drawing.Size(200, 19)
        Me.Status1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Status2
        '
        Me.Status2.AutoSize = False
        Me.Status2.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.Status2.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.Status2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status2.Name = "Status2"
        Me.Status2.Size = New System.Drawing.Size(120, 19)
        Me.Status2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Status3
        '
        Me.Status3.AutoSize = False
        Me.Status3.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.Status3.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.Status3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status3.Name = "Status3"
        Me.Status3.Size = New System.Drawing.Size(170, 19)
        Me.Status3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Status4
        '
        Me.Status4.AutoSize = False
        Me.Status4.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.Status4.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.Status4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status4.Image = CType(resources.GetObject("Status4.Image"), System.Drawing.Image)
        Me.Status4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Status4.Name = "Status4"
        Me.Status4.Size = New System.Drawing.Size(479, 19)
        Me.Status4.Spring = True
        Me.Status4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Status5
        '
        Me.Status5.AutoSize = False
        Me.Status5.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.Status5.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.Status5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status5.ForeColor = System.Drawing.Color.Red
        Me.Status5.Name = "Status5"
        Me.Status5.Size = New System.Drawing.Size(425, 19)
        Me.Status5.Spring = True
        Me.Status5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Image16
        '
        Me.Image16.ImageStream = CType(resources.GetObject("Image16.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.Image16.TransparentColor = System.Drawing.Color.Transparent
        Me.Image16.Images.SetKeyName(0, "Bulb_LG.ico")
        Me.Image16.Images.SetKeyName(1, "Bulb_DG.ico")
        Me.Image16.Images.SetKeyName(2, "Bulb_LR.ico")
        Me.Image16.Images.SetKeyName(3, "Bulb_DR.ico")
        Me.Image16.Images.SetKeyName(4, "Bulb_On.ico")
        Me.Image16.Images.SetKeyName(5, "Bulb_Off.ico")
        '
        'TimerDisplay
        '
        Me.TimerDisplay.Interval = 350
        '
        'frmMainMDI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(984, 741)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.KeyPreview = True
        Me.Name = "frmMainMDI"
        Me.Text = "Automation Utility"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents MenuItemFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItemExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemTools As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemSearch As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemSearchStop As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemRefresh As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemLanguage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemEng As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemCHS As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemCHT As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemContents As System.Windows.Forms.ToolStripMenuItem
#End Region

End Class
