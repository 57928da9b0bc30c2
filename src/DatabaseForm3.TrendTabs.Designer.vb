Partial Public Class DatabaseForm3
    Inherits System.Windows.Forms.Form

#Region "Window - Design"

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart8()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DatabaseForm3))
        Me.GroupBox13.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox13.Location = New System.Drawing.Point(403, 62)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(114, 46)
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
        Me.cboStatus.Size = New System.Drawing.Size(102, 23)
        Me.cboStatus.TabIndex = 10
        Me.cboStatus.Text = "*"
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.cmdPaint)
        Me.GroupBox10.Controls.Add(Me.optLine)
        Me.GroupBox10.Controls.Add(Me.optColumn)
        Me.GroupBox10.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox10.Location = New System.Drawing.Point(758, 10)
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
        Me.GroupBox23.Location = New System.Drawing.Point(91, 62)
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
        Me.GroupBox22.Controls.Add(Me.cmdTagInfo08)
        Me.GroupBox22.Controls.Add(Me.cmdTagInfo07)
        Me.GroupBox22.Controls.Add(Me.cmdTagInfo06)
        Me.GroupBox22.Controls.Add(Me.cmdTagInfo05)
        Me.GroupBox22.Controls.Add(Me.cmdTagInfo04)
        Me.GroupBox22.Controls.Add(Me.cmdTagInfo03)
        Me.GroupBox22.Controls.Add(Me.cmdTagInfo02)
        Me.GroupBox22.Controls.Add(Me.cmdTagInfo01)
        Me.GroupBox22.Controls.Add(Me.cmdSetPens)
        Me.GroupBox22.Controls.Add(Me.lblPen8)
        Me.GroupBox22.Controls.Add(Me.lblPen7)
        Me.GroupBox22.Controls.Add(Me.lblPen6)
        Me.GroupBox22.Controls.Add(Me.lblPen5)
        Me.GroupBox22.Controls.Add(Me.lblPen4)
        Me.GroupBox22.Controls.Add(Me.lblPen3)
        Me.GroupBox22.Controls.Add(Me.lblPen2)
        Me.GroupBox22.Controls.Add(Me.lblPen1)
        Me.GroupBox22.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox22.Location = New System.Drawing.Point(445, 114)
        Me.GroupBox22.Name = "GroupBox22"
        Me.GroupBox22.Size = New System.Drawing.Size(392, 71)
        Me.GroupBox22.TabIndex = 104
        Me.GroupBox22.TabStop = False
        Me.GroupBox22.Text = " Analog Tags "
        '
        'lblPen8
        '
        Me.lblPen8.BackColor = System.Drawing.Color.White
        Me.lblPen8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPen8.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblPen8.Location = New System.Drawing.Point(295, 46)
        Me.lblPen8.Name = "lblPen8"
        Me.lblPen8.Size = New System.Drawing.Size(58, 15)
        Me.lblPen8.TabIndex = 113
        '
        'lblPen7
        '
        Me.lblPen7.BackColor = System.Drawing.Color.White
        Me.lblPen7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPen7.ForeColor = System.Drawing.Color.Magenta
        Me.lblPen7.Location = New System.Drawing.Point(207, 46)
        Me.lblPen7.Name = "lblPen7"
        Me.lblPen7.Size = New System.Drawing.Size(58, 15)
        Me.lblPen7.TabIndex = 112
        '
        'lblPen6
        '
        Me.lblPen6.BackColor = System.Drawing.Color.White
        Me.lblPen6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPen6.ForeColor = System.Drawing.Color.Orange
        Me.lblPen6.Location = New System.Drawing.Point(119, 46)
        Me.lblPen6.Name = "lblPen6"
        Me.lblPen6.Size = New System.Drawing.Size(58, 15)
        Me.lblPen6.TabIndex = 111
        '
        'lblPen5
        '
        Me.lblPen5.BackColor = System.Drawing.Color.White
        Me.lblPen5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPen5.ForeColor = System.Drawing.Color.BlueViolet
        Me.lblPen5.Location = New System.Drawing.Point(31, 46)
        Me.lblPen5.Name = "lblPen5"
        Me.lblPen5.Size = New System.Drawing.Size(58, 15)
        Me.lblPen5.TabIndex = 110
        '
        'lblPen4
        '
        Me.lblPen4.BackColor = System.Drawing.Color.White
        Me.lblPen4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPen4.ForeColor = System.Drawing.Color.DarkOliveGreen
        Me.lblPen4.Location = New System.Drawing.Point(295, 21)
        Me.lblPen4.Name = "lblPen4"
        Me.lblPen4.Size = New System.Drawing.Size(58, 15)
        Me.lblPen4.TabIndex = 109
        '
        'lblPen3
        '
        Me.lblPen3.BackColor = System.Drawing.Color.White
        Me.lblPen3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPen3.ForeColor = System.Drawing.Color.Red
        Me.lblPen3.Location = New System.Drawing.Point(207, 21)
        Me.lblPen3.Name = "lblPen3"
        Me.lblPen3.Size = New System.Drawing.Size(58, 15)
        Me.lblPen3.TabIndex = 108
        '
        'lblPen2
        '
        Me.lblPen2.BackColor = System.Drawing.Color.White
        Me.lblPen2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPen2.ForeColor = System.Drawing.Color.DarkRed
        Me.lblPen2.Location = New System.Drawing.Point(119, 21)
        Me.lblPen2.Name = "lblPen2"
        Me.lblPen2.Size = New System.Drawing.Size(58, 15)
        Me.lblPen2.TabIndex = 107
        '
        'lblPen1
        '
        Me.lblPen1.BackColor = System.Drawing.Color.White
        Me.lblPen1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPen1.ForeColor = System.Drawing.Color.Blue
        Me.lblPen1.Location = New System.Drawing.Point(31, 21)
        Me.lblPen1.Name = "lblPen1"
        Me.lblPen1.Size = New System.Drawing.Size(58, 15)
        Me.lblPen1.TabIndex = 106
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
        Me.lblDisplay.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.Label7.Location = New System.Drawing.Point(7, 21)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(193, 15)
        Me.Label7.TabIndex = 97
        Me.Label7.Text = "The number of records to be displayed"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        Me.GroupBox18.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox18.Location = New System.Drawing.Point(326, 62)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(72, 46)
        Me.GroupBox18.TabIndex = 101
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Text = " ID "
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
        Me.GroupBox19.Location = New System.Drawing.Point(639, 10)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(77, 46)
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
        Me.cboCOM.Size = New System.Drawing.Size(65, 23)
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
        Me.TabRTTrend.Controls.Add(Me.Label3)
        Me.TabRTTrend.Controls.Add(Me.lblRTStatus)
        Me.TabRTTrend.Controls.Add(Me.cmdMainAlarm)
        Me.TabRTTrend.Controls.Add(Me.cmdAudioFile)
        Me.TabRTTrend.Controls.Add(Me.cmdMainSwitch)
        Me.TabRTTrend.Controls.Add(Me.grpPen8)
        Me.TabRTTrend.Controls.Add(Me.PenGroup6)
        Me.TabRTTrend.Controls.Add(Me.PenGroup4)
        Me.TabRTTrend.Controls.Add(Me.grpPen2)
        Me.TabRTTrend.Controls.Add(Me.grpPen7)
        Me.TabRTTrend.Controls.Add(Me.grpPen5)
        Me.TabRTTrend.Controls.Add(Me.PenGroupBox3)
        Me.TabRTTrend.Controls.Add(Me.PenGroupBox1)
        Me.TabRTTrend.Location = New System.Drawing.Point(4, 22)
        Me.TabRTTrend.Name = "TabRTTrend"
        Me.TabRTTrend.Size = New System.Drawing.Size(1197, 618)
        Me.TabRTTrend.TabIndex = 3
        Me.TabRTTrend.Text = "Realtime Trends"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label5.Location = New System.Drawing.Point(910, 232)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(102, 15)
        Me.Label5.TabIndex = 131
        Me.Label5.Text = "Real time alarms"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRTStatusII
        '
        Me.lblRTStatusII.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblRTStatusII.Location = New System.Drawing.Point(910, 251)
        Me.lblRTStatusII.Name = "lblRTStatusII"
        Me.lblRTStatusII.Size = New System.Drawing.Size(101, 15)
        Me.lblRTStatusII.TabIndex = 130
        Me.lblRTStatusII.Text = "Status : Suspend"
        Me.lblRTStatusII.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label4.Location = New System.Drawing.Point(910, 157)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(97, 15)
        Me.Label4.TabIndex = 129
        Me.Label4.Text = "Open audio files"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label3.Location = New System.Drawing.Point(910, 67)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(98, 15)
        Me.Label3.TabIndex = 128
        Me.Label3.Text = "Real time trends"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRTStatus
        '
        Me.lblRTStatus.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblRTStatus.Location = New System.Drawing.Point(910, 86)
        Me.lblRTStatus.Name = "lblRTStatus"
        Me.lblRTStatus.Size = New System.Drawing.Size(101, 15)
        Me.lblRTStatus.TabIndex = 127
        Me.lblRTStatus.Text = "Status : Suspend"
        Me.lblRTStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdMainAlarm
        '
        Me.cmdMainAlarm.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMainAlarm.Image = CType(resources.GetObject("cmdMainAlarm.Image"), System.Drawing.Image)
        Me.cmdMainAlarm.Location = New System.Drawing.Point(913, 196)
        Me.cmdMainAlarm.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdMainAlarm.Name = "cmdMainAlarm"
        Me.cmdMainAlarm.Size = New System.Drawing.Size(33, 33)
        Me.cmdMainAlarm.TabIndex = 125
        Me.cmdMainAlarm.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdMainAlarm.UseVisualStyleBackColor = True
        '
        'cmdAudioFile
        '
        Me.cmdAudioFile.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAudioFile.Image = CType(resources.GetObject("cmdAudioFile.Image"), System.Drawing.Image)
        Me.cmdAudioFile.Location = New System.Drawing.Point(913, 122)
        Me.cmdAudioFile.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdAudioFile.Name = "cmdAudioFile"
        Me.cmdAudioFile.Size = New System.Drawing.Size(33, 33)
        Me.cmdAudioFile.TabIndex = 124
        Me.cmdAudioFile.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdAudioFile.UseVisualStyleBackColor = True
        '
        'cmdMainSwitch
        '
        Me.cmdMainSwitch.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMainSwitch.Image = CType(resources.GetObject("cmdMainSwitch.Image"), System.Drawing.Image)
        Me.cmdMainSwitch.Location = New System.Drawing.Point(913, 32)
        Me.cmdMainSwitch.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdMainSwitch.Name = "cmdMainSwitch"
        Me.cmdMainSwitch.Size = New System.Drawing.Size(33, 33)
        Me.cmdMainSwitch.TabIndex = 123
        Me.cmdMainSwitch.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdMainSwitch.UseVisualStyleBackColor = True
        '
        'grpPen8
        '
        Me.grpPen8.Controls.Add(Me.AxChartPen8)
        Me.grpPen8.Controls.Add(Me.Panel8)
        Me.grpPen8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpPen8.Location = New System.Drawing.Point(470, 451)
        Me.grpPen8.Name = "grpPen8"
        Me.grpPen8.Size = New System.Drawing.Size(457, 141)
        Me.grpPen8.TabIndex = 118
        Me.grpPen8.TabStop = False
        Me.grpPen8.Text = " Pen8 "
        '
        'AxChartPen8
        '
        Me.AxChartPen8.DataSource = Nothing
        Me.AxChartPen8.Enabled = True
        Me.AxChartPen8.Location = New System.Drawing.Point(167, 16)
        Me.AxChartPen8.Name = "AxChartPen8"
        Me.AxChartPen8.OcxState = CType(resources.GetObject("AxChartPen8.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxChartPen8.Size = New System.Drawing.Size(576, 384)
        Me.AxChartPen8.TabIndex = 112
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.White
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel8.Controls.Add(Me.cmdTagInfo8)
        Me.Panel8.Controls.Add(Me.cmdAlarm8)
        Me.Panel8.Controls.Add(Me.lblLowL8)
        Me.Panel8.Controls.Add(Me.lblLowR8)
        Me.Panel8.Controls.Add(Me.lblHighL8)
        Me.Panel8.Controls.Add(Me.lblHighR8)
        Me.Panel8.Controls.Add(Me.cmdSwitch8)
        Me.Panel8.Controls.Add(Me.VerticalPenPanel8)
        Me.Panel8.Controls.Add(Me.PenPanel89)
        Me.Panel8.Controls.Add(Me.cmdPen8)
        Me.Panel8.Controls.Add(Me.lblPercentR8)
        Me.Panel8.Controls.Add(Me.lblPercentL8)
        Me.Panel8.Controls.Add(Me.PenPanel80)
        Me.Panel8.Controls.Add(Me.PenPanel81)
        Me.Panel8.Controls.Add(Me.PenPanel82)
        Me.Panel8.Controls.Add(Me.PenPanel83)
        Me.Panel8.Controls.Add(Me.PenPanel84)
        Me.Panel8.Controls.Add(Me.PenPanel85)
        Me.Panel8.Controls.Add(Me.PenPanel86)
        Me.Panel8.Controls.Add(Me.PenPanel87)
        Me.Panel8.Controls.Add(Me.PenPanel88)
        Me.Panel8.Controls.Add(Me.lblValL8)
        Me.Panel8.Controls.Add(Me.lblValR8)
        Me.Panel8.Controls.Add(Me.lblMaxL8)
        Me.Panel8.Controls.Add(Me.lblMaxR8)
        Me.Panel8.Controls.Add(Me.lblDataL8)
        Me.Panel8.Controls.Add(Me.lblDataR8)
        Me.Panel8.Location = New System.Drawing.Point(6, 16)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(146, 115)
        Me.Panel8.TabIndex = 111
        '
        'lblLowL8
        '
        Me.lblLowL8.BackColor = System.Drawing.Color.White
        Me.lblLowL8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLowL8.ForeColor = System.Drawing.Color.Green
        Me.lblLowL8.Location = New System.Drawing.Point(-2, 68)
        Me.lblLowL8.Name = "lblLowL8"
        Me.lblLowL8.Size = New System.Drawing.Size(62, 15)
        Me.lblLowL8.TabIndex = 209
        Me.lblLowL8.Text = "Lo Alarm :"
        Me.lblLowL8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLowR8
        '
        Me.lblLowR8.BackColor = System.Drawing.Color.White
        Me.lblLowR8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLowR8.ForeColor = System.Drawing.Color.Green
        Me.lblLowR8.Location = New System.Drawing.Point(61, 68)
        Me.lblLowR8.Name = "lblLowR8"
        Me.lblLowR8.Size = New System.Drawing.Size(45, 15)
        Me.lblLowR8.TabIndex = 208
        Me.lblLowR8.Text = "100"
        Me.lblLowR8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHighL8
        '
        Me.lblHighL8.BackColor = System.Drawing.Color.White
        Me.lblHighL8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHighL8.ForeColor = System.Drawing.Color.Green
        Me.lblHighL8.Location = New System.Drawing.Point(-2, 53)
        Me.lblHighL8.Name = "lblHighL8"
        Me.lblHighL8.Size = New System.Drawing.Size(62, 15)
        Me.lblHighL8.TabIndex = 207
        Me.lblHighL8.Text = "Hi Alarm :"
        Me.lblHighL8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHighR8
        '
        Me.lblHighR8.BackColor = System.Drawing.Color.White
        Me.lblHighR8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHighR8.ForeColor = System.Drawing.Color.Green
        Me.lblHighR8.Location = New System.Drawing.Point(61, 53)
        Me.lblHighR8.Name = "lblHighR8"
        Me.lblHighR8.Size = New System.Drawing.Size(45, 15)
        Me.lblHighR8.TabIndex = 206
        Me.lblHighR8.Text = "100"
        Me.lblHighR8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'VerticalPenPanel8
        '
        Me.VerticalPenPanel8.BackColor = System.Drawing.Color.White
        Me.VerticalPenPanel8.ForeColor = System.Drawing.Color.White
        Me.VerticalPenPanel8.Location = New System.Drawing.Point(123, 2)
        Me.VerticalPenPanel8.Name = "PenV8"
        Me.VerticalPenPanel8.Size = New System.Drawing.Size(1, 87)
        Me.VerticalPenPanel8.TabIndex = 200
        '
        'PenPanel89
        '
        Me.PenPanel89.BackColor = System.Drawing.Color.LightGreen
        Me.PenPanel89.ForeColor = System.Drawing.Color.LightGreen
        Me.PenPanel89.Location = New System.Drawing.Point(109, 8)
        Me.PenPanel89.Name = "Pen89"
        Me.PenPanel89.Size = New System.Drawing.Size(29, 7)
        Me.PenPanel89.TabIndex = 179
        '
        'lblPercentR8
        '
        Me.lblPercentR8.BackColor = System.Drawing.Color.White
        Me.lblPercentR8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPercentR8.ForeColor = System.Drawing.Color.Green
        Me.lblPercentR8.Location = New System.Drawing.Point(126, 92)
        Me.lblPercentR8.Name = "lblPercentR8"
        Me.lblPercentR8.Size = New System.Drawing.Size(15, 15)
        Me.lblPercentR8.TabIndex = 156
        Me.lblPercentR8.Text = "%"
        Me.lblPercentR8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPercentL8
        '
        Me.lblPercentL8.BackColor = System.Drawing.Color.White
        Me.lblPercentL8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPercentL8.ForeColor = System.Drawing.Color.Green
        Me.lblPercentL8.Location = New System.Drawing.Point(100, 92)
        Me.lblPercentL8.Name = "lblPercentL8"
        Me.lblPercentL8.Size = New System.Drawing.Size(28, 15)
        Me.lblPercentL8.TabIndex = 154
        Me.lblPercentL8.Text = "100"
        Me.lblPercentL8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PenPanel80
        '
        Me.PenPanel80.BackColor = System.Drawing.Color.LightGreen
        Me.PenPanel80.ForeColor = System.Drawing.Color.LightGreen
        Me.PenPanel80.Location = New System.Drawing.Point(109, 80)
        Me.PenPanel80.Name = "Pen80"
        Me.PenPanel80.Size = New System.Drawing.Size(29, 7)
        Me.PenPanel80.TabIndex = 153
        '
        'PenPanel81
        '
        Me.PenPanel81.BackColor = System.Drawing.Color.LightGreen
        Me.PenPanel81.ForeColor = System.Drawing.Color.LightGreen
        Me.PenPanel81.Location = New System.Drawing.Point(109, 72)
        Me.PenPanel81.Name = "Pen81"
        Me.PenPanel81.Size = New System.Drawing.Size(29, 7)
        Me.PenPanel81.TabIndex = 152
        '
        'PenPanel82
        '
        Me.PenPanel82.BackColor = System.Drawing.Color.LightGreen
        Me.PenPanel82.ForeColor = System.Drawing.Color.LightGreen
        Me.PenPanel82.Location = New System.Drawing.Point(109, 64)
        Me.PenPanel82.Name = "Pen82"
        Me.PenPanel82.Size = New System.Drawing.Size(29, 7)
        Me.PenPanel82.TabIndex = 151
        '
        'PenPanel83
        '
        Me.PenPanel83.BackColor = System.Drawing.Color.LightGreen
        Me.PenPanel83.ForeColor = System.Drawing.Color.LightGreen
        Me.PenPanel83.Location = New System.Drawing.Point(109, 56)
        Me.PenPanel83.Name = "Pen83"
        Me.PenPanel83.Size = New System.Drawing.Size(29, 7)
        Me.PenPanel83.TabIndex = 150
        '
        'PenPanel84
        '
        Me.PenPanel84.BackColor = System.Drawing.Color.LightGreen
        Me.PenPanel84.ForeColor = System.Drawing.Color.LightGreen
        Me.PenPanel84.Location = New System.Drawing.Point(109, 48)
        Me.PenPanel84.Name = "Pen84"
        Me.PenPanel84.Size = New System.Drawing.Size(29, 7)
        Me.PenPanel84.TabIndex = 149
        '
        'PenPanel85
        '
        Me.PenPanel85.BackColor = System.Drawing.Color.LightGreen
        Me.PenPanel85.ForeColor = System.Drawing.Color.LightGreen
        Me.PenPanel85.Location = New System.Drawing.Point(109, 40)
        Me.PenPanel85.Name = "Pen85"
        Me.PenPanel85.Size = New System.Drawing.Size(29, 7)
        Me.PenPanel85.TabIndex = 148
        '
        'PenPanel86
        '
        Me.PenPanel86.BackColor = System.Drawing.Color.LightGreen
        Me.PenPanel86.ForeColor = System.Drawing.Color.LightGreen
        Me.PenPanel86.Location = New System.Drawing.Point(109, 32)
        Me.PenPanel86.Name = "Pen86"
        Me.PenPanel86.Size = New System.Drawing.Size(29, 7)
        Me.PenPanel86.TabIndex = 147
        '
        'PenPanel87
        '
        Me.PenPanel87.BackColor = System.Drawing.Color.LightGreen
        Me.PenPanel87.ForeColor = System.Drawing.Color.LightGreen
        Me.PenPanel87.Location = New System.Drawing.Point(109, 24)
        Me.PenPanel87.Name = "Pen87"
        Me.PenPanel87.Size = New System.Drawing.Size(29, 7)
        Me.PenPanel87.TabIndex = 146
        '
        'PenPanel88
        '
        Me.PenPanel88.BackColor = System.Drawing.Color.LightGreen
        Me.PenPanel88.ForeColor = System.Drawing.Color.LightGreen
        Me.PenPanel88.Location = New System.Drawing.Point(109, 16)
        Me.PenPanel88.Name = "Pen88"
        Me.PenPanel88.Size = New System.Drawing.Size(29, 7)
        Me.PenPanel88.TabIndex = 145
        '
        'lblValL8
        '
        Me.lblValL8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValL8.ForeColor = System.Drawing.Color.Green
        Me.lblValL8.Location = New System.Drawing.Point(-2, 38)
        Me.lblValL8.Name = "lblValL8"
        Me.lblValL8.Size = New System.Drawing.Size(62, 15)
        Me.lblValL8.TabIndex = 144
        Me.lblValL8.Text = "Value :"
        Me.lblValL8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblValR8
        '
        Me.lblValR8.BackColor = System.Drawing.Color.White
        Me.lblValR8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValR8.ForeColor = System.Drawing.Color.Green
        Me.lblValR8.Location = New System.Drawing.Point(61, 38)
        Me.lblValR8.Name = "lblValR8"
        Me.lblValR8.Size = New System.Drawing.Size(45, 15)
        Me.lblValR8.TabIndex = 143
        Me.lblValR8.Text = "100"
        Me.lblValR8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMaxL8
        '
        Me.lblMaxL8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaxL8.ForeColor = System.Drawing.Color.Green
        Me.lblMaxL8.Location = New System.Drawing.Point(-2, 23)
        Me.lblMaxL8.Name = "lblMaxL8"
        Me.lblMaxL8.Size = New System.Drawing.Size(62, 15)
        Me.lblMaxL8.TabIndex = 142
        Me.lblMaxL8.Text = "Max :"
        Me.lblMaxL8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMaxR8
        '
        Me.lblMaxR8.BackColor = System.Drawing.Color.White
        Me.lblMaxR8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaxR8.ForeColor = System.Drawing.Color.Green
        Me.lblMaxR8.Location = New System.Drawing.Point(61, 23)
        Me.lblMaxR8.Name = "lblMaxR8"
        Me.lblMaxR8.Size = New System.Drawing.Size(45, 15)
        Me.lblMaxR8.TabIndex = 141
        Me.lblMaxR8.Text = "100"
        Me.lblMaxR8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDataL8
        '
        Me.lblDataL8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataL8.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblDataL8.Location = New System.Drawing.Point(-2, 8)
        Me.lblDataL8.Name = "lblDataL8"
        Me.lblDataL8.Size = New System.Drawing.Size(62, 15)
        Me.lblDataL8.TabIndex = 140
        Me.lblDataL8.Text = "Data :"
        Me.lblDataL8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDataR8
        '
        Me.lblDataR8.BackColor = System.Drawing.Color.White
        Me.lblDataR8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataR8.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblDataR8.Location = New System.Drawing.Point(61, 8)
        Me.lblDataR8.Name = "lblDataR8"
        Me.lblDataR8.Size = New System.Drawing.Size(45, 15)
        Me.lblDataR8.TabIndex = 139
        Me.lblDataR8.Text = "AM250"
        Me.lblDataR8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PenGroup6
        '
        Me.PenGroup6.Controls.Add(Me.AxChartPen6)
        Me.PenGroup6.Controls.Add(Me.Panel6)
        Me.PenGroup6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PenGroup6.Location = New System.Drawing.Point(470, 304)
        Me.PenGroup6.Name = "grpPen6"
        Me.PenGroup6.Size = New System.Drawing.Size(457, 141)
        Me.PenGroup6.TabIndex = 117
        Me.PenGroup6.TabStop = False
        Me.PenGroup6.Text = " Pen6 "
        '
        'AxChartPen6
        '
        Me.AxChartPen6.DataSource = Nothing
        Me.AxChartPen6.Enabled = True
        Me.AxChartPen6.Location = New System.Drawing.Point(167, 14)
        Me.AxChartPen6.Name = "AxChartPen6"
        Me.AxChartPen6.OcxState = CType(resources.GetObject("AxChartPen6.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxChartPen6.Size = New System.Drawing.Size(576, 384)
        Me.AxChartPen6.TabIndex = 112
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.White
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel6.Controls.Add(Me.cmdTagInfo6)
        Me.Panel6.Controls.Add(Me.cmdAlarm6)
        Me.Panel6.Controls.Add(Me.LeftLowLabel6)
        Me.Panel6.Controls.Add(Me.RightLowLabel6)
        Me.Panel6.Controls.Add(Me.lblHighL6)
        Me.Panel6.Controls.Add(Me.lblHighR6)
    End Sub

#End Region

End Class
