Partial Class AnalogOutputForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AnalogOutputForm))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        lblAQ1PR.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        TabABA.BackColor = System.Drawing.SystemColors.Control
        TabABA.Controls.Add(Me.cmdAQ3ABA)
        TabABA.Controls.Add(Me.cmdAQ2ABA)
        TabABA.Controls.Add(Me.cmdAQ1ABA)
        TabABA.Controls.Add(Me.cmdAQ0ABA)
        TabABA.Controls.Add(Me.txtAQ3ABA)
        TabABA.Controls.Add(Me.txtAQ2ABA)
        TabABA.Controls.Add(Me.txtAQ1ABA)
        TabABA.Controls.Add(Me.txtAQ0ABA)
        TabABA.Controls.Add(Me.SectionALabel2)
        TabABA.Controls.Add(Me.SectionALabel3)
        TabABA.Controls.Add(Me.SectionALabel0)
        TabABA.Controls.Add(Me.SectionALabel1)
        TabABA.Location = New System.Drawing.Point(4, 22)
        TabABA.Name = "TabABA"
        TabABA.Size = New System.Drawing.Size(698, 58)
        TabABA.TabIndex = 3
        TabABA.Text = "AB-Phase Amplitude"
        cmdAQ3ABA.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmdAQ3ABA.Location = New System.Drawing.Point(371, 29)
        cmdAQ3ABA.Margin = New System.Windows.Forms.Padding(2)
        cmdAQ3ABA.Name = "cmdAQ3ABA"
        cmdAQ3ABA.Size = New System.Drawing.Size(21, 21)
        cmdAQ3ABA.TabIndex = 107
        cmdAQ3ABA.Text = ".."
        cmdAQ3ABA.UseVisualStyleBackColor = True
        cmdAQ2ABA.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmdAQ2ABA.Location = New System.Drawing.Point(171, 29)
        cmdAQ2ABA.Margin = New System.Windows.Forms.Padding(2)
        cmdAQ2ABA.Name = "cmdAQ2ABA"
        cmdAQ2ABA.Size = New System.Drawing.Size(21, 21)
        cmdAQ2ABA.TabIndex = 105
        cmdAQ2ABA.Text = ".."
        cmdAQ2ABA.UseVisualStyleBackColor = True
        cmdAQ1ABA.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmdAQ1ABA.Location = New System.Drawing.Point(371, 7)
        cmdAQ1ABA.Margin = New System.Windows.Forms.Padding(2)
        cmdAQ1ABA.Name = "cmdAQ1ABA"
        cmdAQ1ABA.Size = New System.Drawing.Size(21, 21)
        cmdAQ1ABA.TabIndex = 103
        cmdAQ1ABA.Text = ".."
        cmdAQ1ABA.UseVisualStyleBackColor = True
        cmdAQ0ABA.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmdAQ0ABA.Location = New System.Drawing.Point(171, 7)
        cmdAQ0ABA.Margin = New System.Windows.Forms.Padding(2)
        cmdAQ0ABA.Name = "cmdAQ0ABA"
        cmdAQ0ABA.Size = New System.Drawing.Size(21, 21)
        cmdAQ0ABA.TabIndex = 101
        cmdAQ0ABA.Text = ".."
        cmdAQ0ABA.UseVisualStyleBackColor = True
        txtAQ3ABA.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtAQ3ABA.Location = New System.Drawing.Point(316, 29)
        txtAQ3ABA.Margin = New System.Windows.Forms.Padding(2)
        txtAQ3ABA.MaxLength = 4
        txtAQ3ABA.Name = "txtAQ3ABA"
        txtAQ3ABA.ReadOnly = True
        txtAQ3ABA.Size = New System.Drawing.Size(54, 21)
        txtAQ3ABA.TabIndex = 106
        ToolTip1.SetToolTip(Me.txtAQ3ABA, "0 ~ 4000")
        txtAQ2ABA.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtAQ2ABA.Location = New System.Drawing.Point(116, 29)
        txtAQ2ABA.Margin = New System.Windows.Forms.Padding(2)
        txtAQ2ABA.MaxLength = 4
        txtAQ2ABA.Name = "txtAQ2ABA"
        txtAQ2ABA.ReadOnly = True
        txtAQ2ABA.Size = New System.Drawing.Size(54, 21)
        txtAQ2ABA.TabIndex = 104
        ToolTip1.SetToolTip(Me.txtAQ2ABA, "0 ~ 4000")
        txtAQ1ABA.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtAQ1ABA.Location = New System.Drawing.Point(316, 7)
        txtAQ1ABA.Margin = New System.Windows.Forms.Padding(2)
        txtAQ1ABA.MaxLength = 4
        txtAQ1ABA.Name = "txtAQ1ABA"
        txtAQ1ABA.ReadOnly = True
        txtAQ1ABA.Size = New System.Drawing.Size(54, 21)
        txtAQ1ABA.TabIndex = 102
        ToolTip1.SetToolTip(Me.txtAQ1ABA, "0 ~ 4000")
        txtAQ0ABA.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtAQ0ABA.Location = New System.Drawing.Point(116, 7)
        txtAQ0ABA.Margin = New System.Windows.Forms.Padding(2)
        txtAQ0ABA.MaxLength = 4
        txtAQ0ABA.Name = "txtAQ0ABA"
        txtAQ0ABA.ReadOnly = True
        txtAQ0ABA.Size = New System.Drawing.Size(54, 21)
        txtAQ0ABA.TabIndex = 100
        ToolTip1.SetToolTip(Me.txtAQ0ABA, "0 ~ 4000")
        SectionALabel2.Font = New System.Drawing.Font("Arial", 8.25!)
        SectionALabel2.Location = New System.Drawing.Point(50, 32)
        SectionALabel2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        SectionALabel2.Name = "SectionALabel2"
        SectionALabel2.Size = New System.Drawing.Size(65, 14)
        SectionALabel2.TabIndex = 249
        SectionALabel2.Text = "AB-Phase 2"
        SectionALabel2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        SectionALabel3.Font = New System.Drawing.Font("Arial", 8.25!)
        SectionALabel3.Location = New System.Drawing.Point(250, 32)
        SectionALabel3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        SectionALabel3.Name = "SectionALabel3"
        SectionALabel3.Size = New System.Drawing.Size(65, 14)
        SectionALabel3.TabIndex = 248
        SectionALabel3.Text = "AB-Phase 3"
        SectionALabel3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        SectionALabel0.Font = New System.Drawing.Font("Arial", 8.25!)
        SectionALabel0.Location = New System.Drawing.Point(50, 10)
        SectionALabel0.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        SectionALabel0.Name = "SectionALabel0"
        SectionALabel0.Size = New System.Drawing.Size(65, 14)
        SectionALabel0.TabIndex = 247
        SectionALabel0.Text = "AB-Phase 0"
        SectionALabel0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        SectionALabel1.Font = New System.Drawing.Font("Arial", 8.25!)
        SectionALabel1.Location = New System.Drawing.Point(250, 10)
        SectionALabel1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        SectionALabel1.Name = "SectionALabel1"
        SectionALabel1.Size = New System.Drawing.Size(65, 14)
        SectionALabel1.TabIndex = 246
        SectionALabel1.Text = "AB-Phase 1"
        SectionALabel1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        TabABF.BackColor = System.Drawing.SystemColors.Control
        TabABF.Controls.Add(Me.AqAbfButton3)
        TabABF.Controls.Add(Me.AqAbfButton2)
        TabABF.Controls.Add(Me.AqAbfButton1)
        TabABF.Controls.Add(Me.AqAbfButton0)
        TabABF.Controls.Add(Me.txtAQ3ABF)
        TabABF.Controls.Add(Me.txtAQ2ABF)
        TabABF.Controls.Add(Me.txtAQ1ABF)
        TabABF.Controls.Add(Me.txtAQ0ABF)
        TabABF.Controls.Add(Me.SectionFLabel2)
        TabABF.Controls.Add(Me.SectionFLabel3)
        TabABF.Controls.Add(Me.SectionFLabel0)
        TabABF.Controls.Add(Me.SectionFLabel1)
        TabABF.Location = New System.Drawing.Point(4, 22)
        TabABF.Name = "TabABF"
        TabABF.Size = New System.Drawing.Size(698, 58)
        TabABF.TabIndex = 4
        TabABF.Text = "AB-Phase Frequency"
        AqAbfButton3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        AqAbfButton3.Location = New System.Drawing.Point(371, 29)
        AqAbfButton3.Margin = New System.Windows.Forms.Padding(2)
        AqAbfButton3.Name = "AqAbfButton3"
        AqAbfButton3.Size = New System.Drawing.Size(21, 21)
        AqAbfButton3.TabIndex = 107
        AqAbfButton3.Text = ".."
        AqAbfButton3.UseVisualStyleBackColor = True
        AqAbfButton2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        AqAbfButton2.Location = New System.Drawing.Point(171, 29)
        AqAbfButton2.Margin = New System.Windows.Forms.Padding(2)
        AqAbfButton2.Name = "AqAbfButton2"
        AqAbfButton2.Size = New System.Drawing.Size(21, 21)
        AqAbfButton2.TabIndex = 105
        AqAbfButton2.Text = ".."
        AqAbfButton2.UseVisualStyleBackColor = True
        AqAbfButton1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        AqAbfButton1.Location = New System.Drawing.Point(371, 7)
        AqAbfButton1.Margin = New System.Windows.Forms.Padding(2)
        AqAbfButton1.Name = "AqAbfButton1"
        AqAbfButton1.Size = New System.Drawing.Size(21, 21)
        AqAbfButton1.TabIndex = 103
        AqAbfButton1.Text = ".."
        AqAbfButton1.UseVisualStyleBackColor = True
        AqAbfButton0.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        AqAbfButton0.Location = New System.Drawing.Point(171, 7)
        AqAbfButton0.Margin = New System.Windows.Forms.Padding(2)
        AqAbfButton0.Name = "AqAbfButton0"
        AqAbfButton0.Size = New System.Drawing.Size(21, 21)
        AqAbfButton0.TabIndex = 101
        AqAbfButton0.Text = ".."
        AqAbfButton0.UseVisualStyleBackColor = True
        txtAQ3ABF.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtAQ3ABF.Location = New System.Drawing.Point(316, 29)
        txtAQ3ABF.Margin = New System.Windows.Forms.Padding(2)
        txtAQ3ABF.MaxLength = 5
        txtAQ3ABF.Name = "txtAQ3ABF"
        txtAQ3ABF.ReadOnly = True
        txtAQ3ABF.Size = New System.Drawing.Size(54, 21)
        txtAQ3ABF.TabIndex = 106
        ToolTip1.SetToolTip(Me.txtAQ3ABF, "10 ~ 10000")
        txtAQ2ABF.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtAQ2ABF.Location = New System.Drawing.Point(116, 29)
        txtAQ2ABF.Margin = New System.Windows.Forms.Padding(2)
        txtAQ2ABF.MaxLength = 5
        txtAQ2ABF.Name = "txtAQ2ABF"
        txtAQ2ABF.ReadOnly = True
        txtAQ2ABF.Size = New System.Drawing.Size(54, 21)
        txtAQ2ABF.TabIndex = 104
        ToolTip1.SetToolTip(Me.txtAQ2ABF, "10 ~ 10000")
        txtAQ1ABF.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtAQ1ABF.Location = New System.Drawing.Point(316, 7)
        txtAQ1ABF.Margin = New System.Windows.Forms.Padding(2)
        txtAQ1ABF.MaxLength = 5
        txtAQ1ABF.Name = "txtAQ1ABF"
        txtAQ1ABF.ReadOnly = True
        txtAQ1ABF.Size = New System.Drawing.Size(54, 21)
        txtAQ1ABF.TabIndex = 102
        ToolTip1.SetToolTip(Me.txtAQ1ABF, "10 ~ 10000")
        txtAQ0ABF.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtAQ0ABF.Location = New System.Drawing.Point(116, 7)
        txtAQ0ABF.Margin = New System.Windows.Forms.Padding(2)
        txtAQ0ABF.MaxLength = 5
        txtAQ0ABF.Name = "txtAQ0ABF"
        txtAQ0ABF.ReadOnly = True
        txtAQ0ABF.Size = New System.Drawing.Size(54, 21)
        txtAQ0ABF.TabIndex = 100
        ToolTip1.SetToolTip(Me.txtAQ0ABF, "10 ~ 10000")
        SectionFLabel2.Font = New System.Drawing.Font("Arial", 8.25!)
        SectionFLabel2.Location = New System.Drawing.Point(50, 32)
        SectionFLabel2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        SectionFLabel2.Name = "SectionFLabel2"
        SectionFLabel2.Size = New System.Drawing.Size(65, 14)
        SectionFLabel2.TabIndex = 265
        SectionFLabel2.Text = "AB-Phase 2"
        SectionFLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        SectionFLabel3.Font = New System.Drawing.Font("Arial", 8.25!)
        SectionFLabel3.Location = New System.Drawing.Point(250, 32)
        SectionFLabel3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        SectionFLabel3.Name = "SectionFLabel3"
        SectionFLabel3.Size = New System.Drawing.Size(65, 14)
        SectionFLabel3.TabIndex = 264
        SectionFLabel3.Text = "AB-Phase 3"
        SectionFLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        SectionFLabel0.Font = New System.Drawing.Font("Arial", 8.25!)
        SectionFLabel0.Location = New System.Drawing.Point(50, 10)
        SectionFLabel0.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        SectionFLabel0.Name = "SectionFLabel0"
        SectionFLabel0.Size = New System.Drawing.Size(65, 14)
        SectionFLabel0.TabIndex = 263
        SectionFLabel0.Text = "AB-Phase 0"
        SectionFLabel0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        SectionFLabel1.Font = New System.Drawing.Font("Arial", 8.25!)
        SectionFLabel1.Location = New System.Drawing.Point(250, 10)
        SectionFLabel1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        SectionFLabel1.Name = "SectionFLabel1"
        SectionFLabel1.Size = New System.Drawing.Size(65, 14)
        SectionFLabel1.TabIndex = 262
        SectionFLabel1.Text = "AB-Phase 1"
        SectionFLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        TabABD.BackColor = System.Drawing.SystemColors.Control
        TabABD.Controls.Add(Me.lblAQ3ABD)
        TabABD.Controls.Add(Me.lblAQ2ABD)
        TabABD.Controls.Add(Me.lblAQ1ABD)
        TabABD.Controls.Add(Me.lblAQ0ABD)
        TabABD.Controls.Add(Me.cmdDO0)
        TabABD.Controls.Add(Me.cmdDO1)
        TabABD.Controls.Add(Me.cmdDO2)
        TabABD.Controls.Add(Me.cmdDO3)
        TabABD.Location = New System.Drawing.Point(4, 22)
        TabABD.Name = "TabABD"
        TabABD.Size = New System.Drawing.Size(698, 58)
        TabABD.TabIndex = 6
        TabABD.Text = "AB-Phase Direction"
        lblAQ3ABD.Font = New System.Drawing.Font("Arial", 8.25!)
        lblAQ3ABD.Location = New System.Drawing.Point(431, 22)
        lblAQ3ABD.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        lblAQ3ABD.Name = "lblAQ3ABD"
        lblAQ3ABD.Size = New System.Drawing.Size(65, 14)
        lblAQ3ABD.TabIndex = 267
        lblAQ3ABD.Text = "AB-Phase 3"
        lblAQ3ABD.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        lblAQ2ABD.Font = New System.Drawing.Font("Arial", 8.25!)
        lblAQ2ABD.Location = New System.Drawing.Point(304, 22)
        lblAQ2ABD.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        lblAQ2ABD.Name = "lblAQ2ABD"
        lblAQ2ABD.Size = New System.Drawing.Size(65, 14)
        lblAQ2ABD.TabIndex = 266
        lblAQ2ABD.Text = "AB-Phase 2"
        lblAQ2ABD.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        lblAQ1ABD.Font = New System.Drawing.Font("Arial", 8.25!)
        lblAQ1ABD.Location = New System.Drawing.Point(177, 22)
        lblAQ1ABD.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        lblAQ1ABD.Name = "lblAQ1ABD"
        lblAQ1ABD.Size = New System.Drawing.Size(65, 14)
        lblAQ1ABD.TabIndex = 265
        lblAQ1ABD.Text = "AB-Phase 1"
        lblAQ1ABD.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        lblAQ0ABD.Font = New System.Drawing.Font("Arial", 8.25!)
        lblAQ0ABD.Location = New System.Drawing.Point(50, 22)
        lblAQ0ABD.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        lblAQ0ABD.Name = "lblAQ0ABD"
        lblAQ0ABD.Size = New System.Drawing.Size(65, 14)
        lblAQ0ABD.TabIndex = 264
        lblAQ0ABD.Text = "AB-Phase 0"
        lblAQ0ABD.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        cmdDO0.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmdDO0.Image = CType(resources.GetObject("cmdDO0.Image"), System.Drawing.Image)
        cmdDO0.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        cmdDO0.Location = New System.Drawing.Point(115, 11)
        cmdDO0.Margin = New System.Windows.Forms.Padding(2)
        cmdDO0.Name = "cmdDO0"
        cmdDO0.Size = New System.Drawing.Size(40, 37)
        cmdDO0.TabIndex = 43
        cmdDO0.Text = "CW"
        cmdDO0.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        cmdDO0.UseVisualStyleBackColor = True
        cmdDO1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmdDO1.Image = CType(resources.GetObject("cmdDO1.Image"), System.Drawing.Image)
        cmdDO1.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        cmdDO1.Location = New System.Drawing.Point(242, 11)
        cmdDO1.Margin = New System.Windows.Forms.Padding(2)
        cmdDO1.Name = "cmdDO1"
        cmdDO1.Size = New System.Drawing.Size(40, 37)
        cmdDO1.TabIndex = 42
        cmdDO1.Text = "CW"
        cmdDO1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        cmdDO1.UseVisualStyleBackColor = True
        cmdDO2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmdDO2.Image = CType(resources.GetObject("cmdDO2.Image"), System.Drawing.Image)
        cmdDO2.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        cmdDO2.Location = New System.Drawing.Point(369, 11)
        cmdDO2.Margin = New System.Windows.Forms.Padding(2)
        cmdDO2.Name = "cmdDO2"
        cmdDO2.Size = New System.Drawing.Size(40, 37)
        cmdDO2.TabIndex = 41
        cmdDO2.Text = "CW"
        cmdDO2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        cmdDO2.UseVisualStyleBackColor = True
        cmdDO3.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmdDO3.Image = CType(resources.GetObject("cmdDO3.Image"), System.Drawing.Image)
        cmdDO3.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        cmdDO3.Location = New System.Drawing.Point(496, 11)
        cmdDO3.Margin = New System.Windows.Forms.Padding(2)
        cmdDO3.Name = "cmdDO3"
        cmdDO3.Size = New System.Drawing.Size(40, 37)
        cmdDO3.TabIndex = 40
        cmdDO3.Text = "CW"
        cmdDO3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        cmdDO3.UseVisualStyleBackColor = True
        SSTabAnalog.Controls.Add(Me.TabAnalog1)
        SSTabAnalog.Controls.Add(Me.TabAnalog2)
        SSTabAnalog.Font = New System.Drawing.Font("Arial", 8.25!)
        SSTabAnalog.Location = New System.Drawing.Point(12, 387)
        SSTabAnalog.Name = "SSTabAnalog"
        SSTabAnalog.SelectedIndex = 0
        SSTabAnalog.Size = New System.Drawing.Size(706, 227)
        SSTabAnalog.TabIndex = 70
        TabAnalog1.BackColor = System.Drawing.SystemColors.Control
        TabAnalog1.Controls.Add(Me.GridAQ1)
        TabAnalog1.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TabAnalog1.Location = New System.Drawing.Point(4, 23)
        TabAnalog1.Name = "TabAnalog1"
        TabAnalog1.Padding = New System.Windows.Forms.Padding(3)
        TabAnalog1.Size = New System.Drawing.Size(698, 200)
        TabAnalog1.TabIndex = 0
        TabAnalog1.Text = "Analog Tab1"
        GridAQ1.AllowUserToAddRows = False
        GridAQ1.AllowUserToDeleteRows = False
        GridAQ1.AllowUserToResizeColumns = False
        GridAQ1.AllowUserToResizeRows = False
        GridAQ1.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        GridAQ1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        GridAQ1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        GridAQ1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.GridColumn1, Me.GridColumn2, Me.GridColumn3, Me.GridColumn4, Me.GridColumn5, Me.GridColumn6, Me.GridColumn7, Me.GridColumn8, Me.GridColumn9, Me.GridColumn10, Me.GridColumn11, Me.GridColumn12})
        GridAQ1.Location = New System.Drawing.Point(10, 8)
        GridAQ1.Name = "GridAQ1"
        GridAQ1.RowHeadersWidth = 60
        GridAQ1.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        GridAQ1.RowTemplate.Height = 20
        GridAQ1.RowTemplate.ReadOnly = True
        GridAQ1.ScrollBars = System.Windows.Forms.ScrollBars.None
        GridAQ1.Size = New System.Drawing.Size(582, 184)
        GridAQ1.TabIndex = 234
        ToolTip1.SetToolTip(Me.GridAQ1, "Modbus address")
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GridColumn1.DefaultCellStyle = DataGridViewCellStyle9
        GridColumn1.HeaderText = "40097"
        GridColumn1.Name = "GridColumn1"
        GridColumn1.ReadOnly = True
        GridColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        GridColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        GridColumn1.Width = 65
        DataGridViewCellStyle25.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GridColumn2.DefaultCellStyle = DataGridViewCellStyle25
        GridColumn2.HeaderText = "  "
        GridColumn2.Name = "GridColumn2"
        GridColumn2.ReadOnly = True
        GridColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        GridColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        GridColumn2.Width = 26
        DataGridViewCellStyle26.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GridColumn3.DefaultCellStyle = DataGridViewCellStyle26
        GridColumn3.HeaderText = "40113"
        GridColumn3.Name = "GridColumn3"
        GridColumn3.ReadOnly = True
        GridColumn3.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        GridColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        GridColumn3.Width = 65
        DataGridViewCellStyle27.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GridColumn4.DefaultCellStyle = DataGridViewCellStyle27
        GridColumn4.HeaderText = "  "
        GridColumn4.Name = "GridColumn4"
        GridColumn4.ReadOnly = True
        GridColumn4.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        GridColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        GridColumn4.Width = 26
        DataGridViewCellStyle28.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GridColumn5.DefaultCellStyle = DataGridViewCellStyle28
        GridColumn5.HeaderText = "40129"
        GridColumn5.Name = "GridColumn5"
        GridColumn5.ReadOnly = True
        GridColumn5.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        GridColumn5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        GridColumn5.Width = 65
        DataGridViewCellStyle29.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GridColumn6.DefaultCellStyle = DataGridViewCellStyle29
        GridColumn6.HeaderText = "  "
        GridColumn6.Name = "GridColumn6"
        GridColumn6.ReadOnly = True
        GridColumn6.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        GridColumn6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        GridColumn6.Width = 26
        DataGridViewCellStyle30.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GridColumn7.DefaultCellStyle = DataGridViewCellStyle30
        GridColumn7.HeaderText = "40145"
        GridColumn7.Name = "GridColumn7"
        GridColumn7.ReadOnly = True
        GridColumn7.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        GridColumn7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        GridColumn7.Width = 65
        DataGridViewCellStyle36.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GridColumn8.DefaultCellStyle = DataGridViewCellStyle36
        GridColumn8.HeaderText = "  "
        GridColumn8.Name = "GridColumn8"
        GridColumn8.ReadOnly = True
        GridColumn8.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        GridColumn8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        GridColumn8.Width = 26
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GridColumn9.DefaultCellStyle = DataGridViewCellStyle2
        GridColumn9.HeaderText = "40609"
        GridColumn9.Name = "GridColumn9"
        GridColumn9.ReadOnly = True
        GridColumn9.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        GridColumn9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        GridColumn9.Width = 65
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GridColumn10.DefaultCellStyle = DataGridViewCellStyle10
        GridColumn10.HeaderText = "  "
        GridColumn10.Name = "GridColumn10"
        GridColumn10.ReadOnly = True
        GridColumn10.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        GridColumn10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        GridColumn10.Width = 26
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Arial", 8.25!)
        GridColumn11.DefaultCellStyle = DataGridViewCellStyle18
        GridColumn11.HeaderText = "40641"
        GridColumn11.Name = "GridColumn11"
        GridColumn11.ReadOnly = True
        GridColumn11.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        GridColumn11.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        GridColumn11.Width = 65
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GridColumn12.DefaultCellStyle = DataGridViewCellStyle19
        GridColumn12.HeaderText = "  "
        GridColumn12.Name = "GridColumn12"
        GridColumn12.ReadOnly = True
        GridColumn12.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        GridColumn12.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        GridColumn12.Width = 26
        TabAnalog2.BackColor = System.Drawing.SystemColors.Control
        TabAnalog2.Controls.Add(Me.GridAQ2)
        TabAnalog2.Font = New System.Drawing.Font("Arial", 8.0!)
        TabAnalog2.Location = New System.Drawing.Point(4, 23)
        TabAnalog2.Name = "TabAnalog2"
        TabAnalog2.Padding = New System.Windows.Forms.Padding(3)
        TabAnalog2.Size = New System.Drawing.Size(698, 200)
        TabAnalog2.TabIndex = 1
        TabAnalog2.Text = "Analog Tab2"
        GridAQ2.AllowUserToAddRows = False
        GridAQ2.AllowUserToDeleteRows = False
        GridAQ2.AllowUserToResizeColumns = False
        GridAQ2.AllowUserToResizeRows = False
        GridAQ2.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 8.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        GridAQ2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        GridAQ2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        GridAQ2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column13, Me.Column14, Me.Column15, Me.Column16, Me.DataGridViewTextBoxColumn17, Me.DataGridViewTextBoxColumn18, Me.DataGridViewTextBoxColumn19, Me.DataGridViewTextBoxColumn20, Me.DataGridViewTextBoxColumn21, Me.DataGridViewTextBoxColumn22, Me.DataGridViewTextBoxColumn23, Me.DataGridViewTextBoxColumn24})
        GridAQ2.Location = New System.Drawing.Point(10, 8)
        GridAQ2.Name = "GridAQ2"
        GridAQ2.RowHeadersWidth = 60
        GridAQ2.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        GridAQ2.RowTemplate.Height = 20
        GridAQ2.RowTemplate.ReadOnly = True
        GridAQ2.ScrollBars = System.Windows.Forms.ScrollBars.None
        GridAQ2.Size = New System.Drawing.Size(530, 184)
        GridAQ2.TabIndex = 243
        ToolTip1.SetToolTip(Me.GridAQ2, "Modbus address")
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial", 8.25!)
        Column13.DefaultCellStyle = DataGridViewCellStyle4
        Column13.HeaderText = "40705"
        Column13.Name = "Column13"
        Column13.ReadOnly = True
        Column13.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Column13.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Column13.Width = 65
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Arial", 8.25!)
        Column14.DefaultCellStyle = DataGridViewCellStyle5
        Column14.HeaderText = "  "
        Column14.Name = "Column14"
        Column14.ReadOnly = True
        Column14.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Column14.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Column14.Visible = False
        Column14.Width = 5
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Arial", 8.25!)
        Column15.DefaultCellStyle = DataGridViewCellStyle11
        Column15.HeaderText = "40737"
        Column15.Name = "Column15"
        Column15.ReadOnly = True
        Column15.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Column15.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Column15.Width = 65
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Arial", 8.25!)
        Column16.DefaultCellStyle = DataGridViewCellStyle12
        Column16.HeaderText = " "
        Column16.Name = "Column16"
        Column16.ReadOnly = True
        Column16.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Column16.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Column16.Width = 26
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewTextBoxColumn17.DefaultCellStyle = DataGridViewCellStyle13
        DataGridViewTextBoxColumn17.HeaderText = "40801"
        DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        DataGridViewTextBoxColumn17.ReadOnly = True
        DataGridViewTextBoxColumn17.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        DataGridViewTextBoxColumn17.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        DataGridViewTextBoxColumn17.Width = 65
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewTextBoxColumn18.DefaultCellStyle = DataGridViewCellStyle14
        DataGridViewTextBoxColumn18.HeaderText = "  "
        DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        DataGridViewTextBoxColumn18.ReadOnly = True
        DataGridViewTextBoxColumn18.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        DataGridViewTextBoxColumn18.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        DataGridViewTextBoxColumn18.Visible = False
        DataGridViewTextBoxColumn18.Width = 5
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Arial", 8.25!)
        DataGridViewTextBoxColumn19.DefaultCellStyle = DataGridViewCellStyle15
        DataGridViewTextBoxColumn19.HeaderText = "40833"
        DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
        DataGridViewTextBoxColumn19.ReadOnly = True
        DataGridViewTextBoxColumn19.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        DataGridViewTextBoxColumn19.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        DataGridViewTextBoxColumn19.Width = 65
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Arial", 8.25!)
        DataGridViewTextBoxColumn20.DefaultCellStyle = DataGridViewCellStyle16
        DataGridViewTextBoxColumn20.HeaderText = " "
        DataGridViewTextBoxColumn20.Name = "DataGridViewTextBoxColumn20"
        DataGridViewTextBoxColumn20.ReadOnly = True
        DataGridViewTextBoxColumn20.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        DataGridViewTextBoxColumn20.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        DataGridViewTextBoxColumn20.Width = 26
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Arial", 8.25!)
        DataGridViewTextBoxColumn21.DefaultCellStyle = DataGridViewCellStyle17
        DataGridViewTextBoxColumn21.HeaderText = "40897"
        DataGridViewTextBoxColumn21.Name = "DataGridViewTextBoxColumn21"
        DataGridViewTextBoxColumn21.ReadOnly = True
        DataGridViewTextBoxColumn21.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        DataGridViewTextBoxColumn21.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        DataGridViewTextBoxColumn21.Width = 65
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Arial", 8.25!)
        DataGridViewTextBoxColumn22.DefaultCellStyle = DataGridViewCellStyle6
        DataGridViewTextBoxColumn22.HeaderText = " "
        DataGridViewTextBoxColumn22.Name = "DataGridViewTextBoxColumn22"
        DataGridViewTextBoxColumn22.ReadOnly = True
        DataGridViewTextBoxColumn22.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        DataGridViewTextBoxColumn22.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        DataGridViewTextBoxColumn22.Visible = False
        DataGridViewTextBoxColumn22.Width = 5
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Arial", 8.25!)
        DataGridViewTextBoxColumn23.DefaultCellStyle = DataGridViewCellStyle7
        DataGridViewTextBoxColumn23.HeaderText = "40929"
        DataGridViewTextBoxColumn23.Name = "DataGridViewTextBoxColumn23"
        DataGridViewTextBoxColumn23.ReadOnly = True
        DataGridViewTextBoxColumn23.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        DataGridViewTextBoxColumn23.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        DataGridViewTextBoxColumn23.Width = 65
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Arial", 8.25!)
        DataGridViewTextBoxColumn24.DefaultCellStyle = DataGridViewCellStyle8
        DataGridViewTextBoxColumn24.HeaderText = " "
        DataGridViewTextBoxColumn24.Name = "DataGridViewTextBoxColumn24"
        DataGridViewTextBoxColumn24.ReadOnly = True
        DataGridViewTextBoxColumn24.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        DataGridViewTextBoxColumn24.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        DataGridViewTextBoxColumn24.Width = 26
        VScrollBar1.LargeChange = 20
        VScrollBar1.Location = New System.Drawing.Point(738, 0)
        VScrollBar1.Maximum = 300
        VScrollBar1.Name = "VScrollBar1"
        VScrollBar1.Size = New System.Drawing.Size(17, 152)
        VScrollBar1.SmallChange = 10
        VScrollBar1.TabIndex = 66
        SSTabModule.Controls.Add(Me.TabCFS)
        SSTabModule.Controls.Add(Me.TabPOAO)
        SSTabModule.Controls.Add(Me.TabEnabled)
        SSTabModule.Controls.Add(Me.TabMisc)
        SSTabModule.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        SSTabModule.Location = New System.Drawing.Point(281, 8)
        SSTabModule.Margin = New System.Windows.Forms.Padding(2)
        SSTabModule.Name = "SSTabModule"
        SSTabModule.SelectedIndex = 0
        SSTabModule.Size = New System.Drawing.Size(437, 282)
        SSTabModule.TabIndex = 20
        TabCFS.BackColor = System.Drawing.SystemColors.Control
        TabCFS.Controls.Add(Me.lblDisabled)
        TabCFS.Controls.Add(Me.TabSubCFS)
        TabCFS.Controls.Add(Me.lblCFSsec)
        TabCFS.Controls.Add(Me.txtTimeoutCFS)
        TabCFS.Controls.Add(Me.lblTimeoutCFS)
        TabCFS.Controls.Add(Me.cmdUpdateCFS)
        TabCFS.Controls.Add(Me.cmdRestoreCFS)
        TabCFS.Location = New System.Drawing.Point(4, 23)
        TabCFS.Margin = New System.Windows.Forms.Padding(2)
        TabCFS.Name = "TabCFS"
        TabCFS.Padding = New System.Windows.Forms.Padding(2)
        TabCFS.Size = New System.Drawing.Size(429, 255)
        TabCFS.TabIndex = 0
        TabCFS.Text = "Comm. Fail Safe"
        lblDisabled.AutoSize = True
        lblDisabled.Font = New System.Drawing.Font("Arial", 8.25!)
        lblDisabled.ForeColor = System.Drawing.Color.Maroon
        lblDisabled.Location = New System.Drawing.Point(258, 168)
        lblDisabled.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        lblDisabled.Name = "lblDisabled"
        lblDisabled.Size = New System.Drawing.Size(63, 14)
        lblDisabled.TabIndex = 195
        lblDisabled.Text = "0 : Disabled"
        lblDisabled.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        TabSubCFS.Controls.Add(Me.TabAQCFS)
        TabSubCFS.Controls.Add(Me.TabPACFS)
        TabSubCFS.Controls.Add(Me.PfCfsTab)
        TabSubCFS.Controls.Add(Me.TabPRCFS)
        TabSubCFS.Controls.Add(Me.TabABACFS)
        TabSubCFS.Controls.Add(Me.TabABFCFS)
        TabSubCFS.Controls.Add(Me.TabABDCFS)
        TabSubCFS.Location = New System.Drawing.Point(10, 18)
        TabSubCFS.Name = "TabSubCFS"
        TabSubCFS.SelectedIndex = 0
        TabSubCFS.Size = New System.Drawing.Size(410, 130)
        TabSubCFS.TabIndex = 21
        TabAQCFS.BackColor = System.Drawing.SystemColors.Control
        TabAQCFS.Controls.Add(Me.txtAQ7CFS)
        TabAQCFS.Controls.Add(Me.txtAQ6CFS)
        TabAQCFS.Controls.Add(Me.txtAQ5CFS)
        TabAQCFS.Controls.Add(Me.txtAQ4CFS)
        TabAQCFS.Controls.Add(Me.txtAQ3CFS)
        TabAQCFS.Controls.Add(Me.txtAQ2CFS)
        TabAQCFS.Controls.Add(Me.txtAQ1CFS)
        TabAQCFS.Controls.Add(Me.txtAQ0CFS)
        TabAQCFS.Controls.Add(Me.AqCfsLabel6)
        TabAQCFS.Controls.Add(Me.AqCfsLabel7)
        TabAQCFS.Controls.Add(Me.AqCfsLabel4)
        TabAQCFS.Controls.Add(Me.AqCfsLabel5)
        TabAQCFS.Controls.Add(Me.AqCfsLabel2)
        TabAQCFS.Controls.Add(Me.AqCfsLabel3)
        TabAQCFS.Controls.Add(Me.AqCfsLabel0)
        TabAQCFS.Controls.Add(Me.AqCfsLabel1)
        TabAQCFS.Location = New System.Drawing.Point(4, 23)
        TabAQCFS.Name = "TabAQCFS"
        TabAQCFS.Padding = New System.Windows.Forms.Padding(3)
        TabAQCFS.Size = New System.Drawing.Size(402, 103)
        TabAQCFS.TabIndex = 0
        TabAQCFS.Text = " AQ "
        txtAQ7CFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtAQ7CFS.Location = New System.Drawing.Point(328, 50)
        txtAQ7CFS.Margin = New System.Windows.Forms.Padding(2)
        txtAQ7CFS.MaxLength = 4
        txtAQ7CFS.Name = "txtAQ7CFS"
        txtAQ7CFS.Size = New System.Drawing.Size(54, 21)
        txtAQ7CFS.TabIndex = 29
        ToolTip1.SetToolTip(Me.txtAQ7CFS, "0 ~ 4000")
        txtAQ6CFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtAQ6CFS.Location = New System.Drawing.Point(235, 50)
        txtAQ6CFS.Margin = New System.Windows.Forms.Padding(2)
        txtAQ6CFS.MaxLength = 4
        txtAQ6CFS.Name = "txtAQ6CFS"
        txtAQ6CFS.Size = New System.Drawing.Size(54, 21)
        txtAQ6CFS.TabIndex = 28
        ToolTip1.SetToolTip(Me.txtAQ6CFS, "0 ~ 4000")
        txtAQ5CFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    End Sub

End Class
