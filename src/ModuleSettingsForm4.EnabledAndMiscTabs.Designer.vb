Partial Class ModuleSettingsForm4
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ModuleSettingsForm4))
        '
        'lblCode4
        '
        Me.lblCode4.Size = New System.Drawing.Size(29, 14)
        Me.lblCode4.TabIndex = 241
        Me.lblCode4.Text = "AQ4"
        Me.lblCode4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCode5
        '
        Me.lblCode5.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblCode5.Location = New System.Drawing.Point(284, 96)
        Me.lblCode5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblCode5.Name = "lblCode5"
        Me.lblCode5.Size = New System.Drawing.Size(29, 14)
        Me.lblCode5.TabIndex = 240
        Me.lblCode5.Text = "AQ5"
        Me.lblCode5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCode2
        '
        Me.lblCode2.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblCode2.Location = New System.Drawing.Point(282, 54)
        Me.lblCode2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblCode2.Name = "lblCode2"
        Me.lblCode2.Size = New System.Drawing.Size(29, 14)
        Me.lblCode2.TabIndex = 239
        Me.lblCode2.Text = "AQ2"
        Me.lblCode2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCode3
        '
        Me.lblCode3.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblCode3.Location = New System.Drawing.Point(34, 96)
        Me.lblCode3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblCode3.Name = "lblCode3"
        Me.lblCode3.Size = New System.Drawing.Size(29, 14)
        Me.lblCode3.TabIndex = 238
        Me.lblCode3.Text = "AQ3"
        Me.lblCode3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCode0
        '
        Me.lblCode0.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblCode0.Location = New System.Drawing.Point(34, 54)
        Me.lblCode0.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblCode0.Name = "lblCode0"
        Me.lblCode0.Size = New System.Drawing.Size(29, 14)
        Me.lblCode0.TabIndex = 237
        Me.lblCode0.Text = "AQ0"
        Me.lblCode0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCode1
        '
        Me.lblCode1.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblCode1.Location = New System.Drawing.Point(158, 54)
        Me.lblCode1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblCode1.Name = "lblCode1"
        Me.lblCode1.Size = New System.Drawing.Size(29, 14)
        Me.lblCode1.TabIndex = 236
        Me.lblCode1.Text = "AQ1"
        Me.lblCode1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboCodeOut5
        '
        Me.cboCodeOut5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCodeOut5.FormattingEnabled = True
        Me.cboCodeOut5.Items.AddRange(New Object() {"4~20 mA", "0~20 mA"})
        Me.cboCodeOut5.Location = New System.Drawing.Point(314, 92)
        Me.cboCodeOut5.Margin = New System.Windows.Forms.Padding(2)
        Me.cboCodeOut5.Name = "cboCodeOut5"
        Me.cboCodeOut5.Size = New System.Drawing.Size(80, 22)
        Me.cboCodeOut5.TabIndex = 171
        '
        'cboCodeOut4
        '
        Me.cboCodeOut4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCodeOut4.FormattingEnabled = True
        Me.cboCodeOut4.Items.AddRange(New Object() {"4~20 mA", "0~20 mA"})
        Me.cboCodeOut4.Location = New System.Drawing.Point(185, 92)
        Me.cboCodeOut4.Margin = New System.Windows.Forms.Padding(2)
        Me.cboCodeOut4.Name = "cboCodeOut4"
        Me.cboCodeOut4.Size = New System.Drawing.Size(80, 22)
        Me.cboCodeOut4.TabIndex = 170
        '
        'cboCodeOut3
        '
        Me.cboCodeOut3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCodeOut3.FormattingEnabled = True
        Me.cboCodeOut3.Items.AddRange(New Object() {"4~20 mA", "0~20 mA"})
        Me.cboCodeOut3.Location = New System.Drawing.Point(64, 92)
        Me.cboCodeOut3.Margin = New System.Windows.Forms.Padding(2)
        Me.cboCodeOut3.Name = "cboCodeOut3"
        Me.cboCodeOut3.Size = New System.Drawing.Size(80, 22)
        Me.cboCodeOut3.TabIndex = 169
        '
        'cboCodeOut2
        '
        Me.cboCodeOut2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCodeOut2.FormattingEnabled = True
        Me.cboCodeOut2.Items.AddRange(New Object() {"4~20 mA", "0~20 mA"})
        Me.cboCodeOut2.Location = New System.Drawing.Point(312, 50)
        Me.cboCodeOut2.Margin = New System.Windows.Forms.Padding(2)
        Me.cboCodeOut2.Name = "cboCodeOut2"
        Me.cboCodeOut2.Size = New System.Drawing.Size(80, 22)
        Me.cboCodeOut2.TabIndex = 168
        '
        'cboCodeOut1
        '
        Me.cboCodeOut1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCodeOut1.FormattingEnabled = True
        Me.cboCodeOut1.Items.AddRange(New Object() {"4~20 mA", "0~20 mA"})
        Me.cboCodeOut1.Location = New System.Drawing.Point(188, 50)
        Me.cboCodeOut1.Margin = New System.Windows.Forms.Padding(2)
        Me.cboCodeOut1.Name = "cboCodeOut1"
        Me.cboCodeOut1.Size = New System.Drawing.Size(80, 22)
        Me.cboCodeOut1.TabIndex = 167
        '
        'cboCodeOut0
        '
        Me.cboCodeOut0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCodeOut0.FormattingEnabled = True
        Me.cboCodeOut0.Items.AddRange(New Object() {"4~20 mA", "0~20 mA"})
        Me.cboCodeOut0.Location = New System.Drawing.Point(64, 50)
        Me.cboCodeOut0.Margin = New System.Windows.Forms.Padding(2)
        Me.cboCodeOut0.Name = "cboCodeOut0"
        Me.cboCodeOut0.Size = New System.Drawing.Size(80, 22)
        Me.cboCodeOut0.TabIndex = 166
        '
        'cmdUpdateCode
        '
        Me.cmdUpdateCode.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUpdateCode.Location = New System.Drawing.Point(228, 176)
        Me.cmdUpdateCode.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdUpdateCode.Name = "cmdUpdateCode"
        Me.cmdUpdateCode.Size = New System.Drawing.Size(61, 26)
        Me.cmdUpdateCode.TabIndex = 5
        Me.cmdUpdateCode.Text = "Update"
        Me.cmdUpdateCode.UseVisualStyleBackColor = True
        '
        'cmdRestoreCode
        '
        Me.cmdRestoreCode.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRestoreCode.Location = New System.Drawing.Point(128, 176)
        Me.cmdRestoreCode.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdRestoreCode.Name = "cmdRestoreCode"
        Me.cmdRestoreCode.Size = New System.Drawing.Size(61, 26)
        Me.cmdRestoreCode.TabIndex = 4
        Me.cmdRestoreCode.Text = "Restore"
        Me.cmdRestoreCode.UseVisualStyleBackColor = True
        '
        'TabEnabled
        '
        Me.TabEnabled.BackColor = System.Drawing.SystemColors.Control
        Me.TabEnabled.Controls.Add(Me.lblTip2)
        Me.TabEnabled.Controls.Add(Me.lblTip1)
        Me.TabEnabled.Controls.Add(Me.grpABPhaseEnabled)
        Me.TabEnabled.Controls.Add(Me.cmdUpdateEnabled)
        Me.TabEnabled.Controls.Add(Me.cmdRestoreEnabled)
        Me.TabEnabled.Controls.Add(Me.grpPMWEnabled)
        Me.TabEnabled.Location = New System.Drawing.Point(4, 23)
        Me.TabEnabled.Name = "TabEnabled"
        Me.TabEnabled.Size = New System.Drawing.Size(429, 255)
        Me.TabEnabled.TabIndex = 7
        Me.TabEnabled.Text = "PWM / AB-Phase"
        '
        'lblTip2
        '
        Me.lblTip2.AutoSize = True
        Me.lblTip2.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblTip2.ForeColor = System.Drawing.Color.Maroon
        Me.lblTip2.Location = New System.Drawing.Point(198, 219)
        Me.lblTip2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTip2.Name = "lblTip2"
        Me.lblTip2.Size = New System.Drawing.Size(110, 14)
        Me.lblTip2.TabIndex = 199
        Me.lblTip2.Text = "以 AB-Phase 為優先"
        Me.lblTip2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTip1
        '
        Me.lblTip1.AutoSize = True
        Me.lblTip1.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblTip1.ForeColor = System.Drawing.Color.Maroon
        Me.lblTip1.Location = New System.Drawing.Point(198, 199)
        Me.lblTip1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTip1.Name = "lblTip1"
        Me.lblTip1.Size = New System.Drawing.Size(181, 14)
        Me.lblTip1.TabIndex = 198
        Me.lblTip1.Text = "PWM 與 AB-Phase 同時 enabled 時"
        Me.lblTip1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grpABPhaseEnabled
        '
        Me.grpABPhaseEnabled.Controls.Add(Me.chkABPhase2)
        Me.grpABPhaseEnabled.Controls.Add(Me.chkABPhase1)
        Me.grpABPhaseEnabled.Controls.Add(Me.chkABPhase0)
        Me.grpABPhaseEnabled.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpABPhaseEnabled.Location = New System.Drawing.Point(17, 109)
        Me.grpABPhaseEnabled.Name = "grpABPhaseEnabled"
        Me.grpABPhaseEnabled.Size = New System.Drawing.Size(395, 73)
        Me.grpABPhaseEnabled.TabIndex = 50
        Me.grpABPhaseEnabled.TabStop = False
        Me.grpABPhaseEnabled.Text = " AB-Phase Enabled "
        '
        'chkABPhase2
        '
        Me.chkABPhase2.AutoSize = True
        Me.chkABPhase2.Location = New System.Drawing.Point(36, 45)
        Me.chkABPhase2.Name = "chkABPhase2"
        Me.chkABPhase2.Size = New System.Drawing.Size(139, 18)
        Me.chkABPhase2.TabIndex = 53
        Me.chkABPhase2.Text = "AB-Phase2(AQ4+AQ5)"
        Me.chkABPhase2.UseVisualStyleBackColor = True
        '
        'chkABPhase1
        '
        Me.chkABPhase1.AutoSize = True
        Me.chkABPhase1.Location = New System.Drawing.Point(222, 19)
        Me.chkABPhase1.Name = "chkABPhase1"
        Me.chkABPhase1.Size = New System.Drawing.Size(139, 18)
        Me.chkABPhase1.TabIndex = 52
        Me.chkABPhase1.Text = "AB-Phase1(AQ2+AQ3)"
        Me.chkABPhase1.UseVisualStyleBackColor = True
        '
        'chkABPhase0
        '
        Me.chkABPhase0.AutoSize = True
        Me.chkABPhase0.Location = New System.Drawing.Point(36, 21)
        Me.chkABPhase0.Name = "chkABPhase0"
        Me.chkABPhase0.Size = New System.Drawing.Size(139, 18)
        Me.chkABPhase0.TabIndex = 51
        Me.chkABPhase0.Text = "AB-Phase0(AQ0+AQ1)"
        Me.chkABPhase0.UseVisualStyleBackColor = True
        '
        'cmdUpdateEnabled
        '
        Me.cmdUpdateEnabled.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.cmdUpdateEnabled.Location = New System.Drawing.Point(114, 202)
        Me.cmdUpdateEnabled.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdUpdateEnabled.Name = "cmdUpdateEnabled"
        Me.cmdUpdateEnabled.Size = New System.Drawing.Size(62, 28)
        Me.cmdUpdateEnabled.TabIndex = 61
        Me.cmdUpdateEnabled.Text = "Update"
        Me.cmdUpdateEnabled.UseVisualStyleBackColor = True
        '
        'cmdRestoreEnabled
        '
        Me.cmdRestoreEnabled.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.cmdRestoreEnabled.Location = New System.Drawing.Point(38, 202)
        Me.cmdRestoreEnabled.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdRestoreEnabled.Name = "cmdRestoreEnabled"
        Me.cmdRestoreEnabled.Size = New System.Drawing.Size(62, 28)
        Me.cmdRestoreEnabled.TabIndex = 60
        Me.cmdRestoreEnabled.Text = "Restore"
        Me.cmdRestoreEnabled.UseVisualStyleBackColor = True
        '
        'grpPMWEnabled
        '
        Me.grpPMWEnabled.Controls.Add(Me.chkPWM5)
        Me.grpPMWEnabled.Controls.Add(Me.chkPWM4)
        Me.grpPMWEnabled.Controls.Add(Me.chkPWM3)
        Me.grpPMWEnabled.Controls.Add(Me.chkPWM2)
        Me.grpPMWEnabled.Controls.Add(Me.chkPWM1)
        Me.grpPMWEnabled.Controls.Add(Me.chkPWM0)
        Me.grpPMWEnabled.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpPMWEnabled.Location = New System.Drawing.Point(17, 19)
        Me.grpPMWEnabled.Name = "grpPMWEnabled"
        Me.grpPMWEnabled.Size = New System.Drawing.Size(395, 73)
        Me.grpPMWEnabled.TabIndex = 30
        Me.grpPMWEnabled.TabStop = False
        Me.grpPMWEnabled.Text = " PWM Enabled "
        '
        'chkPWM5
        '
        Me.chkPWM5.AutoSize = True
        Me.chkPWM5.Location = New System.Drawing.Point(222, 45)
        Me.chkPWM5.Name = "chkPWM5"
        Me.chkPWM5.Size = New System.Drawing.Size(86, 18)
        Me.chkPWM5.TabIndex = 36
        Me.chkPWM5.Text = "PWM5(AQ5)"
        Me.chkPWM5.UseVisualStyleBackColor = True
        '
        'chkPWM4
        '
        Me.chkPWM4.AutoSize = True
        Me.chkPWM4.Location = New System.Drawing.Point(129, 45)
        Me.chkPWM4.Name = "chkPWM4"
        Me.chkPWM4.Size = New System.Drawing.Size(86, 18)
        Me.chkPWM4.TabIndex = 35
        Me.chkPWM4.Text = "PWM4(AQ4)"
        Me.chkPWM4.UseVisualStyleBackColor = True
        '
        'chkPWM3
        '
        Me.chkPWM3.AutoSize = True
        Me.chkPWM3.Location = New System.Drawing.Point(36, 45)
        Me.chkPWM3.Name = "chkPWM3"
        Me.chkPWM3.Size = New System.Drawing.Size(86, 18)
        Me.chkPWM3.TabIndex = 34
        Me.chkPWM3.Text = "PWM3(AQ3)"
        Me.chkPWM3.UseVisualStyleBackColor = True
        '
        'chkPWM2
        '
        Me.chkPWM2.AutoSize = True
        Me.chkPWM2.Location = New System.Drawing.Point(222, 21)
        Me.chkPWM2.Name = "chkPWM2"
        Me.chkPWM2.Size = New System.Drawing.Size(86, 18)
        Me.chkPWM2.TabIndex = 33
        Me.chkPWM2.Text = "PWM2(AQ2)"
        Me.chkPWM2.UseVisualStyleBackColor = True
        '
        'chkPWM1
        '
        Me.chkPWM1.AutoSize = True
        Me.chkPWM1.Location = New System.Drawing.Point(129, 21)
        Me.chkPWM1.Name = "chkPWM1"
        Me.chkPWM1.Size = New System.Drawing.Size(86, 18)
        Me.chkPWM1.TabIndex = 32
        Me.chkPWM1.Text = "PWM1(AQ1)"
        Me.chkPWM1.UseVisualStyleBackColor = True
        '
        'chkPWM0
        '
        Me.chkPWM0.AutoSize = True
        Me.chkPWM0.Location = New System.Drawing.Point(36, 21)
        Me.chkPWM0.Name = "chkPWM0"
        Me.chkPWM0.Size = New System.Drawing.Size(86, 18)
        Me.chkPWM0.TabIndex = 31
        Me.chkPWM0.Text = "PWM0(AQ0)"
        Me.chkPWM0.UseVisualStyleBackColor = True
        '
        'TabMisc
        '
        Me.TabMisc.BackColor = System.Drawing.SystemColors.Control
        Me.TabMisc.Controls.Add(Me.grpAQOffset10)
        Me.TabMisc.Controls.Add(Me.cmdUpdateMisc)
        Me.TabMisc.Controls.Add(Me.cmdRestoreMisc)
        Me.TabMisc.Controls.Add(Me.grpAQOffset)
        Me.TabMisc.Location = New System.Drawing.Point(4, 23)
        Me.TabMisc.Name = "TabMisc"
        Me.TabMisc.Size = New System.Drawing.Size(429, 255)
        Me.TabMisc.TabIndex = 5
        Me.TabMisc.Text = "Miscellaneous"
        '
        'grpAQOffset10
        '
        Me.grpAQOffset10.Controls.Add(Me.txtAQOffset15)
        Me.grpAQOffset10.Controls.Add(Me.txtAQOffset14)
        Me.grpAQOffset10.Controls.Add(Me.lblMisAQ14)
        Me.grpAQOffset10.Controls.Add(Me.lblMisAQ15)
        Me.grpAQOffset10.Controls.Add(Me.lblMisceCalibration10)
        Me.grpAQOffset10.Controls.Add(Me.txtAQOffset12)
        Me.grpAQOffset10.Controls.Add(Me.lblMisAQ12)
        Me.grpAQOffset10.Controls.Add(Me.txtAQOffset13)
        Me.grpAQOffset10.Controls.Add(Me.lblMisAQ13)
        Me.grpAQOffset10.Controls.Add(Me.txtAQOffset10)
        Me.grpAQOffset10.Controls.Add(Me.lblMisAQ10)
        Me.grpAQOffset10.Controls.Add(Me.txtAQOffset11)
        Me.grpAQOffset10.Controls.Add(Me.lblMisAQ11)
        Me.grpAQOffset10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpAQOffset10.Location = New System.Drawing.Point(17, 108)
        Me.grpAQOffset10.Name = "grpAQOffset10"
        Me.grpAQOffset10.Size = New System.Drawing.Size(395, 87)
        Me.grpAQOffset10.TabIndex = 50
        Me.grpAQOffset10.TabStop = False
        Me.grpAQOffset10.Text = " Analog Output Offset Value "
        '
        'lblMisAQ14
        '
        Me.lblMisAQ14.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblMisAQ14.Location = New System.Drawing.Point(151, 59)
        Me.lblMisAQ14.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblMisAQ14.Name = "lblMisAQ14"
        Me.lblMisAQ14.Size = New System.Drawing.Size(29, 15)
        Me.lblMisAQ14.TabIndex = 243
        Me.lblMisAQ14.Text = "AQ4"
        Me.lblMisAQ14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMisAQ15
        '
        Me.lblMisAQ15.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblMisAQ15.Location = New System.Drawing.Point(244, 59)
        Me.lblMisAQ15.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblMisAQ15.Name = "lblMisAQ15"
        Me.lblMisAQ15.Size = New System.Drawing.Size(29, 15)
        Me.lblMisAQ15.TabIndex = 242
        Me.lblMisAQ15.Text = "AQ5"
        Me.lblMisAQ15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMisceCalibration10
        '
        Me.lblMisceCalibration10.AutoSize = True
        Me.lblMisceCalibration10.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblMisceCalibration10.Location = New System.Drawing.Point(142, 14)
        Me.lblMisceCalibration10.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblMisceCalibration10.Name = "lblMisceCalibration10"
        Me.lblMisceCalibration10.Size = New System.Drawing.Size(117, 14)
        Me.lblMisceCalibration10.TabIndex = 208
        Me.lblMisceCalibration10.Text = "Calibration Point 20 mA"
        '
        'lblMisAQ12
        '
        Me.lblMisAQ12.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblMisAQ12.Location = New System.Drawing.Point(244, 35)
        Me.lblMisAQ12.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblMisAQ12.Name = "lblMisAQ12"
        Me.lblMisAQ12.Size = New System.Drawing.Size(29, 15)
        Me.lblMisAQ12.TabIndex = 194
        Me.lblMisAQ12.Text = "AQ2"
        Me.lblMisAQ12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMisAQ13
        '
        Me.lblMisAQ13.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblMisAQ13.Location = New System.Drawing.Point(58, 59)
        Me.lblMisAQ13.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblMisAQ13.Name = "lblMisAQ13"
        Me.lblMisAQ13.Size = New System.Drawing.Size(29, 15)
        Me.lblMisAQ13.TabIndex = 193
        Me.lblMisAQ13.Text = "AQ3"
        Me.lblMisAQ13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMisAQ10
        '
        Me.lblMisAQ10.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblMisAQ10.Location = New System.Drawing.Point(58, 35)
        Me.lblMisAQ10.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblMisAQ10.Name = "lblMisAQ10"
        Me.lblMisAQ10.Size = New System.Drawing.Size(29, 15)
        Me.lblMisAQ10.TabIndex = 188
        Me.lblMisAQ10.Text = "AQ0"
        Me.lblMisAQ10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMisAQ11
        '
        Me.lblMisAQ11.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblMisAQ11.Location = New System.Drawing.Point(151, 35)
        Me.lblMisAQ11.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblMisAQ11.Name = "lblMisAQ11"
        Me.lblMisAQ11.Size = New System.Drawing.Size(29, 15)
        Me.lblMisAQ11.TabIndex = 186
        Me.lblMisAQ11.Text = "AQ1"
        Me.lblMisAQ11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdUpdateMisc
        '
        Me.cmdUpdateMisc.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.cmdUpdateMisc.Location = New System.Drawing.Point(230, 210)
        Me.cmdUpdateMisc.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdUpdateMisc.Name = "cmdUpdateMisc"
        Me.cmdUpdateMisc.Size = New System.Drawing.Size(62, 28)
        Me.cmdUpdateMisc.TabIndex = 61
        Me.cmdUpdateMisc.Text = "Update"
        Me.cmdUpdateMisc.UseVisualStyleBackColor = True
        '
        'cmdRestoreMisc
        '
        Me.cmdRestoreMisc.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.cmdRestoreMisc.Location = New System.Drawing.Point(139, 210)
        Me.cmdRestoreMisc.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdRestoreMisc.Name = "cmdRestoreMisc"
        Me.cmdRestoreMisc.Size = New System.Drawing.Size(62, 28)
        Me.cmdRestoreMisc.TabIndex = 60
        Me.cmdRestoreMisc.Text = "Restore"
        Me.cmdRestoreMisc.UseVisualStyleBackColor = True
        '
        'grpAQOffset
        '
        Me.grpAQOffset.Controls.Add(Me.txtAQOffset5)
        Me.grpAQOffset.Controls.Add(Me.txtAQOffset4)
        Me.grpAQOffset.Controls.Add(Me.MiscLabel4)
        Me.grpAQOffset.Controls.Add(Me.MiscLabel5)
        Me.grpAQOffset.Controls.Add(Me.lblMisceCalibration)
        Me.grpAQOffset.Controls.Add(Me.txtAQOffset2)
        Me.grpAQOffset.Controls.Add(Me.MiscLabel2)
        Me.grpAQOffset.Controls.Add(Me.txtAQOffset3)
        Me.grpAQOffset.Controls.Add(Me.MiscLabel3)
        Me.grpAQOffset.Controls.Add(Me.txtAQOffset0)
        Me.grpAQOffset.Controls.Add(Me.MiscLabel0)
        Me.grpAQOffset.Controls.Add(Me.txtAQOffset1)
        Me.grpAQOffset.Controls.Add(Me.MiscLabel1)
        Me.grpAQOffset.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpAQOffset.Location = New System.Drawing.Point(17, 11)
        Me.grpAQOffset.Name = "grpAQOffset"
        Me.grpAQOffset.Size = New System.Drawing.Size(395, 87)
        Me.grpAQOffset.TabIndex = 30
        Me.grpAQOffset.TabStop = False
        Me.grpAQOffset.Text = " Analog Output Offset Value "
        '
        'MiscLabel4
        '
        Me.MiscLabel4.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.MiscLabel4.Location = New System.Drawing.Point(151, 59)
        Me.MiscLabel4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.MiscLabel4.Name = "MiscLabel4"
        Me.MiscLabel4.Size = New System.Drawing.Size(29, 15)
        Me.MiscLabel4.TabIndex = 243
        Me.MiscLabel4.Text = "AQ4"
        Me.MiscLabel4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MiscLabel5
        '
        Me.MiscLabel5.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.MiscLabel5.Location = New System.Drawing.Point(244, 59)
        Me.MiscLabel5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.MiscLabel5.Name = "MiscLabel5"
        Me.MiscLabel5.Size = New System.Drawing.Size(29, 15)
        Me.MiscLabel5.TabIndex = 242
        Me.MiscLabel5.Text = "AQ5"
        Me.MiscLabel5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMisceCalibration
        '
        Me.lblMisceCalibration.AutoSize = True
        Me.lblMisceCalibration.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblMisceCalibration.Location = New System.Drawing.Point(142, 14)
        Me.lblMisceCalibration.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblMisceCalibration.Name = "lblMisceCalibration"
        Me.lblMisceCalibration.Size = New System.Drawing.Size(111, 14)
        Me.lblMisceCalibration.TabIndex = 208
        Me.lblMisceCalibration.Text = "Calibration Point 4 mA"
        '
        'MiscLabel2
        '
        Me.MiscLabel2.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.MiscLabel2.Location = New System.Drawing.Point(244, 35)
        Me.MiscLabel2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.MiscLabel2.Name = "MiscLabel2"
        Me.MiscLabel2.Size = New System.Drawing.Size(29, 15)
        Me.MiscLabel2.TabIndex = 194
        Me.MiscLabel2.Text = "AQ2"
        Me.MiscLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MiscLabel3
        '
        Me.MiscLabel3.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.MiscLabel3.Location = New System.Drawing.Point(58, 59)
        Me.MiscLabel3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.MiscLabel3.Name = "MiscLabel3"
        Me.MiscLabel3.Size = New System.Drawing.Size(29, 15)
        Me.MiscLabel3.TabIndex = 193
        Me.MiscLabel3.Text = "AQ3"
        Me.MiscLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MiscLabel0
        '
        Me.MiscLabel0.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.MiscLabel0.Location = New System.Drawing.Point(58, 35)
        Me.MiscLabel0.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.MiscLabel0.Name = "MiscLabel0"
        Me.MiscLabel0.Size = New System.Drawing.Size(29, 15)
        Me.MiscLabel0.TabIndex = 188
        Me.MiscLabel0.Text = "AQ0"
        Me.MiscLabel0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MiscLabel1
        '
        Me.MiscLabel1.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.MiscLabel1.Location = New System.Drawing.Point(151, 35)
        Me.MiscLabel1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.MiscLabel1.Name = "MiscLabel1"
        Me.MiscLabel1.Size = New System.Drawing.Size(29, 15)
        Me.MiscLabel1.TabIndex = 186
        Me.MiscLabel1.Text = "AQ1"
        Me.MiscLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpARModules
        '
        Me.grpARModules.Controls.Add(Me.TimeoutUnitLabel)
        Me.grpARModules.Controls.Add(Me.txtTimeout)
        Me.grpARModules.Controls.Add(Me.lblTimeout)
        Me.grpARModules.Controls.Add(Me.lblSerialNumber)
        Me.grpARModules.Controls.Add(Me.lblSN)
        Me.grpARModules.Controls.Add(Me.txtDataBit)
        Me.grpARModules.Controls.Add(Me.lblDataBit)
        Me.grpARModules.Controls.Add(Me.cmdUp)
        Me.grpARModules.Controls.Add(Me.cmdDown)
        Me.grpARModules.Controls.Add(Me.txtDec)
        Me.grpARModules.Controls.Add(Me.cmdUpdateModuleCommParameter)
        Me.grpARModules.Controls.Add(Me.lblFirmware)
        Me.grpARModules.Controls.Add(Me.txtVer)
        Me.grpARModules.Controls.Add(Me.cboProtocol)
        Me.grpARModules.Controls.Add(Me.lblProtocol)
        Me.grpARModules.Controls.Add(Me.cboStopBits)
        Me.grpARModules.Controls.Add(Me.lblStopBit)
        Me.grpARModules.Controls.Add(Me.cboParity)
        Me.grpARModules.Controls.Add(Me.lblParity)
        Me.grpARModules.Controls.Add(Me.cboBaudRate)
        Me.grpARModules.Controls.Add(Me.lblDec)
        Me.grpARModules.Controls.Add(Me.lblHex)
        Me.grpARModules.Controls.Add(Me.txtHex)
        Me.grpARModules.Controls.Add(Me.lblBaudRate)
        Me.grpARModules.Controls.Add(Me.lblStation)
        Me.grpARModules.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpARModules.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.grpARModules.Location = New System.Drawing.Point(12, 8)
        Me.grpARModules.Margin = New System.Windows.Forms.Padding(2)
        Me.grpARModules.Name = "grpARModules"
        Me.grpARModules.Padding = New System.Windows.Forms.Padding(2)
        Me.grpARModules.Size = New System.Drawing.Size(263, 281)
        Me.grpARModules.TabIndex = 0
        Me.grpARModules.TabStop = False
        Me.grpARModules.Text = " 1026 Modbus "
        '
        'TimeoutUnitLabel
        '
        Me.TimeoutUnitLabel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TimeoutUnitLabel.Location = New System.Drawing.Point(190, 194)
        Me.TimeoutUnitLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.TimeoutUnitLabel.Name = "TimeoutUnitLabel"
        Me.TimeoutUnitLabel.Size = New System.Drawing.Size(26, 15)
        Me.TimeoutUnitLabel.TabIndex = 72
        Me.TimeoutUnitLabel.Text = "ms"
        Me.TimeoutUnitLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTimeout
        '
        Me.lblTimeout.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimeout.Location = New System.Drawing.Point(27, 194)
        Me.lblTimeout.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTimeout.Name = "lblTimeout"
        Me.lblTimeout.Size = New System.Drawing.Size(71, 15)
        Me.lblTimeout.TabIndex = 71
        Me.lblTimeout.Text = "Timeout :"
        Me.lblTimeout.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSerialNumber
        '
        Me.lblSerialNumber.BackColor = System.Drawing.SystemColors.Control
        Me.lblSerialNumber.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSerialNumber.ForeColor = System.Drawing.Color.Black
        Me.lblSerialNumber.Location = New System.Drawing.Point(45, 251)
        Me.lblSerialNumber.Name = "lblSerialNumber"
        Me.lblSerialNumber.Size = New System.Drawing.Size(207, 17)
        Me.lblSerialNumber.TabIndex = 13
        Me.lblSerialNumber.Text = "0"
        Me.lblSerialNumber.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSN
        '
        Me.lblSN.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblSN.Location = New System.Drawing.Point(11, 251)
        Me.lblSN.Name = "lblSN"
        Me.lblSN.Size = New System.Drawing.Size(33, 15)
        Me.lblSN.TabIndex = 69
        Me.lblSN.Text = "S/N :"
        Me.lblSN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDataBit
        '
        Me.txtDataBit.Enabled = False
        Me.txtDataBit.Location = New System.Drawing.Point(99, 107)
        Me.txtDataBit.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDataBit.Name = "txtDataBit"
        Me.txtDataBit.Size = New System.Drawing.Size(114, 21)
        Me.txtDataBit.TabIndex = 7
        Me.txtDataBit.Text = "8"
        '
        'lblDataBit
        '
        Me.lblDataBit.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataBit.Location = New System.Drawing.Point(27, 110)
        Me.lblDataBit.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblDataBit.Name = "lblDataBit"
        Me.lblDataBit.Size = New System.Drawing.Size(71, 15)
        Me.lblDataBit.TabIndex = 38
        Me.lblDataBit.Text = "Data Bit :"
        Me.lblDataBit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdUp
        '
        Me.cmdUp.Font = New System.Drawing.Font("細明體", 3.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.cmdUp.Image = CType(resources.GetObject("cmdUp.Image"), System.Drawing.Image)
        Me.cmdUp.Location = New System.Drawing.Point(213, 20)
        Me.cmdUp.Margin = New System.Windows.Forms.Padding(1)
        Me.cmdUp.Name = "cmdUp"
        Me.cmdUp.Size = New System.Drawing.Size(17, 14)
        Me.cmdUp.TabIndex = 3
        Me.cmdUp.UseVisualStyleBackColor = True
        '
        'cmdDown
        '
        Me.cmdDown.Font = New System.Drawing.Font("細明體", 3.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.cmdDown.Image = CType(resources.GetObject("cmdDown.Image"), System.Drawing.Image)
        Me.cmdDown.Location = New System.Drawing.Point(213, 32)
        Me.cmdDown.Margin = New System.Windows.Forms.Padding(1)
        Me.cmdDown.Name = "cmdDown"
        Me.cmdDown.Size = New System.Drawing.Size(17, 14)
        Me.cmdDown.TabIndex = 4
        Me.cmdDown.UseVisualStyleBackColor = True
        '
        'txtDec
        '
        Me.txtDec.Location = New System.Drawing.Point(171, 21)
        Me.txtDec.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDec.MaxLength = 3
        Me.txtDec.Name = "txtDec"
        Me.txtDec.Size = New System.Drawing.Size(41, 21)
        Me.txtDec.TabIndex = 2
        '
        'cmdUpdateModuleCommParameter
        '
        Me.cmdUpdateModuleCommParameter.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUpdateModuleCommParameter.Location = New System.Drawing.Point(153, 217)
        Me.cmdUpdateModuleCommParameter.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdUpdateModuleCommParameter.Name = "cmdUpdateModuleCommParameter"
        Me.cmdUpdateModuleCommParameter.Size = New System.Drawing.Size(60, 28)
        Me.cmdUpdateModuleCommParameter.TabIndex = 12
    End Sub

End Class
