Partial Class frmAudioSettings
    Inherits System.Windows.Forms.Form

    'Note: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAudioSettings))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ToolbarNew = New System.Windows.Forms.ToolStripButton
        Me.ToolbarOpen = New System.Windows.Forms.ToolStripButton
        Me.ToolbarSave = New System.Windows.Forms.ToolStripButton
        Me.ToolbarSaveAs = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolbarInsert = New System.Windows.Forms.ToolStripButton
        Me.ToolbarAppend = New System.Windows.Forms.ToolStripButton
        Me.ToolbarDelete = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolbarExit = New System.Windows.Forms.ToolStripButton
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.TimerPlay = New System.Windows.Forms.Timer(Me.components)
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.Status1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.TimerRecord = New System.Windows.Forms.Timer(Me.components)
        Me.SSTab = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lblTotalDuration = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.cmdClear = New System.Windows.Forms.Button
        Me.cmdRecord = New System.Windows.Forms.Button
        Me.lblPercent = New System.Windows.Forms.Label
        Me.TBarDuration = New System.Windows.Forms.TrackBar
        Me.lblDuration = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.TBarVolume = New System.Windows.Forms.TrackBar
        Me.cmdStopPlay = New System.Windows.Forms.Button
        Me.cmdPause = New System.Windows.Forms.Button
        Me.cmdPlay = New System.Windows.Forms.Button
        Me.txtFile = New System.Windows.Forms.TextBox
        Me.cmdUp = New System.Windows.Forms.Button
        Me.cmdDown = New System.Windows.Forms.Button
        Me.GridFiles = New System.Windows.Forms.DataGridView
        Me.Title1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Title2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Title3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.cmdLouder = New System.Windows.Forms.Button
        Me.cmdDownload = New System.Windows.Forms.Button
        Me.cmdStopSec = New System.Windows.Forms.Button
        Me.cmdCycle = New System.Windows.Forms.Button
        Me.cmdPlaySec = New System.Windows.Forms.Button
        Me.cmdSofter = New System.Windows.Forms.Button
        Me.cmdUpload = New System.Windows.Forms.Button
        Me.GridSection = New System.Windows.Forms.DataGridView
        Me.No = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.C1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.C2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.C3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.C4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.C5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.C6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.C7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.C8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.C9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.C10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.C11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.C12 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.C13 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.C14 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.C15 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.C16 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.C17 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.C18 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.C19 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.C20 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.C21 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.C22 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.C23 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.C24 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SectionColumn25 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SectionColumn26 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SectionColumn27 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SectionColumn28 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SectionColumn29 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SectionColumn30 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SectionColumn31 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SectionColumn32 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SSTab.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.TBarDuration, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TBarVolume, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridFiles, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.GridSection, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolbarNew, Me.ToolbarOpen, Me.ToolbarSave, Me.ToolbarSaveAs, Me.ToolStripSeparator2, Me.ToolbarInsert, Me.ToolbarAppend, Me.ToolbarDelete, Me.ToolStripSeparator1, Me.ToolbarExit})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(676, 39)
        Me.ToolStrip1.TabIndex = 39
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolbarNew
        '
        Me.ToolbarNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolbarNew.Image = CType(resources.GetObject("ToolbarNew.Image"), System.Drawing.Image)
        Me.ToolbarNew.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolbarNew.Name = "ToolbarNew"
        Me.ToolbarNew.Size = New System.Drawing.Size(36, 36)
        Me.ToolbarNew.ToolTipText = "New"
        '
        'ToolbarOpen
        '
        Me.ToolbarOpen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolbarOpen.Image = CType(resources.GetObject("ToolbarOpen.Image"), System.Drawing.Image)
        Me.ToolbarOpen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolbarOpen.Name = "ToolbarOpen"
        Me.ToolbarOpen.Size = New System.Drawing.Size(36, 36)
        Me.ToolbarOpen.ToolTipText = "Open"
        '
        'ToolbarSave
        '
        Me.ToolbarSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolbarSave.Image = CType(resources.GetObject("ToolbarSave.Image"), System.Drawing.Image)
        Me.ToolbarSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolbarSave.Name = "ToolbarSave"
        Me.ToolbarSave.Size = New System.Drawing.Size(36, 36)
        Me.ToolbarSave.ToolTipText = "Save"
        '
        'ToolbarSaveAs
        '
        Me.ToolbarSaveAs.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolbarSaveAs.Image = CType(resources.GetObject("ToolbarSaveAs.Image"), System.Drawing.Image)
        Me.ToolbarSaveAs.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolbarSaveAs.Name = "ToolbarSaveAs"
        Me.ToolbarSaveAs.Size = New System.Drawing.Size(36, 36)
        Me.ToolbarSaveAs.ToolTipText = "Save As"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 39)
        '
        'ToolbarInsert
        '
        Me.ToolbarInsert.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolbarInsert.Image = CType(resources.GetObject("ToolbarInsert.Image"), System.Drawing.Image)
        Me.ToolbarInsert.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolbarInsert.Name = "ToolbarInsert"
        Me.ToolbarInsert.Size = New System.Drawing.Size(36, 36)
        Me.ToolbarInsert.ToolTipText = "Insert audio files into the table"
        '
        'ToolbarAppend
        '
        Me.ToolbarAppend.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolbarAppend.Image = CType(resources.GetObject("ToolbarAppend.Image"), System.Drawing.Image)
        Me.ToolbarAppend.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolbarAppend.Name = "ToolbarAppend"
        Me.ToolbarAppend.Size = New System.Drawing.Size(36, 36)
        Me.ToolbarAppend.ToolTipText = "Append audio files into the table"
        '
        'ToolbarDelete
        '
        Me.ToolbarDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolbarDelete.Image = CType(resources.GetObject("ToolbarDelete.Image"), System.Drawing.Image)
        Me.ToolbarDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolbarDelete.Name = "ToolbarDelete"
        Me.ToolbarDelete.Size = New System.Drawing.Size(36, 36)
        Me.ToolbarDelete.Text = "ToolStripButton1"
        Me.ToolbarDelete.ToolTipText = "Delete audio files from the table"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 39)
        '
        'ToolbarExit
        '
        Me.ToolbarExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolbarExit.Image = CType(resources.GetObject("ToolbarExit.Image"), System.Drawing.Image)
        Me.ToolbarExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolbarExit.Name = "ToolbarExit"
        Me.ToolbarExit.Size = New System.Drawing.Size(36, 36)
        Me.ToolbarExit.Text = "ToolStripButton1"
        Me.ToolbarExit.ToolTipText = "Exit"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Status1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 554)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(676, 22)
        Me.StatusStrip1.TabIndex = 64
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'Status1
        '
        Me.Status1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status1.ForeColor = System.Drawing.Color.Red
        Me.Status1.Name = "Status1"
        Me.Status1.Size = New System.Drawing.Size(661, 17)
        Me.Status1.Spring = True
        Me.Status1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SSTab
        '
        Me.SSTab.Controls.Add(Me.TabPage1)
        Me.SSTab.Controls.Add(Me.TabPage2)
        Me.SSTab.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab.Location = New System.Drawing.Point(5, 44)
        Me.SSTab.Name = "SSTab"
        Me.SSTab.SelectedIndex = 0
        Me.SSTab.Size = New System.Drawing.Size(667, 508)
        Me.SSTab.TabIndex = 65
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.cmdUp)
        Me.TabPage1.Controls.Add(Me.cmdDown)
        Me.TabPage1.Controls.Add(Me.GridFiles)
        Me.TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(659, 480)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Audio Files"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblTotalDuration)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.cmdClear)
        Me.GroupBox1.Controls.Add(Me.cmdRecord)
        Me.GroupBox1.Controls.Add(Me.lblPercent)
        Me.GroupBox1.Controls.Add(Me.TBarDuration)
        Me.GroupBox1.Controls.Add(Me.lblDuration)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.TBarVolume)
        Me.GroupBox1.Controls.Add(Me.cmdStopPlay)
        Me.GroupBox1.Controls.Add(Me.cmdPause)
        Me.GroupBox1.Controls.Add(Me.cmdPlay)
        Me.GroupBox1.Controls.Add(Me.txtFile)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(10, 374)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(614, 98)
        Me.GroupBox1.TabIndex = 67
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = " Operation Panel "
        '
        'lblTotalDuration
        '
        Me.lblTotalDuration.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblTotalDuration.AutoSize = True
        Me.lblTotalDuration.CausesValidation = False
        Me.lblTotalDuration.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalDuration.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTotalDuration.Location = New System.Drawing.Point(556, 71)
        Me.lblTotalDuration.Name = "lblTotalDuration"
        Me.lblTotalDuration.Size = New System.Drawing.Size(24, 15)
        Me.lblTotalDuration.TabIndex = 80
        Me.lblTotalDuration.Text = "0:0"
        Me.lblTotalDuration.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label5.AutoSize = True
        Me.Label5.CausesValidation = False
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label5.Location = New System.Drawing.Point(529, 53)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(82, 15)
        Me.Label5.TabIndex = 79
        Me.Label5.Text = "Total duration"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdClear
        '
        Me.cmdClear.Image = CType(resources.GetObject("cmdClear.Image"), System.Drawing.Image)
        Me.cmdClear.Location = New System.Drawing.Point(570, 16)
        Me.cmdClear.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdClear.Name = "cmdClear"
        Me.cmdClear.Size = New System.Drawing.Size(32, 32)
        Me.cmdClear.TabIndex = 78
        Me.ToolTip1.SetToolTip(Me.cmdClear, "Clear voices in the audio module")
        Me.cmdClear.UseVisualStyleBackColor = True
        '
        'cmdRecord
        '
        Me.cmdRecord.Image = CType(resources.GetObject("cmdRecord.Image"), System.Drawing.Image)
        Me.cmdRecord.Location = New System.Drawing.Point(539, 16)
        Me.cmdRecord.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdRecord.Name = "cmdRecord"
        Me.cmdRecord.Size = New System.Drawing.Size(32, 32)
        Me.cmdRecord.TabIndex = 77
        Me.ToolTip1.SetToolTip(Me.cmdRecord, "Record audio files")
        Me.cmdRecord.UseVisualStyleBackColor = True
        '
        'lblPercent
        '
        Me.lblPercent.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblPercent.AutoSize = True
        Me.lblPercent.CausesValidation = False
        Me.lblPercent.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPercent.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblPercent.Location = New System.Drawing.Point(113, 48)
        Me.lblPercent.Name = "lblPercent"
        Me.lblPercent.Size = New System.Drawing.Size(25, 15)
        Me.lblPercent.TabIndex = 63
        Me.lblPercent.Text = "0%"
        Me.lblPercent.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TBarDuration
        '
        Me.TBarDuration.AutoSize = False
        Me.TBarDuration.LargeChange = 1
        Me.TBarDuration.Location = New System.Drawing.Point(149, 43)
        Me.TBarDuration.Margin = New System.Windows.Forms.Padding(0)
        Me.TBarDuration.Name = "TBarDuration"
        Me.TBarDuration.Size = New System.Drawing.Size(377, 25)
        Me.TBarDuration.TabIndex = 62
        Me.TBarDuration.TickStyle = System.Windows.Forms.TickStyle.None
        '
        'lblDuration
        '
        Me.lblDuration.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblDuration.AutoSize = True
        Me.lblDuration.CausesValidation = False
        Me.lblDuration.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDuration.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblDuration.Location = New System.Drawing.Point(67, 56)
        Me.lblDuration.Name = "lblDuration"
        Me.lblDuration.Size = New System.Drawing.Size(24, 15)
        Me.lblDuration.TabIndex = 66
        Me.lblDuration.Text = "0:0"
        Me.lblDuration.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label2.AutoSize = True
        Me.Label2.CausesValidation = False
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label2.Location = New System.Drawing.Point(10, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 15)
        Me.Label2.TabIndex = 68
        Me.Label2.Text = "Duration :"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label1.AutoSize = True
        Me.Label1.CausesValidation = False
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label1.Location = New System.Drawing.Point(100, 73)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 15)
        Me.Label1.TabIndex = 65
        Me.Label1.Text = "Volume"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TBarVolume
        '
        Me.TBarVolume.AutoSize = False
        Me.TBarVolume.LargeChange = 1
        Me.TBarVolume.Location = New System.Drawing.Point(149, 69)
        Me.TBarVolume.Margin = New System.Windows.Forms.Padding(0)
        Me.TBarVolume.Maximum = 0
        Me.TBarVolume.Minimum = -4000
        Me.TBarVolume.Name = "TBarVolume"
        Me.TBarVolume.Size = New System.Drawing.Size(377, 25)
        Me.TBarVolume.TabIndex = 64
        Me.TBarVolume.TickStyle = System.Windows.Forms.TickStyle.None
        Me.TBarVolume.Value = -2000
        '
        'cmdStopPlay
        '
        Me.cmdStopPlay.Image = CType(resources.GetObject("cmdStopPlay.Image"), System.Drawing.Image)
        Me.cmdStopPlay.Location = New System.Drawing.Point(70, 18)
        Me.cmdStopPlay.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdStopPlay.Name = "cmdStopPlay"
        Me.cmdStopPlay.Size = New System.Drawing.Size(32, 32)
        Me.cmdStopPlay.TabIndex = 61
        Me.ToolTip1.SetToolTip(Me.cmdStopPlay, "Stop")
        Me.cmdStopPlay.UseVisualStyleBackColor = True
        '
        'cmdPause
        '
        Me.cmdPause.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPause.Image = CType(resources.GetObject("cmdPause.Image"), System.Drawing.Image)
        Me.cmdPause.Location = New System.Drawing.Point(39, 18)
        Me.cmdPause.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdPause.Name = "cmdPause"
        Me.cmdPause.Size = New System.Drawing.Size(32, 32)
        Me.cmdPause.TabIndex = 60
        Me.ToolTip1.SetToolTip(Me.cmdPause, "Pause")
        Me.cmdPause.UseVisualStyleBackColor = True
        '
        'cmdPlay
        '
        Me.cmdPlay.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlay.Image = CType(resources.GetObject("cmdPlay.Image"), System.Drawing.Image)
        Me.cmdPlay.Location = New System.Drawing.Point(8, 18)
        Me.cmdPlay.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdPlay.Name = "cmdPlay"
        Me.cmdPlay.Size = New System.Drawing.Size(32, 32)
        Me.cmdPlay.TabIndex = 59
        Me.ToolTip1.SetToolTip(Me.cmdPlay, "Play")
        Me.cmdPlay.UseVisualStyleBackColor = True
        '
        'txtFile
        '
        Me.txtFile.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFile.Location = New System.Drawing.Point(113, 19)
        Me.txtFile.Name = "txtFile"
        Me.txtFile.ReadOnly = True
        Me.txtFile.Size = New System.Drawing.Size(416, 20)
        Me.txtFile.TabIndex = 58
        '
        'cmdUp
        '
        Me.cmdUp.Font = New System.Drawing.Font("細明體", 3.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.cmdUp.Image = CType(resources.GetObject("cmdUp.Image"), System.Drawing.Image)
        Me.cmdUp.Location = New System.Drawing.Point(631, 8)
        Me.cmdUp.Margin = New System.Windows.Forms.Padding(1)
        Me.cmdUp.Name = "cmdUp"
        Me.cmdUp.Size = New System.Drawing.Size(21, 19)
        Me.cmdUp.TabIndex = 65
        Me.cmdUp.UseVisualStyleBackColor = True
        '
        'cmdDown
        '
        Me.cmdDown.Font = New System.Drawing.Font("細明體", 3.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.cmdDown.Image = CType(resources.GetObject("cmdDown.Image"), System.Drawing.Image)
        Me.cmdDown.Location = New System.Drawing.Point(631, 28)
        Me.cmdDown.Margin = New System.Windows.Forms.Padding(1)
        Me.cmdDown.Name = "cmdDown"
        Me.cmdDown.Size = New System.Drawing.Size(21, 19)
        Me.cmdDown.TabIndex = 66
        Me.cmdDown.UseVisualStyleBackColor = True
        '
        'GridFiles
        '
        Me.GridFiles.AllowUserToAddRows = False
        Me.GridFiles.AllowUserToDeleteRows = False
        Me.GridFiles.AllowUserToResizeRows = False
        Me.GridFiles.BackgroundColor = System.Drawing.Color.White
        Me.GridFiles.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridFiles.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Title1, Me.Title2, Me.Title3})
        Me.GridFiles.GridColor = System.Drawing.Color.White
        Me.GridFiles.Location = New System.Drawing.Point(9, 8)
        Me.GridFiles.MultiSelect = False
        Me.GridFiles.Name = "GridFiles"
        Me.GridFiles.RowHeadersVisible = False
        Me.GridFiles.RowHeadersWidth = 1000
        Me.GridFiles.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.GridFiles.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.MidnightBlue
        Me.GridFiles.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.White
        Me.GridFiles.RowTemplate.Height = 20
        Me.GridFiles.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.GridFiles.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridFiles.Size = New System.Drawing.Size(615, 360)
        Me.GridFiles.TabIndex = 64
        Me.GridFiles.TabStop = False
        '
        'Title1
        '
        Me.Title1.HeaderText = "No."
        Me.Title1.Name = "Title1"
        Me.Title1.ReadOnly = True
        Me.Title1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Title1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Title1.Width = 35
        '
        'Title2
        '
        Me.Title2.HeaderText = "File Name"
        Me.Title2.Name = "Title2"
        Me.Title2.ReadOnly = True
        Me.Title2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Title2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Title2.Width = 490
        '
        'Title3
        '
        Me.Title3.HeaderText = "m:s"
        Me.Title3.Name = "Title3"
        Me.Title3.ReadOnly = True
        Me.Title3.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Title3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Title3.Width = 90
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.cmdLouder)
        Me.TabPage2.Controls.Add(Me.cmdDownload)
        Me.TabPage2.Controls.Add(Me.cmdStopSec)
        Me.TabPage2.Controls.Add(Me.cmdCycle)
        Me.TabPage2.Controls.Add(Me.cmdPlaySec)
        Me.TabPage2.Controls.Add(Me.cmdSofter)
        Me.TabPage2.Controls.Add(Me.cmdUpload)
        Me.TabPage2.Controls.Add(Me.GridSection)
        Me.TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(659, 480)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Sections"
        '
        'cmdLouder
        '
        Me.cmdLouder.Image = CType(resources.GetObject("cmdLouder.Image"), System.Drawing.Image)
        Me.cmdLouder.Location = New System.Drawing.Point(163, 446)
        Me.cmdLouder.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdLouder.Name = "cmdLouder"
        Me.cmdLouder.Size = New System.Drawing.Size(32, 32)
        Me.cmdLouder.TabIndex = 79
        Me.ToolTip1.SetToolTip(Me.cmdLouder, "Speaker louder")
        Me.cmdLouder.UseVisualStyleBackColor = True
        '
        'cmdDownload
        '
        Me.cmdDownload.Image = CType(resources.GetObject("cmdDownload.Image"), System.Drawing.Image)
        Me.cmdDownload.Location = New System.Drawing.Point(8, 446)
        Me.cmdDownload.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdDownload.Name = "cmdDownload"
        Me.cmdDownload.Size = New System.Drawing.Size(32, 32)
        Me.cmdDownload.TabIndex = 78
        Me.ToolTip1.SetToolTip(Me.cmdDownload, "Download sections")
        Me.cmdDownload.UseVisualStyleBackColor = True
        '
        'cmdStopSec
        '
        Me.cmdStopSec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdStopSec.Image = CType(resources.GetObject("cmdStopSec.Image"), System.Drawing.Image)
        Me.cmdStopSec.Location = New System.Drawing.Point(132, 446)
        Me.cmdStopSec.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdStopSec.Name = "cmdStopSec"
        Me.cmdStopSec.Size = New System.Drawing.Size(32, 32)
        Me.cmdStopSec.TabIndex = 77
        Me.ToolTip1.SetToolTip(Me.cmdStopSec, "Stop")
        Me.cmdStopSec.UseVisualStyleBackColor = True
        '
        'cmdCycle
        '
        Me.cmdCycle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCycle.Image = CType(resources.GetObject("cmdCycle.Image"), System.Drawing.Image)
        Me.cmdCycle.Location = New System.Drawing.Point(101, 446)
        Me.cmdCycle.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdCycle.Name = "cmdCycle"
        Me.cmdCycle.Size = New System.Drawing.Size(32, 32)
        Me.cmdCycle.TabIndex = 76
        Me.ToolTip1.SetToolTip(Me.cmdCycle, "Repeat")
        Me.cmdCycle.UseVisualStyleBackColor = True
        '
        'cmdPlaySec
        '
        Me.cmdPlaySec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlaySec.Image = CType(resources.GetObject("cmdPlaySec.Image"), System.Drawing.Image)
        Me.cmdPlaySec.Location = New System.Drawing.Point(70, 446)
        Me.cmdPlaySec.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdPlaySec.Name = "cmdPlaySec"
        Me.cmdPlaySec.Size = New System.Drawing.Size(32, 32)
        Me.cmdPlaySec.TabIndex = 75
        Me.ToolTip1.SetToolTip(Me.cmdPlaySec, "Play")
        Me.cmdPlaySec.UseVisualStyleBackColor = True
        '
        'cmdSofter
        '
        Me.cmdSofter.Image = CType(resources.GetObject("cmdSofter.Image"), System.Drawing.Image)
        Me.cmdSofter.Location = New System.Drawing.Point(194, 446)
        Me.cmdSofter.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdSofter.Name = "cmdSofter"
        Me.cmdSofter.Size = New System.Drawing.Size(32, 32)
        Me.cmdSofter.TabIndex = 74
        Me.ToolTip1.SetToolTip(Me.cmdSofter, "Speaker softer")
        Me.cmdSofter.UseVisualStyleBackColor = True
        '
        'cmdUpload
        '
        Me.cmdUpload.Image = CType(resources.GetObject("cmdUpload.Image"), System.Drawing.Image)
        Me.cmdUpload.Location = New System.Drawing.Point(39, 446)
        Me.cmdUpload.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdUpload.Name = "cmdUpload"
        Me.cmdUpload.Size = New System.Drawing.Size(32, 32)
        Me.cmdUpload.TabIndex = 73
        Me.ToolTip1.SetToolTip(Me.cmdUpload, "Upload sections")
        Me.cmdUpload.UseVisualStyleBackColor = True
        '
        'GridSection
        '
        Me.GridSection.AllowUserToAddRows = False
        Me.GridSection.AllowUserToDeleteRows = False
        Me.GridSection.AllowUserToResizeRows = False
        Me.GridSection.BackgroundColor = System.Drawing.Color.White
        Me.GridSection.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridSection.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.No, Me.C1, Me.C2, Me.C3, Me.C4, Me.C5, Me.C6, Me.C7, Me.C8, Me.C9, Me.C10, Me.C11, Me.C12, Me.C13, Me.C14, Me.C15, Me.C16, Me.C17, Me.C18, Me.C19, Me.C20, Me.C21, Me.C22, Me.C23, Me.C24, Me.SectionColumn25, Me.SectionColumn26, Me.SectionColumn27, Me.SectionColumn28, Me.SectionColumn29, Me.SectionColumn30, Me.SectionColumn31, Me.SectionColumn32})
        Me.GridSection.GridColor = System.Drawing.Color.White
        Me.GridSection.Location = New System.Drawing.Point(6, 6)
        Me.GridSection.MultiSelect = False
        Me.GridSection.Name = "GridSection"
        Me.GridSection.RowHeadersVisible = False
        Me.GridSection.RowHeadersWidth = 1000
        Me.GridSection.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.GridSection.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.MidnightBlue
        Me.GridSection.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.White
        Me.GridSection.RowTemplate.Height = 20
        Me.GridSection.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridSection.Size = New System.Drawing.Size(647, 435)
        Me.GridSection.TabIndex = 65
        Me.GridSection.TabStop = False
        '
        'No
        '
        Me.No.HeaderText = ""
        Me.No.Name = "No"
        Me.No.ReadOnly = True
        Me.No.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.No.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.No.Width = 32
        '
        'C1
        '
        Me.C1.FillWeight = 1.0!
        Me.C1.HeaderText = "C1"
        Me.C1.Name = "C1"
        Me.C1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.C1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C1.Width = 32
        '
        'C2
        '
        Me.C2.FillWeight = 2.0!
        Me.C2.HeaderText = "C2"
        Me.C2.Name = "C2"
        Me.C2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.C2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C2.Width = 32
        '
        'C3
        '
        Me.C3.FillWeight = 3.0!
        Me.C3.HeaderText = "C3"
        Me.C3.Name = "C3"
        Me.C3.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.C3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C3.Width = 32
        '
        'C4
        '
        Me.C4.HeaderText = "C4"
        Me.C4.Name = "C4"
        Me.C4.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.C4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C4.Width = 32
        '
        'C5
        '
        Me.C5.HeaderText = "C5"
        Me.C5.Name = "C5"
        Me.C5.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.C5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C5.Width = 32
        '
        'C6
        '
        Me.C6.HeaderText = "C6"
        Me.C6.Name = "C6"
        Me.C6.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.C6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C6.Width = 32
        '
        'C7
        '
        Me.C7.HeaderText = "C7"
        Me.C7.Name = "C7"
        Me.C7.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.C7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C7.Width = 32
        '
        'C8
        '
        Me.C8.HeaderText = "C8"
        Me.C8.Name = "C8"
        Me.C8.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.C8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C8.Width = 32
        '
        'C9
        '
        Me.C9.HeaderText = "C9"
        Me.C9.Name = "C9"
        Me.C9.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.C9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C9.Width = 32
        '
        'C10
        '
        Me.C10.HeaderText = "C10"
        Me.C10.Name = "C10"
        Me.C10.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.C10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C10.Width = 32
        '
        'C11
        '
        Me.C11.HeaderText = "11"
        Me.C11.Name = "C11"
        Me.C11.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.C11.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C11.Width = 32
        '
        'C12
        '
        Me.C12.HeaderText = "12"
        Me.C12.Name = "C12"
        Me.C12.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.C12.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C12.Width = 32
        '
        'C13
        '
        Me.C13.HeaderText = "13"
        Me.C13.Name = "C13"
        Me.C13.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.C13.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C13.Width = 32
        '
        'C14
        '
        Me.C14.HeaderText = "14"
        Me.C14.Name = "C14"
        Me.C14.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.C14.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C14.Width = 32
        '
        'C15
        '
        Me.C15.HeaderText = "15"
        Me.C15.Name = "C15"
        Me.C15.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.C15.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C15.Width = 32
        '
        'C16
        '
        Me.C16.HeaderText = "16"
        Me.C16.Name = "C16"
        Me.C16.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.C16.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C16.Width = 23
        '
        'C17
        '
        Me.C17.HeaderText = "17"
        Me.C17.Name = "C17"
        Me.C17.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.C17.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C17.Width = 23
        '
        'C18
        '
        Me.C18.HeaderText = "18"
        Me.C18.Name = "C18"
        Me.C18.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.C18.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C18.Width = 10
        '
        'C19
        '
        Me.C19.HeaderText = "19"
        Me.C19.Name = "C19"
        Me.C19.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.C19.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C19.Width = 10
        '
        'C20
        '
        Me.C20.HeaderText = "20"
        Me.C20.Name = "C20"
        Me.C20.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.C20.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C20.Width = 10
        '
        'C21
        '
        Me.C21.HeaderText = "21"
        Me.C21.Name = "C21"
        Me.C21.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.C21.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C21.Width = 10
        '
        'C22
        '
        Me.C22.HeaderText = "22"
        Me.C22.Name = "C22"
        Me.C22.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.C22.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C22.Width = 10
        '
        'C23
        '
        Me.C23.HeaderText = "23"
        Me.C23.Name = "C23"
        Me.C23.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.C23.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C23.Width = 10
        '
        'C24
        '
        Me.C24.HeaderText = "24"
        Me.C24.Name = "C24"
        Me.C24.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.C24.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C24.Width = 10
        '
        'SectionColumn25
        '
        Me.SectionColumn25.HeaderText = "25"
        Me.SectionColumn25.Name = "C25"
        Me.SectionColumn25.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.SectionColumn25.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.SectionColumn25.Width = 10
        '
        'SectionColumn26
        '
        Me.SectionColumn26.HeaderText = "26"
        Me.SectionColumn26.Name = "C26"
        Me.SectionColumn26.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.SectionColumn26.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.SectionColumn26.Width = 10
        '
        'SectionColumn27
        '
        Me.SectionColumn27.HeaderText = "27"
        Me.SectionColumn27.Name = "C27"
        Me.SectionColumn27.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.SectionColumn27.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.SectionColumn27.Width = 10
        '
        'SectionColumn28
        '
        Me.SectionColumn28.HeaderText = "28"
        Me.SectionColumn28.Name = "C28"
        Me.SectionColumn28.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.SectionColumn28.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.SectionColumn28.Width = 10
        '
        'SectionColumn29
        '
        Me.SectionColumn29.HeaderText = "29"
        Me.SectionColumn29.Name = "C29"
        Me.SectionColumn29.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.SectionColumn29.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.SectionColumn29.Width = 10
        '
        'SectionColumn30
        '
        Me.SectionColumn30.HeaderText = "30"
        Me.SectionColumn30.Name = "C30"
        Me.SectionColumn30.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.SectionColumn30.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.SectionColumn30.Width = 10
        '
        'SectionColumn31
        '
        Me.SectionColumn31.HeaderText = "31"
        Me.SectionColumn31.Name = "C31"
        Me.SectionColumn31.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.SectionColumn31.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.SectionColumn31.Width = 10
        '
        'SectionColumn32
        '
        Me.SectionColumn32.HeaderText = "32"
        Me.SectionColumn32.Name = "C32"
        Me.SectionColumn32.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.SectionColumn32.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.SectionColumn32.Width = 23
        '
        'frmAudioSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(676, 576)
        Me.ControlBox = False
        Me.Controls.Add(Me.SSTab)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAudioSettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Audio Settings"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.SSTab.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.TBarDuration, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TBarVolume, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridFiles, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.GridSection, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
