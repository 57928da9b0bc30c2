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
        Me.TabDigital.Controls.Add(Me.Button120)
        Me.TabDigital.Controls.Add(Me.Button121)
        Me.TabDigital.Controls.Add(Me.Button122)
        Me.TabDigital.Controls.Add(Me.Button123)
        Me.TabDigital.Controls.Add(Me.Button124)
        Me.TabDigital.Controls.Add(Me.Button125)
        Me.TabDigital.Controls.Add(Me.Button127)
        Me.TabDigital.Controls.Add(Me.Button126)
        Me.TabDigital.Controls.Add(Me.Button112)
        Me.TabDigital.Controls.Add(Me.Button113)
        Me.TabDigital.Controls.Add(Me.Button114)
        Me.TabDigital.Controls.Add(Me.Button115)
        Me.TabDigital.Controls.Add(Me.Button116)
        Me.TabDigital.Controls.Add(Me.Button117)
        Me.TabDigital.Controls.Add(Me.Button119)
        Me.TabDigital.Controls.Add(Me.Button118)
        Me.TabDigital.Controls.Add(Me.Button104)
        Me.TabDigital.Controls.Add(Me.Button105)
        Me.TabDigital.Controls.Add(Me.Button106)
        Me.TabDigital.Controls.Add(Me.Button107)
        Me.TabDigital.Controls.Add(Me.Button108)
        Me.TabDigital.Controls.Add(Me.Button109)
        Me.TabDigital.Controls.Add(Me.Button111)
        Me.TabDigital.Controls.Add(Me.Button110)
        Me.TabDigital.Controls.Add(Me.Button96)
        Me.TabDigital.Controls.Add(Me.Button97)
        Me.TabDigital.Controls.Add(Me.Button98)
        Me.TabDigital.Controls.Add(Me.Button99)
        Me.TabDigital.Controls.Add(Me.Button100)
        Me.TabDigital.Controls.Add(Me.Button101)
        Me.TabDigital.Controls.Add(Me.Button103)
        Me.TabDigital.Controls.Add(Me.Button102)
        Me.TabDigital.Controls.Add(Me.Button88)
        Me.TabDigital.Controls.Add(Me.Button89)
        Me.TabDigital.Controls.Add(Me.Button90)
        Me.TabDigital.Controls.Add(Me.Button91)
        Me.TabDigital.Controls.Add(Me.Button92)
        Me.TabDigital.Controls.Add(Me.AnalogInfoButton93)
        Me.TabDigital.Controls.Add(Me.AnalogInfoButton95)
        Me.TabDigital.Controls.Add(Me.AnalogInfoButton94)
        Me.TabDigital.Controls.Add(Me.AnalogInfoButton80)
        Me.TabDigital.Controls.Add(Me.AnalogInfoButton81)
        Me.TabDigital.Controls.Add(Me.AnalogInfoButton82)
        Me.TabDigital.Controls.Add(Me.AnalogInfoButton83)
        Me.TabDigital.Controls.Add(Me.AnalogInfoButton84)
        Me.TabDigital.Controls.Add(Me.AnalogInfoButton85)
        Me.TabDigital.Controls.Add(Me.AnalogInfoButton87)
        Me.TabDigital.Controls.Add(Me.AnalogInfoButton86)
        Me.TabDigital.Controls.Add(Me.AnalogInfoButton64)
        Me.TabDigital.Controls.Add(Me.AnalogInfoButton65)
        Me.TabDigital.Controls.Add(Me.AnalogInfoButton66)
        Me.TabDigital.Controls.Add(Me.AnalogInfoButton67)
        Me.TabDigital.Controls.Add(Me.AnalogInfoButton68)
        Me.TabDigital.Controls.Add(Me.AnalogInfoButton69)
        Me.TabDigital.Controls.Add(Me.AnalogInfoButton71)
        Me.TabDigital.Controls.Add(Me.AnalogInfoButton70)
        Me.TabDigital.Controls.Add(Me.AnalogInfoButton72)
        Me.TabDigital.Controls.Add(Me.AnalogInfoButton73)
        Me.TabDigital.Controls.Add(Me.AnalogInfoButton74)
        Me.TabDigital.Controls.Add(Me.AnalogInfoButton75)
        Me.TabDigital.Controls.Add(Me.AnalogInfoButton76)
        Me.TabDigital.Controls.Add(Me.AnalogInfoButton77)
        Me.TabDigital.Controls.Add(Me.AnalogInfoButton79)
        Me.TabDigital.Controls.Add(Me.AnalogInfoButton78)
        Me.TabDigital.Controls.Add(Me.AnalogInfoButton56)
        Me.TabDigital.Controls.Add(Me.AnalogInfoButton57)
        Me.TabDigital.Controls.Add(Me.AnalogInfoButton58)
        Me.TabDigital.Controls.Add(Me.AnalogInfoButton59)
        Me.TabDigital.Controls.Add(Me.AnalogInfoButton60)
        Me.TabDigital.Controls.Add(Me.AnalogInfoButton61)
        Me.TabDigital.Controls.Add(Me.AnalogInfoButton63)
        Me.TabDigital.Controls.Add(Me.AnalogInfoButton62)
        Me.TabDigital.Controls.Add(Me.AnalogInfoButton48)
        Me.TabDigital.Controls.Add(Me.AnalogInfoButton49)
        Me.TabDigital.Controls.Add(Me.AnalogInfoButton50)
        Me.TabDigital.Controls.Add(Me.AnalogInfoButton51)
        Me.TabDigital.Controls.Add(Me.AnalogInfoButton52)
        Me.TabDigital.Controls.Add(Me.AnalogInfoButton53)
        Me.TabDigital.Controls.Add(Me.AnalogInfoButton55)
        Me.TabDigital.Controls.Add(Me.AnalogInfoButton54)
        Me.TabDigital.Controls.Add(Me.AnalogInfoButton40)
        Me.TabDigital.Controls.Add(Me.AnalogInfoButton41)
        Me.TabDigital.Controls.Add(Me.AnalogInfoButton42)
        Me.TabDigital.Controls.Add(Me.AnalogInfoButton43)
        Me.TabDigital.Controls.Add(Me.AnalogInfoButton44)
        Me.TabDigital.Controls.Add(Me.AnalogInfoButton45)
        Me.TabDigital.Controls.Add(Me.AnalogInfoButton47)
        Me.TabDigital.Controls.Add(Me.AnalogInfoButton46)
        Me.TabDigital.Controls.Add(Me.AnalogInfoButton32)
        Me.TabDigital.Controls.Add(Me.AnalogInfoButton33)
        Me.TabDigital.Controls.Add(Me.AnalogButton34)
        Me.TabDigital.Controls.Add(Me.AnalogButton35)
        Me.TabDigital.Controls.Add(Me.AnalogButton36)
        Me.TabDigital.Controls.Add(Me.AnalogButton37)
        Me.TabDigital.Controls.Add(Me.AnalogButton39)
        Me.TabDigital.Controls.Add(Me.AnalogButton38)
        Me.TabDigital.Controls.Add(Me.AnalogButton24)
        Me.TabDigital.Controls.Add(Me.AnalogButton25)
        Me.TabDigital.Controls.Add(Me.AnalogButton26)
        Me.TabDigital.Controls.Add(Me.AnalogButton27)
        Me.TabDigital.Controls.Add(Me.AnalogButton28)
        Me.TabDigital.Controls.Add(Me.AnalogButton29)
        Me.TabDigital.Controls.Add(Me.AnalogButton31)
        Me.TabDigital.Controls.Add(Me.AnalogButton30)
        Me.TabDigital.Controls.Add(Me.AnalogButton16)
        Me.TabDigital.Controls.Add(Me.AnalogButton17)
        Me.TabDigital.Controls.Add(Me.AnalogButton18)
        Me.TabDigital.Controls.Add(Me.AnalogButton19)
        Me.TabDigital.Controls.Add(Me.AnalogButton20)
        Me.TabDigital.Controls.Add(Me.AnalogButton21)
        Me.TabDigital.Controls.Add(Me.AnalogButton23)
        Me.TabDigital.Controls.Add(Me.AnalogButton22)
        Me.TabDigital.Controls.Add(Me.Button8)
        Me.TabDigital.Controls.Add(Me.Button9)
        Me.TabDigital.Controls.Add(Me.Button10)
        Me.TabDigital.Controls.Add(Me.Button11)
        Me.TabDigital.Controls.Add(Me.Button12)
        Me.TabDigital.Controls.Add(Me.Button13)
        Me.TabDigital.Controls.Add(Me.Button15)
        Me.TabDigital.Controls.Add(Me.Button14)
        Me.TabDigital.Controls.Add(Me.Button0)
        Me.TabDigital.Controls.Add(Me.Button1)
        Me.TabDigital.Controls.Add(Me.Button2)
        Me.TabDigital.Controls.Add(Me.Button3)
        Me.TabDigital.Controls.Add(Me.Button4)
        Me.TabDigital.Controls.Add(Me.Button5)
        Me.TabDigital.Controls.Add(Me.Button7)
        Me.TabDigital.Controls.Add(Me.Button6)
        Me.TabDigital.Controls.Add(Me.cboAuxMemory)
        Me.TabDigital.Controls.Add(Me.ActionButton120)
        Me.TabDigital.Controls.Add(Me.ActionButton121)
        Me.TabDigital.Controls.Add(Me.ActionButton122)
        Me.TabDigital.Controls.Add(Me.ActionButton123)
        Me.TabDigital.Controls.Add(Me.ActionButton124)
        Me.TabDigital.Controls.Add(Me.ActionButton125)
        Me.TabDigital.Controls.Add(Me.ActionButton127)
        Me.TabDigital.Controls.Add(Me.ActionButton126)
        Me.TabDigital.Controls.Add(Me.ActionButton88)
        Me.TabDigital.Controls.Add(Me.ActionButton89)
        Me.TabDigital.Controls.Add(Me.ActionButton90)
        Me.TabDigital.Controls.Add(Me.ActionButton91)
        Me.TabDigital.Controls.Add(Me.ActionButton92)
        Me.TabDigital.Controls.Add(Me.ActionButton93)
        Me.TabDigital.Controls.Add(Me.ActionButton95)
        Me.TabDigital.Controls.Add(Me.ActionButton94)
        Me.TabDigital.Controls.Add(Me.ActionButton80)
        Me.TabDigital.Controls.Add(Me.ActionButton81)
        Me.TabDigital.Controls.Add(Me.ActionButton82)
        Me.TabDigital.Controls.Add(Me.ActionButton83)
        Me.TabDigital.Controls.Add(Me.ActionButton84)
        Me.TabDigital.Controls.Add(Me.ActionButton85)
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
        Me.TabDigital.Controls.Add(Me.Button1152)
        Me.TabDigital.Controls.Add(Me.Button1162)
        Me.TabDigital.Controls.Add(Me.Button1172)
        Me.TabDigital.Controls.Add(Me.Button1192)
        Me.TabDigital.Controls.Add(Me.Button1182)
        Me.TabDigital.Controls.Add(Me.Button1042)
        Me.TabDigital.Controls.Add(Me.Button1052)
        Me.TabDigital.Controls.Add(Me.Button1062)
        Me.TabDigital.Controls.Add(Me.Button1072)
        Me.TabDigital.Controls.Add(Me.Button1082)
        Me.TabDigital.Controls.Add(Me.Button1092)
        Me.TabDigital.Controls.Add(Me.Button1112)
        Me.TabDigital.Controls.Add(Me.Button1102)
        Me.TabDigital.Controls.Add(Me.Button962)
        Me.TabDigital.Controls.Add(Me.Button972)
        Me.TabDigital.Controls.Add(Me.Button982)
        Me.TabDigital.Controls.Add(Me.Button992)
        Me.TabDigital.Controls.Add(Me.Button1002)
        Me.TabDigital.Controls.Add(Me.Button1012)
        Me.TabDigital.Controls.Add(Me.Button1032)
        Me.TabDigital.Controls.Add(Me.Button1022)
        Me.TabDigital.Controls.Add(Me.Button24)
        Me.TabDigital.Controls.Add(Me.Button25)
        Me.TabDigital.Controls.Add(Me.Button26)
        Me.TabDigital.Controls.Add(Me.Button27)
        Me.TabDigital.Controls.Add(Me.Button28)
        Me.TabDigital.Controls.Add(Me.Button29)
        Me.TabDigital.Controls.Add(Me.Button31)
        Me.TabDigital.Controls.Add(Me.Button30)
        Me.TabDigital.Controls.Add(Me.Button16)
        Me.TabDigital.Controls.Add(Me.Button17)
        Me.TabDigital.Controls.Add(Me.Button18)
        Me.TabDigital.Controls.Add(Me.Button19)
        Me.TabDigital.Controls.Add(Me.Button20)
        Me.TabDigital.Controls.Add(Me.Button21)
        Me.TabDigital.Controls.Add(Me.Button23)
        Me.TabDigital.Controls.Add(Me.Button22)
        Me.TabDigital.Controls.Add(Me.Button82)
        Me.TabDigital.Controls.Add(Me.Button93)
        Me.TabDigital.Controls.Add(Me.Button1010)
        Me.TabDigital.Controls.Add(Me.Button1110)
        Me.TabDigital.Controls.Add(Me.Button128)
        Me.TabDigital.Controls.Add(Me.Button132)
        Me.TabDigital.Controls.Add(Me.Button152)
        Me.TabDigital.Controls.Add(Me.Button142)
        Me.TabDigital.Controls.Add(Me.Button02)
        Me.TabDigital.Controls.Add(Me.Button129)
        Me.TabDigital.Controls.Add(Me.Button210)
        Me.TabDigital.Controls.Add(Me.Button32)
        Me.TabDigital.Controls.Add(Me.Button42)
        Me.TabDigital.Controls.Add(Me.Button52)
        Me.TabDigital.Controls.Add(Me.Button72)
        Me.TabDigital.Controls.Add(Me.Button62)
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
        Me.Button120.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button120.Image = CType(resources.GetObject("bb120.Image"), System.Drawing.Image)
        Me.Button120.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button120.Location = New System.Drawing.Point(659, 577)
        Me.Button120.Margin = New System.Windows.Forms.Padding(2)
        Me.Button120.Name = "bb120"
        Me.Button120.Size = New System.Drawing.Size(36, 36)
        Me.Button120.TabIndex = 694
        Me.Button120.Text = "120"
        Me.Button120.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button120.UseVisualStyleBackColor = True
        Me.Button121.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button121.Image = CType(resources.GetObject("bb121.Image"), System.Drawing.Image)
        Me.Button121.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button121.Location = New System.Drawing.Point(624, 577)
        Me.Button121.Margin = New System.Windows.Forms.Padding(2)
        Me.Button121.Name = "bb121"
        Me.Button121.Size = New System.Drawing.Size(36, 36)
        Me.Button121.TabIndex = 695
        Me.Button121.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button121.UseVisualStyleBackColor = True
        Me.Button122.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button122.Image = CType(resources.GetObject("bb122.Image"), System.Drawing.Image)
        Me.Button122.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button122.Location = New System.Drawing.Point(589, 577)
        Me.Button122.Margin = New System.Windows.Forms.Padding(2)
        Me.Button122.Name = "bb122"
        Me.Button122.Size = New System.Drawing.Size(36, 36)
        Me.Button122.TabIndex = 696
        Me.Button122.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button122.UseVisualStyleBackColor = True
        Me.Button123.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button123.Image = CType(resources.GetObject("bb123.Image"), System.Drawing.Image)
        Me.Button123.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button123.Location = New System.Drawing.Point(554, 577)
        Me.Button123.Margin = New System.Windows.Forms.Padding(2)
        Me.Button123.Name = "bb123"
        Me.Button123.Size = New System.Drawing.Size(36, 36)
        Me.Button123.TabIndex = 697
        Me.Button123.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button123.UseVisualStyleBackColor = True
        Me.Button124.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button124.Image = CType(resources.GetObject("bb124.Image"), System.Drawing.Image)
        Me.Button124.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button124.Location = New System.Drawing.Point(519, 577)
        Me.Button124.Margin = New System.Windows.Forms.Padding(2)
        Me.Button124.Name = "bb124"
        Me.Button124.Size = New System.Drawing.Size(36, 36)
        Me.Button124.TabIndex = 698
        Me.Button124.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button124.UseVisualStyleBackColor = True
        Me.Button125.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button125.Image = CType(resources.GetObject("bb125.Image"), System.Drawing.Image)
        Me.Button125.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button125.Location = New System.Drawing.Point(484, 577)
        Me.Button125.Margin = New System.Windows.Forms.Padding(2)
        Me.Button125.Name = "bb125"
        Me.Button125.Size = New System.Drawing.Size(36, 36)
        Me.Button125.TabIndex = 699
        Me.Button125.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button125.UseVisualStyleBackColor = True
        Me.Button127.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    End Sub


End Class
