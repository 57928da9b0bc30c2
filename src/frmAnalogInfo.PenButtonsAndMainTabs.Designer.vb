Imports OWC11
Imports VB = Microsoft.VisualBasic
Imports System.IO.Ports
Partial Public Class frmAnalogInfo
    Inherits System.Windows.Forms.Form


    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAnalogInfo))
        Me.cmdSwitch4.Location = New System.Drawing.Point(11, 77)
        Me.cmdSwitch4.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdSwitch4.Name = "cmdSwitch4"
        Me.cmdSwitch4.Size = New System.Drawing.Size(20, 20)
        Me.cmdSwitch4.TabIndex = 212
        Me.cmdSwitch4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdSwitch4, "Realtime trend switch of Pen4")
        Me.cmdSwitch4.UseVisualStyleBackColor = True
        Me.cmdPen4.Image = CType(resources.GetObject("cmdPen4.Image"), System.Drawing.Image)
        Me.cmdPen4.Location = New System.Drawing.Point(32, 77)
        Me.cmdPen4.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdPen4.Name = "cmdPen4"
        Me.cmdPen4.Size = New System.Drawing.Size(20, 20)
        Me.cmdPen4.TabIndex = 211
        Me.ToolTip1.SetToolTip(Me.cmdPen4, "Settings of Pen4")
        Me.cmdPen4.UseVisualStyleBackColor = True
        Me.cmdAlarm5.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAlarm5.Image = CType(resources.GetObject("cmdAlarm5.Image"), System.Drawing.Image)
        Me.cmdAlarm5.Location = New System.Drawing.Point(53, 77)
        Me.cmdAlarm5.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdAlarm5.Name = "cmdAlarm5"
        Me.cmdAlarm5.Size = New System.Drawing.Size(20, 20)
        Me.cmdAlarm5.TabIndex = 217
        Me.cmdAlarm5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdAlarm5, "Alarm switch of Pen5")
        Me.cmdAlarm5.UseVisualStyleBackColor = True
        Me.cmdSwitch5.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSwitch5.Image = CType(resources.GetObject("cmdSwitch5.Image"), System.Drawing.Image)
        Me.cmdSwitch5.Location = New System.Drawing.Point(11, 77)
        Me.cmdSwitch5.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdSwitch5.Name = "cmdSwitch5"
        Me.cmdSwitch5.Size = New System.Drawing.Size(20, 20)
        Me.cmdSwitch5.TabIndex = 212
        Me.cmdSwitch5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdSwitch5, "Realtime trend switch of Pen5")
        Me.cmdSwitch5.UseVisualStyleBackColor = True
        Me.cmdPen5.Image = CType(resources.GetObject("cmdPen5.Image"), System.Drawing.Image)
        Me.cmdPen5.Location = New System.Drawing.Point(32, 77)
        Me.cmdPen5.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdPen5.Name = "cmdPen5"
        Me.cmdPen5.Size = New System.Drawing.Size(20, 20)
        Me.cmdPen5.TabIndex = 211
        Me.ToolTip1.SetToolTip(Me.cmdPen5, "Settings of Pen5")
        Me.cmdPen5.UseVisualStyleBackColor = True
        Me.cmdAlarm6.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAlarm6.Image = CType(resources.GetObject("cmdAlarm6.Image"), System.Drawing.Image)
        Me.cmdAlarm6.Location = New System.Drawing.Point(53, 77)
        Me.cmdAlarm6.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdAlarm6.Name = "cmdAlarm6"
        Me.cmdAlarm6.Size = New System.Drawing.Size(20, 20)
        Me.cmdAlarm6.TabIndex = 217
        Me.cmdAlarm6.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdAlarm6, "Alarm switch of Pen6")
        Me.cmdAlarm6.UseVisualStyleBackColor = True
        Me.cmdSwitch6.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSwitch6.Image = CType(resources.GetObject("cmdSwitch6.Image"), System.Drawing.Image)
        Me.cmdSwitch6.Location = New System.Drawing.Point(11, 77)
        Me.cmdSwitch6.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdSwitch6.Name = "cmdSwitch6"
        Me.cmdSwitch6.Size = New System.Drawing.Size(20, 20)
        Me.cmdSwitch6.TabIndex = 212
        Me.cmdSwitch6.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdSwitch6, "Realtime trend switch of Pen6")
        Me.cmdSwitch6.UseVisualStyleBackColor = True
        Me.cmdPen6.Image = CType(resources.GetObject("cmdPen6.Image"), System.Drawing.Image)
        Me.cmdPen6.Location = New System.Drawing.Point(32, 77)
        Me.cmdPen6.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdPen6.Name = "cmdPen6"
        Me.cmdPen6.Size = New System.Drawing.Size(20, 20)
        Me.cmdPen6.TabIndex = 211
        Me.ToolTip1.SetToolTip(Me.cmdPen6, "Settings of Pen6")
        Me.cmdPen6.UseVisualStyleBackColor = True
        Me.cmdAlarm7.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAlarm7.Image = CType(resources.GetObject("cmdAlarm7.Image"), System.Drawing.Image)
        Me.cmdAlarm7.Location = New System.Drawing.Point(53, 77)
        Me.cmdAlarm7.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdAlarm7.Name = "cmdAlarm7"
        Me.cmdAlarm7.Size = New System.Drawing.Size(20, 20)
        Me.cmdAlarm7.TabIndex = 217
        Me.cmdAlarm7.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdAlarm7, "Alarm switch of Pen7")
        Me.cmdAlarm7.UseVisualStyleBackColor = True
        Me.cmdSwitch7.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSwitch7.Image = CType(resources.GetObject("cmdSwitch7.Image"), System.Drawing.Image)
        Me.cmdSwitch7.Location = New System.Drawing.Point(11, 77)
        Me.cmdSwitch7.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdSwitch7.Name = "cmdSwitch7"
        Me.cmdSwitch7.Size = New System.Drawing.Size(20, 20)
        Me.cmdSwitch7.TabIndex = 212
        Me.cmdSwitch7.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdSwitch7, "Realtime trend switch of Pen7")
        Me.cmdSwitch7.UseVisualStyleBackColor = True
        Me.cmdPen7.Image = CType(resources.GetObject("cmdPen7.Image"), System.Drawing.Image)
        Me.cmdPen7.Location = New System.Drawing.Point(32, 77)
        Me.cmdPen7.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdPen7.Name = "cmdPen7"
        Me.cmdPen7.Size = New System.Drawing.Size(20, 20)
        Me.cmdPen7.TabIndex = 211
        Me.ToolTip1.SetToolTip(Me.cmdPen7, "Settings of Pen7")
        Me.cmdPen7.UseVisualStyleBackColor = True
        Me.cmdAlarm8.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAlarm8.Image = CType(resources.GetObject("cmdAlarm8.Image"), System.Drawing.Image)
        Me.cmdAlarm8.Location = New System.Drawing.Point(53, 77)
        Me.cmdAlarm8.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdAlarm8.Name = "cmdAlarm8"
        Me.cmdAlarm8.Size = New System.Drawing.Size(20, 20)
        Me.cmdAlarm8.TabIndex = 217
        Me.cmdAlarm8.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdAlarm8, "Alarm switch of Pen8")
        Me.cmdAlarm8.UseVisualStyleBackColor = True
        Me.cmdSwitch8.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSwitch8.Image = CType(resources.GetObject("cmdSwitch8.Image"), System.Drawing.Image)
        Me.cmdSwitch8.Location = New System.Drawing.Point(11, 77)
        Me.cmdSwitch8.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdSwitch8.Name = "cmdSwitch8"
        Me.cmdSwitch8.Size = New System.Drawing.Size(20, 20)
        Me.cmdSwitch8.TabIndex = 212
        Me.cmdSwitch8.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdSwitch8, "Realtime trend switch of Pen8")
        Me.cmdSwitch8.UseVisualStyleBackColor = True
        Me.cmdPen8.Image = CType(resources.GetObject("cmdPen8.Image"), System.Drawing.Image)
        Me.cmdPen8.Location = New System.Drawing.Point(32, 77)
        Me.cmdPen8.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdPen8.Name = "cmdPen8"
        Me.cmdPen8.Size = New System.Drawing.Size(20, 20)
        Me.cmdPen8.TabIndex = 211
        Me.ToolTip1.SetToolTip(Me.cmdPen8, "Settings of Pen8")
        Me.cmdPen8.UseVisualStyleBackColor = True
        Me.cmdAlarm10.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAlarm10.Image = CType(resources.GetObject("cmdAlarm10.Image"), System.Drawing.Image)
        Me.cmdAlarm10.Location = New System.Drawing.Point(53, 77)
        Me.cmdAlarm10.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdAlarm10.Name = "cmdAlarm10"
        Me.cmdAlarm10.Size = New System.Drawing.Size(20, 20)
        Me.cmdAlarm10.TabIndex = 224
        Me.cmdAlarm10.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdAlarm10, "Alarm switch of Pen8")
        Me.cmdAlarm10.UseVisualStyleBackColor = True
        Me.cmdSwitch10.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSwitch10.Image = CType(resources.GetObject("cmdSwitch10.Image"), System.Drawing.Image)
        Me.cmdSwitch10.Location = New System.Drawing.Point(11, 77)
        Me.cmdSwitch10.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdSwitch10.Name = "cmdSwitch10"
        Me.cmdSwitch10.Size = New System.Drawing.Size(20, 20)
        Me.cmdSwitch10.TabIndex = 219
        Me.cmdSwitch10.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdSwitch10, "Realtime trend switch of Pen8")
        Me.cmdSwitch10.UseVisualStyleBackColor = True
        Me.cmdPen10.Image = CType(resources.GetObject("cmdPen10.Image"), System.Drawing.Image)
        Me.cmdPen10.Location = New System.Drawing.Point(32, 77)
        Me.cmdPen10.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdPen10.Name = "cmdPen10"
        Me.cmdPen10.Size = New System.Drawing.Size(20, 20)
        Me.cmdPen10.TabIndex = 218
        Me.ToolTip1.SetToolTip(Me.cmdPen10, "Settings of Pen8")
        Me.cmdPen10.UseVisualStyleBackColor = True
        Me.cmdAlarm9.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAlarm9.Image = CType(resources.GetObject("cmdAlarm9.Image"), System.Drawing.Image)
        Me.cmdAlarm9.Location = New System.Drawing.Point(53, 77)
        Me.cmdAlarm9.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdAlarm9.Name = "cmdAlarm9"
        Me.cmdAlarm9.Size = New System.Drawing.Size(20, 20)
        Me.cmdAlarm9.TabIndex = 224
        Me.cmdAlarm9.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdAlarm9, "Alarm switch of Pen8")
        Me.cmdAlarm9.UseVisualStyleBackColor = True
        Me.cmdSwitch9.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSwitch9.Image = CType(resources.GetObject("cmdSwitch9.Image"), System.Drawing.Image)
        Me.cmdSwitch9.Location = New System.Drawing.Point(11, 77)
        Me.cmdSwitch9.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdSwitch9.Name = "cmdSwitch9"
        Me.cmdSwitch9.Size = New System.Drawing.Size(20, 20)
        Me.cmdSwitch9.TabIndex = 219
        Me.cmdSwitch9.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdSwitch9, "Realtime trend switch of Pen8")
        Me.cmdSwitch9.UseVisualStyleBackColor = True
        Me.cmdPen9.Image = CType(resources.GetObject("cmdPen9.Image"), System.Drawing.Image)
        Me.cmdPen9.Location = New System.Drawing.Point(32, 77)
        Me.cmdPen9.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdPen9.Name = "cmdPen9"
        Me.cmdPen9.Size = New System.Drawing.Size(20, 20)
        Me.cmdPen9.TabIndex = 218
        Me.ToolTip1.SetToolTip(Me.cmdPen9, "Settings of Pen8")
        Me.cmdPen9.UseVisualStyleBackColor = True
        Me.lblDataR8.BackColor = System.Drawing.Color.White
        Me.lblDataR8.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataR8.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblDataR8.Location = New System.Drawing.Point(54, 2)
        Me.lblDataR8.Name = "lblDataR8"
        Me.lblDataR8.Size = New System.Drawing.Size(35, 15)
        Me.lblDataR8.TabIndex = 139
        Me.lblDataR8.Text = "AI5"
        Me.lblDataR8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblDataR6.BackColor = System.Drawing.Color.White
        Me.lblDataR6.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataR6.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblDataR6.Location = New System.Drawing.Point(54, 2)
        Me.lblDataR6.Name = "lblDataR6"
        Me.lblDataR6.Size = New System.Drawing.Size(35, 15)
        Me.lblDataR6.TabIndex = 139
        Me.lblDataR6.Text = "AI3"
        Me.lblDataR6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblDataR4.BackColor = System.Drawing.Color.White
        Me.lblDataR4.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataR4.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblDataR4.Location = New System.Drawing.Point(54, 2)
        Me.lblDataR4.Name = "lblDataR4"
        Me.lblDataR4.Size = New System.Drawing.Size(35, 15)
        Me.lblDataR4.TabIndex = 139
        Me.lblDataR4.Text = "AI1"
        Me.lblDataR4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblDataR2.BackColor = System.Drawing.Color.White
        Me.lblDataR2.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataR2.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblDataR2.Location = New System.Drawing.Point(54, 2)
        Me.lblDataR2.Name = "lblDataR2"
        Me.lblDataR2.Size = New System.Drawing.Size(35, 15)
        Me.lblDataR2.TabIndex = 139
        Me.lblDataR2.Text = "AQ1"
        Me.lblDataR2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblDataR7.BackColor = System.Drawing.Color.White
        Me.lblDataR7.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataR7.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblDataR7.Location = New System.Drawing.Point(54, 2)
        Me.lblDataR7.Name = "lblDataR7"
        Me.lblDataR7.Size = New System.Drawing.Size(35, 15)
        Me.lblDataR7.TabIndex = 139
        Me.lblDataR7.Text = "AI4"
        Me.lblDataR7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblDataR5.BackColor = System.Drawing.Color.White
        Me.lblDataR5.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataR5.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblDataR5.Location = New System.Drawing.Point(54, 2)
        Me.lblDataR5.Name = "lblDataR5"
        Me.lblDataR5.Size = New System.Drawing.Size(35, 15)
        Me.lblDataR5.TabIndex = 139
        Me.lblDataR5.Text = "AI2"
        Me.lblDataR5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblDataR3.BackColor = System.Drawing.Color.White
        Me.lblDataR3.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataR3.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblDataR3.Location = New System.Drawing.Point(54, 2)
        Me.lblDataR3.Name = "lblDataR3"
        Me.lblDataR3.Size = New System.Drawing.Size(35, 15)
        Me.lblDataR3.TabIndex = 139
        Me.lblDataR3.Text = "AI0"
        Me.lblDataR3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblDataR1.BackColor = System.Drawing.Color.White
        Me.lblDataR1.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataR1.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblDataR1.Location = New System.Drawing.Point(54, 2)
        Me.lblDataR1.Name = "lblDataR1"
        Me.lblDataR1.Size = New System.Drawing.Size(35, 15)
        Me.lblDataR1.TabIndex = 139
        Me.lblDataR1.Text = "AQ0"
        Me.lblDataR1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.StatusStrip1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusPolling, Me.StatusMessage, Me.ProgressBar1, Me.Status2})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 670)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1137, 28)
        Me.StatusStrip1.TabIndex = 17
        Me.StatusStrip1.Text = "StatusStrip1"
        Me.StatusPolling.AutoSize = False
        Me.StatusPolling.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.StatusPolling.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.StatusPolling.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusPolling.Image = CType(resources.GetObject("StatusPolling.Image"), System.Drawing.Image)
        Me.StatusPolling.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.StatusPolling.Name = "StatusPolling"
        Me.StatusPolling.Size = New System.Drawing.Size(200, 23)
        Me.StatusPolling.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.StatusMessage.AutoSize = False
        Me.StatusMessage.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.StatusMessage.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.StatusMessage.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusMessage.Name = "StatusMessage"
        Me.StatusMessage.Size = New System.Drawing.Size(200, 23)
        Me.StatusMessage.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ProgressBar1.Maximum = 31
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(200, 22)
        Me.Status2.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.Status2.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.Status2.ForeColor = System.Drawing.Color.Blue
        Me.Status2.Name = "Status2"
        Me.Status2.Size = New System.Drawing.Size(520, 23)
        Me.Status2.Spring = True
        Me.Status2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Timer1.Interval = 1
        Me.SSTabMain.Controls.Add(Me.TabController)
        Me.SSTabMain.Controls.Add(Me.TabDatabase)
        Me.SSTabMain.Controls.Add(Me.TabHistTrend)
        Me.SSTabMain.Controls.Add(Me.TabRTTrend)
        Me.SSTabMain.Location = New System.Drawing.Point(7, 7)
        Me.SSTabMain.Name = "SSTabMain"
        Me.SSTabMain.SelectedIndex = 0
        Me.SSTabMain.Size = New System.Drawing.Size(1118, 660)
        Me.SSTabMain.TabIndex = 90
        Me.TabController.BackColor = System.Drawing.SystemColors.Control
        Me.TabController.Controls.Add(Me.SSTabController)
        Me.TabController.Location = New System.Drawing.Point(4, 22)
        Me.TabController.Name = "TabController"
        Me.TabController.Padding = New System.Windows.Forms.Padding(3)
        Me.TabController.Size = New System.Drawing.Size(1110, 634)
        Me.TabController.TabIndex = 1
        Me.TabController.Text = "Controller Information"
        Me.SSTabController.Controls.Add(Me.TabSystemInfo)
        Me.SSTabController.Controls.Add(Me.TabDigital)
        Me.SSTabController.Controls.Add(Me.TabAnalog)
        Me.SSTabController.Controls.Add(Me.TabOtherValue)
        Me.SSTabController.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTabController.Location = New System.Drawing.Point(6, 9)
        Me.SSTabController.Name = "SSTabController"
        Me.SSTabController.SelectedIndex = 0
        Me.SSTabController.Size = New System.Drawing.Size(916, 620)
        Me.SSTabController.TabIndex = 13
        Me.TabSystemInfo.BackColor = System.Drawing.SystemColors.Control
        Me.TabSystemInfo.Controls.Add(Me.grpBasicInfo)
        Me.TabSystemInfo.Controls.Add(Me.grpHistTemp)
        Me.TabSystemInfo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabSystemInfo.Location = New System.Drawing.Point(4, 24)
        Me.TabSystemInfo.Name = "TabSystemInfo"
        Me.TabSystemInfo.Padding = New System.Windows.Forms.Padding(3)
        Me.TabSystemInfo.Size = New System.Drawing.Size(908, 592)
        Me.TabSystemInfo.TabIndex = 1
        Me.TabSystemInfo.Text = "System Info"
        Me.grpBasicInfo.Controls.Add(Me.lblFirmware)
        Me.grpBasicInfo.Controls.Add(Me.lblFW)
        Me.grpBasicInfo.Controls.Add(Me.lblSerialNumber)
        Me.grpBasicInfo.Controls.Add(Me.lblInterTemp)
        Me.grpBasicInfo.Controls.Add(Me.lblSN)
        Me.grpBasicInfo.Controls.Add(Me.lblTemp)
        Me.grpBasicInfo.Location = New System.Drawing.Point(30, 30)
        Me.grpBasicInfo.Name = "grpBasicInfo"
        Me.grpBasicInfo.Size = New System.Drawing.Size(340, 117)
        Me.grpBasicInfo.TabIndex = 64
        Me.grpBasicInfo.TabStop = False
        Me.grpBasicInfo.Text = " Basic Information "
        Me.lblFirmware.BackColor = System.Drawing.Color.White
        Me.lblFirmware.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFirmware.ForeColor = System.Drawing.Color.Blue
        Me.lblFirmware.Location = New System.Drawing.Point(105, 28)
        Me.lblFirmware.Name = "lblFirmware"
        Me.lblFirmware.Size = New System.Drawing.Size(219, 16)
        Me.lblFirmware.TabIndex = WM_WINDOWPOSCHANGING
        Me.lblFirmware.Text = "0"
        Me.lblFirmware.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblFW.AutoSize = True
        Me.lblFW.Location = New System.Drawing.Point(43, 29)
        Me.lblFW.Name = "lblFW"
        Me.lblFW.Size = New System.Drawing.Size(59, 15)
        Me.lblFW.TabIndex = 71
        Me.lblFW.Text = "Firmware"
        Me.lblFW.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblSerialNumber.BackColor = System.Drawing.Color.White
        Me.lblSerialNumber.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSerialNumber.ForeColor = System.Drawing.Color.Blue
        Me.lblSerialNumber.Location = New System.Drawing.Point(105, 55)
        Me.lblSerialNumber.Name = "lblSerialNumber"
        Me.lblSerialNumber.Size = New System.Drawing.Size(219, 16)
        Me.lblSerialNumber.TabIndex = 66
        Me.lblSerialNumber.Text = "0"
        Me.lblSerialNumber.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblInterTemp.BackColor = System.Drawing.Color.White
        Me.lblInterTemp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblInterTemp.ForeColor = System.Drawing.Color.Blue
        Me.lblInterTemp.Location = New System.Drawing.Point(105, 82)
        Me.lblInterTemp.Name = "lblInterTemp"
        Me.lblInterTemp.Size = New System.Drawing.Size(219, 16)
        Me.lblInterTemp.TabIndex = 64
        Me.lblInterTemp.Text = "0 °C"
        Me.lblInterTemp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblSN.AutoSize = True
        Me.lblSN.Location = New System.Drawing.Point(15, 56)
        Me.lblSN.Name = "lblSN"
        Me.lblSN.Size = New System.Drawing.Size(87, 15)
        Me.lblSN.TabIndex = 67
        Me.lblSN.Text = "Serial Number"
        Me.lblTemp.AutoSize = True
        Me.lblTemp.Location = New System.Drawing.Point(35, 83)
        Me.lblTemp.Name = "lblTemp"
        Me.lblTemp.Size = New System.Drawing.Size(66, 15)
        Me.lblTemp.TabIndex = 65
        Me.lblTemp.Text = "Tempature"
        Me.grpHistTemp.Controls.Add(Me.lblHisTempMax)
        Me.grpHistTemp.Controls.Add(Me.lblHisTempMin)
        Me.grpHistTemp.Controls.Add(Me.lblHistMaxTemp)
        Me.grpHistTemp.Controls.Add(Me.lblHistMinTemp)
        Me.grpHistTemp.Location = New System.Drawing.Point(30, 161)
        Me.grpHistTemp.Name = "grpHistTemp"
        Me.grpHistTemp.Size = New System.Drawing.Size(217, 86)
        Me.grpHistTemp.TabIndex = 16
        Me.grpHistTemp.TabStop = False
        Me.grpHistTemp.Text = " History Temperture "
        Me.lblHisTempMax.AutoSize = True
        Me.lblHisTempMax.Location = New System.Drawing.Point(47, 55)
        Me.lblHisTempMax.Name = "lblHisTempMax"
        Me.lblHisTempMax.Size = New System.Drawing.Size(28, 15)
        Me.lblHisTempMax.TabIndex = 12
        Me.lblHisTempMax.Text = "Max"
        Me.lblHisTempMin.AutoSize = True
        Me.lblHisTempMin.Location = New System.Drawing.Point(49, 26)
        Me.lblHisTempMin.Name = "lblHisTempMin"
        Me.lblHisTempMin.Size = New System.Drawing.Size(26, 15)
        Me.lblHisTempMin.TabIndex = 11
        Me.lblHisTempMin.Text = "Min"
        Me.lblHistMaxTemp.BackColor = System.Drawing.Color.White
        Me.lblHistMaxTemp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblHistMaxTemp.ForeColor = System.Drawing.Color.Blue
        Me.lblHistMaxTemp.Location = New System.Drawing.Point(77, 54)
        Me.lblHistMaxTemp.Name = "lblHistMaxTemp"
        Me.lblHistMaxTemp.Size = New System.Drawing.Size(90, 16)
        Me.lblHistMaxTemp.TabIndex = 8
        Me.lblHistMaxTemp.Text = "0 °C"
        Me.lblHistMaxTemp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblHistMinTemp.BackColor = System.Drawing.Color.White
        Me.lblHistMinTemp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblHistMinTemp.ForeColor = System.Drawing.Color.Blue
        Me.lblHistMinTemp.Location = New System.Drawing.Point(77, 25)
        Me.lblHistMinTemp.Name = "lblHistMinTemp"
        Me.lblHistMinTemp.Size = New System.Drawing.Size(90, 16)
        Me.lblHistMinTemp.TabIndex = 7
        Me.lblHistMinTemp.Text = "0 °C"
        Me.lblHistMinTemp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TabDigital.BackColor = System.Drawing.SystemColors.Control
        Me.TabDigital.Controls.Add(Me.cboAuxMemoryII)
        Me.TabDigital.Controls.Add(Me.bb120)
        Me.TabDigital.Controls.Add(Me.bb121)
        Me.TabDigital.Controls.Add(Me.bb122)
        Me.TabDigital.Controls.Add(Me.bb123)
        Me.TabDigital.Controls.Add(Me.bb124)
        Me.TabDigital.Controls.Add(Me.bb125)
        Me.TabDigital.Controls.Add(Me.bb127)
        Me.TabDigital.Controls.Add(Me.bb126)
        Me.TabDigital.Controls.Add(Me.bb112)
        Me.TabDigital.Controls.Add(Me.bb113)
        Me.TabDigital.Controls.Add(Me.bb114)
        Me.TabDigital.Controls.Add(Me.bb115)
        Me.TabDigital.Controls.Add(Me.bb116)
        Me.TabDigital.Controls.Add(Me.bb117)
        Me.TabDigital.Controls.Add(Me.bb119)
        Me.TabDigital.Controls.Add(Me.bb118)
        Me.TabDigital.Controls.Add(Me.bb104)
        Me.TabDigital.Controls.Add(Me.bb105)
        Me.TabDigital.Controls.Add(Me.bb106)
        Me.TabDigital.Controls.Add(Me.bb107)
        Me.TabDigital.Controls.Add(Me.bb108)
        Me.TabDigital.Controls.Add(Me.bb109)
        Me.TabDigital.Controls.Add(Me.bb111)
        Me.TabDigital.Controls.Add(Me.bb110)
        Me.TabDigital.Controls.Add(Me.bb96)
        Me.TabDigital.Controls.Add(Me.bb97)
        Me.TabDigital.Controls.Add(Me.bb98)
        Me.TabDigital.Controls.Add(Me.bb99)
        Me.TabDigital.Controls.Add(Me.bb100)
        Me.TabDigital.Controls.Add(Me.bb101)
        Me.TabDigital.Controls.Add(Me.bb103)
        Me.TabDigital.Controls.Add(Me.bb102)
        Me.TabDigital.Controls.Add(Me.bb88)
        Me.TabDigital.Controls.Add(Me.bb89)
        Me.TabDigital.Controls.Add(Me.bb90)
        Me.TabDigital.Controls.Add(Me.bb91)
        Me.TabDigital.Controls.Add(Me.bb92)
        Me.TabDigital.Controls.Add(Me.bb93)
        Me.TabDigital.Controls.Add(Me.bb95)
        Me.TabDigital.Controls.Add(Me.bb94)
        Me.TabDigital.Controls.Add(Me.bb80)
        Me.TabDigital.Controls.Add(Me.bb81)
        Me.TabDigital.Controls.Add(Me.bb82)
        Me.TabDigital.Controls.Add(Me.bb83)
        Me.TabDigital.Controls.Add(Me.bb84)
        Me.TabDigital.Controls.Add(Me.bb85)
        Me.TabDigital.Controls.Add(Me.bb87)
        Me.TabDigital.Controls.Add(Me.bb86)
        Me.TabDigital.Controls.Add(Me.bb64)
        Me.TabDigital.Controls.Add(Me.bb65)
        Me.TabDigital.Controls.Add(Me.bb66)
        Me.TabDigital.Controls.Add(Me.bb67)
        Me.TabDigital.Controls.Add(Me.bb68)
        Me.TabDigital.Controls.Add(Me.bb69)
        Me.TabDigital.Controls.Add(Me.bb71)
        Me.TabDigital.Controls.Add(Me.bb70)
        Me.TabDigital.Controls.Add(Me.bb72)
        Me.TabDigital.Controls.Add(Me.bb73)
        Me.TabDigital.Controls.Add(Me.bb74)
        Me.TabDigital.Controls.Add(Me.bb75)
        Me.TabDigital.Controls.Add(Me.bb76)
        Me.TabDigital.Controls.Add(Me.bb77)
        Me.TabDigital.Controls.Add(Me.bb79)
        Me.TabDigital.Controls.Add(Me.bb78)
        Me.TabDigital.Controls.Add(Me.bb56)
        Me.TabDigital.Controls.Add(Me.bb57)
        Me.TabDigital.Controls.Add(Me.bb58)
        Me.TabDigital.Controls.Add(Me.bb59)
        Me.TabDigital.Controls.Add(Me.bb60)
        Me.TabDigital.Controls.Add(Me.bb61)
        Me.TabDigital.Controls.Add(Me.bb63)
        Me.TabDigital.Controls.Add(Me.bb62)
        Me.TabDigital.Controls.Add(Me.bb48)
        Me.TabDigital.Controls.Add(Me.bb49)
        Me.TabDigital.Controls.Add(Me.bb50)
        Me.TabDigital.Controls.Add(Me.bb51)
        Me.TabDigital.Controls.Add(Me.bb52)
        Me.TabDigital.Controls.Add(Me.bb53)
        Me.TabDigital.Controls.Add(Me.bb55)
        Me.TabDigital.Controls.Add(Me.bb54)
        Me.TabDigital.Controls.Add(Me.bb40)
        Me.TabDigital.Controls.Add(Me.bb41)
        Me.TabDigital.Controls.Add(Me.bb42)
        Me.TabDigital.Controls.Add(Me.bb43)
        Me.TabDigital.Controls.Add(Me.bb44)
        Me.TabDigital.Controls.Add(Me.bb45)
        Me.TabDigital.Controls.Add(Me.bb47)
        Me.TabDigital.Controls.Add(Me.bb46)
        Me.TabDigital.Controls.Add(Me.bb32)
        Me.TabDigital.Controls.Add(Me.bb33)
        Me.TabDigital.Controls.Add(Me.bb34)
        Me.TabDigital.Controls.Add(Me.bb35)
        Me.TabDigital.Controls.Add(Me.bb36)
        Me.TabDigital.Controls.Add(Me.bb37)
        Me.TabDigital.Controls.Add(Me.bb39)
        Me.TabDigital.Controls.Add(Me.bb38)
        Me.TabDigital.Controls.Add(Me.bb24)
        Me.TabDigital.Controls.Add(Me.bb25)
        Me.TabDigital.Controls.Add(Me.bb26)
        Me.TabDigital.Controls.Add(Me.bb27)
        Me.TabDigital.Controls.Add(Me.bb28)
        Me.TabDigital.Controls.Add(Me.bb29)
        Me.TabDigital.Controls.Add(Me.bb31)
        Me.TabDigital.Controls.Add(Me.bb30)
        Me.TabDigital.Controls.Add(Me.bb16)
        Me.TabDigital.Controls.Add(Me.bb17)
        Me.TabDigital.Controls.Add(Me.bb18)
        Me.TabDigital.Controls.Add(Me.bb19)
        Me.TabDigital.Controls.Add(Me.bb20)
        Me.TabDigital.Controls.Add(Me.bb21)
        Me.TabDigital.Controls.Add(Me.bb23)
        Me.TabDigital.Controls.Add(Me.bb22)
        Me.TabDigital.Controls.Add(Me.bb8)
        Me.TabDigital.Controls.Add(Me.bb9)
        Me.TabDigital.Controls.Add(Me.bb10)
        Me.TabDigital.Controls.Add(Me.bb11)
        Me.TabDigital.Controls.Add(Me.bb12)
        Me.TabDigital.Controls.Add(Me.bb13)
        Me.TabDigital.Controls.Add(Me.bb15)
        Me.TabDigital.Controls.Add(Me.bb14)
        Me.TabDigital.Controls.Add(Me.bb0)
        Me.TabDigital.Controls.Add(Me.bb1)
        Me.TabDigital.Controls.Add(Me.bb2)
        Me.TabDigital.Controls.Add(Me.bb3)
        Me.TabDigital.Controls.Add(Me.bb4)
        Me.TabDigital.Controls.Add(Me.bb5)
        Me.TabDigital.Controls.Add(Me.bb7)
        Me.TabDigital.Controls.Add(Me.bb6)
        Me.TabDigital.Controls.Add(Me.cboAuxMemory)
        Me.TabDigital.Controls.Add(Me.btn120)
        Me.TabDigital.Controls.Add(Me.btn121)
        Me.TabDigital.Controls.Add(Me.btn122)
        Me.TabDigital.Controls.Add(Me.btn123)
        Me.TabDigital.Controls.Add(Me.btn124)
        Me.TabDigital.Controls.Add(Me.btn125)
        Me.TabDigital.Controls.Add(Me.btn127)
        Me.TabDigital.Controls.Add(Me.btn126)
        Me.TabDigital.Controls.Add(Me.btn88)
        Me.TabDigital.Controls.Add(Me.btn89)
        Me.TabDigital.Controls.Add(Me.btn90)
        Me.TabDigital.Controls.Add(Me.btn91)
        Me.TabDigital.Controls.Add(Me.btn92)
        Me.TabDigital.Controls.Add(Me.btn93)
        Me.TabDigital.Controls.Add(Me.btn95)
        Me.TabDigital.Controls.Add(Me.btn94)
        Me.TabDigital.Controls.Add(Me.btn80)
        Me.TabDigital.Controls.Add(Me.btn81)
        Me.TabDigital.Controls.Add(Me.btn82)
        Me.TabDigital.Controls.Add(Me.btn83)
        Me.TabDigital.Controls.Add(Me.btn84)
        Me.TabDigital.Controls.Add(Me.btn85)
        Me.TabDigital.Controls.Add(Me.btn87)
        Me.TabDigital.Controls.Add(Me.btn86)
        Me.TabDigital.Controls.Add(Me.btn64)
        Me.TabDigital.Controls.Add(Me.btn65)
        Me.TabDigital.Controls.Add(Me.btn66)
        Me.TabDigital.Controls.Add(Me.btn67)
        Me.TabDigital.Controls.Add(Me.btn68)
        Me.TabDigital.Controls.Add(Me.btn69)
        Me.TabDigital.Controls.Add(Me.btn71)
        Me.TabDigital.Controls.Add(Me.btn70)
        Me.TabDigital.Controls.Add(Me.btn48)
        Me.TabDigital.Controls.Add(Me.btn49)
        Me.TabDigital.Controls.Add(Me.btn50)
        Me.TabDigital.Controls.Add(Me.btn51)
        Me.TabDigital.Controls.Add(Me.btn52)
        Me.TabDigital.Controls.Add(Me.btn53)
        Me.TabDigital.Controls.Add(Me.btn55)
        Me.TabDigital.Controls.Add(Me.btn54)
        Me.TabDigital.Controls.Add(Me.btn72)
        Me.TabDigital.Controls.Add(Me.btn73)
        Me.TabDigital.Controls.Add(Me.btn74)
        Me.TabDigital.Controls.Add(Me.btn75)
        Me.TabDigital.Controls.Add(Me.btn76)
        Me.TabDigital.Controls.Add(Me.btn77)
        Me.TabDigital.Controls.Add(Me.btn79)
        Me.TabDigital.Controls.Add(Me.btn78)
        Me.TabDigital.Controls.Add(Me.btn56)
        Me.TabDigital.Controls.Add(Me.btn57)
        Me.TabDigital.Controls.Add(Me.btn58)
        Me.TabDigital.Controls.Add(Me.btn59)
        Me.TabDigital.Controls.Add(Me.btn60)
        Me.TabDigital.Controls.Add(Me.btn61)
        Me.TabDigital.Controls.Add(Me.btn63)
        Me.TabDigital.Controls.Add(Me.btn62)
        Me.TabDigital.Controls.Add(Me.btn40)
        Me.TabDigital.Controls.Add(Me.btn41)
        Me.TabDigital.Controls.Add(Me.btn42)
        Me.TabDigital.Controls.Add(Me.btn43)
        Me.TabDigital.Controls.Add(Me.btn44)
        Me.TabDigital.Controls.Add(Me.btn45)
        Me.TabDigital.Controls.Add(Me.btn47)
        Me.TabDigital.Controls.Add(Me.btn46)
        Me.TabDigital.Controls.Add(Me.btn32)
        Me.TabDigital.Controls.Add(Me.btn33)
        Me.TabDigital.Controls.Add(Me.btn34)
        Me.TabDigital.Controls.Add(Me.btn35)
        Me.TabDigital.Controls.Add(Me.btn36)
        Me.TabDigital.Controls.Add(Me.btn37)
        Me.TabDigital.Controls.Add(Me.btn39)
        Me.TabDigital.Controls.Add(Me.btn38)
        Me.TabDigital.Controls.Add(Me.btn112)
        Me.TabDigital.Controls.Add(Me.btn113)
        Me.TabDigital.Controls.Add(Me.btn114)
        Me.TabDigital.Controls.Add(Me.btn115)
        Me.TabDigital.Controls.Add(Me.btn116)
        Me.TabDigital.Controls.Add(Me.btn117)
        Me.TabDigital.Controls.Add(Me.btn119)
        Me.TabDigital.Controls.Add(Me.btn118)
        Me.TabDigital.Controls.Add(Me.btn104)
        Me.TabDigital.Controls.Add(Me.btn105)
        Me.TabDigital.Controls.Add(Me.btn106)
        Me.TabDigital.Controls.Add(Me.btn107)
        Me.TabDigital.Controls.Add(Me.btn108)
        Me.TabDigital.Controls.Add(Me.btn109)
        Me.TabDigital.Controls.Add(Me.btn111)
        Me.TabDigital.Controls.Add(Me.btn110)
        Me.TabDigital.Controls.Add(Me.btn96)
        Me.TabDigital.Controls.Add(Me.btn97)
        Me.TabDigital.Controls.Add(Me.btn98)
        Me.TabDigital.Controls.Add(Me.btn99)
        Me.TabDigital.Controls.Add(Me.btn100)
        Me.TabDigital.Controls.Add(Me.btn101)
        Me.TabDigital.Controls.Add(Me.btn103)
        Me.TabDigital.Controls.Add(Me.btn102)
        Me.TabDigital.Controls.Add(Me.btn24)
        Me.TabDigital.Controls.Add(Me.btn25)
        Me.TabDigital.Controls.Add(Me.btn26)
        Me.TabDigital.Controls.Add(Me.btn27)
        Me.TabDigital.Controls.Add(Me.btn28)
        Me.TabDigital.Controls.Add(Me.btn29)
        Me.TabDigital.Controls.Add(Me.btn31)
        Me.TabDigital.Controls.Add(Me.btn30)
        Me.TabDigital.Controls.Add(Me.btn16)
        Me.TabDigital.Controls.Add(Me.btn17)
        Me.TabDigital.Controls.Add(Me.btn18)
        Me.TabDigital.Controls.Add(Me.btn19)
        Me.TabDigital.Controls.Add(Me.btn20)
        Me.TabDigital.Controls.Add(Me.btn21)
        Me.TabDigital.Controls.Add(Me.btn23)
        Me.TabDigital.Controls.Add(Me.btn22)
        Me.TabDigital.Controls.Add(Me.btn8)
        Me.TabDigital.Controls.Add(Me.btn9)
        Me.TabDigital.Controls.Add(Me.btn10)
        Me.TabDigital.Controls.Add(Me.btn11)
        Me.TabDigital.Controls.Add(Me.btn12)
        Me.TabDigital.Controls.Add(Me.btn13)
        Me.TabDigital.Controls.Add(Me.btn15)
        Me.TabDigital.Controls.Add(Me.btn14)
        Me.TabDigital.Controls.Add(Me.btn0)
        Me.TabDigital.Controls.Add(Me.btn1)
        Me.TabDigital.Controls.Add(Me.btn2)
        Me.TabDigital.Controls.Add(Me.btn3)
        Me.TabDigital.Controls.Add(Me.btn4)
        Me.TabDigital.Controls.Add(Me.btn5)
        Me.TabDigital.Controls.Add(Me.btn7)
        Me.TabDigital.Controls.Add(Me.btn6)
        Me.TabDigital.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabDigital.Location = New System.Drawing.Point(4, 24)
        Me.TabDigital.Name = "TabDigital"
        Me.TabDigital.Padding = New System.Windows.Forms.Padding(3)
        Me.TabDigital.Size = New System.Drawing.Size(908, 592)
        Me.TabDigital.TabIndex = 0
        Me.TabDigital.Text = "Digital"
        Me.cboAuxMemoryII.FormattingEnabled = True
        Me.cboAuxMemoryII.Items.AddRange(New Object() {"Auxiliary memory KM0 ~ KM127", "Auxiliary memory KM128 ~ KM255"})
        Me.cboAuxMemoryII.Location = New System.Drawing.Point(446, 16)
        Me.cboAuxMemoryII.Name = "cboAuxMemoryII"
        Me.cboAuxMemoryII.Size = New System.Drawing.Size(221, 23)
        Me.cboAuxMemoryII.TabIndex = 702
        Me.cboAuxMemoryII.Text = "Auxiliary memory KM0 ~ KM127"
        Me.bb120.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb120.Image = CType(resources.GetObject("bb120.Image"), System.Drawing.Image)
        Me.bb120.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb120.Location = New System.Drawing.Point(659, 577)
        Me.bb120.Margin = New System.Windows.Forms.Padding(2)
        Me.bb120.Name = "bb120"
        Me.bb120.Size = New System.Drawing.Size(36, 36)
        Me.bb120.TabIndex = 694
        Me.bb120.Text = "120"
        Me.bb120.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb120.UseVisualStyleBackColor = True
        Me.bb121.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb121.Image = CType(resources.GetObject("bb121.Image"), System.Drawing.Image)
        Me.bb121.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb121.Location = New System.Drawing.Point(624, 577)
        Me.bb121.Margin = New System.Windows.Forms.Padding(2)
        Me.bb121.Name = "bb121"
        Me.bb121.Size = New System.Drawing.Size(36, 36)
        Me.bb121.TabIndex = 695
        Me.bb121.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb121.UseVisualStyleBackColor = True
        Me.bb122.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb122.Image = CType(resources.GetObject("bb122.Image"), System.Drawing.Image)
        Me.bb122.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb122.Location = New System.Drawing.Point(589, 577)
        Me.bb122.Margin = New System.Windows.Forms.Padding(2)
        Me.bb122.Name = "bb122"
        Me.bb122.Size = New System.Drawing.Size(36, 36)
        Me.bb122.TabIndex = 696
        Me.bb122.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb122.UseVisualStyleBackColor = True
        Me.bb123.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb123.Image = CType(resources.GetObject("bb123.Image"), System.Drawing.Image)
        Me.bb123.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb123.Location = New System.Drawing.Point(554, 577)
        Me.bb123.Margin = New System.Windows.Forms.Padding(2)
        Me.bb123.Name = "bb123"
        Me.bb123.Size = New System.Drawing.Size(36, 36)
        Me.bb123.TabIndex = 697
        Me.bb123.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb123.UseVisualStyleBackColor = True
        Me.bb124.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb124.Image = CType(resources.GetObject("bb124.Image"), System.Drawing.Image)
        Me.bb124.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb124.Location = New System.Drawing.Point(519, 577)
        Me.bb124.Margin = New System.Windows.Forms.Padding(2)
        Me.bb124.Name = "bb124"
        Me.bb124.Size = New System.Drawing.Size(36, 36)
        Me.bb124.TabIndex = 698
        Me.bb124.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb124.UseVisualStyleBackColor = True
        Me.bb125.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb125.Image = CType(resources.GetObject("bb125.Image"), System.Drawing.Image)
        Me.bb125.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb125.Location = New System.Drawing.Point(484, 577)
        Me.bb125.Margin = New System.Windows.Forms.Padding(2)
        Me.bb125.Name = "bb125"
        Me.bb125.Size = New System.Drawing.Size(36, 36)
        Me.bb125.TabIndex = 699
        Me.bb125.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb125.UseVisualStyleBackColor = True
        Me.bb127.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    End Sub


End Class
