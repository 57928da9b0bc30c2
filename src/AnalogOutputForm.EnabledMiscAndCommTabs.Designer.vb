Partial Class AnalogOutputForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AnalogOutputForm))
        '
        'optAQ2ABDPOAO
        '
        Me.optAQ2ABDPOAO.Checked = True
        Me.optAQ2ABDPOAO.Location = New System.Drawing.Point(22, 15)
        Me.optAQ2ABDPOAO.Name = "optAQ2ABDPOAO"
        Me.optAQ2ABDPOAO.Size = New System.Drawing.Size(42, 18)
        Me.optAQ2ABDPOAO.TabIndex = 37
        Me.optAQ2ABDPOAO.TabStop = True
        Me.optAQ2ABDPOAO.Text = "CW"
        Me.optAQ2ABDPOAO.UseVisualStyleBackColor = True
        '
        'grpAQ0ABDPOAO
        '
        Me.grpAQ0ABDPOAO.Controls.Add(Me.optAQ01ABDPOAO)
        Me.grpAQ0ABDPOAO.Controls.Add(Me.optAQ0ABDPOAO)
        Me.grpAQ0ABDPOAO.Location = New System.Drawing.Point(51, 7)
        Me.grpAQ0ABDPOAO.Name = "grpAQ0ABDPOAO"
        Me.grpAQ0ABDPOAO.Size = New System.Drawing.Size(140, 40)
        Me.grpAQ0ABDPOAO.TabIndex = 30
        Me.grpAQ0ABDPOAO.TabStop = False
        Me.grpAQ0ABDPOAO.Text = " AB-Phase 0 "
        '
        'optAQ01ABDPOAO
        '
        Me.optAQ01ABDPOAO.AutoSize = True
        Me.optAQ01ABDPOAO.Location = New System.Drawing.Point(75, 15)
        Me.optAQ01ABDPOAO.Name = "optAQ01ABDPOAO"
        Me.optAQ01ABDPOAO.Size = New System.Drawing.Size(49, 18)
        Me.optAQ01ABDPOAO.TabIndex = 32
        Me.optAQ01ABDPOAO.Text = "CCW"
        Me.optAQ01ABDPOAO.UseVisualStyleBackColor = True
        '
        'optAQ0ABDPOAO
        '
        Me.optAQ0ABDPOAO.AutoSize = True
        Me.optAQ0ABDPOAO.Checked = True
        Me.optAQ0ABDPOAO.Location = New System.Drawing.Point(22, 15)
        Me.optAQ0ABDPOAO.Name = "optAQ0ABDPOAO"
        Me.optAQ0ABDPOAO.Size = New System.Drawing.Size(42, 18)
        Me.optAQ0ABDPOAO.TabIndex = 31
        Me.optAQ0ABDPOAO.TabStop = True
        Me.optAQ0ABDPOAO.Text = "CW"
        Me.optAQ0ABDPOAO.UseVisualStyleBackColor = True
        '
        'cmdUpdatePOAO
        '
        Me.cmdUpdatePOAO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUpdatePOAO.Location = New System.Drawing.Point(235, 192)
        Me.cmdUpdatePOAO.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdUpdatePOAO.Name = "cmdUpdatePOAO"
        Me.cmdUpdatePOAO.Size = New System.Drawing.Size(61, 26)
        Me.cmdUpdatePOAO.TabIndex = 51
        Me.cmdUpdatePOAO.Text = "Update"
        Me.cmdUpdatePOAO.UseVisualStyleBackColor = True
        '
        'cmdRestorePOAO
        '
        Me.cmdRestorePOAO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRestorePOAO.Location = New System.Drawing.Point(135, 192)
        Me.cmdRestorePOAO.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdRestorePOAO.Name = "cmdRestorePOAO"
        Me.cmdRestorePOAO.Size = New System.Drawing.Size(61, 26)
        Me.cmdRestorePOAO.TabIndex = 50
        Me.cmdRestorePOAO.Text = "Restore"
        Me.cmdRestorePOAO.UseVisualStyleBackColor = True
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
        Me.lblTip2.Size = New System.Drawing.Size(198, 14)
        Me.lblTip2.TabIndex = 197
        Me.lblTip2.Text = "simultaneously, AB-Phase takes priority."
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
        Me.lblTip1.Size = New System.Drawing.Size(194, 14)
        Me.lblTip1.TabIndex = 196
        Me.lblTip1.Text = "When PWM and AB-Phase are enabled"
        Me.lblTip1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grpABPhaseEnabled
        '
        Me.grpABPhaseEnabled.Controls.Add(Me.chkABPhase3)
        Me.grpABPhaseEnabled.Controls.Add(Me.chkABPhase2)
        Me.grpABPhaseEnabled.Controls.Add(Me.chkABPhase1)
        Me.grpABPhaseEnabled.Controls.Add(Me.chkABPhase0)
        Me.grpABPhaseEnabled.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpABPhaseEnabled.Location = New System.Drawing.Point(16, 109)
        Me.grpABPhaseEnabled.Name = "grpABPhaseEnabled"
        Me.grpABPhaseEnabled.Size = New System.Drawing.Size(395, 73)
        Me.grpABPhaseEnabled.TabIndex = 50
        Me.grpABPhaseEnabled.TabStop = False
        Me.grpABPhaseEnabled.Text = " AB-Phase Enabled "
        '
        'chkABPhase3
        '
        Me.chkABPhase3.AutoSize = True
        Me.chkABPhase3.Location = New System.Drawing.Point(222, 45)
        Me.chkABPhase3.Name = "chkABPhase3"
        Me.chkABPhase3.Size = New System.Drawing.Size(139, 18)
        Me.chkABPhase3.TabIndex = 54
        Me.chkABPhase3.Text = "AB-Phase3(AQ6+AQ7)"
        Me.chkABPhase3.UseVisualStyleBackColor = True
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
        Me.grpPMWEnabled.Controls.Add(Me.chkPMW7)
        Me.grpPMWEnabled.Controls.Add(Me.chkPMW6)
        Me.grpPMWEnabled.Controls.Add(Me.chkPMW5)
        Me.grpPMWEnabled.Controls.Add(Me.chkPMW4)
        Me.grpPMWEnabled.Controls.Add(Me.chkPMW3)
        Me.grpPMWEnabled.Controls.Add(Me.chkPMW2)
        Me.grpPMWEnabled.Controls.Add(Me.chkPMW1)
        Me.grpPMWEnabled.Controls.Add(Me.chkPMW0)
        Me.grpPMWEnabled.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpPMWEnabled.Location = New System.Drawing.Point(16, 19)
        Me.grpPMWEnabled.Name = "grpPMWEnabled"
        Me.grpPMWEnabled.Size = New System.Drawing.Size(395, 73)
        Me.grpPMWEnabled.TabIndex = 30
        Me.grpPMWEnabled.TabStop = False
        Me.grpPMWEnabled.Text = " PWM Enabled "
        '
        'chkPMW7
        '
        Me.chkPMW7.AutoSize = True
        Me.chkPMW7.Location = New System.Drawing.Point(297, 44)
        Me.chkPMW7.Name = "chkPMW7"
        Me.chkPMW7.Size = New System.Drawing.Size(86, 18)
        Me.chkPMW7.TabIndex = 38
        Me.chkPMW7.Text = "PWM7(AQ7)"
        Me.chkPMW7.UseVisualStyleBackColor = True
        '
        'chkPMW6
        '
        Me.chkPMW6.AutoSize = True
        Me.chkPMW6.Location = New System.Drawing.Point(204, 44)
        Me.chkPMW6.Name = "chkPMW6"
        Me.chkPMW6.Size = New System.Drawing.Size(86, 18)
        Me.chkPMW6.TabIndex = 37
        Me.chkPMW6.Text = "PWM6(AQ6)"
        Me.chkPMW6.UseVisualStyleBackColor = True
        '
        'chkPMW5
        '
        Me.chkPMW5.AutoSize = True
        Me.chkPMW5.Location = New System.Drawing.Point(111, 45)
        Me.chkPMW5.Name = "chkPMW5"
        Me.chkPMW5.Size = New System.Drawing.Size(86, 18)
        Me.chkPMW5.TabIndex = 36
        Me.chkPMW5.Text = "PWM5(AQ5)"
        Me.chkPMW5.UseVisualStyleBackColor = True
        '
        'chkPMW4
        '
        Me.chkPMW4.AutoSize = True
        Me.chkPMW4.Location = New System.Drawing.Point(18, 45)
        Me.chkPMW4.Name = "chkPMW4"
        Me.chkPMW4.Size = New System.Drawing.Size(86, 18)
        Me.chkPMW4.TabIndex = 35
        Me.chkPMW4.Text = "PWM4(AQ4)"
        Me.chkPMW4.UseVisualStyleBackColor = True
        '
        'chkPMW3
        '
        Me.chkPMW3.AutoSize = True
        Me.chkPMW3.Location = New System.Drawing.Point(297, 21)
        Me.chkPMW3.Name = "chkPMW3"
        Me.chkPMW3.Size = New System.Drawing.Size(86, 18)
        Me.chkPMW3.TabIndex = 34
        Me.chkPMW3.Text = "PWM3(AQ3)"
        Me.chkPMW3.UseVisualStyleBackColor = True
        '
        'chkPMW2
        '
        Me.chkPMW2.AutoSize = True
        Me.chkPMW2.Location = New System.Drawing.Point(204, 21)
        Me.chkPMW2.Name = "chkPMW2"
        Me.chkPMW2.Size = New System.Drawing.Size(86, 18)
        Me.chkPMW2.TabIndex = 33
        Me.chkPMW2.Text = "PWM2(AQ2)"
        Me.chkPMW2.UseVisualStyleBackColor = True
        '
        'chkPMW1
        '
        Me.chkPMW1.AutoSize = True
        Me.chkPMW1.Location = New System.Drawing.Point(111, 21)
        Me.chkPMW1.Name = "chkPMW1"
        Me.chkPMW1.Size = New System.Drawing.Size(86, 18)
        Me.chkPMW1.TabIndex = 32
        Me.chkPMW1.Text = "PWM1(AQ1)"
        Me.chkPMW1.UseVisualStyleBackColor = True
        '
        'chkPMW0
        '
        Me.chkPMW0.AutoSize = True
        Me.chkPMW0.Location = New System.Drawing.Point(18, 21)
        Me.chkPMW0.Name = "chkPMW0"
        Me.chkPMW0.Size = New System.Drawing.Size(86, 18)
        Me.chkPMW0.TabIndex = 31
        Me.chkPMW0.Text = "PWM0(AQ0)"
        Me.chkPMW0.UseVisualStyleBackColor = True
        '
        'TabMisc
        '
        Me.TabMisc.BackColor = System.Drawing.SystemColors.Control
        Me.TabMisc.Controls.Add(Me.cmdUpdateMisc)
        Me.TabMisc.Controls.Add(Me.cmdRestoreMisc)
        Me.TabMisc.Controls.Add(Me.grpAQOffset)
        Me.TabMisc.Location = New System.Drawing.Point(4, 23)
        Me.TabMisc.Name = "TabMisc"
        Me.TabMisc.Size = New System.Drawing.Size(429, 255)
        Me.TabMisc.TabIndex = 5
        Me.TabMisc.Text = "Miscellaneous"
        '
        'cmdUpdateMisc
        '
        Me.cmdUpdateMisc.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.cmdUpdateMisc.Location = New System.Drawing.Point(230, 188)
        Me.cmdUpdateMisc.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdUpdateMisc.Name = "cmdUpdateMisc"
        Me.cmdUpdateMisc.Size = New System.Drawing.Size(62, 28)
        Me.cmdUpdateMisc.TabIndex = 51
        Me.cmdUpdateMisc.Text = "Update"
        Me.cmdUpdateMisc.UseVisualStyleBackColor = True
        '
        'cmdRestoreMisc
        '
        Me.cmdRestoreMisc.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.cmdRestoreMisc.Location = New System.Drawing.Point(139, 188)
        Me.cmdRestoreMisc.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdRestoreMisc.Name = "cmdRestoreMisc"
        Me.cmdRestoreMisc.Size = New System.Drawing.Size(62, 28)
        Me.cmdRestoreMisc.TabIndex = 50
        Me.cmdRestoreMisc.Text = "Restore"
        Me.cmdRestoreMisc.UseVisualStyleBackColor = True
        '
        'grpAQOffset
        '
        Me.grpAQOffset.Controls.Add(Me.txtAQOffset7)
        Me.grpAQOffset.Controls.Add(Me.txtAQOffset6)
        Me.grpAQOffset.Controls.Add(Me.txtAQOffset5)
        Me.grpAQOffset.Controls.Add(Me.txtAQOffset4)
        Me.grpAQOffset.Controls.Add(Me.lblMisAQ6)
        Me.grpAQOffset.Controls.Add(Me.lblMisAQ7)
        Me.grpAQOffset.Controls.Add(Me.lblMisAQ4)
        Me.grpAQOffset.Controls.Add(Me.lblMisAQ5)
        Me.grpAQOffset.Controls.Add(Me.lblMisceCalibration)
        Me.grpAQOffset.Controls.Add(Me.txtAQOffset2)
        Me.grpAQOffset.Controls.Add(Me.lblMisAQ2)
        Me.grpAQOffset.Controls.Add(Me.txtAQOffset3)
        Me.grpAQOffset.Controls.Add(Me.lblMisAQ3)
        Me.grpAQOffset.Controls.Add(Me.txtAQOffset0)
        Me.grpAQOffset.Controls.Add(Me.lblMisAQ0)
        Me.grpAQOffset.Controls.Add(Me.txtAQOffset1)
        Me.grpAQOffset.Controls.Add(Me.lblMisAQ1)
        Me.grpAQOffset.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpAQOffset.Location = New System.Drawing.Point(17, 29)
        Me.grpAQOffset.Name = "grpAQOffset"
        Me.grpAQOffset.Size = New System.Drawing.Size(395, 130)
        Me.grpAQOffset.TabIndex = 30
        Me.grpAQOffset.TabStop = False
        Me.grpAQOffset.Text = " Analog Output Offset Value "
        '
        'txtAQOffset7
        '
        Me.txtAQOffset7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQOffset7.Location = New System.Drawing.Point(326, 83)
        Me.txtAQOffset7.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQOffset7.MaxLength = 5
        Me.txtAQOffset7.Name = "txtAQOffset7"
        Me.txtAQOffset7.Size = New System.Drawing.Size(54, 21)
        Me.txtAQOffset7.TabIndex = 38
        Me.ToolTip1.SetToolTip(Me.txtAQOffset7, "-1000 ~ 1000")
        '
        'txtAQOffset6
        '
        Me.txtAQOffset6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQOffset6.Location = New System.Drawing.Point(233, 83)
        Me.txtAQOffset6.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQOffset6.MaxLength = 5
        Me.txtAQOffset6.Name = "txtAQOffset6"
        Me.txtAQOffset6.Size = New System.Drawing.Size(54, 21)
        Me.txtAQOffset6.TabIndex = 37
        Me.ToolTip1.SetToolTip(Me.txtAQOffset6, "-1000 ~ 1000")
        '
        'txtAQOffset5
        '
        Me.txtAQOffset5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQOffset5.Location = New System.Drawing.Point(140, 83)
        Me.txtAQOffset5.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQOffset5.MaxLength = 5
        Me.txtAQOffset5.Name = "txtAQOffset5"
        Me.txtAQOffset5.Size = New System.Drawing.Size(54, 21)
        Me.txtAQOffset5.TabIndex = 36
        Me.ToolTip1.SetToolTip(Me.txtAQOffset5, "-1000 ~ 1000")
        '
        'txtAQOffset4
        '
        Me.txtAQOffset4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQOffset4.Location = New System.Drawing.Point(47, 83)
        Me.txtAQOffset4.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQOffset4.MaxLength = 5
        Me.txtAQOffset4.Name = "txtAQOffset4"
        Me.txtAQOffset4.Size = New System.Drawing.Size(54, 21)
        Me.txtAQOffset4.TabIndex = 35
        Me.ToolTip1.SetToolTip(Me.txtAQOffset4, "-1000 ~ 1000")
        '
        'lblMisAQ6
        '
        Me.lblMisAQ6.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblMisAQ6.Location = New System.Drawing.Point(203, 86)
        Me.lblMisAQ6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblMisAQ6.Name = "lblMisAQ6"
        Me.lblMisAQ6.Size = New System.Drawing.Size(29, 15)
        Me.lblMisAQ6.TabIndex = 245
        Me.lblMisAQ6.Text = "AQ6"
        Me.lblMisAQ6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMisAQ7
        '
        Me.lblMisAQ7.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblMisAQ7.Location = New System.Drawing.Point(296, 86)
        Me.lblMisAQ7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblMisAQ7.Name = "lblMisAQ7"
        Me.lblMisAQ7.Size = New System.Drawing.Size(29, 15)
        Me.lblMisAQ7.TabIndex = 244
        Me.lblMisAQ7.Text = "AQ7"
        Me.lblMisAQ7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMisAQ4
        '
        Me.lblMisAQ4.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblMisAQ4.Location = New System.Drawing.Point(17, 86)
        Me.lblMisAQ4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblMisAQ4.Name = "lblMisAQ4"
        Me.lblMisAQ4.Size = New System.Drawing.Size(29, 15)
        Me.lblMisAQ4.TabIndex = 243
        Me.lblMisAQ4.Text = "AQ4"
        Me.lblMisAQ4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMisAQ5
        '
        Me.lblMisAQ5.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblMisAQ5.Location = New System.Drawing.Point(110, 86)
        Me.lblMisAQ5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblMisAQ5.Name = "lblMisAQ5"
        Me.lblMisAQ5.Size = New System.Drawing.Size(29, 15)
        Me.lblMisAQ5.TabIndex = 242
        Me.lblMisAQ5.Text = "AQ5"
        Me.lblMisAQ5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMisceCalibration
        '
        Me.lblMisceCalibration.AutoSize = True
        Me.lblMisceCalibration.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblMisceCalibration.Location = New System.Drawing.Point(142, 23)
        Me.lblMisceCalibration.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblMisceCalibration.Name = "lblMisceCalibration"
        Me.lblMisceCalibration.Size = New System.Drawing.Size(109, 14)
        Me.lblMisceCalibration.TabIndex = 208
        Me.lblMisceCalibration.Text = "Calibration Point 10 V"
        '
        'txtAQOffset2
        '
        Me.txtAQOffset2.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.txtAQOffset2.Location = New System.Drawing.Point(233, 52)
        Me.txtAQOffset2.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQOffset2.MaxLength = 5
        Me.txtAQOffset2.Name = "txtAQOffset2"
        Me.txtAQOffset2.Size = New System.Drawing.Size(54, 21)
        Me.txtAQOffset2.TabIndex = 33
        Me.ToolTip1.SetToolTip(Me.txtAQOffset2, "-1000 ~ 1000")
        '
        'lblMisAQ2
        '
        Me.lblMisAQ2.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblMisAQ2.Location = New System.Drawing.Point(203, 55)
        Me.lblMisAQ2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblMisAQ2.Name = "lblMisAQ2"
        Me.lblMisAQ2.Size = New System.Drawing.Size(29, 15)
        Me.lblMisAQ2.TabIndex = 194
        Me.lblMisAQ2.Text = "AQ2"
        Me.lblMisAQ2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAQOffset3
        '
        Me.txtAQOffset3.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.txtAQOffset3.Location = New System.Drawing.Point(326, 52)
        Me.txtAQOffset3.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQOffset3.MaxLength = 5
        Me.txtAQOffset3.Name = "txtAQOffset3"
        Me.txtAQOffset3.Size = New System.Drawing.Size(54, 21)
        Me.txtAQOffset3.TabIndex = 34
        Me.ToolTip1.SetToolTip(Me.txtAQOffset3, "-1000 ~ 1000")
        '
        'lblMisAQ3
        '
        Me.lblMisAQ3.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblMisAQ3.Location = New System.Drawing.Point(296, 55)
        Me.lblMisAQ3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblMisAQ3.Name = "lblMisAQ3"
        Me.lblMisAQ3.Size = New System.Drawing.Size(29, 15)
        Me.lblMisAQ3.TabIndex = 193
        Me.lblMisAQ3.Text = "AQ3"
        Me.lblMisAQ3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAQOffset0
        '
        Me.txtAQOffset0.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.txtAQOffset0.Location = New System.Drawing.Point(47, 52)
        Me.txtAQOffset0.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQOffset0.MaxLength = 5
        Me.txtAQOffset0.Name = "txtAQOffset0"
        Me.txtAQOffset0.Size = New System.Drawing.Size(54, 21)
        Me.txtAQOffset0.TabIndex = 31
        Me.ToolTip1.SetToolTip(Me.txtAQOffset0, "-1000 ~ 1000")
        '
        'lblMisAQ0
        '
        Me.lblMisAQ0.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblMisAQ0.Location = New System.Drawing.Point(17, 55)
        Me.lblMisAQ0.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblMisAQ0.Name = "lblMisAQ0"
        Me.lblMisAQ0.Size = New System.Drawing.Size(29, 15)
        Me.lblMisAQ0.TabIndex = 188
        Me.lblMisAQ0.Text = "AQ0"
        Me.lblMisAQ0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAQOffset1
        '
        Me.txtAQOffset1.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.txtAQOffset1.Location = New System.Drawing.Point(140, 52)
        Me.txtAQOffset1.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQOffset1.MaxLength = 5
        Me.txtAQOffset1.Name = "txtAQOffset1"
        Me.txtAQOffset1.Size = New System.Drawing.Size(54, 21)
        Me.txtAQOffset1.TabIndex = 32
        Me.ToolTip1.SetToolTip(Me.txtAQOffset1, "-1000 ~ 1000")
        '
        'lblMisAQ1
        '
        Me.lblMisAQ1.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblMisAQ1.Location = New System.Drawing.Point(110, 55)
        Me.lblMisAQ1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblMisAQ1.Name = "lblMisAQ1"
        Me.lblMisAQ1.Size = New System.Drawing.Size(29, 15)
        Me.lblMisAQ1.TabIndex = 186
        Me.lblMisAQ1.Text = "AQ1"
        Me.lblMisAQ1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpARModules
        '
        Me.grpARModules.Controls.Add(Me.lblms)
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
        Me.grpARModules.Text = " 1038 Modbus "
        '
        'lblms
        '
        Me.lblms.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblms.Location = New System.Drawing.Point(190, 194)
        Me.lblms.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblms.Name = "lblms"
        Me.lblms.Size = New System.Drawing.Size(26, 15)
        Me.lblms.TabIndex = 72
        Me.lblms.Text = "ms"
        Me.lblms.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTimeout
        '
        Me.txtTimeout.Location = New System.Drawing.Point(99, 192)
        Me.txtTimeout.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTimeout.MaxLength = 5
        Me.txtTimeout.Name = "txtTimeout"
        Me.txtTimeout.Size = New System.Drawing.Size(89, 21)
        Me.txtTimeout.TabIndex = 10
        Me.txtTimeout.Text = "0"
        Me.ToolTip1.SetToolTip(Me.txtTimeout, "0 ~ 32767")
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
        Me.cmdUpdateModuleCommParameter.Text = "Update"
        Me.cmdUpdateModuleCommParameter.UseVisualStyleBackColor = True
        '
        'lblFirmware
        '
        Me.lblFirmware.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFirmware.Location = New System.Drawing.Point(27, 223)
        Me.lblFirmware.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblFirmware.Name = "lblFirmware"
        Me.lblFirmware.Size = New System.Drawing.Size(71, 15)
        Me.lblFirmware.TabIndex = 30
        Me.lblFirmware.Text = "Firmware :"
        Me.lblFirmware.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtVer
        '
        Me.txtVer.Enabled = False
        Me.txtVer.Location = New System.Drawing.Point(99, 221)
        Me.txtVer.Margin = New System.Windows.Forms.Padding(2)
        Me.txtVer.Name = "txtVer"
        Me.txtVer.Size = New System.Drawing.Size(50, 21)
        Me.txtVer.TabIndex = 11
        '
        'cboProtocol
        '
        Me.cboProtocol.FormattingEnabled = True
        Me.cboProtocol.Items.AddRange(New Object() {"Modbus-RTU", "Modbus-ASCII"})
        Me.cboProtocol.Location = New System.Drawing.Point(99, 163)
        Me.cboProtocol.Margin = New System.Windows.Forms.Padding(2)
        Me.cboProtocol.Name = "cboProtocol"
        Me.cboProtocol.Size = New System.Drawing.Size(114, 23)
        Me.cboProtocol.TabIndex = 9
        '
        'lblProtocol
        '
        Me.lblProtocol.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProtocol.Location = New System.Drawing.Point(27, 166)
        Me.lblProtocol.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblProtocol.Name = "lblProtocol"
        Me.lblProtocol.Size = New System.Drawing.Size(71, 15)
        Me.lblProtocol.TabIndex = 27
        Me.lblProtocol.Text = "Protocol :"
        Me.lblProtocol.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboStopBits
        '
        Me.cboStopBits.FormattingEnabled = True
        Me.cboStopBits.Items.AddRange(New Object() {"1", "2"})
        Me.cboStopBits.Location = New System.Drawing.Point(99, 134)
        Me.cboStopBits.Margin = New System.Windows.Forms.Padding(2)
        Me.cboStopBits.Name = "cboStopBits"
        Me.cboStopBits.Size = New System.Drawing.Size(114, 23)
        Me.cboStopBits.TabIndex = 8
        '
        'lblStopBit
        '
        Me.lblStopBit.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStopBit.Location = New System.Drawing.Point(27, 137)
        Me.lblStopBit.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblStopBit.Name = "lblStopBit"
        Me.lblStopBit.Size = New System.Drawing.Size(71, 15)
        Me.lblStopBit.TabIndex = 25
        Me.lblStopBit.Text = "Stop Bit :"
        Me.lblStopBit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboParity
        '
        Me.cboParity.FormattingEnabled = True
        Me.cboParity.Items.AddRange(New Object() {"None", "Odd", "Even"})
        Me.cboParity.Location = New System.Drawing.Point(99, 77)
        Me.cboParity.Margin = New System.Windows.Forms.Padding(2)
        Me.cboParity.Name = "cboParity"
        Me.cboParity.Size = New System.Drawing.Size(114, 23)
        Me.cboParity.TabIndex = 6
        '
        'lblParity
        '
        Me.lblParity.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblParity.Location = New System.Drawing.Point(27, 81)
        Me.lblParity.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblParity.Name = "lblParity"
        Me.lblParity.Size = New System.Drawing.Size(71, 15)
        Me.lblParity.TabIndex = 23
        Me.lblParity.Text = "Parity :"
        Me.lblParity.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboBaudRate
        '
        Me.cboBaudRate.FormattingEnabled = True
        Me.cboBaudRate.Items.AddRange(New Object() {"2400", "4800", "9600", "14400", "19200", "28800", "38400", "57600", "115200"})
        Me.cboBaudRate.Location = New System.Drawing.Point(99, 48)
        Me.cboBaudRate.Margin = New System.Windows.Forms.Padding(2)
        Me.cboBaudRate.Name = "cboBaudRate"
        Me.cboBaudRate.Size = New System.Drawing.Size(114, 23)
        Me.cboBaudRate.TabIndex = 5
        '
        'lblDec
        '
        Me.lblDec.AutoSize = True
        Me.lblDec.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDec.Location = New System.Drawing.Point(143, 24)
        Me.lblDec.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblDec.Name = "lblDec"
        Me.lblDec.Size = New System.Drawing.Size(29, 15)
        Me.lblDec.TabIndex = 20
        Me.lblDec.Text = "Dec"
        '
        'lblHex
        '
        Me.lblHex.AutoSize = True
        Me.lblHex.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHex.Location = New System.Drawing.Point(78, 24)
        Me.lblHex.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblHex.Name = "lblHex"
        Me.lblHex.Size = New System.Drawing.Size(28, 15)
        Me.lblHex.TabIndex = 18
        Me.lblHex.Text = "Hex"
        '
        'txtHex
        '
        Me.txtHex.Enabled = False
        Me.txtHex.Location = New System.Drawing.Point(106, 21)
        Me.txtHex.Margin = New System.Windows.Forms.Padding(2)
        Me.txtHex.Name = "txtHex"
        Me.txtHex.Size = New System.Drawing.Size(34, 21)
        Me.txtHex.TabIndex = 1
        '
        'lblBaudRate
        '
        Me.lblBaudRate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBaudRate.Location = New System.Drawing.Point(27, 52)
        Me.lblBaudRate.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblBaudRate.Name = "lblBaudRate"
        Me.lblBaudRate.Size = New System.Drawing.Size(71, 15)
        Me.lblBaudRate.TabIndex = 15
        Me.lblBaudRate.Text = "Baud Rate :"
        Me.lblBaudRate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblStation
        '
        Me.lblStation.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStation.Location = New System.Drawing.Point(27, 24)
        Me.lblStation.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblStation.Name = "lblStation"
        Me.lblStation.Size = New System.Drawing.Size(51, 15)
        Me.lblStation.TabIndex = 14
        Me.lblStation.Text = "Station :"
        Me.lblStation.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'AnalogOutputForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(775, 640)
        Me.ControlBox = False
        Me.Controls.Add(Me.picModule)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(200, -25)
        Me.Name = "frm1038"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.picModule.ResumeLayout(False)
        Me.SSTabAQ.ResumeLayout(False)
        Me.TabAQ.ResumeLayout(False)
        Me.TabAQ.PerformLayout()
        Me.TabPA.ResumeLayout(False)
        Me.TabPA.PerformLayout()
        Me.TabPF.ResumeLayout(False)
        Me.TabPF.PerformLayout()
        Me.TabPR.ResumeLayout(False)
        Me.TabPR.PerformLayout()
        Me.TabABA.ResumeLayout(False)
        Me.TabABA.PerformLayout()
        Me.TabABF.ResumeLayout(False)
        Me.TabABF.PerformLayout()
        Me.TabABD.ResumeLayout(False)
        Me.SSTabAnalog.ResumeLayout(False)
        Me.TabAnalog1.ResumeLayout(False)
        CType(Me.GridAQ1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabAnalog2.ResumeLayout(False)
        CType(Me.GridAQ2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTabModule.ResumeLayout(False)
        Me.TabCFS.ResumeLayout(False)
        Me.TabCFS.PerformLayout()
        Me.TabSubCFS.ResumeLayout(False)
        Me.TabAQCFS.ResumeLayout(False)
        Me.TabAQCFS.PerformLayout()
        Me.TabPACFS.ResumeLayout(False)
        Me.TabPACFS.PerformLayout()
        Me.PfCfsTab.ResumeLayout(False)
        Me.PfCfsTab.PerformLayout()
        Me.TabPRCFS.ResumeLayout(False)
        Me.TabPRCFS.PerformLayout()
        Me.TabABACFS.ResumeLayout(False)
        Me.TabABACFS.PerformLayout()
        Me.TabABFCFS.ResumeLayout(False)
        Me.TabABFCFS.PerformLayout()
        Me.TabABDCFS.ResumeLayout(False)
        Me.grpAQ3ABDCFS.ResumeLayout(False)
        Me.grpAQ3ABDCFS.PerformLayout()
        Me.grpAQ1ABDCFS.ResumeLayout(False)
        Me.grpAQ1ABDCFS.PerformLayout()
        Me.grpAQ2ABDCFS.ResumeLayout(False)
        Me.grpAQ2ABDCFS.PerformLayout()
        Me.grpAQ0ABDCFS.ResumeLayout(False)
        Me.grpAQ0ABDCFS.PerformLayout()
        Me.TabPOAO.ResumeLayout(False)
        Me.TabSubPOAO.ResumeLayout(False)
        Me.TabAQPOAO.ResumeLayout(False)
        Me.TabAQPOAO.PerformLayout()
        Me.TabPAPOAO.ResumeLayout(False)
        Me.TabPAPOAO.PerformLayout()
        Me.PfpoaoTabPage.ResumeLayout(False)
        Me.PfpoaoTabPage.PerformLayout()
        Me.TabPRPOAO.ResumeLayout(False)
        Me.TabPRPOAO.PerformLayout()
        Me.TabABAPOAO.ResumeLayout(False)
        Me.TabABAPOAO.PerformLayout()
        Me.TabABFPOAO.ResumeLayout(False)
        Me.TabABFPOAO.PerformLayout()
        Me.TabABDPOAO.ResumeLayout(False)
        Me.grpAQ3ABDPOAO.ResumeLayout(False)
        Me.grpAQ3ABDPOAO.PerformLayout()
        Me.grpAQ1ABDPOAO.ResumeLayout(False)
        Me.grpAQ1ABDPOAO.PerformLayout()
        Me.grpAQ2ABDPOAO.ResumeLayout(False)
        Me.grpAQ2ABDPOAO.PerformLayout()
        Me.grpAQ0ABDPOAO.ResumeLayout(False)
        Me.grpAQ0ABDPOAO.PerformLayout()
        Me.TabEnabled.ResumeLayout(False)
        Me.TabEnabled.PerformLayout()
        Me.grpABPhaseEnabled.ResumeLayout(False)
        Me.grpABPhaseEnabled.PerformLayout()
        Me.grpPMWEnabled.ResumeLayout(False)
        Me.grpPMWEnabled.PerformLayout()
        Me.TabMisc.ResumeLayout(False)
        Me.grpAQOffset.ResumeLayout(False)
        Me.grpAQOffset.PerformLayout()
        Me.grpARModules.ResumeLayout(False)
        Me.grpARModules.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
