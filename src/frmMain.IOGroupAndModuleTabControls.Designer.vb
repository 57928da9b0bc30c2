Imports System.IO.Ports
Imports System.Threading
Imports System.Security.Permissions

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Main form"

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.grpAI.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpAI.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.grpAI.Location = New System.Drawing.Point(11, 361)
        Me.grpAI.Margin = New System.Windows.Forms.Padding(2)
        Me.grpAI.Name = "grpAI"
        Me.grpAI.Padding = New System.Windows.Forms.Padding(2)
        Me.grpAI.Size = New System.Drawing.Size(509, 80)
        Me.grpAI.TabIndex = 61
        Me.grpAI.TabStop = False
        Me.grpAI.Text = " Analog Input "
        '
        'lblAI7
        '
        Me.lblAI7.AutoSize = True
        Me.lblAI7.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAI7.Location = New System.Drawing.Point(375, 53)
        Me.lblAI7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAI7.Name = "lblAI7"
        Me.lblAI7.Size = New System.Drawing.Size(32, 15)
        Me.lblAI7.TabIndex = 103
        Me.lblAI7.Text = "AI7 :"
        '
        'lblAI6
        '
        Me.lblAI6.AutoSize = True
        Me.lblAI6.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAI6.Location = New System.Drawing.Point(259, 53)
        Me.lblAI6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAI6.Name = "lblAI6"
        Me.lblAI6.Size = New System.Drawing.Size(32, 15)
        Me.lblAI6.TabIndex = 102
        Me.lblAI6.Text = "AI6 :"
        '
        'lblAI5
        '
        Me.lblAI5.AutoSize = True
        Me.lblAI5.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAI5.Location = New System.Drawing.Point(143, 53)
        Me.lblAI5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAI5.Name = "lblAI5"
        Me.lblAI5.Size = New System.Drawing.Size(32, 15)
        Me.lblAI5.TabIndex = 101
        Me.lblAI5.Text = "AI5 :"
        '
        'lblAI4
        '
        Me.lblAI4.AutoSize = True
        Me.lblAI4.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAI4.Location = New System.Drawing.Point(27, 53)
        Me.lblAI4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAI4.Name = "lblAI4"
        Me.lblAI4.Size = New System.Drawing.Size(32, 15)
        Me.lblAI4.TabIndex = 100
        Me.lblAI4.Text = "AI4 :"
        '
        'txtAI7
        '
        Me.txtAI7.Location = New System.Drawing.Point(409, 50)
        Me.txtAI7.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAI7.Name = "txtAI7"
        Me.txtAI7.ReadOnly = True
        Me.txtAI7.Size = New System.Drawing.Size(52, 21)
        Me.txtAI7.TabIndex = 7
        '
        'txtAI6
        '
        Me.txtAI6.Location = New System.Drawing.Point(293, 50)
        Me.txtAI6.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAI6.Name = "txtAI6"
        Me.txtAI6.ReadOnly = True
        Me.txtAI6.Size = New System.Drawing.Size(52, 21)
        Me.txtAI6.TabIndex = 6
        '
        'txtAI5
        '
        Me.txtAI5.Location = New System.Drawing.Point(177, 50)
        Me.txtAI5.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAI5.Name = "txtAI5"
        Me.txtAI5.ReadOnly = True
        Me.txtAI5.Size = New System.Drawing.Size(52, 21)
        Me.txtAI5.TabIndex = 5
        '
        'txtAI4
        '
        Me.txtAI4.Location = New System.Drawing.Point(61, 50)
        Me.txtAI4.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAI4.Name = "txtAI4"
        Me.txtAI4.ReadOnly = True
        Me.txtAI4.Size = New System.Drawing.Size(52, 21)
        Me.txtAI4.TabIndex = 4
        '
        'lblAI3
        '
        Me.lblAI3.AutoSize = True
        Me.lblAI3.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAI3.Location = New System.Drawing.Point(375, 25)
        Me.lblAI3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAI3.Name = "lblAI3"
        Me.lblAI3.Size = New System.Drawing.Size(32, 15)
        Me.lblAI3.TabIndex = 95
        Me.lblAI3.Text = "AI3 :"
        '
        'lblAI2
        '
        Me.lblAI2.AutoSize = True
        Me.lblAI2.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAI2.Location = New System.Drawing.Point(259, 25)
        Me.lblAI2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAI2.Name = "lblAI2"
        Me.lblAI2.Size = New System.Drawing.Size(32, 15)
        Me.lblAI2.TabIndex = 94
        Me.lblAI2.Text = "AI2 :"
        '
        'lblAI1
        '
        Me.lblAI1.AutoSize = True
        Me.lblAI1.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAI1.Location = New System.Drawing.Point(143, 25)
        Me.lblAI1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAI1.Name = "lblAI1"
        Me.lblAI1.Size = New System.Drawing.Size(32, 15)
        Me.lblAI1.TabIndex = 93
        Me.lblAI1.Text = "AI1 :"
        '
        'lblAI0
        '
        Me.lblAI0.AutoSize = True
        Me.lblAI0.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAI0.Location = New System.Drawing.Point(27, 25)
        Me.lblAI0.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAI0.Name = "lblAI0"
        Me.lblAI0.Size = New System.Drawing.Size(32, 15)
        Me.lblAI0.TabIndex = 92
        Me.lblAI0.Text = "AI0 :"
        '
        'txtAI3
        '
        Me.txtAI3.Location = New System.Drawing.Point(409, 22)
        Me.txtAI3.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAI3.Name = "txtAI3"
        Me.txtAI3.ReadOnly = True
        Me.txtAI3.Size = New System.Drawing.Size(52, 21)
        Me.txtAI3.TabIndex = 3
        '
        'txtAI2
        '
        Me.txtAI2.Location = New System.Drawing.Point(293, 22)
        Me.txtAI2.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAI2.Name = "txtAI2"
        Me.txtAI2.ReadOnly = True
        Me.txtAI2.Size = New System.Drawing.Size(52, 21)
        Me.txtAI2.TabIndex = 2
        '
        'txtAI1
        '
        Me.txtAI1.Location = New System.Drawing.Point(177, 22)
        Me.txtAI1.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAI1.Name = "txtAI1"
        Me.txtAI1.ReadOnly = True
        Me.txtAI1.Size = New System.Drawing.Size(52, 21)
        Me.txtAI1.TabIndex = 1
        '
        'txtAI0
        '
        Me.txtAI0.Location = New System.Drawing.Point(61, 22)
        Me.txtAI0.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAI0.Name = "txtAI0"
        Me.txtAI0.ReadOnly = True
        Me.txtAI0.Size = New System.Drawing.Size(52, 21)
        Me.txtAI0.TabIndex = 0
        '
        'grpAO
        '
        Me.grpAO.Controls.Add(Me.cmdAQ1)
        Me.grpAO.Controls.Add(Me.cmdAQ0)
        Me.grpAO.Controls.Add(Me.lblAQ1)
        Me.grpAO.Controls.Add(Me.txtAQ1)
        Me.grpAO.Controls.Add(Me.lblAQ0)
        Me.grpAO.Controls.Add(Me.txtAQ0)
        Me.grpAO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpAO.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.grpAO.Location = New System.Drawing.Point(11, 330)
        Me.grpAO.Margin = New System.Windows.Forms.Padding(2)
        Me.grpAO.Name = "grpAO"
        Me.grpAO.Padding = New System.Windows.Forms.Padding(2)
        Me.grpAO.Size = New System.Drawing.Size(509, 51)
        Me.grpAO.TabIndex = 60
        Me.grpAO.TabStop = False
        Me.grpAO.Text = " Analog Output "
        '
        'cmdAQ1
        '
        Me.cmdAQ1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAQ1.Location = New System.Drawing.Point(255, 22)
        Me.cmdAQ1.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdAQ1.Name = "cmdAQ1"
        Me.cmdAQ1.Size = New System.Drawing.Size(21, 21)
        Me.cmdAQ1.TabIndex = 97
        Me.cmdAQ1.Text = ".."
        Me.ToolTip1.SetToolTip(Me.cmdAQ1, "Manually restore the settings form RF module")
        Me.cmdAQ1.UseVisualStyleBackColor = True
        '
        'cmdAQ0
        '
        Me.cmdAQ0.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAQ0.Location = New System.Drawing.Point(114, 22)
        Me.cmdAQ0.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdAQ0.Name = "cmdAQ0"
        Me.cmdAQ0.Size = New System.Drawing.Size(21, 21)
        Me.cmdAQ0.TabIndex = 96
        Me.cmdAQ0.Text = ".."
        Me.ToolTip1.SetToolTip(Me.cmdAQ0, "Manually restore the settings form RF module")
        Me.cmdAQ0.UseVisualStyleBackColor = True
        '
        'lblAQ1
        '
        Me.lblAQ1.AutoSize = True
        Me.lblAQ1.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAQ1.Location = New System.Drawing.Point(163, 25)
        Me.lblAQ1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ1.Name = "lblAQ1"
        Me.lblAQ1.Size = New System.Drawing.Size(37, 15)
        Me.lblAQ1.TabIndex = 95
        Me.lblAQ1.Text = "AQ1 :"
        '
        'txtAQ1
        '
        Me.txtAQ1.Location = New System.Drawing.Point(202, 22)
        Me.txtAQ1.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ1.Name = "txtAQ1"
        Me.txtAQ1.ReadOnly = True
        Me.txtAQ1.Size = New System.Drawing.Size(52, 21)
        Me.txtAQ1.TabIndex = 1
        '
        'lblAQ0
        '
        Me.lblAQ0.AutoSize = True
        Me.lblAQ0.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAQ0.Location = New System.Drawing.Point(22, 25)
        Me.lblAQ0.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ0.Name = "lblAQ0"
        Me.lblAQ0.Size = New System.Drawing.Size(37, 15)
        Me.lblAQ0.TabIndex = 93
        Me.lblAQ0.Text = "AQ0 :"
        '
        'txtAQ0
        '
        Me.txtAQ0.Location = New System.Drawing.Point(61, 22)
        Me.txtAQ0.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ0.Name = "txtAQ0"
        Me.txtAQ0.ReadOnly = True
        Me.txtAQ0.Size = New System.Drawing.Size(52, 21)
        Me.txtAQ0.TabIndex = 0
        '
        'grpDI
        '
        Me.grpDI.Controls.Add(Me.txtDI)
        Me.grpDI.Controls.Add(Me.Label27)
        Me.grpDI.Controls.Add(Me.cmdDI8)
        Me.grpDI.Controls.Add(Me.cmdDI9)
        Me.grpDI.Controls.Add(Me.cmdDI10)
        Me.grpDI.Controls.Add(Me.cmdDI11)
        Me.grpDI.Controls.Add(Me.cmdDI12)
        Me.grpDI.Controls.Add(Me.cmdDI13)
        Me.grpDI.Controls.Add(Me.cmdDI14)
        Me.grpDI.Controls.Add(Me.cmdDI15)
        Me.grpDI.Controls.Add(Me.cmdDI0)
        Me.grpDI.Controls.Add(Me.cmdDI1)
        Me.grpDI.Controls.Add(Me.cmdDI2)
        Me.grpDI.Controls.Add(Me.cmdDI3)
        Me.grpDI.Controls.Add(Me.cmdDI4)
        Me.grpDI.Controls.Add(Me.cmdDI5)
        Me.grpDI.Controls.Add(Me.cmdDI6)
        Me.grpDI.Controls.Add(Me.cmdDI7)
        Me.grpDI.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpDI.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.grpDI.Location = New System.Drawing.Point(12, 298)
        Me.grpDI.Margin = New System.Windows.Forms.Padding(2)
        Me.grpDI.Name = "grpDI"
        Me.grpDI.Padding = New System.Windows.Forms.Padding(2)
        Me.grpDI.Size = New System.Drawing.Size(509, 101)
        Me.grpDI.TabIndex = 22
        Me.grpDI.TabStop = False
        Me.grpDI.Text = " Digital Input "
        '
        'txtDI
        '
        Me.txtDI.Location = New System.Drawing.Point(371, 37)
        Me.txtDI.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDI.Name = "txtDI"
        Me.txtDI.ReadOnly = True
        Me.txtDI.Size = New System.Drawing.Size(100, 21)
        Me.txtDI.TabIndex = 49
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(368, 19)
        Me.Label27.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(104, 15)
        Me.Label27.TabIndex = 48
        Me.Label27.Text = "Digital Input (Hex)"
        '
        'cmdDI8
        '
        Me.cmdDI8.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDI8.Image = CType(resources.GetObject("cmdDI8.Image"), System.Drawing.Image)
        Me.cmdDI8.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdDI8.Location = New System.Drawing.Point(305, 55)
        Me.cmdDI8.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdDI8.Name = "cmdDI8"
        Me.cmdDI8.Size = New System.Drawing.Size(40, 37)
        Me.cmdDI8.TabIndex = 47
        Me.cmdDI8.Text = "DI 8"
        Me.cmdDI8.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdDI8.UseVisualStyleBackColor = True
        '
        'cmdDI9
        '
        Me.cmdDI9.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDI9.Image = CType(resources.GetObject("cmdDI9.Image"), System.Drawing.Image)
        Me.cmdDI9.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdDI9.Location = New System.Drawing.Point(266, 55)
        Me.cmdDI9.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdDI9.Name = "cmdDI9"
        Me.cmdDI9.Size = New System.Drawing.Size(40, 37)
        Me.cmdDI9.TabIndex = 46
        Me.cmdDI9.Text = "DI 9"
        Me.cmdDI9.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdDI9.UseVisualStyleBackColor = True
        '
        'cmdDI10
        '
        Me.cmdDI10.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDI10.Image = CType(resources.GetObject("cmdDI10.Image"), System.Drawing.Image)
        Me.cmdDI10.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdDI10.Location = New System.Drawing.Point(227, 55)
        Me.cmdDI10.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdDI10.Name = "cmdDI10"
        Me.cmdDI10.Size = New System.Drawing.Size(40, 37)
        Me.cmdDI10.TabIndex = 45
        Me.cmdDI10.Text = "DI 10"
        Me.cmdDI10.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdDI10.UseVisualStyleBackColor = True
        '
        'cmdDI11
        '
        Me.cmdDI11.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDI11.Image = CType(resources.GetObject("cmdDI11.Image"), System.Drawing.Image)
        Me.cmdDI11.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdDI11.Location = New System.Drawing.Point(188, 55)
        Me.cmdDI11.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdDI11.Name = "cmdDI11"
        Me.cmdDI11.Size = New System.Drawing.Size(40, 37)
        Me.cmdDI11.TabIndex = 44
        Me.cmdDI11.Text = "DI 11"
        Me.cmdDI11.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdDI11.UseVisualStyleBackColor = True
        '
        'cmdDI12
        '
        Me.cmdDI12.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDI12.Image = CType(resources.GetObject("cmdDI12.Image"), System.Drawing.Image)
        Me.cmdDI12.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdDI12.Location = New System.Drawing.Point(149, 55)
        Me.cmdDI12.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdDI12.Name = "cmdDI12"
        Me.cmdDI12.Size = New System.Drawing.Size(40, 37)
        Me.cmdDI12.TabIndex = 43
        Me.cmdDI12.Text = "DI 12"
        Me.cmdDI12.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdDI12.UseVisualStyleBackColor = True
        '
        'cmdDI13
        '
        Me.cmdDI13.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDI13.Image = CType(resources.GetObject("cmdDI13.Image"), System.Drawing.Image)
        Me.cmdDI13.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdDI13.Location = New System.Drawing.Point(110, 55)
        Me.cmdDI13.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdDI13.Name = "cmdDI13"
        Me.cmdDI13.Size = New System.Drawing.Size(40, 37)
        Me.cmdDI13.TabIndex = 42
        Me.cmdDI13.Text = "DI 13"
        Me.cmdDI13.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdDI13.UseVisualStyleBackColor = True
        '
        'cmdDI14
        '
        Me.cmdDI14.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDI14.Image = CType(resources.GetObject("cmdDI14.Image"), System.Drawing.Image)
        Me.cmdDI14.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdDI14.Location = New System.Drawing.Point(71, 55)
        Me.cmdDI14.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdDI14.Name = "cmdDI14"
        Me.cmdDI14.Size = New System.Drawing.Size(40, 37)
        Me.cmdDI14.TabIndex = 41
        Me.cmdDI14.Text = "DI 14"
        Me.cmdDI14.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdDI14.UseVisualStyleBackColor = True
        '
        'cmdDI15
        '
        Me.cmdDI15.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDI15.Image = CType(resources.GetObject("cmdDI15.Image"), System.Drawing.Image)
        Me.cmdDI15.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdDI15.Location = New System.Drawing.Point(32, 55)
        Me.cmdDI15.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdDI15.Name = "cmdDI15"
        Me.cmdDI15.Size = New System.Drawing.Size(40, 37)
        Me.cmdDI15.TabIndex = 40
        Me.cmdDI15.Text = "DI 15"
        Me.cmdDI15.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdDI15.UseVisualStyleBackColor = True
        '
        'cmdDI0
        '
        Me.cmdDI0.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDI0.Image = CType(resources.GetObject("cmdDI0.Image"), System.Drawing.Image)
        Me.cmdDI0.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdDI0.Location = New System.Drawing.Point(305, 19)
        Me.cmdDI0.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdDI0.Name = "cmdDI0"
        Me.cmdDI0.Size = New System.Drawing.Size(40, 37)
        Me.cmdDI0.TabIndex = 39
        Me.cmdDI0.Text = "DI 0"
        Me.cmdDI0.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdDI0.UseVisualStyleBackColor = True
        '
        'cmdDI1
        '
        Me.cmdDI1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDI1.Image = CType(resources.GetObject("cmdDI1.Image"), System.Drawing.Image)
        Me.cmdDI1.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdDI1.Location = New System.Drawing.Point(266, 19)
        Me.cmdDI1.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdDI1.Name = "cmdDI1"
        Me.cmdDI1.Size = New System.Drawing.Size(40, 37)
        Me.cmdDI1.TabIndex = 38
        Me.cmdDI1.Text = "DI 1"
        Me.cmdDI1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdDI1.UseVisualStyleBackColor = True
        '
        'cmdDI2
        '
        Me.cmdDI2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDI2.Image = CType(resources.GetObject("cmdDI2.Image"), System.Drawing.Image)
        Me.cmdDI2.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdDI2.Location = New System.Drawing.Point(227, 19)
        Me.cmdDI2.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdDI2.Name = "cmdDI2"
        Me.cmdDI2.Size = New System.Drawing.Size(40, 37)
        Me.cmdDI2.TabIndex = 37
        Me.cmdDI2.Text = "DI 2"
        Me.cmdDI2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdDI2.UseVisualStyleBackColor = True
        '
        'cmdDI3
        '
        Me.cmdDI3.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDI3.Image = CType(resources.GetObject("cmdDI3.Image"), System.Drawing.Image)
        Me.cmdDI3.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdDI3.Location = New System.Drawing.Point(188, 19)
        Me.cmdDI3.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdDI3.Name = "cmdDI3"
        Me.cmdDI3.Size = New System.Drawing.Size(40, 37)
        Me.cmdDI3.TabIndex = 36
        Me.cmdDI3.Text = "DI 3"
        Me.cmdDI3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdDI3.UseVisualStyleBackColor = True
        '
        'cmdDI4
        '
        Me.cmdDI4.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDI4.Image = CType(resources.GetObject("cmdDI4.Image"), System.Drawing.Image)
        Me.cmdDI4.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdDI4.Location = New System.Drawing.Point(149, 19)
        Me.cmdDI4.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdDI4.Name = "cmdDI4"
        Me.cmdDI4.Size = New System.Drawing.Size(40, 37)
        Me.cmdDI4.TabIndex = 35
        Me.cmdDI4.Text = "DI 4"
        Me.cmdDI4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdDI4.UseVisualStyleBackColor = True
        '
        'cmdDI5
        '
        Me.cmdDI5.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDI5.Image = CType(resources.GetObject("cmdDI5.Image"), System.Drawing.Image)
        Me.cmdDI5.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdDI5.Location = New System.Drawing.Point(110, 19)
        Me.cmdDI5.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdDI5.Name = "cmdDI5"
        Me.cmdDI5.Size = New System.Drawing.Size(40, 37)
        Me.cmdDI5.TabIndex = 34
        Me.cmdDI5.Text = "DI 5"
        Me.cmdDI5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdDI5.UseVisualStyleBackColor = True
        '
        'cmdDI6
        '
        Me.cmdDI6.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDI6.Image = CType(resources.GetObject("cmdDI6.Image"), System.Drawing.Image)
        Me.cmdDI6.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdDI6.Location = New System.Drawing.Point(71, 19)
        Me.cmdDI6.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdDI6.Name = "cmdDI6"
        Me.cmdDI6.Size = New System.Drawing.Size(40, 37)
        Me.cmdDI6.TabIndex = 33
        Me.cmdDI6.Text = "DI 6"
        Me.cmdDI6.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdDI6.UseVisualStyleBackColor = True
        '
        'cmdDI7
        '
        Me.cmdDI7.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDI7.Image = CType(resources.GetObject("cmdDI7.Image"), System.Drawing.Image)
        Me.cmdDI7.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdDI7.Location = New System.Drawing.Point(32, 19)
        Me.cmdDI7.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdDI7.Name = "cmdDI7"
        Me.cmdDI7.Size = New System.Drawing.Size(40, 37)
        Me.cmdDI7.TabIndex = 32
        Me.cmdDI7.Text = "DI 7"
        Me.cmdDI7.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdDI7.UseVisualStyleBackColor = True
        '
        'SSTabModule
        '
        Me.SSTabModule.Controls.Add(Me.TabMapping)
        Me.SSTabModule.Controls.Add(Me.TabCFS)
        Me.SSTabModule.Controls.Add(Me.TabPODO)
        Me.SSTabModule.Controls.Add(Me.TabAQType)
        Me.SSTabModule.Controls.Add(Me.TabIDCode)
        Me.SSTabModule.Controls.Add(Me.TabCFSAudio)
        Me.SSTabModule.Controls.Add(Me.TabPOAO)
        Me.SSTabModule.Controls.Add(Me.TabDongle)
        Me.SSTabModule.Controls.Add(Me.TabTimeSwitch)
        Me.SSTabModule.Controls.Add(Me.TabController)
        Me.SSTabModule.Controls.Add(Me.TabRFSettings)
        Me.SSTabModule.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTabModule.Location = New System.Drawing.Point(255, 12)
        Me.SSTabModule.Margin = New System.Windows.Forms.Padding(2)
        Me.SSTabModule.Name = "SSTabModule"
        Me.SSTabModule.SelectedIndex = 0
        Me.SSTabModule.Size = New System.Drawing.Size(269, 289)
        Me.SSTabModule.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.SSTabModule, "Restore the settings form module")
        '
        'TabMapping
        '
        Me.TabMapping.BackColor = System.Drawing.SystemColors.Control
        Me.TabMapping.Controls.Add(Me.GridMapping)
        Me.TabMapping.ForeColor = System.Drawing.Color.Black
        Me.TabMapping.Location = New System.Drawing.Point(4, 23)
        Me.TabMapping.Margin = New System.Windows.Forms.Padding(2)
        Me.TabMapping.Name = "TabMapping"
        Me.TabMapping.Size = New System.Drawing.Size(261, 262)
        Me.TabMapping.TabIndex = 2
        Me.TabMapping.Text = "Modbus Mapping"
        '
        'GridMapping
        '
        Me.GridMapping.AllowUserToAddRows = False
        Me.GridMapping.AllowUserToDeleteRows = False
        Me.GridMapping.AllowUserToResizeColumns = False
        Me.GridMapping.AllowUserToResizeRows = False
        Me.GridMapping.BackgroundColor = System.Drawing.Color.White
        Me.GridMapping.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridMapping.GridColor = System.Drawing.Color.White
        Me.GridMapping.Location = New System.Drawing.Point(12, 18)
        Me.GridMapping.Margin = New System.Windows.Forms.Padding(2)
        Me.GridMapping.MultiSelect = False
        Me.GridMapping.Name = "GridMapping"
        Me.GridMapping.ReadOnly = True
        Me.GridMapping.RowHeadersVisible = False
        Me.GridMapping.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.GridMapping.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridMapping.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.White
        Me.GridMapping.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
        Me.GridMapping.RowTemplate.Height = 20
        Me.GridMapping.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.GridMapping.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridMapping.Size = New System.Drawing.Size(218, 214)
        Me.GridMapping.TabIndex = 0
        Me.GridMapping.TabStop = False
        '
        'TabCFS
        '
        Me.TabCFS.BackColor = System.Drawing.SystemColors.Control
        Me.TabCFS.Controls.Add(Me.cmdAnaloInfo)
        Me.TabCFS.Controls.Add(Me.lblAQ1CFS)
        Me.TabCFS.Controls.Add(Me.txtAQ1CFS)
        Me.TabCFS.Controls.Add(Me.lblAQ0CFS)
        Me.TabCFS.Controls.Add(Me.txtAQ0CFS)
        Me.TabCFS.Controls.Add(Me.cmdUpdateCFS)
        Me.TabCFS.Controls.Add(Me.cmdRestoreCFS)
        Me.TabCFS.Controls.Add(Me.Label19)
        Me.TabCFS.Controls.Add(Me.txtTimeoutCFS)
        Me.TabCFS.Controls.Add(Me.Label18)
        Me.TabCFS.Controls.Add(Me.cmdCommFailSafe8)
        Me.TabCFS.Controls.Add(Me.cmdCommFailSafe9)
        Me.TabCFS.Controls.Add(Me.cmdCommFailSafe10)
        Me.TabCFS.Controls.Add(Me.cmdCommFailSafe11)
        Me.TabCFS.Controls.Add(Me.cmdCommFailSafe4)
        Me.TabCFS.Controls.Add(Me.cmdCommFailSafe5)
        Me.TabCFS.Controls.Add(Me.cmdCommFailSafe6)
        Me.TabCFS.Controls.Add(Me.cmdCommFailSafe7)
        Me.TabCFS.Controls.Add(Me.cmdCommFailSafe0)
        Me.TabCFS.Controls.Add(Me.cmdCommFailSafe1)
        Me.TabCFS.Controls.Add(Me.cmdCommFailSafe2)
        Me.TabCFS.Controls.Add(Me.cmdCommFailSafe3)
        Me.TabCFS.Location = New System.Drawing.Point(4, 23)
        Me.TabCFS.Margin = New System.Windows.Forms.Padding(2)
        Me.TabCFS.Name = "TabCFS"
        Me.TabCFS.Padding = New System.Windows.Forms.Padding(2)
        Me.TabCFS.Size = New System.Drawing.Size(261, 262)
        Me.TabCFS.TabIndex = 0
        Me.TabCFS.Text = "Comm. Fail Safe"
        '
        'cmdAnaloInfo
        '
        Me.cmdAnaloInfo.Image = CType(resources.GetObject("cmdAnaloInfo.Image"), System.Drawing.Image)
        Me.cmdAnaloInfo.Location = New System.Drawing.Point(115, 222)
        Me.cmdAnaloInfo.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdAnaloInfo.Name = "cmdAnaloInfo"
        Me.cmdAnaloInfo.Size = New System.Drawing.Size(31, 31)
        Me.cmdAnaloInfo.TabIndex = 152
        Me.ToolTip1.SetToolTip(Me.cmdAnaloInfo, "More information")
        Me.cmdAnaloInfo.UseVisualStyleBackColor = True
        '
        'lblAQ1CFS
        '
        Me.lblAQ1CFS.AutoSize = True
        Me.lblAQ1CFS.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAQ1CFS.Location = New System.Drawing.Point(150, 11)
        Me.lblAQ1CFS.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ1CFS.Name = "lblAQ1CFS"
        Me.lblAQ1CFS.Size = New System.Drawing.Size(37, 15)
        Me.lblAQ1CFS.TabIndex = 100
        Me.lblAQ1CFS.Text = "AQ1 :"
        '
        'txtAQ1CFS
        '
        Me.txtAQ1CFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ1CFS.Location = New System.Drawing.Point(189, 8)
        Me.txtAQ1CFS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ1CFS.MaxLength = 4
        Me.txtAQ1CFS.Name = "txtAQ1CFS"
        Me.txtAQ1CFS.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ1CFS.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.txtAQ1CFS, "0 ~ 1000")
        '
        'lblAQ0CFS
        '
        Me.lblAQ0CFS.AutoSize = True
        Me.lblAQ0CFS.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAQ0CFS.Location = New System.Drawing.Point(15, 11)
        Me.lblAQ0CFS.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ0CFS.Name = "lblAQ0CFS"
        Me.lblAQ0CFS.Size = New System.Drawing.Size(37, 15)
        Me.lblAQ0CFS.TabIndex = 98
        Me.lblAQ0CFS.Text = "AQ0 :"
        '
        'txtAQ0CFS
        '
        Me.txtAQ0CFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ0CFS.Location = New System.Drawing.Point(54, 8)
        Me.txtAQ0CFS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ0CFS.MaxLength = 4
        Me.txtAQ0CFS.Name = "txtAQ0CFS"
        Me.txtAQ0CFS.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ0CFS.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me.txtAQ0CFS, "0 ~ 1000")
        '
        'cmdUpdateCFS
        '
        Me.cmdUpdateCFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUpdateCFS.Location = New System.Drawing.Point(149, 191)
        Me.cmdUpdateCFS.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdUpdateCFS.Name = "cmdUpdateCFS"
        Me.cmdUpdateCFS.Size = New System.Drawing.Size(61, 26)
        Me.cmdUpdateCFS.TabIndex = 16
        Me.cmdUpdateCFS.Text = "Update"
        Me.cmdUpdateCFS.UseVisualStyleBackColor = True
        '
        'cmdRestoreCFS
        '
        Me.cmdRestoreCFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRestoreCFS.Location = New System.Drawing.Point(52, 191)
        Me.cmdRestoreCFS.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdRestoreCFS.Name = "cmdRestoreCFS"
        Me.cmdRestoreCFS.Size = New System.Drawing.Size(61, 26)
        Me.cmdRestoreCFS.TabIndex = 15
        Me.cmdRestoreCFS.Text = "Restore"
        Me.cmdRestoreCFS.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(196, 160)
        Me.Label19.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(27, 15)
        Me.Label19.TabIndex = 54
        Me.Label19.Text = "sec"
        '
        'txtTimeoutCFS
        '
        Me.txtTimeoutCFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTimeoutCFS.Location = New System.Drawing.Point(140, 157)
        Me.txtTimeoutCFS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTimeoutCFS.MaxLength = 7
        Me.txtTimeoutCFS.Name = "txtTimeoutCFS"
        Me.txtTimeoutCFS.Size = New System.Drawing.Size(54, 21)
        Me.txtTimeoutCFS.TabIndex = 14
        Me.ToolTip1.SetToolTip(Me.txtTimeoutCFS, "0 ~ 6553.5")
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(30, 160)
        Me.Label18.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(109, 15)
        Me.Label18.TabIndex = 52
        Me.Label18.Text = "Timeout Setting :"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdCommFailSafe8
        '
        Me.cmdCommFailSafe8.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCommFailSafe8.Image = CType(resources.GetObject("cmdCommFailSafe8.Image"), System.Drawing.Image)
        Me.cmdCommFailSafe8.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdCommFailSafe8.Location = New System.Drawing.Point(169, 106)
        Me.cmdCommFailSafe8.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdCommFailSafe8.Name = "cmdCommFailSafe8"
        Me.cmdCommFailSafe8.Size = New System.Drawing.Size(40, 37)
        Me.cmdCommFailSafe8.TabIndex = 8
        Me.cmdCommFailSafe8.Text = "DO 8"
        Me.cmdCommFailSafe8.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdCommFailSafe8.UseVisualStyleBackColor = True
        '
        'cmdCommFailSafe9
        '
        Me.cmdCommFailSafe9.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCommFailSafe9.Image = CType(resources.GetObject("cmdCommFailSafe9.Image"), System.Drawing.Image)
        Me.cmdCommFailSafe9.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdCommFailSafe9.Location = New System.Drawing.Point(130, 106)
        Me.cmdCommFailSafe9.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdCommFailSafe9.Name = "cmdCommFailSafe9"
        Me.cmdCommFailSafe9.Size = New System.Drawing.Size(40, 37)
        Me.cmdCommFailSafe9.TabIndex = 9
        Me.cmdCommFailSafe9.Text = "DO 9"
        Me.cmdCommFailSafe9.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdCommFailSafe9.UseVisualStyleBackColor = True
        '
        'cmdCommFailSafe10
        '
        Me.cmdCommFailSafe10.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCommFailSafe10.Image = CType(resources.GetObject("cmdCommFailSafe10.Image"), System.Drawing.Image)
        Me.cmdCommFailSafe10.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdCommFailSafe10.Location = New System.Drawing.Point(91, 106)
        Me.cmdCommFailSafe10.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdCommFailSafe10.Name = "cmdCommFailSafe10"
        Me.cmdCommFailSafe10.Size = New System.Drawing.Size(40, 37)
        Me.cmdCommFailSafe10.TabIndex = 10
        Me.cmdCommFailSafe10.Text = "DO 10"
        Me.cmdCommFailSafe10.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdCommFailSafe10.UseVisualStyleBackColor = True
        '
        'cmdCommFailSafe11
        '
        Me.cmdCommFailSafe11.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCommFailSafe11.Image = CType(resources.GetObject("cmdCommFailSafe11.Image"), System.Drawing.Image)
        Me.cmdCommFailSafe11.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdCommFailSafe11.Location = New System.Drawing.Point(52, 106)
        Me.cmdCommFailSafe11.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdCommFailSafe11.Name = "cmdCommFailSafe11"
        Me.cmdCommFailSafe11.Size = New System.Drawing.Size(40, 37)
        Me.cmdCommFailSafe11.TabIndex = 11
        Me.cmdCommFailSafe11.Text = "DO 11"
        Me.cmdCommFailSafe11.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdCommFailSafe11.UseVisualStyleBackColor = True
        '
        'cmdCommFailSafe4
        '
        Me.cmdCommFailSafe4.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCommFailSafe4.Image = CType(resources.GetObject("cmdCommFailSafe4.Image"), System.Drawing.Image)
        Me.cmdCommFailSafe4.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdCommFailSafe4.Location = New System.Drawing.Point(169, 70)
        Me.cmdCommFailSafe4.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdCommFailSafe4.Name = "cmdCommFailSafe4"
        Me.cmdCommFailSafe4.Size = New System.Drawing.Size(40, 37)
        Me.cmdCommFailSafe4.TabIndex = 4
        Me.cmdCommFailSafe4.Text = "DO 4"
        Me.cmdCommFailSafe4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdCommFailSafe4.UseVisualStyleBackColor = True
        '
        'cmdCommFailSafe5
        '
        Me.cmdCommFailSafe5.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCommFailSafe5.Image = CType(resources.GetObject("cmdCommFailSafe5.Image"), System.Drawing.Image)
        Me.cmdCommFailSafe5.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdCommFailSafe5.Location = New System.Drawing.Point(130, 70)
        Me.cmdCommFailSafe5.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdCommFailSafe5.Name = "cmdCommFailSafe5"
        Me.cmdCommFailSafe5.Size = New System.Drawing.Size(40, 37)
        Me.cmdCommFailSafe5.TabIndex = 5
        Me.cmdCommFailSafe5.Text = "DO 5"
        Me.cmdCommFailSafe5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdCommFailSafe5.UseVisualStyleBackColor = True
        '
        'cmdCommFailSafe6
        '
        Me.cmdCommFailSafe6.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCommFailSafe6.Image = CType(resources.GetObject("cmdCommFailSafe6.Image"), System.Drawing.Image)
        Me.cmdCommFailSafe6.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdCommFailSafe6.Location = New System.Drawing.Point(91, 70)
        Me.cmdCommFailSafe6.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdCommFailSafe6.Name = "cmdCommFailSafe6"
        Me.cmdCommFailSafe6.Size = New System.Drawing.Size(40, 37)
        Me.cmdCommFailSafe6.TabIndex = 6
        Me.cmdCommFailSafe6.Text = "DO 6"
        Me.cmdCommFailSafe6.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdCommFailSafe6.UseVisualStyleBackColor = True
        '
        'cmdCommFailSafe7
        '
        Me.cmdCommFailSafe7.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCommFailSafe7.Image = CType(resources.GetObject("cmdCommFailSafe7.Image"), System.Drawing.Image)
        Me.cmdCommFailSafe7.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdCommFailSafe7.Location = New System.Drawing.Point(52, 70)
        Me.cmdCommFailSafe7.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdCommFailSafe7.Name = "cmdCommFailSafe7"
        Me.cmdCommFailSafe7.Size = New System.Drawing.Size(40, 37)
        Me.cmdCommFailSafe7.TabIndex = 7
        Me.cmdCommFailSafe7.Text = "DO 7"
        Me.cmdCommFailSafe7.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdCommFailSafe7.UseVisualStyleBackColor = True
        '
        'cmdCommFailSafe0
        '
        Me.cmdCommFailSafe0.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCommFailSafe0.Image = CType(resources.GetObject("cmdCommFailSafe0.Image"), System.Drawing.Image)
        Me.cmdCommFailSafe0.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdCommFailSafe0.Location = New System.Drawing.Point(169, 34)
        Me.cmdCommFailSafe0.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdCommFailSafe0.Name = "cmdCommFailSafe0"
        Me.cmdCommFailSafe0.Size = New System.Drawing.Size(40, 37)
        Me.cmdCommFailSafe0.TabIndex = 0
        Me.cmdCommFailSafe0.Text = "DO 0"
        Me.cmdCommFailSafe0.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdCommFailSafe0.UseVisualStyleBackColor = True
        '
        'cmdCommFailSafe1
        '
        Me.cmdCommFailSafe1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCommFailSafe1.Image = CType(resources.GetObject("cmdCommFailSafe1.Image"), System.Drawing.Image)
        Me.cmdCommFailSafe1.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdCommFailSafe1.Location = New System.Drawing.Point(130, 34)
        Me.cmdCommFailSafe1.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdCommFailSafe1.Name = "cmdCommFailSafe1"
        Me.cmdCommFailSafe1.Size = New System.Drawing.Size(40, 37)
        Me.cmdCommFailSafe1.TabIndex = 1
        Me.cmdCommFailSafe1.Text = "DO 1"
        Me.cmdCommFailSafe1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdCommFailSafe1.UseVisualStyleBackColor = True
        '
        'cmdCommFailSafe2
        '
        Me.cmdCommFailSafe2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCommFailSafe2.Image = CType(resources.GetObject("cmdCommFailSafe2.Image"), System.Drawing.Image)
        Me.cmdCommFailSafe2.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdCommFailSafe2.Location = New System.Drawing.Point(91, 34)
        Me.cmdCommFailSafe2.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdCommFailSafe2.Name = "cmdCommFailSafe2"
        Me.cmdCommFailSafe2.Size = New System.Drawing.Size(40, 37)
        Me.cmdCommFailSafe2.TabIndex = 2
        Me.cmdCommFailSafe2.Text = "DO 2"
        Me.cmdCommFailSafe2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdCommFailSafe2.UseVisualStyleBackColor = True
        '
        'cmdCommFailSafe3
        '
        Me.cmdCommFailSafe3.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCommFailSafe3.Image = CType(resources.GetObject("cmdCommFailSafe3.Image"), System.Drawing.Image)
        Me.cmdCommFailSafe3.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdCommFailSafe3.Location = New System.Drawing.Point(52, 34)
        Me.cmdCommFailSafe3.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdCommFailSafe3.Name = "cmdCommFailSafe3"
        Me.cmdCommFailSafe3.Size = New System.Drawing.Size(40, 37)
        Me.cmdCommFailSafe3.TabIndex = 3
        Me.cmdCommFailSafe3.Text = "DO 3"
        Me.cmdCommFailSafe3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdCommFailSafe3.UseVisualStyleBackColor = True
        '
        'TabPODO
        '
        Me.TabPODO.BackColor = System.Drawing.SystemColors.Control
        Me.TabPODO.Controls.Add(Me.cmdAnaloInfo2)
        Me.TabPODO.Controls.Add(Me.lblAQ1POAO)
        Me.TabPODO.Controls.Add(Me.txtAQ1POAO)
        Me.TabPODO.Controls.Add(Me.lblAQ0POAO)
        Me.TabPODO.Controls.Add(Me.txtAQ0POAO)
        Me.TabPODO.Controls.Add(Me.cmdUpdatePODO)
        Me.TabPODO.Controls.Add(Me.cmdRestorePODO)
        Me.TabPODO.Controls.Add(Me.cmdPowerOnDO8)
        Me.TabPODO.Controls.Add(Me.cmdPowerOnDO9)
        Me.TabPODO.Controls.Add(Me.cmdPowerOnDO10)
        Me.TabPODO.Controls.Add(Me.cmdPowerOnDO11)
        Me.TabPODO.Controls.Add(Me.cmdPowerOnDO4)
        Me.TabPODO.Controls.Add(Me.cmdPowerOnDO5)
        Me.TabPODO.Controls.Add(Me.cmdPowerOnDO6)
        Me.TabPODO.Controls.Add(Me.cmdPowerOnDO7)
        Me.TabPODO.Controls.Add(Me.cmdPowerOnDO0)
        Me.TabPODO.Controls.Add(Me.cmdPowerOnDO1)
        Me.TabPODO.Controls.Add(Me.cmdPowerOnDO2)
        Me.TabPODO.Controls.Add(Me.cmdPowerOnDO3)
        Me.TabPODO.Location = New System.Drawing.Point(4, 23)
        Me.TabPODO.Margin = New System.Windows.Forms.Padding(2)
        Me.TabPODO.Name = "TabPODO"
        Me.TabPODO.Padding = New System.Windows.Forms.Padding(2)
    End Sub

#End Region

End Class
