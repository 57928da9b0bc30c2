Partial Class ModuleSettingsForm4
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ModuleSettingsForm4))
        Me.cmdAQ2ABA.UseVisualStyleBackColor = True
        Me.cmdAQ1ABA.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAQ1ABA.Location = New System.Drawing.Point(358, 19)
        Me.cmdAQ1ABA.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdAQ1ABA.Name = "cmdAQ1ABA"
        Me.cmdAQ1ABA.Size = New System.Drawing.Size(21, 21)
        Me.cmdAQ1ABA.TabIndex = 103
        Me.cmdAQ1ABA.Text = ".."
        Me.cmdAQ1ABA.UseVisualStyleBackColor = True
        Me.cmdAQ0ABA.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAQ0ABA.Location = New System.Drawing.Point(171, 19)
        Me.cmdAQ0ABA.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdAQ0ABA.Name = "cmdAQ0ABA"
        Me.cmdAQ0ABA.Size = New System.Drawing.Size(21, 21)
        Me.cmdAQ0ABA.TabIndex = 101
        Me.cmdAQ0ABA.Text = ".."
        Me.cmdAQ0ABA.UseVisualStyleBackColor = True
        Me.Aq2AbaLabel.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Aq2AbaLabel.Location = New System.Drawing.Point(425, 22)
        Me.Aq2AbaLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Aq2AbaLabel.Name = "lblAQ2ABA"
        Me.Aq2AbaLabel.Size = New System.Drawing.Size(65, 14)
        Me.Aq2AbaLabel.TabIndex = 249
        Me.Aq2AbaLabel.Text = "AB-Phase 2"
        Me.Aq2AbaLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Aq0AbaLabel.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Aq0AbaLabel.Location = New System.Drawing.Point(50, 22)
        Me.Aq0AbaLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Aq0AbaLabel.Name = "lblAQ0ABA"
        Me.Aq0AbaLabel.Size = New System.Drawing.Size(65, 14)
        Me.Aq0AbaLabel.TabIndex = 247
        Me.Aq0AbaLabel.Text = "AB-Phase 0"
        Me.Aq0AbaLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Aq1AbaLabel.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Aq1AbaLabel.Location = New System.Drawing.Point(237, 22)
        Me.Aq1AbaLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Aq1AbaLabel.Name = "lblAQ1ABA"
        Me.Aq1AbaLabel.Size = New System.Drawing.Size(65, 14)
        Me.Aq1AbaLabel.TabIndex = 246
        Me.Aq1AbaLabel.Text = "AB-Phase 1"
        Me.Aq1AbaLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TabABF.BackColor = System.Drawing.SystemColors.Control
        Me.TabABF.Controls.Add(Me.Aq2AbfButton)
        Me.TabABF.Controls.Add(Me.Aq1AbfButton)
        Me.TabABF.Controls.Add(Me.Aq0AbfButton)
        Me.TabABF.Controls.Add(Me.txtAQ2ABF)
        Me.TabABF.Controls.Add(Me.txtAQ1ABF)
        Me.TabABF.Controls.Add(Me.txtAQ0ABF)
        Me.TabABF.Controls.Add(Me.Aq2AbfLabel)
        Me.TabABF.Controls.Add(Me.Aq0AbfLabel)
        Me.TabABF.Controls.Add(Me.Aq1AbfLabel)
        Me.TabABF.Location = New System.Drawing.Point(4, 22)
        Me.TabABF.Name = "TabABF"
        Me.TabABF.Size = New System.Drawing.Size(698, 58)
        Me.TabABF.TabIndex = 4
        Me.TabABF.Text = "AB-Phase Frequency"
        Me.Aq2AbfButton.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Aq2AbfButton.Location = New System.Drawing.Point(546, 19)
        Me.Aq2AbfButton.Margin = New System.Windows.Forms.Padding(2)
        Me.Aq2AbfButton.Name = "cmdAQ2ABF"
        Me.Aq2AbfButton.Size = New System.Drawing.Size(21, 21)
        Me.Aq2AbfButton.TabIndex = 105
        Me.Aq2AbfButton.Text = ".."
        Me.Aq2AbfButton.UseVisualStyleBackColor = True
        Me.Aq1AbfButton.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Aq1AbfButton.Location = New System.Drawing.Point(358, 19)
        Me.Aq1AbfButton.Margin = New System.Windows.Forms.Padding(2)
        Me.Aq1AbfButton.Name = "cmdAQ1ABF"
        Me.Aq1AbfButton.Size = New System.Drawing.Size(21, 21)
        Me.Aq1AbfButton.TabIndex = 103
        Me.Aq1AbfButton.Text = ".."
        Me.Aq1AbfButton.UseVisualStyleBackColor = True
        Me.Aq0AbfButton.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Aq0AbfButton.Location = New System.Drawing.Point(171, 19)
        Me.Aq0AbfButton.Margin = New System.Windows.Forms.Padding(2)
        Me.Aq0AbfButton.Name = "cmdAQ0ABF"
        Me.Aq0AbfButton.Size = New System.Drawing.Size(21, 21)
        Me.Aq0AbfButton.TabIndex = 101
        Me.Aq0AbfButton.Text = ".."
        Me.Aq0AbfButton.UseVisualStyleBackColor = True
        Me.Aq2AbfLabel.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Aq2AbfLabel.Location = New System.Drawing.Point(425, 22)
        Me.Aq2AbfLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Aq2AbfLabel.Name = "lblAQ2ABF"
        Me.Aq2AbfLabel.Size = New System.Drawing.Size(65, 14)
        Me.Aq2AbfLabel.TabIndex = 265
        Me.Aq2AbfLabel.Text = "AB-Phase 2"
        Me.Aq2AbfLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Aq0AbfLabel.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Aq0AbfLabel.Location = New System.Drawing.Point(50, 22)
        Me.Aq0AbfLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Aq0AbfLabel.Name = "lblAQ0ABF"
        Me.Aq0AbfLabel.Size = New System.Drawing.Size(65, 14)
        Me.Aq0AbfLabel.TabIndex = 263
        Me.Aq0AbfLabel.Text = "AB-Phase 0"
        Me.Aq0AbfLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Aq1AbfLabel.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Aq1AbfLabel.Location = New System.Drawing.Point(237, 22)
        Me.Aq1AbfLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Aq1AbfLabel.Name = "lblAQ1ABF"
        Me.Aq1AbfLabel.Size = New System.Drawing.Size(65, 14)
        Me.Aq1AbfLabel.TabIndex = 262
        Me.Aq1AbfLabel.Text = "AB-Phase 1"
        Me.Aq1AbfLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TabABD.BackColor = System.Drawing.SystemColors.Control
        Me.TabABD.Controls.Add(Me.lblAQ2ABD)
        Me.TabABD.Controls.Add(Me.lblAQ1ABD)
        Me.TabABD.Controls.Add(Me.lblAQ0ABD)
        Me.TabABD.Controls.Add(Me.cmdDO0)
        Me.TabABD.Controls.Add(Me.cmdDO1)
        Me.TabABD.Controls.Add(Me.cmdDO2)
        Me.TabABD.Location = New System.Drawing.Point(4, 22)
        Me.TabABD.Name = "TabABD"
        Me.TabABD.Size = New System.Drawing.Size(698, 58)
        Me.TabABD.TabIndex = 6
        Me.TabABD.Text = "AB-Phase Direction"
        Me.lblAQ2ABD.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ2ABD.Location = New System.Drawing.Point(304, 22)
        Me.lblAQ2ABD.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ2ABD.Name = "lblAQ2ABD"
        Me.lblAQ2ABD.Size = New System.Drawing.Size(65, 14)
        Me.lblAQ2ABD.TabIndex = 272
        Me.lblAQ2ABD.Text = "AB-Phase 2"
        Me.lblAQ2ABD.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblAQ1ABD.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ1ABD.Location = New System.Drawing.Point(177, 22)
        Me.lblAQ1ABD.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ1ABD.Name = "lblAQ1ABD"
        Me.lblAQ1ABD.Size = New System.Drawing.Size(65, 14)
        Me.lblAQ1ABD.TabIndex = 271
        Me.lblAQ1ABD.Text = "AB-Phase 1"
        Me.lblAQ1ABD.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblAQ0ABD.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ0ABD.Location = New System.Drawing.Point(50, 22)
        Me.lblAQ0ABD.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ0ABD.Name = "lblAQ0ABD"
        Me.lblAQ0ABD.Size = New System.Drawing.Size(65, 14)
        Me.lblAQ0ABD.TabIndex = 270
        Me.lblAQ0ABD.Text = "AB-Phase 0"
        Me.lblAQ0ABD.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdDO0.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDO0.Image = CType(resources.GetObject("cmdDO0.Image"), System.Drawing.Image)
        Me.cmdDO0.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdDO0.Location = New System.Drawing.Point(115, 11)
        Me.cmdDO0.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdDO0.Name = "cmdDO0"
        Me.cmdDO0.Size = New System.Drawing.Size(40, 37)
        Me.cmdDO0.TabIndex = 269
        Me.cmdDO0.Text = "CW"
        Me.cmdDO0.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdDO0.UseVisualStyleBackColor = True
        Me.cmdDO1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDO1.Image = CType(resources.GetObject("cmdDO1.Image"), System.Drawing.Image)
        Me.cmdDO1.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdDO1.Location = New System.Drawing.Point(242, 11)
        Me.cmdDO1.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdDO1.Name = "cmdDO1"
        Me.cmdDO1.Size = New System.Drawing.Size(40, 37)
        Me.cmdDO1.TabIndex = 268
        Me.cmdDO1.Text = "CW"
        Me.cmdDO1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdDO1.UseVisualStyleBackColor = True
        Me.cmdDO2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDO2.Image = CType(resources.GetObject("cmdDO2.Image"), System.Drawing.Image)
        Me.cmdDO2.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdDO2.Location = New System.Drawing.Point(369, 11)
        Me.cmdDO2.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdDO2.Name = "cmdDO2"
        Me.cmdDO2.Size = New System.Drawing.Size(40, 37)
        Me.cmdDO2.TabIndex = 267
        Me.cmdDO2.Text = "CW"
        Me.cmdDO2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdDO2.UseVisualStyleBackColor = True
        Me.SSTabAnalog.Controls.Add(Me.TabAnalog1)
        Me.SSTabAnalog.Controls.Add(Me.TabAnalog2)
        Me.SSTabAnalog.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.SSTabAnalog.Location = New System.Drawing.Point(12, 387)
        Me.SSTabAnalog.Name = "SSTabAnalog"
        Me.SSTabAnalog.SelectedIndex = 0
        Me.SSTabAnalog.Size = New System.Drawing.Size(706, 187)
        Me.SSTabAnalog.TabIndex = 70
        Me.TabAnalog1.BackColor = System.Drawing.SystemColors.Control
        Me.TabAnalog1.Controls.Add(Me.GridAQ1)
        Me.TabAnalog1.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabAnalog1.Location = New System.Drawing.Point(4, 23)
        Me.TabAnalog1.Name = "TabAnalog1"
        Me.TabAnalog1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabAnalog1.Size = New System.Drawing.Size(698, 160)
        Me.TabAnalog1.TabIndex = 0
        Me.TabAnalog1.Text = "Analog Tab1"
        Me.TabAnalog2.BackColor = System.Drawing.SystemColors.Control
        Me.TabAnalog2.Controls.Add(Me.GridAQ2)
        Me.TabAnalog2.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.TabAnalog2.Location = New System.Drawing.Point(4, 23)
        Me.TabAnalog2.Name = "TabAnalog2"
        Me.TabAnalog2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabAnalog2.Size = New System.Drawing.Size(698, 160)
        Me.TabAnalog2.TabIndex = 1
        Me.TabAnalog2.Text = "Analog Tab2"
        Me.VScrollBar1.LargeChange = 20
        Me.VScrollBar1.Location = New System.Drawing.Point(738, 0)
        Me.VScrollBar1.Maximum = 300
        Me.VScrollBar1.Name = "VScrollBar1"
        Me.VScrollBar1.Size = New System.Drawing.Size(17, 152)
        Me.VScrollBar1.SmallChange = 10
        Me.VScrollBar1.TabIndex = 66
        Me.SSTabModule.Controls.Add(Me.TabCFS)
        Me.SSTabModule.Controls.Add(Me.TabPOAO)
        Me.SSTabModule.Controls.Add(Me.TabTypeCode)
        Me.SSTabModule.Controls.Add(Me.TabEnabled)
        Me.SSTabModule.Controls.Add(Me.TabMisc)
        Me.SSTabModule.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTabModule.Location = New System.Drawing.Point(281, 8)
        Me.SSTabModule.Margin = New System.Windows.Forms.Padding(2)
        Me.SSTabModule.Name = "SSTabModule"
        Me.SSTabModule.SelectedIndex = 0
        Me.SSTabModule.Size = New System.Drawing.Size(437, 282)
        Me.SSTabModule.TabIndex = 20
        Me.TabCFS.BackColor = System.Drawing.SystemColors.Control
        Me.TabCFS.Controls.Add(Me.lblDisabled)
        Me.TabCFS.Controls.Add(Me.TabSubCFS)
        Me.TabCFS.Controls.Add(Me.lblCFSsec)
        Me.TabCFS.Controls.Add(Me.txtTimeoutCFS)
        Me.TabCFS.Controls.Add(Me.lblTimeoutCFS)
        Me.TabCFS.Controls.Add(Me.cmdUpdateCFS)
        Me.TabCFS.Controls.Add(Me.cmdRestoreCFS)
        Me.TabCFS.Location = New System.Drawing.Point(4, 23)
        Me.TabCFS.Margin = New System.Windows.Forms.Padding(2)
        Me.TabCFS.Name = "TabCFS"
        Me.TabCFS.Padding = New System.Windows.Forms.Padding(2)
        Me.TabCFS.Size = New System.Drawing.Size(429, 255)
        Me.TabCFS.TabIndex = 0
        Me.TabCFS.Text = "Comm. Fail Safe"
        Me.lblDisabled.AutoSize = True
        Me.lblDisabled.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblDisabled.ForeColor = System.Drawing.Color.Maroon
        Me.lblDisabled.Location = New System.Drawing.Point(258, 168)
        Me.lblDisabled.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblDisabled.Name = "lblDisabled"
        Me.lblDisabled.Size = New System.Drawing.Size(63, 14)
        Me.lblDisabled.TabIndex = 194
        Me.lblDisabled.Text = "0 : Disabled"
        Me.lblDisabled.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TabSubCFS.Controls.Add(Me.TabAQCFS)
        Me.TabSubCFS.Controls.Add(Me.TabPACFS)
        Me.TabSubCFS.Controls.Add(Me.TabPFCFS)
        Me.TabSubCFS.Controls.Add(Me.TabPRCFS)
        Me.TabSubCFS.Controls.Add(Me.TabABACFS)
        Me.TabSubCFS.Controls.Add(Me.TabABFCFS)
        Me.TabSubCFS.Controls.Add(Me.TabABDCFS)
        Me.TabSubCFS.Location = New System.Drawing.Point(10, 18)
        Me.TabSubCFS.Name = "TabSubCFS"
        Me.TabSubCFS.SelectedIndex = 0
        Me.TabSubCFS.Size = New System.Drawing.Size(410, 130)
        Me.TabSubCFS.TabIndex = 21
        Me.TabAQCFS.BackColor = System.Drawing.SystemColors.Control
        Me.TabAQCFS.Controls.Add(Me.txtAQ5CFS)
        Me.TabAQCFS.Controls.Add(Me.txtAQ4CFS)
        Me.TabAQCFS.Controls.Add(Me.txtAQ3CFS)
        Me.TabAQCFS.Controls.Add(Me.txtAQ2CFS)
        Me.TabAQCFS.Controls.Add(Me.txtAQ1CFS)
        Me.TabAQCFS.Controls.Add(Me.txtAQ0CFS)
        Me.TabAQCFS.Controls.Add(Me.Aq4CfsLabel)
        Me.TabAQCFS.Controls.Add(Me.Aq5CfsLabel)
        Me.TabAQCFS.Controls.Add(Me.Aq2CfsLabel)
        Me.TabAQCFS.Controls.Add(Me.Aq3CfsLabel)
        Me.TabAQCFS.Controls.Add(Me.Aq0CfsLabel)
        Me.TabAQCFS.Controls.Add(Me.CfsLabel1)
        Me.TabAQCFS.Location = New System.Drawing.Point(4, 23)
        Me.TabAQCFS.Name = "TabAQCFS"
        Me.TabAQCFS.Padding = New System.Windows.Forms.Padding(3)
        Me.TabAQCFS.Size = New System.Drawing.Size(402, 103)
        Me.TabAQCFS.TabIndex = 0
        Me.TabAQCFS.Text = " AQ "
        Me.Aq4CfsLabel.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Aq4CfsLabel.Location = New System.Drawing.Point(152, 53)
        Me.Aq4CfsLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Aq4CfsLabel.Name = "lblAQ4CFS"
        Me.Aq4CfsLabel.Size = New System.Drawing.Size(29, 14)
        Me.Aq4CfsLabel.TabIndex = 235
        Me.Aq4CfsLabel.Text = "AQ4"
        Me.Aq4CfsLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Aq5CfsLabel.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Aq5CfsLabel.Location = New System.Drawing.Point(252, 53)
        Me.Aq5CfsLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Aq5CfsLabel.Name = "lblAQ5CFS"
        Me.Aq5CfsLabel.Size = New System.Drawing.Size(29, 14)
        Me.Aq5CfsLabel.TabIndex = 234
        Me.Aq5CfsLabel.Text = "AQ5"
        Me.Aq5CfsLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Aq2CfsLabel.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Aq2CfsLabel.Location = New System.Drawing.Point(252, 27)
        Me.Aq2CfsLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Aq2CfsLabel.Name = "lblAQ2CFS"
        Me.Aq2CfsLabel.Size = New System.Drawing.Size(29, 14)
        Me.Aq2CfsLabel.TabIndex = 233
        Me.Aq2CfsLabel.Text = "AQ2"
        Me.Aq2CfsLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Aq3CfsLabel.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Aq3CfsLabel.Location = New System.Drawing.Point(52, 53)
        Me.Aq3CfsLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Aq3CfsLabel.Name = "lblAQ3CFS"
        Me.Aq3CfsLabel.Size = New System.Drawing.Size(29, 14)
        Me.Aq3CfsLabel.TabIndex = 232
        Me.Aq3CfsLabel.Text = "AQ3"
        Me.Aq3CfsLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Aq0CfsLabel.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Aq0CfsLabel.Location = New System.Drawing.Point(52, 27)
        Me.Aq0CfsLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Aq0CfsLabel.Name = "lblAQ0CFS"
        Me.Aq0CfsLabel.Size = New System.Drawing.Size(29, 14)
        Me.Aq0CfsLabel.TabIndex = 231
        Me.Aq0CfsLabel.Text = "AQ0"
        Me.Aq0CfsLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CfsLabel1.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.CfsLabel1.Location = New System.Drawing.Point(152, 27)
        Me.CfsLabel1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.CfsLabel1.Name = "lblAQ1CFS"
        Me.CfsLabel1.Size = New System.Drawing.Size(29, 14)
        Me.CfsLabel1.TabIndex = 230
        Me.CfsLabel1.Text = "AQ1"
        Me.CfsLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TabPACFS.BackColor = System.Drawing.SystemColors.Control
        Me.TabPACFS.Controls.Add(Me.txtAQ5PACFS)
        Me.TabPACFS.Controls.Add(Me.txtAQ4PACFS)
        Me.TabPACFS.Controls.Add(Me.txtAQ3PACFS)
        Me.TabPACFS.Controls.Add(Me.txtAQ2PACFS)
        Me.TabPACFS.Controls.Add(Me.txtAQ1PACFS)
        Me.TabPACFS.Controls.Add(Me.txtAQ0PACFS)
        Me.TabPACFS.Controls.Add(Me.lblAQ4PACFS)
        Me.TabPACFS.Controls.Add(Me.lblAQ5PACFS)
        Me.TabPACFS.Controls.Add(Me.lblAQ2PACFS)
        Me.TabPACFS.Controls.Add(Me.lblAQ3PACFS)
        Me.TabPACFS.Controls.Add(Me.lblAQ0PACFS)
        Me.TabPACFS.Controls.Add(Me.lblAQ1PACFS)
        Me.TabPACFS.Location = New System.Drawing.Point(4, 23)
        Me.TabPACFS.Name = "TabPACFS"
        Me.TabPACFS.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPACFS.Size = New System.Drawing.Size(402, 103)
        Me.TabPACFS.TabIndex = 1
        Me.TabPACFS.Text = "PWM Amplitude"
        Me.lblAQ4PACFS.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ4PACFS.Location = New System.Drawing.Point(152, 53)
        Me.lblAQ4PACFS.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ4PACFS.Name = "lblAQ4PACFS"
        Me.lblAQ4PACFS.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ4PACFS.TabIndex = 251
        Me.lblAQ4PACFS.Text = "AQ4"
        Me.lblAQ4PACFS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblAQ5PACFS.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ5PACFS.Location = New System.Drawing.Point(252, 53)
        Me.lblAQ5PACFS.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ5PACFS.Name = "lblAQ5PACFS"
        Me.lblAQ5PACFS.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ5PACFS.TabIndex = 250
        Me.lblAQ5PACFS.Text = "AQ5"
        Me.lblAQ5PACFS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblAQ2PACFS.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ2PACFS.Location = New System.Drawing.Point(252, 27)
        Me.lblAQ2PACFS.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ2PACFS.Name = "lblAQ2PACFS"
        Me.lblAQ2PACFS.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ2PACFS.TabIndex = 249
        Me.lblAQ2PACFS.Text = "AQ2"
        Me.lblAQ2PACFS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblAQ3PACFS.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ3PACFS.Location = New System.Drawing.Point(52, 53)
        Me.lblAQ3PACFS.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ3PACFS.Name = "lblAQ3PACFS"
        Me.lblAQ3PACFS.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ3PACFS.TabIndex = 248
        Me.lblAQ3PACFS.Text = "AQ3"
        Me.lblAQ3PACFS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblAQ0PACFS.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ0PACFS.Location = New System.Drawing.Point(52, 27)
        Me.lblAQ0PACFS.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ0PACFS.Name = "lblAQ0PACFS"
        Me.lblAQ0PACFS.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ0PACFS.TabIndex = 247
        Me.lblAQ0PACFS.Text = "AQ0"
        Me.lblAQ0PACFS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblAQ1PACFS.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ1PACFS.Location = New System.Drawing.Point(152, 27)
        Me.lblAQ1PACFS.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ1PACFS.Name = "lblAQ1PACFS"
        Me.lblAQ1PACFS.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ1PACFS.TabIndex = 246
        Me.lblAQ1PACFS.Text = "AQ1"
        Me.lblAQ1PACFS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TabPFCFS.BackColor = System.Drawing.SystemColors.Control
        Me.TabPFCFS.Controls.Add(Me.lblPFCFS_Title)
        Me.TabPFCFS.Controls.Add(Me.lblPFCFS)
        Me.TabPFCFS.Controls.Add(Me.txtAQ5PFCFS)
        Me.TabPFCFS.Controls.Add(Me.txtAQ4PFCFS)
        Me.TabPFCFS.Controls.Add(Me.txtAQ3PFCFS)
        Me.TabPFCFS.Controls.Add(Me.txtAQ2PFCFS)
        Me.TabPFCFS.Controls.Add(Me.txtAQ1PFCFS)
        Me.TabPFCFS.Controls.Add(Me.txtAQ0PFCFS)
        Me.TabPFCFS.Controls.Add(Me.lblAQ4PFCFS)
        Me.TabPFCFS.Controls.Add(Me.lblAQ5PFCFS)
        Me.TabPFCFS.Controls.Add(Me.lblAQ2PFCFS)
        Me.TabPFCFS.Controls.Add(Me.lblAQ3PFCFS)
        Me.TabPFCFS.Controls.Add(Me.lblAQ0PFCFS)
        Me.TabPFCFS.Controls.Add(Me.lblAQ1PFCFS)
        Me.TabPFCFS.Location = New System.Drawing.Point(4, 23)
        Me.TabPFCFS.Name = "TabPFCFS"
        Me.TabPFCFS.Size = New System.Drawing.Size(402, 103)
        Me.TabPFCFS.TabIndex = 5
        Me.TabPFCFS.Text = "PWM Frequency"
        Me.lblPFCFS_Title.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblPFCFS_Title.ForeColor = System.Drawing.Color.Maroon
        Me.lblPFCFS_Title.Location = New System.Drawing.Point(109, 73)
        Me.lblPFCFS_Title.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblPFCFS_Title.Name = "lblPFCFS_Title"
        Me.lblPFCFS_Title.Size = New System.Drawing.Size(29, 14)
        Me.lblPFCFS_Title.TabIndex = 265
        Me.lblPFCFS_Title.Text = "AQ0"
        Me.lblPFCFS_Title.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblPFCFS.AutoSize = True
        Me.lblPFCFS.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblPFCFS.Location = New System.Drawing.Point(137, 73)
        Me.lblPFCFS.Name = "lblPFCFS"
        Me.lblPFCFS.Size = New System.Drawing.Size(149, 14)
        Me.lblPFCFS.TabIndex = 264
        Me.lblPFCFS.Text = "(10000.00 Hz) [0.05ms/pulse]"
        Me.lblPFCFS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblAQ4PFCFS.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ4PFCFS.Location = New System.Drawing.Point(152, 45)
        Me.lblAQ4PFCFS.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ4PFCFS.Name = "lblAQ4PFCFS"
        Me.lblAQ4PFCFS.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ4PFCFS.TabIndex = 251
        Me.lblAQ4PFCFS.Text = "AQ4"
        Me.lblAQ4PFCFS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblAQ5PFCFS.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ5PFCFS.Location = New System.Drawing.Point(252, 45)
        Me.lblAQ5PFCFS.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ5PFCFS.Name = "lblAQ5PFCFS"
        Me.lblAQ5PFCFS.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ5PFCFS.TabIndex = 250
        Me.lblAQ5PFCFS.Text = "AQ5"
        Me.lblAQ5PFCFS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblAQ2PFCFS.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ2PFCFS.Location = New System.Drawing.Point(252, 19)
        Me.lblAQ2PFCFS.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ2PFCFS.Name = "lblAQ2PFCFS"
        Me.lblAQ2PFCFS.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ2PFCFS.TabIndex = 249
        Me.lblAQ2PFCFS.Text = "AQ2"
        Me.lblAQ2PFCFS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblAQ3PFCFS.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ3PFCFS.Location = New System.Drawing.Point(52, 45)
        Me.lblAQ3PFCFS.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ3PFCFS.Name = "lblAQ3PFCFS"
        Me.lblAQ3PFCFS.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ3PFCFS.TabIndex = 248
        Me.lblAQ3PFCFS.Text = "AQ3"
        Me.lblAQ3PFCFS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblAQ0PFCFS.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ0PFCFS.Location = New System.Drawing.Point(52, 19)
        Me.lblAQ0PFCFS.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ0PFCFS.Name = "lblAQ0PFCFS"
        Me.lblAQ0PFCFS.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ0PFCFS.TabIndex = 247
        Me.lblAQ0PFCFS.Text = "AQ0"
        Me.lblAQ0PFCFS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblAQ1PFCFS.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ1PFCFS.Location = New System.Drawing.Point(152, 19)
        Me.lblAQ1PFCFS.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ1PFCFS.Name = "lblAQ1PFCFS"
        Me.lblAQ1PFCFS.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ1PFCFS.TabIndex = 246
        Me.lblAQ1PFCFS.Text = "AQ1"
        Me.lblAQ1PFCFS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TabPRCFS.BackColor = System.Drawing.SystemColors.Control
        Me.TabPRCFS.Controls.Add(Me.lblAQ3PRCFS_percent)
        Me.TabPRCFS.Controls.Add(Me.lblAQ2PRCFS_percent)
        Me.TabPRCFS.Controls.Add(Me.lblAQ5PRCFS_percent)
        Me.TabPRCFS.Controls.Add(Me.lblAQ1PRCFS_percent)
        Me.TabPRCFS.Controls.Add(Me.lblAQ4PRCFS_percent)
        Me.TabPRCFS.Controls.Add(Me.lblAQ0PRCFS_percent)
        Me.TabPRCFS.Controls.Add(Me.txtAQ5PRCFS)
        Me.TabPRCFS.Controls.Add(Me.txtAQ4PRCFS)
        Me.TabPRCFS.Controls.Add(Me.txtAQ3PRCFS)
        Me.TabPRCFS.Controls.Add(Me.txtAQ2PRCFS)
        Me.TabPRCFS.Controls.Add(Me.txtAQ1PRCFS)
        Me.TabPRCFS.Controls.Add(Me.txtAQ0PRCFS)
        Me.TabPRCFS.Controls.Add(Me.lblAQ4PRCFS)
        Me.TabPRCFS.Controls.Add(Me.lblAQ5PRCFS)
        Me.TabPRCFS.Controls.Add(Me.lblAQ2PRCFS)
        Me.TabPRCFS.Controls.Add(Me.lblAQ3PRCFS)
        Me.TabPRCFS.Controls.Add(Me.lblAQ0PRCFS)
        Me.TabPRCFS.Controls.Add(Me.lblAQ1PRCFS)
        Me.TabPRCFS.Location = New System.Drawing.Point(4, 23)
        Me.TabPRCFS.Name = "TabPRCFS"
        Me.TabPRCFS.Size = New System.Drawing.Size(402, 103)
        Me.TabPRCFS.TabIndex = 2
        Me.TabPRCFS.Text = "PWM Duty Ratio"
        Me.lblAQ3PRCFS_percent.AutoSize = True
        Me.lblAQ3PRCFS_percent.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ3PRCFS_percent.Location = New System.Drawing.Point(120, 53)
        Me.lblAQ3PRCFS_percent.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ3PRCFS_percent.Name = "lblAQ3PRCFS_percent"
        Me.lblAQ3PRCFS_percent.Size = New System.Drawing.Size(17, 14)
        Me.lblAQ3PRCFS_percent.TabIndex = 268
        Me.lblAQ3PRCFS_percent.Text = "%"
        Me.lblAQ3PRCFS_percent.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblAQ2PRCFS_percent.AutoSize = True
        Me.lblAQ2PRCFS_percent.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ2PRCFS_percent.Location = New System.Drawing.Point(320, 27)
        Me.lblAQ2PRCFS_percent.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ2PRCFS_percent.Name = "lblAQ2PRCFS_percent"
        Me.lblAQ2PRCFS_percent.Size = New System.Drawing.Size(17, 14)
        Me.lblAQ2PRCFS_percent.TabIndex = 266
        Me.lblAQ2PRCFS_percent.Text = "%"
        Me.lblAQ2PRCFS_percent.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblAQ5PRCFS_percent.AutoSize = True
        Me.lblAQ5PRCFS_percent.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ5PRCFS_percent.Location = New System.Drawing.Point(320, 53)
        Me.lblAQ5PRCFS_percent.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ5PRCFS_percent.Name = "lblAQ5PRCFS_percent"
        Me.lblAQ5PRCFS_percent.Size = New System.Drawing.Size(17, 14)
        Me.lblAQ5PRCFS_percent.TabIndex = 265
        Me.lblAQ5PRCFS_percent.Text = "%"
        Me.lblAQ5PRCFS_percent.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblAQ1PRCFS_percent.AutoSize = True
        Me.lblAQ1PRCFS_percent.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ1PRCFS_percent.Location = New System.Drawing.Point(220, 27)
        Me.lblAQ1PRCFS_percent.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ1PRCFS_percent.Name = "lblAQ1PRCFS_percent"
        Me.lblAQ1PRCFS_percent.Size = New System.Drawing.Size(17, 14)
        Me.lblAQ1PRCFS_percent.TabIndex = 264
        Me.lblAQ1PRCFS_percent.Text = "%"
        Me.lblAQ1PRCFS_percent.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblAQ4PRCFS_percent.AutoSize = True
        Me.lblAQ4PRCFS_percent.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ4PRCFS_percent.Location = New System.Drawing.Point(220, 53)
        Me.lblAQ4PRCFS_percent.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ4PRCFS_percent.Name = "lblAQ4PRCFS_percent"
        Me.lblAQ4PRCFS_percent.Size = New System.Drawing.Size(17, 14)
        Me.lblAQ4PRCFS_percent.TabIndex = 263
        Me.lblAQ4PRCFS_percent.Text = "%"
        Me.lblAQ4PRCFS_percent.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblAQ0PRCFS_percent.AutoSize = True
        Me.lblAQ0PRCFS_percent.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ0PRCFS_percent.Location = New System.Drawing.Point(120, 27)
        Me.lblAQ0PRCFS_percent.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ0PRCFS_percent.Name = "lblAQ0PRCFS_percent"
        Me.lblAQ0PRCFS_percent.Size = New System.Drawing.Size(17, 14)
        Me.lblAQ0PRCFS_percent.TabIndex = 262
        Me.lblAQ0PRCFS_percent.Text = "%"
        Me.lblAQ0PRCFS_percent.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblAQ4PRCFS.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ4PRCFS.Location = New System.Drawing.Point(152, 53)
        Me.lblAQ4PRCFS.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ4PRCFS.Name = "lblAQ4PRCFS"
        Me.lblAQ4PRCFS.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ4PRCFS.TabIndex = 251
        Me.lblAQ4PRCFS.Text = "AQ4"
        Me.lblAQ4PRCFS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblAQ5PRCFS.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ5PRCFS.Location = New System.Drawing.Point(252, 53)
        Me.lblAQ5PRCFS.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ5PRCFS.Name = "lblAQ5PRCFS"
        Me.lblAQ5PRCFS.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ5PRCFS.TabIndex = 250
        Me.lblAQ5PRCFS.Text = "AQ5"
        Me.lblAQ5PRCFS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblAQ2PRCFS.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ2PRCFS.Location = New System.Drawing.Point(252, 27)
        Me.lblAQ2PRCFS.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ2PRCFS.Name = "lblAQ2PRCFS"
        Me.lblAQ2PRCFS.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ2PRCFS.TabIndex = 249
        Me.lblAQ2PRCFS.Text = "AQ2"
        Me.lblAQ2PRCFS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblAQ3PRCFS.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ3PRCFS.Location = New System.Drawing.Point(52, 53)
        Me.lblAQ3PRCFS.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ3PRCFS.Name = "lblAQ3PRCFS"
        Me.lblAQ3PRCFS.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ3PRCFS.TabIndex = 248
        Me.lblAQ3PRCFS.Text = "AQ3"
        Me.lblAQ3PRCFS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblAQ0PRCFS.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ0PRCFS.Location = New System.Drawing.Point(52, 27)
        Me.lblAQ0PRCFS.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ0PRCFS.Name = "lblAQ0PRCFS"
        Me.lblAQ0PRCFS.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ0PRCFS.TabIndex = 247
        Me.lblAQ0PRCFS.Text = "AQ0"
        Me.lblAQ0PRCFS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblAQ1PRCFS.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ1PRCFS.Location = New System.Drawing.Point(152, 27)
        Me.lblAQ1PRCFS.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ1PRCFS.Name = "lblAQ1PRCFS"
        Me.lblAQ1PRCFS.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ1PRCFS.TabIndex = 246
        Me.lblAQ1PRCFS.Text = "AQ1"
        Me.lblAQ1PRCFS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TabABACFS.BackColor = System.Drawing.SystemColors.Control
        Me.TabABACFS.Controls.Add(Me.txtAQ2ABACFS)
        Me.TabABACFS.Controls.Add(Me.txtAQ1ABACFS)
        Me.TabABACFS.Controls.Add(Me.txtAQ0ABACFS)
        Me.TabABACFS.Controls.Add(Me.lblAQ2ABACFS)
        Me.TabABACFS.Controls.Add(Me.lblAQ0ABACFS)
        Me.TabABACFS.Controls.Add(Me.lblAQ1ABACFS)
        Me.TabABACFS.Location = New System.Drawing.Point(4, 23)
        Me.TabABACFS.Name = "TabABACFS"
        Me.TabABACFS.Size = New System.Drawing.Size(402, 103)
        Me.TabABACFS.TabIndex = 3
        Me.TabABACFS.Text = "AB-Phase Amplitude"
        Me.lblAQ2ABACFS.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ2ABACFS.Location = New System.Drawing.Point(54, 53)
        Me.lblAQ2ABACFS.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ2ABACFS.Name = "lblAQ2ABACFS"
        Me.lblAQ2ABACFS.Size = New System.Drawing.Size(65, 14)
        Me.lblAQ2ABACFS.TabIndex = 249
        Me.lblAQ2ABACFS.Text = "AB-Phase 2"
        Me.lblAQ2ABACFS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblAQ0ABACFS.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ0ABACFS.Location = New System.Drawing.Point(54, 27)
        Me.lblAQ0ABACFS.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ0ABACFS.Name = "lblAQ0ABACFS"
        Me.lblAQ0ABACFS.Size = New System.Drawing.Size(65, 14)
        Me.lblAQ0ABACFS.TabIndex = 247
        Me.lblAQ0ABACFS.Text = "AB-Phase 0"
        Me.lblAQ0ABACFS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblAQ1ABACFS.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ1ABACFS.Location = New System.Drawing.Point(195, 27)
        Me.lblAQ1ABACFS.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ1ABACFS.Name = "lblAQ1ABACFS"
        Me.lblAQ1ABACFS.Size = New System.Drawing.Size(65, 14)
        Me.lblAQ1ABACFS.TabIndex = 246
        Me.lblAQ1ABACFS.Text = "AB-Phase 1"
        Me.lblAQ1ABACFS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TabABFCFS.BackColor = System.Drawing.SystemColors.Control
        Me.TabABFCFS.Controls.Add(Me.lblABFCFS_Title)
        Me.TabABFCFS.Controls.Add(Me.lblABFCFS)
        Me.TabABFCFS.Controls.Add(Me.txtAQ2ABFCFS)
        Me.TabABFCFS.Controls.Add(Me.txtAQ1ABFCFS)
        Me.TabABFCFS.Controls.Add(Me.txtAQ0ABFCFS)
        Me.TabABFCFS.Controls.Add(Me.AbfCfsLabel2)
        Me.TabABFCFS.Controls.Add(Me.AbfCfsLabel0)
        Me.TabABFCFS.Controls.Add(Me.AbfCfsLabel1)
        Me.TabABFCFS.Location = New System.Drawing.Point(4, 23)
        Me.TabABFCFS.Name = "TabABFCFS"
        Me.TabABFCFS.Size = New System.Drawing.Size(402, 103)
        Me.TabABFCFS.TabIndex = 4
        Me.TabABFCFS.Text = "AB-Phase Frequency"
        Me.lblABFCFS_Title.AutoSize = True
        Me.lblABFCFS_Title.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblABFCFS_Title.ForeColor = System.Drawing.Color.Maroon
        Me.lblABFCFS_Title.Location = New System.Drawing.Point(85, 73)
        Me.lblABFCFS_Title.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblABFCFS_Title.Name = "lblABFCFS_Title"
        Me.lblABFCFS_Title.Size = New System.Drawing.Size(65, 14)
        Me.lblABFCFS_Title.TabIndex = 273
        Me.lblABFCFS_Title.Text = "AB-Phase 0"
        Me.lblABFCFS_Title.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblABFCFS.AutoSize = True
        Me.lblABFCFS.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblABFCFS.Location = New System.Drawing.Point(150, 73)
        Me.lblABFCFS.Name = "lblABFCFS"
        Me.lblABFCFS.Size = New System.Drawing.Size(149, 14)
        Me.lblABFCFS.TabIndex = 272
        Me.lblABFCFS.Text = "(10000.00 Hz) [0.05ms/pulse]"
        Me.lblABFCFS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.AbfCfsLabel2.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.AbfCfsLabel2.Location = New System.Drawing.Point(54, 43)
        Me.AbfCfsLabel2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.AbfCfsLabel2.Name = "lblAQ2ABFCFS"
        Me.AbfCfsLabel2.Size = New System.Drawing.Size(65, 14)
        Me.AbfCfsLabel2.TabIndex = 265
        Me.AbfCfsLabel2.Text = "AB-Phase 2"
        Me.AbfCfsLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.AbfCfsLabel0.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.AbfCfsLabel0.Location = New System.Drawing.Point(54, 17)
        Me.AbfCfsLabel0.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.AbfCfsLabel0.Name = "lblAQ0ABFCFS"
        Me.AbfCfsLabel0.Size = New System.Drawing.Size(65, 14)
        Me.AbfCfsLabel0.TabIndex = 263
        Me.AbfCfsLabel0.Text = "AB-Phase 0"
        Me.AbfCfsLabel0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.AbfCfsLabel1.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.AbfCfsLabel1.Location = New System.Drawing.Point(195, 17)
        Me.AbfCfsLabel1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.AbfCfsLabel1.Name = "lblAQ1ABFCFS"
    End Sub
End Class
