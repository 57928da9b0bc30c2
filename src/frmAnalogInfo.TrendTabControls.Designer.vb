Partial Class frmAnalogInfo
    Inherits System.Windows.Forms.Form


    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart8()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAnalogInfo))
        Me.GroupBox14.Size = New System.Drawing.Size(77, 46)
        Me.GroupBox14.TabIndex = 119
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = " Firmware "
        Me.cboFirmware.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboFirmware.FormattingEnabled = True
        Me.cboFirmware.Location = New System.Drawing.Point(6, 17)
        Me.cboFirmware.Name = "cboFirmware"
        Me.cboFirmware.Size = New System.Drawing.Size(65, 23)
        Me.cboFirmware.TabIndex = 10
        Me.cboFirmware.Text = "*"
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.cboProtocol)
        Me.GroupBox11.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox11.Location = New System.Drawing.Point(714, 62)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(73, 46)
        Me.GroupBox11.TabIndex = 117
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = " Protocol "
        '
        'cboProtocol
        '
        Me.cboProtocol.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboProtocol.FormattingEnabled = True
        Me.cboProtocol.Items.AddRange(New Object() {"*", "RTU", "ASCII"})
        Me.cboProtocol.Location = New System.Drawing.Point(6, 17)
        Me.cboProtocol.Name = "cboProtocol"
        Me.cboProtocol.Size = New System.Drawing.Size(61, 23)
        Me.cboProtocol.TabIndex = 10
        Me.cboProtocol.Text = "*"
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.cboSettings)
        Me.GroupBox12.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox12.Location = New System.Drawing.Point(596, 62)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(114, 46)
        Me.GroupBox12.TabIndex = 116
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = " Settings "
        '
        'cboSettings
        '
        Me.cboSettings.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSettings.FormattingEnabled = True
        Me.cboSettings.Items.AddRange(New Object() {"*", "Others"})
        Me.cboSettings.Location = New System.Drawing.Point(6, 17)
        Me.cboSettings.Name = "cboSettings"
        Me.cboSettings.Size = New System.Drawing.Size(102, 23)
        Me.cboSettings.TabIndex = 10
        Me.cboSettings.Text = "*"
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.cboStatus)
        Me.GroupBox13.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox13.Location = New System.Drawing.Point(476, 62)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(116, 46)
        Me.GroupBox13.TabIndex = 115
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = " Status "
        '
        'cboStatus
        '
        Me.cboStatus.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboStatus.FormattingEnabled = True
        Me.cboStatus.Items.AddRange(New Object() {"*", "Polling", "Disconnected"})
        Me.cboStatus.Location = New System.Drawing.Point(6, 17)
        Me.cboStatus.Name = "cboStatus"
        Me.cboStatus.Size = New System.Drawing.Size(104, 23)
        Me.cboStatus.TabIndex = 10
        Me.cboStatus.Text = "*"
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.cmdPaint)
        Me.GroupBox10.Controls.Add(Me.optLine)
        Me.GroupBox10.Controls.Add(Me.optColumn)
        Me.GroupBox10.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox10.Location = New System.Drawing.Point(793, 10)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(120, 98)
        Me.GroupBox10.TabIndex = 114
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = " Type / Paint "
        '
        'optLine
        '
        Me.optLine.AutoSize = True
        Me.optLine.Checked = True
        Me.optLine.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLine.Location = New System.Drawing.Point(9, 30)
        Me.optLine.Name = "optLine"
        Me.optLine.Size = New System.Drawing.Size(46, 19)
        Me.optLine.TabIndex = 126
        Me.optLine.TabStop = True
        Me.optLine.Text = "Line"
        Me.optLine.UseVisualStyleBackColor = True
        '
        'optColumn
        '
        Me.optColumn.AutoSize = True
        Me.optColumn.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optColumn.Location = New System.Drawing.Point(9, 58)
        Me.optColumn.Name = "optColumn"
        Me.optColumn.Size = New System.Drawing.Size(63, 19)
        Me.optColumn.TabIndex = 125
        Me.optColumn.Text = "Column"
        Me.optColumn.UseVisualStyleBackColor = True
        '
        'GroupBox23
        '
        Me.GroupBox23.Controls.Add(Me.cboSNum)
        Me.GroupBox23.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox23.Location = New System.Drawing.Point(9, 62)
        Me.GroupBox23.Name = "GroupBox23"
        Me.GroupBox23.Size = New System.Drawing.Size(230, 46)
        Me.GroupBox23.TabIndex = 109
        Me.GroupBox23.TabStop = False
        Me.GroupBox23.Text = " Serial Number "
        '
        'cboSNum
        '
        Me.cboSNum.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSNum.FormattingEnabled = True
        Me.cboSNum.Location = New System.Drawing.Point(6, 17)
        Me.cboSNum.Name = "cboSNum"
        Me.cboSNum.Size = New System.Drawing.Size(218, 23)
        Me.cboSNum.TabIndex = 10
        Me.cboSNum.Text = "*"
        '
        'GroupBox22
        '
        Me.GroupBox22.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox22.Controls.Add(Me.chkAI7)
        Me.GroupBox22.Controls.Add(Me.chkAI6)
        Me.GroupBox22.Controls.Add(Me.chkAI5)
        Me.GroupBox22.Controls.Add(Me.chkAI4)
        Me.GroupBox22.Controls.Add(Me.chkAI3)
        Me.GroupBox22.Controls.Add(Me.chkAI2)
        Me.GroupBox22.Controls.Add(Me.chkAI1)
        Me.GroupBox22.Controls.Add(Me.chkAI0)
        Me.GroupBox22.Controls.Add(Me.chkAQ1)
        Me.GroupBox22.Controls.Add(Me.chkAQ0)
        Me.GroupBox22.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox22.Location = New System.Drawing.Point(445, 114)
        Me.GroupBox22.Name = "GroupBox22"
        Me.GroupBox22.Size = New System.Drawing.Size(345, 71)
        Me.GroupBox22.TabIndex = 104
        Me.GroupBox22.TabStop = False
        Me.GroupBox22.Text = "Analog I/O"
        '
        'chkAI7
        '
        Me.chkAI7.AutoSize = True
        Me.chkAI7.Checked = True
        Me.chkAI7.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAI7.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAI7.ForeColor = System.Drawing.Color.DarkBlue
        Me.chkAI7.Location = New System.Drawing.Point(271, 43)
        Me.chkAI7.Name = "chkAI7"
        Me.chkAI7.Size = New System.Drawing.Size(47, 18)
        Me.chkAI7.TabIndex = 225
        Me.chkAI7.Text = "AI7"
        Me.chkAI7.UseVisualStyleBackColor = True
        '
        'chkAI6
        '
        Me.chkAI6.AutoSize = True
        Me.chkAI6.Checked = True
        Me.chkAI6.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAI6.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAI6.ForeColor = System.Drawing.Color.Black
        Me.chkAI6.Location = New System.Drawing.Point(211, 43)
        Me.chkAI6.Name = "chkAI6"
        Me.chkAI6.Size = New System.Drawing.Size(47, 18)
        Me.chkAI6.TabIndex = 224
        Me.chkAI6.Text = "AI6"
        Me.chkAI6.UseVisualStyleBackColor = True
        '
        'chkAI5
        '
        Me.chkAI5.AutoSize = True
        Me.chkAI5.Checked = True
        Me.chkAI5.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAI5.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAI5.ForeColor = System.Drawing.Color.SteelBlue
        Me.chkAI5.Location = New System.Drawing.Point(151, 43)
        Me.chkAI5.Name = "chkAI5"
        Me.chkAI5.Size = New System.Drawing.Size(47, 18)
        Me.chkAI5.TabIndex = 223
        Me.chkAI5.Text = "AI5"
        Me.chkAI5.UseVisualStyleBackColor = True
        '
        'chkAI4
        '
        Me.chkAI4.AutoSize = True
        Me.chkAI4.Checked = True
        Me.chkAI4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAI4.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAI4.ForeColor = System.Drawing.Color.Magenta
        Me.chkAI4.Location = New System.Drawing.Point(91, 43)
        Me.chkAI4.Name = "chkAI4"
        Me.chkAI4.Size = New System.Drawing.Size(47, 18)
        Me.chkAI4.TabIndex = 222
        Me.chkAI4.Text = "AI4"
        Me.chkAI4.UseVisualStyleBackColor = True
        '
        'chkAI3
        '
        Me.chkAI3.AutoSize = True
        Me.chkAI3.Checked = True
        Me.chkAI3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAI3.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAI3.ForeColor = System.Drawing.Color.Orange
        Me.chkAI3.Location = New System.Drawing.Point(31, 43)
        Me.chkAI3.Name = "chkAI3"
        Me.chkAI3.Size = New System.Drawing.Size(47, 18)
        Me.chkAI3.TabIndex = 221
        Me.chkAI3.Text = "AI3"
        Me.chkAI3.UseVisualStyleBackColor = True
        '
        'chkAI2
        '
        Me.chkAI2.AutoSize = True
        Me.chkAI2.Checked = True
        Me.chkAI2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAI2.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAI2.ForeColor = System.Drawing.Color.BlueViolet
        Me.chkAI2.Location = New System.Drawing.Point(271, 22)
        Me.chkAI2.Name = "chkAI2"
        Me.chkAI2.Size = New System.Drawing.Size(47, 18)
        Me.chkAI2.TabIndex = 220
        Me.chkAI2.Text = "AI2"
        Me.chkAI2.UseVisualStyleBackColor = True
        '
        'chkAI1
        '
        Me.chkAI1.AutoSize = True
        Me.chkAI1.Checked = True
        Me.chkAI1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAI1.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAI1.ForeColor = System.Drawing.Color.DarkOliveGreen
        Me.chkAI1.Location = New System.Drawing.Point(211, 22)
        Me.chkAI1.Name = "chkAI1"
        Me.chkAI1.Size = New System.Drawing.Size(47, 18)
        Me.chkAI1.TabIndex = 219
        Me.chkAI1.Text = "AI1"
        Me.chkAI1.UseVisualStyleBackColor = True
        '
        'chkAI0
        '
        Me.chkAI0.AutoSize = True
        Me.chkAI0.Checked = True
        Me.chkAI0.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAI0.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAI0.ForeColor = System.Drawing.Color.Red
        Me.chkAI0.Location = New System.Drawing.Point(151, 22)
        Me.chkAI0.Name = "chkAI0"
        Me.chkAI0.Size = New System.Drawing.Size(47, 18)
        Me.chkAI0.TabIndex = 218
        Me.chkAI0.Text = "AI0"
        Me.chkAI0.UseVisualStyleBackColor = True
        '
        'chkAQ1
        '
        Me.chkAQ1.AutoSize = True
        Me.chkAQ1.Checked = True
        Me.chkAQ1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAQ1.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAQ1.ForeColor = System.Drawing.Color.DarkRed
        Me.chkAQ1.Location = New System.Drawing.Point(91, 22)
        Me.chkAQ1.Name = "chkAQ1"
        Me.chkAQ1.Size = New System.Drawing.Size(47, 18)
        Me.chkAQ1.TabIndex = 217
        Me.chkAQ1.Text = "AQ1"
        Me.chkAQ1.UseVisualStyleBackColor = True
        '
        'chkAQ0
        '
        Me.chkAQ0.AutoSize = True
        Me.chkAQ0.Checked = True
        Me.chkAQ0.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAQ0.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAQ0.ForeColor = System.Drawing.Color.Blue
        Me.chkAQ0.Location = New System.Drawing.Point(31, 22)
        Me.chkAQ0.Name = "chkAQ0"
        Me.chkAQ0.Size = New System.Drawing.Size(47, 18)
        Me.chkAQ0.TabIndex = 216
        Me.chkAQ0.Text = "AQ0"
        Me.chkAQ0.UseVisualStyleBackColor = True
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.lblDisplay)
        Me.GroupBox17.Controls.Add(Me.opt120)
        Me.GroupBox17.Controls.Add(Me.opt90)
        Me.GroupBox17.Controls.Add(Me.opt60)
        Me.GroupBox17.Controls.Add(Me.Label7)
        Me.GroupBox17.Controls.Add(Me.opt30)
        Me.GroupBox17.Controls.Add(Me.hscDisplay)
        Me.GroupBox17.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox17.Location = New System.Drawing.Point(9, 114)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(430, 71)
        Me.GroupBox17.TabIndex = 102
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = " Trends Information  "
        '
        'lblDisplay
        '
        Me.lblDisplay.AutoSize = True
        Me.lblDisplay.Location = New System.Drawing.Point(194, 46)
        Me.lblDisplay.Name = "lblDisplay"
        Me.lblDisplay.Size = New System.Drawing.Size(102, 15)
        Me.lblDisplay.TabIndex = 101
        Me.lblDisplay.Text = "Records displayed :"
        '
        'opt120
        '
        Me.opt120.AutoSize = True
        Me.opt120.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt120.Location = New System.Drawing.Point(325, 19)
        Me.opt120.Name = "opt120"
        Me.opt120.Size = New System.Drawing.Size(43, 19)
        Me.opt120.TabIndex = 100
        Me.opt120.Text = "120"
        Me.opt120.UseVisualStyleBackColor = True
        '
        'opt90
        '
        Me.opt90.AutoSize = True
        Me.opt90.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt90.Location = New System.Drawing.Point(286, 19)
        Me.opt90.Name = "opt90"
        Me.opt90.Size = New System.Drawing.Size(37, 19)
        Me.opt90.TabIndex = 99
        Me.opt90.Text = "90"
        Me.opt90.UseVisualStyleBackColor = True
        '
        'opt60
        '
        Me.opt60.AutoSize = True
        Me.opt60.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt60.Location = New System.Drawing.Point(247, 19)
        Me.opt60.Name = "opt60"
        Me.opt60.Size = New System.Drawing.Size(37, 19)
        Me.opt60.TabIndex = 98
        Me.opt60.Text = "60"
        Me.opt60.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(7, 21)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(193, 15)
        Me.Label7.TabIndex = 97
        Me.Label7.Text = "The number of records to be displayed"
        '
        'opt30
        '
        Me.opt30.AutoSize = True
        Me.opt30.Checked = True
        Me.opt30.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt30.Location = New System.Drawing.Point(208, 19)
        Me.opt30.Name = "opt30"
        Me.opt30.Size = New System.Drawing.Size(37, 19)
        Me.opt30.TabIndex = 96
        Me.opt30.TabStop = True
        Me.opt30.Text = "30"
        Me.opt30.UseVisualStyleBackColor = True
        '
        'hscDisplay
        '
        Me.hscDisplay.Location = New System.Drawing.Point(9, 44)
        Me.hscDisplay.Name = "hscDisplay"
        Me.hscDisplay.Size = New System.Drawing.Size(178, 18)
        Me.hscDisplay.TabIndex = 95
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.cboID)
        Me.GroupBox18.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox18.Location = New System.Drawing.Point(324, 62)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(72, 46)
        Me.GroupBox18.TabIndex = 101
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Text = "ID"
        '
        'cboID
        '
        Me.cboID.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboID.FormattingEnabled = True
        Me.cboID.Location = New System.Drawing.Point(6, 17)
        Me.cboID.Name = "cboID"
        Me.cboID.Size = New System.Drawing.Size(60, 23)
        Me.cboID.TabIndex = 10
        Me.cboID.Text = "*"
        '
        'GroupBox19
        '
        Me.GroupBox19.Controls.Add(Me.cboCOM)
        Me.GroupBox19.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox19.Location = New System.Drawing.Point(638, 10)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(72, 46)
        Me.GroupBox19.TabIndex = 100
        Me.GroupBox19.TabStop = False
        Me.GroupBox19.Text = " COM "
        '
        'cboCOM
        '
        Me.cboCOM.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCOM.FormattingEnabled = True
        Me.cboCOM.Location = New System.Drawing.Point(6, 17)
        Me.cboCOM.Name = "cboCOM"
        Me.cboCOM.Size = New System.Drawing.Size(60, 23)
        Me.cboCOM.TabIndex = 10
        '
        'GroupBox20
        '
        Me.GroupBox20.Controls.Add(Me.cboHourTo)
        Me.GroupBox20.Controls.Add(Me.Label9)
        Me.GroupBox20.Controls.Add(Me.cboDayTo)
        Me.GroupBox20.Controls.Add(Me.cboMonthTo)
        Me.GroupBox20.Controls.Add(Me.cboYearTo)
        Me.GroupBox20.Controls.Add(Me.cboMinTo)
        Me.GroupBox20.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox20.Location = New System.Drawing.Point(324, 10)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Size = New System.Drawing.Size(309, 46)
        Me.GroupBox20.TabIndex = 99
        Me.GroupBox20.TabStop = False
        Me.GroupBox20.Text = " To (yyyy-mm-dd) + (hh-mm) "
        '
        'cboHourTo
        '
        Me.cboHourTo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboHourTo.FormattingEnabled = True
        Me.cboHourTo.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23"})
        Me.cboHourTo.Location = New System.Drawing.Point(197, 17)
        Me.cboHourTo.Name = "cboHourTo"
        Me.cboHourTo.Size = New System.Drawing.Size(51, 23)
        Me.cboHourTo.TabIndex = 12
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Label9.Location = New System.Drawing.Point(180, 21)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(14, 15)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "~"
        '
        'cboDayTo
        '
        Me.cboDayTo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDayTo.FormattingEnabled = True
        Me.cboDayTo.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cboDayTo.Location = New System.Drawing.Point(126, 17)
        Me.cboDayTo.Name = "cboDayTo"
        Me.cboDayTo.Size = New System.Drawing.Size(51, 23)
        Me.cboDayTo.TabIndex = 16
        '
        'cboMonthTo
        '
        Me.cboMonthTo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboMonthTo.FormattingEnabled = True
        Me.cboMonthTo.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.cboMonthTo.Location = New System.Drawing.Point(71, 17)
        Me.cboMonthTo.Name = "cboMonthTo"
        Me.cboMonthTo.Size = New System.Drawing.Size(51, 23)
        Me.cboMonthTo.TabIndex = 15
        '
        'cboYearTo
        '
        Me.cboYearTo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboYearTo.FormattingEnabled = True
        Me.cboYearTo.Location = New System.Drawing.Point(6, 17)
        Me.cboYearTo.Name = "cboYearTo"
        Me.cboYearTo.Size = New System.Drawing.Size(61, 23)
        Me.cboYearTo.TabIndex = 14
        '
        'cboMinTo
        '
        Me.cboMinTo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboMinTo.FormattingEnabled = True
        Me.cboMinTo.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59"})
        Me.cboMinTo.Location = New System.Drawing.Point(252, 17)
        Me.cboMinTo.Name = "cboMinTo"
        Me.cboMinTo.Size = New System.Drawing.Size(51, 23)
        Me.cboMinTo.TabIndex = 13
        '
        'GroupBox21
        '
        Me.GroupBox21.Controls.Add(Me.cboHourFrom)
        Me.GroupBox21.Controls.Add(Me.Label10)
        Me.GroupBox21.Controls.Add(Me.cboMinFrom)
        Me.GroupBox21.Controls.Add(Me.cboDayFrom)
        Me.GroupBox21.Controls.Add(Me.cboMonthFrom)
        Me.GroupBox21.Controls.Add(Me.cboYearFrom)
        Me.GroupBox21.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox21.Location = New System.Drawing.Point(9, 10)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Size = New System.Drawing.Size(309, 46)
        Me.GroupBox21.TabIndex = 98
        Me.GroupBox21.TabStop = False
        Me.GroupBox21.Text = " From (yyyy-mm-dd) + (hh-mm) "
        '
        'cboHourFrom
        '
        Me.cboHourFrom.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboHourFrom.FormattingEnabled = True
        Me.cboHourFrom.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23"})
        Me.cboHourFrom.Location = New System.Drawing.Point(197, 17)
        Me.cboHourFrom.Name = "cboHourFrom"
        Me.cboHourFrom.Size = New System.Drawing.Size(51, 23)
        Me.cboHourFrom.TabIndex = 12
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Label10.Location = New System.Drawing.Point(180, 21)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(14, 15)
        Me.Label10.TabIndex = 14
        Me.Label10.Text = "~"
        '
        'cboMinFrom
        '
        Me.cboMinFrom.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboMinFrom.FormattingEnabled = True
        Me.cboMinFrom.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59"})
        Me.cboMinFrom.Location = New System.Drawing.Point(252, 17)
        Me.cboMinFrom.Name = "cboMinFrom"
        Me.cboMinFrom.Size = New System.Drawing.Size(51, 23)
        Me.cboMinFrom.TabIndex = 13
        '
        'cboDayFrom
        '
        Me.cboDayFrom.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDayFrom.FormattingEnabled = True
        Me.cboDayFrom.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cboDayFrom.Location = New System.Drawing.Point(126, 17)
        Me.cboDayFrom.Name = "cboDayFrom"
        Me.cboDayFrom.Size = New System.Drawing.Size(51, 23)
        Me.cboDayFrom.TabIndex = 9
        '
        'cboMonthFrom
        '
        Me.cboMonthFrom.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboMonthFrom.FormattingEnabled = True
        Me.cboMonthFrom.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.cboMonthFrom.Location = New System.Drawing.Point(71, 17)
        Me.cboMonthFrom.Name = "cboMonthFrom"
        Me.cboMonthFrom.Size = New System.Drawing.Size(51, 23)
        Me.cboMonthFrom.TabIndex = 8
        '
        'cboYearFrom
        '
        Me.cboYearFrom.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboYearFrom.FormattingEnabled = True
        Me.cboYearFrom.Location = New System.Drawing.Point(6, 17)
        Me.cboYearFrom.Name = "cboYearFrom"
        Me.cboYearFrom.Size = New System.Drawing.Size(61, 23)
        Me.cboYearFrom.TabIndex = 7
        '
        'TabRTTrend
        '
        Me.TabRTTrend.BackColor = System.Drawing.SystemColors.Control
        Me.TabRTTrend.Controls.Add(Me.Label5)
        Me.TabRTTrend.Controls.Add(Me.lblRTStatusII)
        Me.TabRTTrend.Controls.Add(Me.Label4)
        Me.TabRTTrend.Controls.Add(Me.cmdMainAlarm)
        Me.TabRTTrend.Controls.Add(Me.cmdAudioFile)
        Me.TabRTTrend.Controls.Add(Me.Label3)
        Me.TabRTTrend.Controls.Add(Me.lblRTStatus)
        Me.TabRTTrend.Controls.Add(Me.grpPen10)
        Me.TabRTTrend.Controls.Add(Me.grpPen9)
        Me.TabRTTrend.Controls.Add(Me.cmdMainSwitch)
        Me.TabRTTrend.Controls.Add(Me.grpPen8)
        Me.TabRTTrend.Controls.Add(Me.grpPen6)
        Me.TabRTTrend.Controls.Add(Me.grpPen4)
        Me.TabRTTrend.Controls.Add(Me.grpPen2)
        Me.TabRTTrend.Controls.Add(Me.grpPen7)
        Me.TabRTTrend.Controls.Add(Me.grpPen5)
        Me.TabRTTrend.Controls.Add(Me.grpPen3)
        Me.TabRTTrend.Controls.Add(Me.grpPen1)
        Me.TabRTTrend.Location = New System.Drawing.Point(4, 22)
        Me.TabRTTrend.Name = "TabRTTrend"
        Me.TabRTTrend.Size = New System.Drawing.Size(1110, 634)
        Me.TabRTTrend.TabIndex = 3
        Me.TabRTTrend.Text = "Realtime Trends"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label5.Location = New System.Drawing.Point(901, 241)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(102, 15)
        Me.Label5.TabIndex = 136
        Me.Label5.Text = "Real time alarms"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRTStatusII
        '
        Me.lblRTStatusII.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblRTStatusII.Location = New System.Drawing.Point(901, 260)
        Me.lblRTStatusII.Name = "lblRTStatusII"
        Me.lblRTStatusII.Size = New System.Drawing.Size(101, 15)
        Me.lblRTStatusII.TabIndex = 135
        Me.lblRTStatusII.Text = "Status : Suspend"
        Me.lblRTStatusII.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label4.Location = New System.Drawing.Point(901, 166)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(97, 15)
        Me.Label4.TabIndex = 134
        Me.Label4.Text = "Open audio files"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdMainAlarm
        '
        Me.cmdMainAlarm.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMainAlarm.Image = CType(resources.GetObject("cmdMainAlarm.Image"), System.Drawing.Image)
        Me.cmdMainAlarm.Location = New System.Drawing.Point(904, 205)
        Me.cmdMainAlarm.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdMainAlarm.Name = "cmdMainAlarm"
        Me.cmdMainAlarm.Size = New System.Drawing.Size(33, 33)
        Me.cmdMainAlarm.TabIndex = 133
        Me.cmdMainAlarm.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdMainAlarm.UseVisualStyleBackColor = True
        '
        'cmdAudioFile
        '
        Me.cmdAudioFile.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAudioFile.Image = CType(resources.GetObject("cmdAudioFile.Image"), System.Drawing.Image)
        Me.cmdAudioFile.Location = New System.Drawing.Point(904, 131)
        Me.cmdAudioFile.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdAudioFile.Name = "cmdAudioFile"
        Me.cmdAudioFile.Size = New System.Drawing.Size(33, 33)
        Me.cmdAudioFile.TabIndex = 132
        Me.cmdAudioFile.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdAudioFile.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label3.Location = New System.Drawing.Point(898, 69)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(95, 15)
        Me.Label3.TabIndex = 129
        Me.Label3.Text = "Realtime trends"
        '
        'lblRTStatus
        '
        Me.lblRTStatus.AutoSize = True
        Me.lblRTStatus.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblRTStatus.Location = New System.Drawing.Point(898, 86)
        Me.lblRTStatus.Name = "lblRTStatus"
        Me.lblRTStatus.Size = New System.Drawing.Size(101, 15)
        Me.lblRTStatus.TabIndex = 126
        Me.lblRTStatus.Text = "Status : Suspend"
        '
        'grpPen10
        '
        Me.grpPen10.Controls.Add(Me.AxChartPen10)
        Me.grpPen10.Controls.Add(Me.Panel10)
        Me.grpPen10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpPen10.Location = New System.Drawing.Point(451, 516)
        Me.grpPen10.Name = "grpPen10"
        Me.grpPen10.Size = New System.Drawing.Size(439, 125)
        Me.grpPen10.TabIndex = 125
        Me.grpPen10.TabStop = False
        '
        'AxChartPen10
        '
        Me.AxChartPen10.DataSource = Nothing
        Me.AxChartPen10.Enabled = True
        Me.AxChartPen10.Location = New System.Drawing.Point(150, 18)
        Me.AxChartPen10.Name = "AxChartPen10"
        Me.AxChartPen10.OcxState = CType(resources.GetObject("AxChartPen10.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxChartPen10.Size = New System.Drawing.Size(576, 384)
        Me.AxChartPen10.TabIndex = 112
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.Color.White
        Me.Panel10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel10.Controls.Add(Me.cmdAlarm10)
        Me.Panel10.Controls.Add(Me.lblLowL10)
        Me.Panel10.Controls.Add(Me.lblLowR10)
        Me.Panel10.Controls.Add(Me.lblHighL10)
        Me.Panel10.Controls.Add(Me.lblHighR10)
        Me.Panel10.Controls.Add(Me.cmdSwitch10)
        Me.Panel10.Controls.Add(Me.cmdPen10)
        Me.Panel10.Controls.Add(Me.PenV10)
        Me.Panel10.Controls.Add(Me.Pen109)
        Me.Panel10.Controls.Add(Me.lblPercentR10)
        Me.Panel10.Controls.Add(Me.lblPercentL10)
        Me.Panel10.Controls.Add(Me.Pen100)
        Me.Panel10.Controls.Add(Me.Pen101)
        Me.Panel10.Controls.Add(Me.Pen102)
        Me.Panel10.Controls.Add(Me.Pen103)
        Me.Panel10.Controls.Add(Me.Pen104)
        Me.Panel10.Controls.Add(Me.Pen105)
        Me.Panel10.Controls.Add(Me.Pen106)
        Me.Panel10.Controls.Add(Me.Pen107)
        Me.Panel10.Controls.Add(Me.Pen108)
        Me.Panel10.Controls.Add(Me.lblValL10)
        Me.Panel10.Controls.Add(Me.lblValR10)
        Me.Panel10.Controls.Add(Me.lblMaxL10)
        Me.Panel10.Controls.Add(Me.lblMaxR10)
        Me.Panel10.Controls.Add(Me.lblDataL10)
        Me.Panel10.Controls.Add(Me.lblDataR10)
        Me.Panel10.Location = New System.Drawing.Point(6, 15)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(133, 105)
        Me.Panel10.TabIndex = 111
        '
        'lblLowL10
        '
        Me.lblLowL10.BackColor = System.Drawing.Color.White
        Me.lblLowL10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLowL10.ForeColor = System.Drawing.Color.Green
        Me.lblLowL10.Location = New System.Drawing.Point(-4, 62)
        Me.lblLowL10.Name = "lblLowL10"
        Me.lblLowL10.Size = New System.Drawing.Size(62, 15)
        Me.lblLowL10.TabIndex = 223
        Me.lblLowL10.Text = "Lo Alarm :"
        Me.lblLowL10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLowR10
        '
        Me.lblLowR10.BackColor = System.Drawing.Color.White
        Me.lblLowR10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLowR10.ForeColor = System.Drawing.Color.Green
        Me.lblLowR10.Location = New System.Drawing.Point(54, 62)
        Me.lblLowR10.Name = "lblLowR10"
        Me.lblLowR10.Size = New System.Drawing.Size(35, 15)
        Me.lblLowR10.TabIndex = 222
        Me.lblLowR10.Text = "0"
        Me.lblLowR10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHighL10
        '
        Me.lblHighL10.BackColor = System.Drawing.Color.White
        Me.lblHighL10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHighL10.ForeColor = System.Drawing.Color.Green
        Me.lblHighL10.Location = New System.Drawing.Point(-4, 47)
        Me.lblHighL10.Name = "lblHighL10"
        Me.lblHighL10.Size = New System.Drawing.Size(62, 15)
        Me.lblHighL10.TabIndex = 221
        Me.lblHighL10.Text = "Hi Alarm :"
        Me.lblHighL10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHighR10
        '
        Me.lblHighR10.BackColor = System.Drawing.Color.White
        Me.lblHighR10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHighR10.ForeColor = System.Drawing.Color.Green
        Me.lblHighR10.Location = New System.Drawing.Point(54, 47)
        Me.lblHighR10.Name = "lblHighR10"
        Me.lblHighR10.Size = New System.Drawing.Size(35, 15)
        Me.lblHighR10.TabIndex = 220
        Me.lblHighR10.Text = "100"
        Me.lblHighR10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PenV10
        '
        Me.PenV10.BackColor = System.Drawing.Color.White
        Me.PenV10.ForeColor = System.Drawing.Color.White
        Me.PenV10.Location = New System.Drawing.Point(105, 1)
        Me.PenV10.Name = "PenV10"
        Me.PenV10.Size = New System.Drawing.Size(1, 87)
        Me.PenV10.TabIndex = 200
        '
        'Pen109
        '
        Me.Pen109.BackColor = System.Drawing.Color.LightGreen
        Me.Pen109.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen109.Location = New System.Drawing.Point(91, 7)
        Me.Pen109.Name = "Pen109"
        Me.Pen109.Size = New System.Drawing.Size(29, 7)
        Me.Pen109.TabIndex = 179
        '
        'lblPercentR10
        '
        Me.lblPercentR10.BackColor = System.Drawing.Color.White
        Me.lblPercentR10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPercentR10.ForeColor = System.Drawing.Color.Green
        Me.lblPercentR10.Location = New System.Drawing.Point(109, 85)
        Me.lblPercentR10.Name = "lblPercentR10"
        Me.lblPercentR10.Size = New System.Drawing.Size(15, 15)
        Me.lblPercentR10.TabIndex = 156
        Me.lblPercentR10.Text = "%"
        Me.lblPercentR10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPercentL10
        '
        Me.lblPercentL10.BackColor = System.Drawing.Color.White
        Me.lblPercentL10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPercentL10.ForeColor = System.Drawing.Color.Green
        Me.lblPercentL10.Location = New System.Drawing.Point(82, 85)
        Me.lblPercentL10.Name = "lblPercentL10"
        Me.lblPercentL10.Size = New System.Drawing.Size(28, 15)
        Me.lblPercentL10.TabIndex = 154
        Me.lblPercentL10.Text = "100"
        Me.lblPercentL10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Pen100
        '
        Me.Pen100.BackColor = System.Drawing.Color.LightGreen
        Me.Pen100.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen100.Location = New System.Drawing.Point(91, 79)
        Me.Pen100.Name = "Pen100"
        Me.Pen100.Size = New System.Drawing.Size(29, 7)
        Me.Pen100.TabIndex = 153
        '
        'Pen101
        '
        Me.Pen101.BackColor = System.Drawing.Color.LightGreen
        Me.Pen101.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen101.Location = New System.Drawing.Point(91, 71)
        Me.Pen101.Name = "Pen101"
        Me.Pen101.Size = New System.Drawing.Size(29, 7)
        Me.Pen101.TabIndex = 152
        '
        'Pen102
        '
        Me.Pen102.BackColor = System.Drawing.Color.LightGreen
        Me.Pen102.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen102.Location = New System.Drawing.Point(91, 63)
        Me.Pen102.Name = "Pen102"
        Me.Pen102.Size = New System.Drawing.Size(29, 7)
        Me.Pen102.TabIndex = 151
        '
        'Pen103
        '
        Me.Pen103.BackColor = System.Drawing.Color.LightGreen
        Me.Pen103.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen103.Location = New System.Drawing.Point(91, 55)
        Me.Pen103.Name = "Pen103"
        Me.Pen103.Size = New System.Drawing.Size(29, 7)
        Me.Pen103.TabIndex = 150
        '
        'Pen104
        '
        Me.Pen104.BackColor = System.Drawing.Color.LightGreen
        Me.Pen104.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen104.Location = New System.Drawing.Point(91, 47)
        Me.Pen104.Name = "Pen104"
        Me.Pen104.Size = New System.Drawing.Size(29, 7)
        Me.Pen104.TabIndex = 149
        '
        'Pen105
        '
        Me.Pen105.BackColor = System.Drawing.Color.LightGreen
        Me.Pen105.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen105.Location = New System.Drawing.Point(91, 39)
        Me.Pen105.Name = "Pen105"
        Me.Pen105.Size = New System.Drawing.Size(29, 7)
        Me.Pen105.TabIndex = 148
        '
        'Pen106
        '
        Me.Pen106.BackColor = System.Drawing.Color.LightGreen
        Me.Pen106.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen106.Location = New System.Drawing.Point(91, 31)
        Me.Pen106.Name = "Pen106"
        Me.Pen106.Size = New System.Drawing.Size(29, 7)
        Me.Pen106.TabIndex = 147
        '
        'Pen107
        '
        Me.Pen107.BackColor = System.Drawing.Color.LightGreen
        Me.Pen107.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen107.Location = New System.Drawing.Point(91, 23)
        Me.Pen107.Name = "Pen107"
        Me.Pen107.Size = New System.Drawing.Size(29, 7)
        Me.Pen107.TabIndex = 146
        '
        'Pen108
        '
        Me.Pen108.BackColor = System.Drawing.Color.LightGreen
        Me.Pen108.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen108.Location = New System.Drawing.Point(91, 15)
        Me.Pen108.Name = "Pen108"
        Me.Pen108.Size = New System.Drawing.Size(29, 7)
        Me.Pen108.TabIndex = 145
        '
        'lblValL10
        '
        Me.lblValL10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValL10.ForeColor = System.Drawing.Color.Green
        Me.lblValL10.Location = New System.Drawing.Point(-4, 32)
        Me.lblValL10.Name = "lblValL10"
        Me.lblValL10.Size = New System.Drawing.Size(62, 15)
        Me.lblValL10.TabIndex = 144
        Me.lblValL10.Text = "Value :"
        Me.lblValL10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblValR10
        '
        Me.lblValR10.BackColor = System.Drawing.Color.White
        Me.lblValR10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValR10.ForeColor = System.Drawing.Color.Green
        Me.lblValR10.Location = New System.Drawing.Point(54, 32)
        Me.lblValR10.Name = "lblValR10"
    End Sub
End Class
