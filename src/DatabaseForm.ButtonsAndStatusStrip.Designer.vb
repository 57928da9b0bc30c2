Partial Class DatabaseForm
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DatabaseForm))
        '
        'cmdPen4
        '
        Me.cmdPen4.TabIndex = 178
        Me.ToolTip1.SetToolTip(Me.cmdPen4, "Settings of Pen4")
        Me.cmdPen4.UseVisualStyleBackColor = True
        '
        'cmdPen6
        '
        Me.cmdPen6.Image = CType(resources.GetObject("cmdPen6.Image"), System.Drawing.Image)
        Me.cmdPen6.Location = New System.Drawing.Point(31, 89)
        Me.cmdPen6.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdPen6.Name = "cmdPen6"
        Me.cmdPen6.Size = New System.Drawing.Size(20, 20)
        Me.cmdPen6.TabIndex = 178
        Me.ToolTip1.SetToolTip(Me.cmdPen6, "Settings of Pen6")
        Me.cmdPen6.UseVisualStyleBackColor = True
        '
        'cmdPen8
        '
        Me.cmdPen8.Image = CType(resources.GetObject("cmdPen8.Image"), System.Drawing.Image)
        Me.cmdPen8.Location = New System.Drawing.Point(31, 89)
        Me.cmdPen8.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdPen8.Name = "cmdPen8"
        Me.cmdPen8.Size = New System.Drawing.Size(20, 20)
        Me.cmdPen8.TabIndex = 178
        Me.ToolTip1.SetToolTip(Me.cmdPen8, "Settings of Pen8")
        Me.cmdPen8.UseVisualStyleBackColor = True
        '
        'cmdSwitch1
        '
        Me.cmdSwitch1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSwitch1.Image = CType(resources.GetObject("cmdSwitch1.Image"), System.Drawing.Image)
        Me.cmdSwitch1.Location = New System.Drawing.Point(10, 89)
        Me.cmdSwitch1.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdSwitch1.Name = "cmdSwitch1"
        Me.cmdSwitch1.Size = New System.Drawing.Size(20, 20)
        Me.cmdSwitch1.TabIndex = 201
        Me.cmdSwitch1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdSwitch1, "Realtime trend switch of Pen1")
        Me.cmdSwitch1.UseVisualStyleBackColor = True
        '
        'cmdAlarm1
        '
        Me.cmdAlarm1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAlarm1.Image = CType(resources.GetObject("cmdAlarm1.Image"), System.Drawing.Image)
        Me.cmdAlarm1.Location = New System.Drawing.Point(50, 89)
        Me.cmdAlarm1.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdAlarm1.Name = "cmdAlarm1"
        Me.cmdAlarm1.Size = New System.Drawing.Size(20, 20)
        Me.cmdAlarm1.TabIndex = 206
        Me.cmdAlarm1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdAlarm1, "Alarm switch of Pen1")
        Me.cmdAlarm1.UseVisualStyleBackColor = True
        '
        'cmdAlarm5
        '
        Me.cmdAlarm5.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAlarm5.Image = CType(resources.GetObject("cmdAlarm5.Image"), System.Drawing.Image)
        Me.cmdAlarm5.Location = New System.Drawing.Point(51, 89)
        Me.cmdAlarm5.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdAlarm5.Name = "cmdAlarm5"
        Me.cmdAlarm5.Size = New System.Drawing.Size(20, 20)
        Me.cmdAlarm5.TabIndex = 210
        Me.cmdAlarm5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdAlarm5, "Alarm switch of Pen5")
        Me.cmdAlarm5.UseVisualStyleBackColor = True
        '
        'cmdAlarm7
        '
        Me.cmdAlarm7.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAlarm7.Image = CType(resources.GetObject("cmdAlarm7.Image"), System.Drawing.Image)
        Me.cmdAlarm7.Location = New System.Drawing.Point(51, 89)
        Me.cmdAlarm7.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdAlarm7.Name = "cmdAlarm7"
        Me.cmdAlarm7.Size = New System.Drawing.Size(20, 20)
        Me.cmdAlarm7.TabIndex = 210
        Me.cmdAlarm7.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdAlarm7, "Alarm switch of Pen7")
        Me.cmdAlarm7.UseVisualStyleBackColor = True
        '
        'cmdAlarm8
        '
        Me.cmdAlarm8.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAlarm8.Image = CType(resources.GetObject("cmdAlarm8.Image"), System.Drawing.Image)
        Me.cmdAlarm8.Location = New System.Drawing.Point(51, 89)
        Me.cmdAlarm8.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdAlarm8.Name = "cmdAlarm8"
        Me.cmdAlarm8.Size = New System.Drawing.Size(20, 20)
        Me.cmdAlarm8.TabIndex = 210
        Me.cmdAlarm8.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdAlarm8, "Alarm switch of Pen8")
        Me.cmdAlarm8.UseVisualStyleBackColor = True
        '
        'cmdAlarm6
        '
        Me.cmdAlarm6.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAlarm6.Image = CType(resources.GetObject("cmdAlarm6.Image"), System.Drawing.Image)
        Me.cmdAlarm6.Location = New System.Drawing.Point(51, 89)
        Me.cmdAlarm6.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdAlarm6.Name = "cmdAlarm6"
        Me.cmdAlarm6.Size = New System.Drawing.Size(20, 20)
        Me.cmdAlarm6.TabIndex = 210
        Me.cmdAlarm6.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdAlarm6, "Alarm switch of Pen6")
        Me.cmdAlarm6.UseVisualStyleBackColor = True
        '
        'cmdAlarm4
        '
        Me.cmdAlarm4.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAlarm4.Image = CType(resources.GetObject("cmdAlarm4.Image"), System.Drawing.Image)
        Me.cmdAlarm4.Location = New System.Drawing.Point(51, 89)
        Me.cmdAlarm4.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdAlarm4.Name = "cmdAlarm4"
        Me.cmdAlarm4.Size = New System.Drawing.Size(20, 20)
        Me.cmdAlarm4.TabIndex = 210
        Me.cmdAlarm4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdAlarm4, "Alarm switch of Pen4")
        Me.cmdAlarm4.UseVisualStyleBackColor = True
        '
        'cmdAlarm2
        '
        Me.cmdAlarm2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAlarm2.Image = CType(resources.GetObject("cmdAlarm2.Image"), System.Drawing.Image)
        Me.cmdAlarm2.Location = New System.Drawing.Point(51, 89)
        Me.cmdAlarm2.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdAlarm2.Name = "cmdAlarm2"
        Me.cmdAlarm2.Size = New System.Drawing.Size(20, 20)
        Me.cmdAlarm2.TabIndex = 210
        Me.cmdAlarm2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdAlarm2, "Alarm switch of Pen2")
        Me.cmdAlarm2.UseVisualStyleBackColor = True
        '
        'cmdTagInfo1
        '
        Me.cmdTagInfo1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdTagInfo1.Image = CType(resources.GetObject("cmdTagInfo1.Image"), System.Drawing.Image)
        Me.cmdTagInfo1.Location = New System.Drawing.Point(70, 89)
        Me.cmdTagInfo1.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdTagInfo1.Name = "cmdTagInfo1"
        Me.cmdTagInfo1.Size = New System.Drawing.Size(20, 20)
        Me.cmdTagInfo1.TabIndex = 207
        Me.cmdTagInfo1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdTagInfo1, "More information of Pen1")
        Me.cmdTagInfo1.UseVisualStyleBackColor = True
        '
        'cmdTagInfo2
        '
        Me.cmdTagInfo2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdTagInfo2.Image = CType(resources.GetObject("cmdTagInfo2.Image"), System.Drawing.Image)
        Me.cmdTagInfo2.Location = New System.Drawing.Point(71, 89)
        Me.cmdTagInfo2.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdTagInfo2.Name = "cmdTagInfo2"
        Me.cmdTagInfo2.Size = New System.Drawing.Size(20, 20)
        Me.cmdTagInfo2.TabIndex = 211
        Me.cmdTagInfo2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdTagInfo2, "More information of Pen2")
        Me.cmdTagInfo2.UseVisualStyleBackColor = True
        '
        'cmdTagInfo3
        '
        Me.cmdTagInfo3.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdTagInfo3.Image = CType(resources.GetObject("cmdTagInfo3.Image"), System.Drawing.Image)
        Me.cmdTagInfo3.Location = New System.Drawing.Point(71, 89)
        Me.cmdTagInfo3.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdTagInfo3.Name = "cmdTagInfo3"
        Me.cmdTagInfo3.Size = New System.Drawing.Size(20, 20)
        Me.cmdTagInfo3.TabIndex = 211
        Me.cmdTagInfo3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdTagInfo3, "More information of Pen3")
        Me.cmdTagInfo3.UseVisualStyleBackColor = True
        '
        'cmdTagInfo4
        '
        Me.cmdTagInfo4.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdTagInfo4.Image = CType(resources.GetObject("cmdTagInfo4.Image"), System.Drawing.Image)
        Me.cmdTagInfo4.Location = New System.Drawing.Point(71, 89)
        Me.cmdTagInfo4.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdTagInfo4.Name = "cmdTagInfo4"
        Me.cmdTagInfo4.Size = New System.Drawing.Size(20, 20)
        Me.cmdTagInfo4.TabIndex = 211
        Me.cmdTagInfo4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdTagInfo4, "More information of Pen4")
        Me.cmdTagInfo4.UseVisualStyleBackColor = True
        '
        'cmdTagInfo5
        '
        Me.cmdTagInfo5.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdTagInfo5.Image = CType(resources.GetObject("cmdTagInfo5.Image"), System.Drawing.Image)
        Me.cmdTagInfo5.Location = New System.Drawing.Point(71, 89)
        Me.cmdTagInfo5.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdTagInfo5.Name = "cmdTagInfo5"
        Me.cmdTagInfo5.Size = New System.Drawing.Size(20, 20)
        Me.cmdTagInfo5.TabIndex = 211
        Me.cmdTagInfo5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdTagInfo5, "More information of Pen5")
        Me.cmdTagInfo5.UseVisualStyleBackColor = True
        '
        'cmdTagInfo6
        '
        Me.cmdTagInfo6.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdTagInfo6.Image = CType(resources.GetObject("cmdTagInfo6.Image"), System.Drawing.Image)
        Me.cmdTagInfo6.Location = New System.Drawing.Point(71, 89)
        Me.cmdTagInfo6.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdTagInfo6.Name = "cmdTagInfo6"
        Me.cmdTagInfo6.Size = New System.Drawing.Size(20, 20)
        Me.cmdTagInfo6.TabIndex = 211
        Me.cmdTagInfo6.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdTagInfo6, "More information of Pen6")
        Me.cmdTagInfo6.UseVisualStyleBackColor = True
        '
        'cmdTagInfo7
        '
        Me.cmdTagInfo7.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdTagInfo7.Image = CType(resources.GetObject("cmdTagInfo7.Image"), System.Drawing.Image)
        Me.cmdTagInfo7.Location = New System.Drawing.Point(71, 89)
        Me.cmdTagInfo7.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdTagInfo7.Name = "cmdTagInfo7"
        Me.cmdTagInfo7.Size = New System.Drawing.Size(20, 20)
        Me.cmdTagInfo7.TabIndex = 211
        Me.cmdTagInfo7.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdTagInfo7, "More information of Pen7")
        Me.cmdTagInfo7.UseVisualStyleBackColor = True
        '
        'cmdTagInfo8
        '
        Me.cmdTagInfo8.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdTagInfo8.Image = CType(resources.GetObject("cmdTagInfo8.Image"), System.Drawing.Image)
        Me.cmdTagInfo8.Location = New System.Drawing.Point(71, 89)
        Me.cmdTagInfo8.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdTagInfo8.Name = "cmdTagInfo8"
        Me.cmdTagInfo8.Size = New System.Drawing.Size(20, 20)
        Me.cmdTagInfo8.TabIndex = 211
        Me.cmdTagInfo8.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdTagInfo8, "More information of Pen8")
        Me.cmdTagInfo8.UseVisualStyleBackColor = True
        '
        'cmdTagInfo01
        '
        Me.cmdTagInfo01.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdTagInfo01.ForeColor = System.Drawing.Color.Blue
        Me.cmdTagInfo01.Location = New System.Drawing.Point(10, 18)
        Me.cmdTagInfo01.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdTagInfo01.Name = "cmdTagInfo01"
        Me.cmdTagInfo01.Size = New System.Drawing.Size(20, 20)
        Me.cmdTagInfo01.TabIndex = 208
        Me.cmdTagInfo01.Text = "1"
        Me.cmdTagInfo01.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdTagInfo01, "More information of Tag1")
        Me.cmdTagInfo01.UseVisualStyleBackColor = True
        '
        'cmdTagInfo02
        '
        Me.cmdTagInfo02.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdTagInfo02.ForeColor = System.Drawing.Color.DarkRed
        Me.cmdTagInfo02.Location = New System.Drawing.Point(98, 18)
        Me.cmdTagInfo02.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdTagInfo02.Name = "cmdTagInfo02"
        Me.cmdTagInfo02.Size = New System.Drawing.Size(20, 20)
        Me.cmdTagInfo02.TabIndex = 209
        Me.cmdTagInfo02.Text = "2"
        Me.cmdTagInfo02.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdTagInfo02, "More information of Tag2")
        Me.cmdTagInfo02.UseVisualStyleBackColor = True
        '
        'cmdTagInfo03
        '
        Me.cmdTagInfo03.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdTagInfo03.ForeColor = System.Drawing.Color.Red
        Me.cmdTagInfo03.Location = New System.Drawing.Point(186, 18)
        Me.cmdTagInfo03.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdTagInfo03.Name = "cmdTagInfo03"
        Me.cmdTagInfo03.Size = New System.Drawing.Size(20, 20)
        Me.cmdTagInfo03.TabIndex = 210
        Me.cmdTagInfo03.Text = "3"
        Me.cmdTagInfo03.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdTagInfo03, "More information of Tag3")
        Me.cmdTagInfo03.UseVisualStyleBackColor = True
        '
        'cmdTagInfo04
        '
        Me.cmdTagInfo04.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdTagInfo04.ForeColor = System.Drawing.Color.DarkOliveGreen
        Me.cmdTagInfo04.Location = New System.Drawing.Point(274, 18)
        Me.cmdTagInfo04.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdTagInfo04.Name = "cmdTagInfo04"
        Me.cmdTagInfo04.Size = New System.Drawing.Size(20, 20)
        Me.cmdTagInfo04.TabIndex = 211
        Me.cmdTagInfo04.Text = "4"
        Me.cmdTagInfo04.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdTagInfo04, "More information of Tag4")
        Me.cmdTagInfo04.UseVisualStyleBackColor = True
        '
        'cmdTagInfo08
        '
        Me.cmdTagInfo08.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdTagInfo08.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdTagInfo08.Location = New System.Drawing.Point(274, 43)
        Me.cmdTagInfo08.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdTagInfo08.Name = "cmdTagInfo08"
        Me.cmdTagInfo08.Size = New System.Drawing.Size(20, 20)
        Me.cmdTagInfo08.TabIndex = 215
        Me.cmdTagInfo08.Text = "8"
        Me.cmdTagInfo08.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdTagInfo08, "More information of Tag8")
        Me.cmdTagInfo08.UseVisualStyleBackColor = True
        '
        'cmdTagInfo07
        '
        Me.cmdTagInfo07.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdTagInfo07.ForeColor = System.Drawing.Color.Magenta
        Me.cmdTagInfo07.Location = New System.Drawing.Point(186, 43)
        Me.cmdTagInfo07.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdTagInfo07.Name = "cmdTagInfo07"
        Me.cmdTagInfo07.Size = New System.Drawing.Size(20, 20)
        Me.cmdTagInfo07.TabIndex = 214
        Me.cmdTagInfo07.Text = "7"
        Me.cmdTagInfo07.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdTagInfo07, "More information of Tag7")
        Me.cmdTagInfo07.UseVisualStyleBackColor = True
        '
        'cmdTagInfo06
        '
        Me.cmdTagInfo06.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdTagInfo06.ForeColor = System.Drawing.Color.Orange
        Me.cmdTagInfo06.Location = New System.Drawing.Point(98, 43)
        Me.cmdTagInfo06.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdTagInfo06.Name = "cmdTagInfo06"
        Me.cmdTagInfo06.Size = New System.Drawing.Size(20, 20)
        Me.cmdTagInfo06.TabIndex = 213
        Me.cmdTagInfo06.Text = "6"
        Me.cmdTagInfo06.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdTagInfo06, "More information of Tag6")
        Me.cmdTagInfo06.UseVisualStyleBackColor = True
        '
        'cmdTagInfo05
        '
        Me.cmdTagInfo05.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdTagInfo05.ForeColor = System.Drawing.Color.BlueViolet
        Me.cmdTagInfo05.Location = New System.Drawing.Point(10, 43)
        Me.cmdTagInfo05.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdTagInfo05.Name = "cmdTagInfo05"
        Me.cmdTagInfo05.Size = New System.Drawing.Size(20, 20)
        Me.cmdTagInfo05.TabIndex = 212
        Me.cmdTagInfo05.Text = "5"
        Me.cmdTagInfo05.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdTagInfo05, "More information of Tag5")
        Me.cmdTagInfo05.UseVisualStyleBackColor = True
        '
        'cmdSwitch8
        '
        Me.cmdSwitch8.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSwitch8.Image = CType(resources.GetObject("cmdSwitch8.Image"), System.Drawing.Image)
        Me.cmdSwitch8.Location = New System.Drawing.Point(11, 89)
        Me.cmdSwitch8.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdSwitch8.Name = "cmdSwitch8"
        Me.cmdSwitch8.Size = New System.Drawing.Size(20, 20)
        Me.cmdSwitch8.TabIndex = 202
        Me.cmdSwitch8.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdSwitch8, "Realtime trend switch of Pen8")
        Me.cmdSwitch8.UseVisualStyleBackColor = True
        '
        'cmdSwitch6
        '
        Me.cmdSwitch6.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSwitch6.Image = CType(resources.GetObject("cmdSwitch6.Image"), System.Drawing.Image)
        Me.cmdSwitch6.Location = New System.Drawing.Point(11, 89)
        Me.cmdSwitch6.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdSwitch6.Name = "cmdSwitch6"
        Me.cmdSwitch6.Size = New System.Drawing.Size(20, 20)
        Me.cmdSwitch6.TabIndex = 202
        Me.cmdSwitch6.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdSwitch6, "Realtime trend switch of Pen6")
        Me.cmdSwitch6.UseVisualStyleBackColor = True
        '
        'cmdSwitch4
        '
        Me.cmdSwitch4.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSwitch4.Image = CType(resources.GetObject("cmdSwitch4.Image"), System.Drawing.Image)
        Me.cmdSwitch4.Location = New System.Drawing.Point(11, 89)
        Me.cmdSwitch4.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdSwitch4.Name = "cmdSwitch4"
        Me.cmdSwitch4.Size = New System.Drawing.Size(20, 20)
        Me.cmdSwitch4.TabIndex = 202
        Me.cmdSwitch4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdSwitch4, "Realtime trend switch of Pen4")
        Me.cmdSwitch4.UseVisualStyleBackColor = True
        '
        'cmdSwitch2
        '
        Me.cmdSwitch2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSwitch2.Image = CType(resources.GetObject("cmdSwitch2.Image"), System.Drawing.Image)
        Me.cmdSwitch2.Location = New System.Drawing.Point(11, 89)
        Me.cmdSwitch2.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdSwitch2.Name = "cmdSwitch2"
        Me.cmdSwitch2.Size = New System.Drawing.Size(20, 20)
        Me.cmdSwitch2.TabIndex = 202
        Me.cmdSwitch2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdSwitch2, "Realtime trend switch of Pen2")
        Me.cmdSwitch2.UseVisualStyleBackColor = True
        '
        'cmdSwitch7
        '
        Me.cmdSwitch7.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSwitch7.Image = CType(resources.GetObject("cmdSwitch7.Image"), System.Drawing.Image)
        Me.cmdSwitch7.Location = New System.Drawing.Point(11, 89)
        Me.cmdSwitch7.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdSwitch7.Name = "cmdSwitch7"
        Me.cmdSwitch7.Size = New System.Drawing.Size(20, 20)
        Me.cmdSwitch7.TabIndex = 202
        Me.cmdSwitch7.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdSwitch7, "Realtime trend switch of Pen7")
        Me.cmdSwitch7.UseVisualStyleBackColor = True
        '
        'cmdSwitch5
        '
        Me.cmdSwitch5.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSwitch5.Image = CType(resources.GetObject("cmdSwitch5.Image"), System.Drawing.Image)
        Me.cmdSwitch5.Location = New System.Drawing.Point(11, 89)
        Me.cmdSwitch5.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdSwitch5.Name = "cmdSwitch5"
        Me.cmdSwitch5.Size = New System.Drawing.Size(20, 20)
        Me.cmdSwitch5.TabIndex = 202
        Me.cmdSwitch5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdSwitch5, "Realtime trend switch of Pen5")
        Me.cmdSwitch5.UseVisualStyleBackColor = True
        '
        'cmdAlarm3
        '
        Me.cmdAlarm3.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAlarm3.Image = CType(resources.GetObject("cmdAlarm3.Image"), System.Drawing.Image)
        Me.cmdAlarm3.Location = New System.Drawing.Point(51, 89)
        Me.cmdAlarm3.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdAlarm3.Name = "cmdAlarm3"
        Me.cmdAlarm3.Size = New System.Drawing.Size(20, 20)
        Me.cmdAlarm3.TabIndex = 210
        Me.cmdAlarm3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdAlarm3, "Alarm switch of Pen3")
        Me.cmdAlarm3.UseVisualStyleBackColor = True
        '
        'cmdSwitch3
        '
        Me.cmdSwitch3.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSwitch3.Image = CType(resources.GetObject("cmdSwitch3.Image"), System.Drawing.Image)
        Me.cmdSwitch3.Location = New System.Drawing.Point(11, 89)
        Me.cmdSwitch3.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdSwitch3.Name = "cmdSwitch3"
        Me.cmdSwitch3.Size = New System.Drawing.Size(20, 20)
        Me.cmdSwitch3.TabIndex = 202
        Me.cmdSwitch3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdSwitch3, "Realtime trend switch of Pen3")
        Me.cmdSwitch3.UseVisualStyleBackColor = True
        '
        'cmdPaint
        '
        Me.cmdPaint.Image = CType(resources.GetObject("cmdPaint.Image"), System.Drawing.Image)
        Me.cmdPaint.Location = New System.Drawing.Point(78, 36)
        Me.cmdPaint.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdPaint.Name = "cmdPaint"
        Me.cmdPaint.Size = New System.Drawing.Size(33, 33)
        Me.cmdPaint.TabIndex = 127
        Me.ToolTip1.SetToolTip(Me.cmdPaint, "Paint")
        Me.cmdPaint.UseVisualStyleBackColor = True
        '
        'cmdOpenDB
        '
        Me.cmdOpenDB.Image = CType(resources.GetObject("cmdOpenDB.Image"), System.Drawing.Image)
        Me.cmdOpenDB.Location = New System.Drawing.Point(109, 126)
        Me.cmdOpenDB.Name = "cmdOpenDB"
        Me.cmdOpenDB.Size = New System.Drawing.Size(33, 33)
        Me.cmdOpenDB.TabIndex = 195
        Me.ToolTip1.SetToolTip(Me.cmdOpenDB, "Open database files")
        Me.cmdOpenDB.UseVisualStyleBackColor = True
        '
        'btnPrevious2
        '
        Me.btnPrevious2.Image = CType(resources.GetObject("btnPrevious2.Image"), System.Drawing.Image)
        Me.btnPrevious2.Location = New System.Drawing.Point(48, 20)
        Me.btnPrevious2.Name = "btnPrevious2"
        Me.btnPrevious2.Size = New System.Drawing.Size(36, 30)
        Me.btnPrevious2.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.btnPrevious2, "Previous")
        Me.btnPrevious2.UseVisualStyleBackColor = True
        '
        'btnNext2
        '
        Me.btnNext2.Image = CType(resources.GetObject("btnNext2.Image"), System.Drawing.Image)
        Me.btnNext2.Location = New System.Drawing.Point(84, 20)
        Me.btnNext2.Name = "btnNext2"
        Me.btnNext2.Size = New System.Drawing.Size(36, 30)
        Me.btnNext2.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.btnNext2, "Next")
        Me.btnNext2.UseVisualStyleBackColor = True
        '
        'btnLast2
        '
        Me.btnLast2.Image = CType(resources.GetObject("btnLast2.Image"), System.Drawing.Image)
        Me.btnLast2.Location = New System.Drawing.Point(120, 20)
        Me.btnLast2.Name = "btnLast2"
        Me.btnLast2.Size = New System.Drawing.Size(36, 30)
        Me.btnLast2.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.btnLast2, "Last")
        Me.btnLast2.UseVisualStyleBackColor = True
        '
        'btnFirst2
        '
        Me.btnFirst2.Image = CType(resources.GetObject("btnFirst2.Image"), System.Drawing.Image)
        Me.btnFirst2.Location = New System.Drawing.Point(12, 20)
        Me.btnFirst2.Name = "btnFirst2"
        Me.btnFirst2.Size = New System.Drawing.Size(36, 30)
        Me.btnFirst2.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.btnFirst2, "First")
        Me.btnFirst2.UseVisualStyleBackColor = True
        '
        'btnRollBack2
        '
        Me.btnRollBack2.Image = CType(resources.GetObject("btnRollBack2.Image"), System.Drawing.Image)
        Me.btnRollBack2.Location = New System.Drawing.Point(336, 20)
        Me.btnRollBack2.Name = "btnRollBack2"
        Me.btnRollBack2.Size = New System.Drawing.Size(36, 30)
        Me.btnRollBack2.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.btnRollBack2, "Cancel / Esc")
        Me.btnRollBack2.UseVisualStyleBackColor = True
        '
        'btnAdd2
        '
        Me.btnAdd2.Image = CType(resources.GetObject("btnAdd2.Image"), System.Drawing.Image)
        Me.btnAdd2.Location = New System.Drawing.Point(192, 20)
        Me.btnAdd2.Name = "btnAdd2"
        Me.btnAdd2.Size = New System.Drawing.Size(36, 30)
        Me.btnAdd2.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.btnAdd2, "Add / F2")
        Me.btnAdd2.UseVisualStyleBackColor = True
        '
        'btnUpdate2
        '
        Me.btnUpdate2.Image = CType(resources.GetObject("btnUpdate2.Image"), System.Drawing.Image)
        Me.btnUpdate2.Location = New System.Drawing.Point(228, 20)
        Me.btnUpdate2.Name = "btnUpdate2"
        Me.btnUpdate2.Size = New System.Drawing.Size(36, 30)
        Me.btnUpdate2.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.btnUpdate2, "Update / F3")
        Me.btnUpdate2.UseVisualStyleBackColor = True
        '
        'btnDel2
        '
        Me.btnDel2.Image = CType(resources.GetObject("btnDel2.Image"), System.Drawing.Image)
        Me.btnDel2.Location = New System.Drawing.Point(264, 20)
        Me.btnDel2.Name = "btnDel2"
        Me.btnDel2.Size = New System.Drawing.Size(36, 30)
        Me.btnDel2.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.btnDel2, "Delete / F4")
        Me.btnDel2.UseVisualStyleBackColor = True
        '
        'btnCommit2
        '
        Me.btnCommit2.Image = CType(resources.GetObject("btnCommit2.Image"), System.Drawing.Image)
        Me.btnCommit2.Location = New System.Drawing.Point(300, 20)
        Me.btnCommit2.Name = "btnCommit2"
        Me.btnCommit2.Size = New System.Drawing.Size(36, 30)
        Me.btnCommit2.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.btnCommit2, "Confirm / Enter")
        Me.btnCommit2.UseVisualStyleBackColor = True
        '
        'btnQuery2
        '
        Me.btnQuery2.Image = CType(resources.GetObject("btnQuery2.Image"), System.Drawing.Image)
        Me.btnQuery2.Location = New System.Drawing.Point(156, 20)
        Me.btnQuery2.Name = "btnQuery2"
        Me.btnQuery2.Size = New System.Drawing.Size(36, 30)
        Me.btnQuery2.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.btnQuery2, "Query / F1")
        Me.btnQuery2.UseVisualStyleBackColor = True
        '
        'btnPrevious1
        '
        Me.btnPrevious1.Image = CType(resources.GetObject("btnPrevious1.Image"), System.Drawing.Image)
        Me.btnPrevious1.Location = New System.Drawing.Point(48, 20)
        Me.btnPrevious1.Name = "btnPrevious1"
        Me.btnPrevious1.Size = New System.Drawing.Size(36, 30)
        Me.btnPrevious1.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.btnPrevious1, "Previous")
        Me.btnPrevious1.UseVisualStyleBackColor = True
        '
        'btnNext1
        '
        Me.btnNext1.Image = CType(resources.GetObject("btnNext1.Image"), System.Drawing.Image)
        Me.btnNext1.Location = New System.Drawing.Point(84, 20)
        Me.btnNext1.Name = "btnNext1"
        Me.btnNext1.Size = New System.Drawing.Size(36, 30)
        Me.btnNext1.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.btnNext1, "Next")
        Me.btnNext1.UseVisualStyleBackColor = True
        '
        'btnLast1
        '
        Me.btnLast1.Image = CType(resources.GetObject("btnLast1.Image"), System.Drawing.Image)
        Me.btnLast1.Location = New System.Drawing.Point(120, 20)
        Me.btnLast1.Name = "btnLast1"
        Me.btnLast1.Size = New System.Drawing.Size(36, 30)
        Me.btnLast1.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.btnLast1, "Last")
        Me.btnLast1.UseVisualStyleBackColor = True
        '
        'btnFirst1
        '
        Me.btnFirst1.Image = CType(resources.GetObject("btnFirst1.Image"), System.Drawing.Image)
        Me.btnFirst1.Location = New System.Drawing.Point(12, 20)
        Me.btnFirst1.Name = "btnFirst1"
        Me.btnFirst1.Size = New System.Drawing.Size(36, 30)
        Me.btnFirst1.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.btnFirst1, "First")
        Me.btnFirst1.UseVisualStyleBackColor = True
        '
        'btnRollBack1
        '
        Me.btnRollBack1.Image = CType(resources.GetObject("btnRollBack1.Image"), System.Drawing.Image)
        Me.btnRollBack1.Location = New System.Drawing.Point(336, 20)
        Me.btnRollBack1.Name = "btnRollBack1"
        Me.btnRollBack1.Size = New System.Drawing.Size(36, 30)
        Me.btnRollBack1.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.btnRollBack1, "Cancel / Esc")
        Me.btnRollBack1.UseVisualStyleBackColor = True
        '
        'btnAdd1
        '
        Me.btnAdd1.Image = CType(resources.GetObject("btnAdd1.Image"), System.Drawing.Image)
        Me.btnAdd1.Location = New System.Drawing.Point(192, 20)
        Me.btnAdd1.Name = "btnAdd1"
        Me.btnAdd1.Size = New System.Drawing.Size(36, 30)
        Me.btnAdd1.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.btnAdd1, "Add / F2")
        Me.btnAdd1.UseVisualStyleBackColor = True
        '
        'btnUpdate1
        '
        Me.btnUpdate1.Image = CType(resources.GetObject("btnUpdate1.Image"), System.Drawing.Image)
        Me.btnUpdate1.Location = New System.Drawing.Point(228, 20)
        Me.btnUpdate1.Name = "btnUpdate1"
        Me.btnUpdate1.Size = New System.Drawing.Size(36, 30)
        Me.btnUpdate1.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.btnUpdate1, "Update / F3")
        Me.btnUpdate1.UseVisualStyleBackColor = True
        '
        'btnDel1
        '
        Me.btnDel1.Image = CType(resources.GetObject("btnDel1.Image"), System.Drawing.Image)
        Me.btnDel1.Location = New System.Drawing.Point(264, 20)
        Me.btnDel1.Name = "btnDel1"
        Me.btnDel1.Size = New System.Drawing.Size(36, 30)
        Me.btnDel1.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.btnDel1, "Delete / F4")
        Me.btnDel1.UseVisualStyleBackColor = True
        '
        'btnCommit1
        '
        Me.btnCommit1.Image = CType(resources.GetObject("btnCommit1.Image"), System.Drawing.Image)
        Me.btnCommit1.Location = New System.Drawing.Point(300, 20)
        Me.btnCommit1.Name = "btnCommit1"
        Me.btnCommit1.Size = New System.Drawing.Size(36, 30)
        Me.btnCommit1.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.btnCommit1, "Confirm / Enter")
        Me.btnCommit1.UseVisualStyleBackColor = True
        '
        'btnQuery1
        '
        Me.btnQuery1.Image = CType(resources.GetObject("btnQuery1.Image"), System.Drawing.Image)
        Me.btnQuery1.Location = New System.Drawing.Point(156, 20)
        Me.btnQuery1.Name = "btnQuery1"
        Me.btnQuery1.Size = New System.Drawing.Size(36, 30)
        Me.btnQuery1.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.btnQuery1, "Query / F1")
        Me.btnQuery1.UseVisualStyleBackColor = True
        '
        'btnTagHelp
        '
        Me.btnTagHelp.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTagHelp.ForeColor = System.Drawing.Color.Blue
        Me.btnTagHelp.Location = New System.Drawing.Point(113, 81)
        Me.btnTagHelp.Name = "btnTagHelp"
        Me.btnTagHelp.Size = New System.Drawing.Size(23, 23)
        Me.btnTagHelp.TabIndex = 165
        Me.btnTagHelp.Tag = "ByPass"
        Me.btnTagHelp.Text = "?"
        Me.ToolTip1.SetToolTip(Me.btnTagHelp, "More information of tag")
        Me.btnTagHelp.UseVisualStyleBackColor = True
        '
        'btnRollBack
        '
        Me.btnRollBack.Image = CType(resources.GetObject("btnRollBack.Image"), System.Drawing.Image)
        Me.btnRollBack.Location = New System.Drawing.Point(336, 12)
        Me.btnRollBack.Name = "btnRollBack"
        Me.btnRollBack.Size = New System.Drawing.Size(36, 30)
        Me.btnRollBack.TabIndex = 161
        Me.ToolTip1.SetToolTip(Me.btnRollBack, "Cancel / Esc")
        Me.btnRollBack.UseVisualStyleBackColor = True
        '
        'btnAdd
        '
        Me.btnAdd.Image = CType(resources.GetObject("btnAdd.Image"), System.Drawing.Image)
        Me.btnAdd.Location = New System.Drawing.Point(192, 12)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(36, 30)
        Me.btnAdd.TabIndex = 157
        Me.ToolTip1.SetToolTip(Me.btnAdd, "Add / F2")
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'btnUpdate
        '
        Me.btnUpdate.Image = CType(resources.GetObject("btnUpdate.Image"), System.Drawing.Image)
        Me.btnUpdate.Location = New System.Drawing.Point(228, 12)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(36, 30)
        Me.btnUpdate.TabIndex = 158
        Me.ToolTip1.SetToolTip(Me.btnUpdate, "Update / F3")
        Me.btnUpdate.UseVisualStyleBackColor = True
        '
        'btnDel
        '
        Me.btnDel.Image = CType(resources.GetObject("btnDel.Image"), System.Drawing.Image)
        Me.btnDel.Location = New System.Drawing.Point(264, 12)
        Me.btnDel.Name = "btnDel"
        Me.btnDel.Size = New System.Drawing.Size(36, 30)
        Me.btnDel.TabIndex = 159
        Me.ToolTip1.SetToolTip(Me.btnDel, "Delete / F4")
        Me.btnDel.UseVisualStyleBackColor = True
        '
        'btnCommit
        '
        Me.btnCommit.Image = CType(resources.GetObject("btnCommit.Image"), System.Drawing.Image)
        Me.btnCommit.Location = New System.Drawing.Point(300, 12)
        Me.btnCommit.Name = "btnCommit"
        Me.btnCommit.Size = New System.Drawing.Size(36, 30)
        Me.btnCommit.TabIndex = 160
        Me.ToolTip1.SetToolTip(Me.btnCommit, "Confirm / Enter")
        Me.btnCommit.UseVisualStyleBackColor = True
        '
        'btnQuery
        '
        Me.btnQuery.Image = CType(resources.GetObject("btnQuery.Image"), System.Drawing.Image)
        Me.btnQuery.Location = New System.Drawing.Point(156, 12)
        Me.btnQuery.Name = "btnQuery"
        Me.btnQuery.Size = New System.Drawing.Size(36, 30)
        Me.btnQuery.TabIndex = 156
        Me.ToolTip1.SetToolTip(Me.btnQuery, "Query / F1")
        Me.btnQuery.UseVisualStyleBackColor = True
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
        'lblDataR6
        '
        Me.lblDataR6.BackColor = System.Drawing.Color.White
        Me.lblDataR6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataR6.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblDataR6.Location = New System.Drawing.Point(61, 8)
        Me.lblDataR6.Name = "lblDataR6"
        Me.lblDataR6.Size = New System.Drawing.Size(45, 15)
        Me.lblDataR6.TabIndex = 139
        Me.lblDataR6.Text = "AM250"
        Me.lblDataR6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDataR4
        '
        Me.lblDataR4.BackColor = System.Drawing.Color.White
        Me.lblDataR4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataR4.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblDataR4.Location = New System.Drawing.Point(61, 8)
        Me.lblDataR4.Name = "lblDataR4"
        Me.lblDataR4.Size = New System.Drawing.Size(45, 15)
        Me.lblDataR4.TabIndex = 139
        Me.lblDataR4.Text = "AM250"
        Me.lblDataR4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDataR2
        '
        Me.lblDataR2.BackColor = System.Drawing.Color.White
        Me.lblDataR2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataR2.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblDataR2.Location = New System.Drawing.Point(61, 8)
        Me.lblDataR2.Name = "lblDataR2"
        Me.lblDataR2.Size = New System.Drawing.Size(45, 15)
        Me.lblDataR2.TabIndex = 139
        Me.lblDataR2.Text = "AM250"
        Me.lblDataR2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDataR7
        '
        Me.lblDataR7.BackColor = System.Drawing.Color.White
        Me.lblDataR7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataR7.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblDataR7.Location = New System.Drawing.Point(61, 8)
        Me.lblDataR7.Name = "lblDataR7"
        Me.lblDataR7.Size = New System.Drawing.Size(45, 15)
        Me.lblDataR7.TabIndex = 139
        Me.lblDataR7.Text = "AM250"
        Me.lblDataR7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDataR5
        '
        Me.lblDataR5.BackColor = System.Drawing.Color.White
        Me.lblDataR5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataR5.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblDataR5.Location = New System.Drawing.Point(61, 8)
        Me.lblDataR5.Name = "lblDataR5"
        Me.lblDataR5.Size = New System.Drawing.Size(45, 15)
        Me.lblDataR5.TabIndex = 139
        Me.lblDataR5.Text = "AM250"
        Me.lblDataR5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDataR3
        '
        Me.lblDataR3.BackColor = System.Drawing.Color.White
        Me.lblDataR3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataR3.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblDataR3.Location = New System.Drawing.Point(61, 8)
        Me.lblDataR3.Name = "lblDataR3"
        Me.lblDataR3.Size = New System.Drawing.Size(45, 15)
        Me.lblDataR3.TabIndex = 139
        Me.lblDataR3.Text = "AM250"
        Me.lblDataR3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDataR1
        '
        Me.lblDataR1.BackColor = System.Drawing.Color.White
        Me.lblDataR1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataR1.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblDataR1.Location = New System.Drawing.Point(57, 8)
        Me.lblDataR1.Name = "lblDataR1"
        Me.lblDataR1.Size = New System.Drawing.Size(42, 15)
        Me.lblDataR1.TabIndex = 139
        Me.lblDataR1.Text = "AM250"
        Me.lblDataR1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusPolling, Me.StatusMessage, Me.ProgressBar1, Me.Status2})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 654)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1179, 28)
        Me.StatusStrip1.TabIndex = 17
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'StatusPolling
        '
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
        '
        'StatusMessage
        '
        Me.StatusMessage.AutoSize = False
        Me.StatusMessage.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.StatusMessage.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.StatusMessage.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusMessage.ForeColor = System.Drawing.Color.Blue
        Me.StatusMessage.Name = "StatusMessage"
        Me.StatusMessage.Size = New System.Drawing.Size(200, 23)
        Me.StatusMessage.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Maximum = 31
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(200, 22)
        '
        'Status2
        '
        Me.Status2.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.Status2.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.Status2.ForeColor = System.Drawing.Color.Blue
        Me.Status2.Name = "Status2"
        Me.Status2.Size = New System.Drawing.Size(562, 23)
        Me.Status2.Spring = True
        Me.Status2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Timer1
        '
        Me.Timer1.Interval = 1
        '
        'SSTabMain
        '
        Me.SSTabMain.Controls.Add(Me.TabController)
        Me.SSTabMain.Controls.Add(Me.TabDatabase)
        Me.SSTabMain.Controls.Add(Me.TabHistTrend)
        Me.SSTabMain.Controls.Add(Me.TabRTTrend)
        Me.SSTabMain.Location = New System.Drawing.Point(7, 7)
        Me.SSTabMain.Name = "SSTabMain"
        Me.SSTabMain.SelectedIndex = 0
        Me.SSTabMain.Size = New System.Drawing.Size(1205, 644)
        Me.SSTabMain.TabIndex = 90
        '
        'TabController
        '
        Me.TabController.BackColor = System.Drawing.Color.LightGray
        Me.TabController.Controls.Add(Me.SSTabController)
    End Sub

End Class
