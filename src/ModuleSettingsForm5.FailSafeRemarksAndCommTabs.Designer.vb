Partial Class ModuleSettingsForm5
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ModuleSettingsForm5))
        Me.TabCFS.Location = New System.Drawing.Point(4, 23)
        Me.TabCFS.Margin = New System.Windows.Forms.Padding(2)
        Me.TabCFS.Name = "TabCFS"
        Me.TabCFS.Padding = New System.Windows.Forms.Padding(2)
        Me.TabCFS.Size = New System.Drawing.Size(262, 263)
        Me.TabCFS.TabIndex = 0
        Me.TabCFS.Text = "Comm. Fail Safe"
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
        'lblsec
        '
        Me.lblsec.AutoSize = True
        Me.lblsec.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblsec.Location = New System.Drawing.Point(196, 160)
        Me.lblsec.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblsec.Name = "lblsec"
        Me.lblsec.Size = New System.Drawing.Size(27, 15)
        Me.lblsec.TabIndex = 54
        Me.lblsec.Text = "sec"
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
        '
        'lblTimeoutCFS
        '
        Me.lblTimeoutCFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimeoutCFS.Location = New System.Drawing.Point(30, 160)
        Me.lblTimeoutCFS.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTimeoutCFS.Name = "lblTimeoutCFS"
        Me.lblTimeoutCFS.Size = New System.Drawing.Size(109, 15)
        Me.lblTimeoutCFS.TabIndex = 52
        Me.lblTimeoutCFS.Text = "Timeout Setting :"
        Me.lblTimeoutCFS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        Me.TabPODO.Controls.Add(Me.cmdUpdatePODO)
        Me.TabPODO.Controls.Add(Me.cmdRestorePODO)
        Me.TabPODO.Controls.Add(Me.cmdPowerOnDO0)
        Me.TabPODO.Controls.Add(Me.cmdPowerOnDO1)
        Me.TabPODO.Controls.Add(Me.cmdPowerOnDO2)
        Me.TabPODO.Controls.Add(Me.cmdPowerOnDO3)
        Me.TabPODO.Location = New System.Drawing.Point(4, 23)
        Me.TabPODO.Margin = New System.Windows.Forms.Padding(2)
        Me.TabPODO.Name = "TabPODO"
        Me.TabPODO.Padding = New System.Windows.Forms.Padding(2)
        Me.TabPODO.Size = New System.Drawing.Size(262, 263)
        Me.TabPODO.TabIndex = 1
        Me.TabPODO.Text = "Power On Digital Output"
        '
        'cmdUpdatePODO
        '
        Me.cmdUpdatePODO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUpdatePODO.Location = New System.Drawing.Point(149, 169)
        Me.cmdUpdatePODO.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdUpdatePODO.Name = "cmdUpdatePODO"
        Me.cmdUpdatePODO.Size = New System.Drawing.Size(61, 26)
        Me.cmdUpdatePODO.TabIndex = 15
        Me.cmdUpdatePODO.Text = "Update"
        Me.cmdUpdatePODO.UseVisualStyleBackColor = True
        '
        'cmdRestorePODO
        '
        Me.cmdRestorePODO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRestorePODO.Location = New System.Drawing.Point(52, 169)
        Me.cmdRestorePODO.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdRestorePODO.Name = "cmdRestorePODO"
        Me.cmdRestorePODO.Size = New System.Drawing.Size(61, 26)
        Me.cmdRestorePODO.TabIndex = 14
        Me.cmdRestorePODO.Text = "Restore"
        Me.cmdRestorePODO.UseVisualStyleBackColor = True
        '
        'cmdPowerOnDO0
        '
        Me.cmdPowerOnDO0.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPowerOnDO0.Image = CType(resources.GetObject("cmdPowerOnDO0.Image"), System.Drawing.Image)
        Me.cmdPowerOnDO0.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdPowerOnDO0.Location = New System.Drawing.Point(169, 34)
        Me.cmdPowerOnDO0.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdPowerOnDO0.Name = "cmdPowerOnDO0"
        Me.cmdPowerOnDO0.Size = New System.Drawing.Size(40, 37)
        Me.cmdPowerOnDO0.TabIndex = 0
        Me.cmdPowerOnDO0.Text = "DO 0"
        Me.cmdPowerOnDO0.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdPowerOnDO0.UseVisualStyleBackColor = True
        '
        'cmdPowerOnDO1
        '
        Me.cmdPowerOnDO1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPowerOnDO1.Image = CType(resources.GetObject("cmdPowerOnDO1.Image"), System.Drawing.Image)
        Me.cmdPowerOnDO1.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdPowerOnDO1.Location = New System.Drawing.Point(130, 34)
        Me.cmdPowerOnDO1.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdPowerOnDO1.Name = "cmdPowerOnDO1"
        Me.cmdPowerOnDO1.Size = New System.Drawing.Size(40, 37)
        Me.cmdPowerOnDO1.TabIndex = 1
        Me.cmdPowerOnDO1.Text = "DO 1"
        Me.cmdPowerOnDO1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdPowerOnDO1.UseVisualStyleBackColor = True
        '
        'cmdPowerOnDO2
        '
        Me.cmdPowerOnDO2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPowerOnDO2.Image = CType(resources.GetObject("cmdPowerOnDO2.Image"), System.Drawing.Image)
        Me.cmdPowerOnDO2.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdPowerOnDO2.Location = New System.Drawing.Point(91, 34)
        Me.cmdPowerOnDO2.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdPowerOnDO2.Name = "cmdPowerOnDO2"
        Me.cmdPowerOnDO2.Size = New System.Drawing.Size(40, 37)
        Me.cmdPowerOnDO2.TabIndex = 2
        Me.cmdPowerOnDO2.Text = "DO 2"
        Me.cmdPowerOnDO2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdPowerOnDO2.UseVisualStyleBackColor = True
        '
        'cmdPowerOnDO3
        '
        Me.cmdPowerOnDO3.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPowerOnDO3.Image = CType(resources.GetObject("cmdPowerOnDO3.Image"), System.Drawing.Image)
        Me.cmdPowerOnDO3.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdPowerOnDO3.Location = New System.Drawing.Point(52, 34)
        Me.cmdPowerOnDO3.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdPowerOnDO3.Name = "cmdPowerOnDO3"
        Me.cmdPowerOnDO3.Size = New System.Drawing.Size(40, 37)
        Me.cmdPowerOnDO3.TabIndex = 3
        Me.cmdPowerOnDO3.Text = "DO 3"
        Me.cmdPowerOnDO3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdPowerOnDO3.UseVisualStyleBackColor = True
        '
        'TabRemarks
        '
        Me.TabRemarks.BackColor = System.Drawing.SystemColors.Control
        Me.TabRemarks.Controls.Add(Me.lblDesc)
        Me.TabRemarks.Controls.Add(Me.cmdUpdateRemarks)
        Me.TabRemarks.Controls.Add(Me.cmdRestoreRemarks)
        Me.TabRemarks.Controls.Add(Me.txtRemarks)
        Me.TabRemarks.Location = New System.Drawing.Point(4, 23)
        Me.TabRemarks.Name = "TabRemarks"
        Me.TabRemarks.Size = New System.Drawing.Size(262, 263)
        Me.TabRemarks.TabIndex = 3
        Me.TabRemarks.Text = "Remarks"
        '
        'lblDesc
        '
        Me.lblDesc.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDesc.Location = New System.Drawing.Point(17, 29)
        Me.lblDesc.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblDesc.Name = "lblDesc"
        Me.lblDesc.Size = New System.Drawing.Size(88, 15)
        Me.lblDesc.TabIndex = 54
        Me.lblDesc.Text = "Description :"
        Me.lblDesc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdUpdateRemarks
        '
        Me.cmdUpdateRemarks.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUpdateRemarks.Location = New System.Drawing.Point(149, 188)
        Me.cmdUpdateRemarks.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdUpdateRemarks.Name = "cmdUpdateRemarks"
        Me.cmdUpdateRemarks.Size = New System.Drawing.Size(61, 26)
        Me.cmdUpdateRemarks.TabIndex = 32
        Me.cmdUpdateRemarks.Text = "Update"
        Me.cmdUpdateRemarks.UseVisualStyleBackColor = True
        '
        'cmdRestoreRemarks
        '
        Me.cmdRestoreRemarks.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRestoreRemarks.Location = New System.Drawing.Point(52, 188)
        Me.cmdRestoreRemarks.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdRestoreRemarks.Name = "cmdRestoreRemarks"
        Me.cmdRestoreRemarks.Size = New System.Drawing.Size(61, 26)
        Me.cmdRestoreRemarks.TabIndex = 31
        Me.cmdRestoreRemarks.Text = "Restore"
        Me.cmdRestoreRemarks.UseVisualStyleBackColor = True
        '
        'txtRemarks
        '
        Me.txtRemarks.Enabled = False
        Me.txtRemarks.Location = New System.Drawing.Point(17, 50)
        Me.txtRemarks.Margin = New System.Windows.Forms.Padding(2)
        Me.txtRemarks.MaxLength = 64
        Me.txtRemarks.Multiline = True
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.Size = New System.Drawing.Size(224, 97)
        Me.txtRemarks.TabIndex = 30
        '
        'TabVerification
        '
        Me.TabVerification.BackColor = System.Drawing.SystemColors.Control
        Me.TabVerification.Controls.Add(Me.PasswordLabel)
        Me.TabVerification.Controls.Add(Me.cmdUpdatePassword)
        Me.TabVerification.Controls.Add(Me.cmdRestorePassword)
        Me.TabVerification.Controls.Add(Me.txtPassword)
        Me.TabVerification.Location = New System.Drawing.Point(4, 23)
        Me.TabVerification.Name = "TabVerification"
        Me.TabVerification.Size = New System.Drawing.Size(262, 263)
        Me.TabVerification.TabIndex = 4
        Me.TabVerification.Text = "Verification"
        '
        'PasswordLabel
        '
        Me.PasswordLabel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PasswordLabel.Location = New System.Drawing.Point(26, 81)
        Me.PasswordLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.PasswordLabel.Name = "PasswordLabel"
        Me.PasswordLabel.Size = New System.Drawing.Size(78, 15)
        Me.PasswordLabel.TabIndex = 53
        Me.PasswordLabel.Text = "Password :"
        Me.PasswordLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdUpdatePassword
        '
        Me.cmdUpdatePassword.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUpdatePassword.Location = New System.Drawing.Point(149, 166)
        Me.cmdUpdatePassword.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdUpdatePassword.Name = "cmdUpdatePassword"
        Me.cmdUpdatePassword.Size = New System.Drawing.Size(61, 26)
        Me.cmdUpdatePassword.TabIndex = 35
        Me.cmdUpdatePassword.Text = "Update"
        Me.cmdUpdatePassword.UseVisualStyleBackColor = True
        '
        'cmdRestorePassword
        '
        Me.cmdRestorePassword.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRestorePassword.Location = New System.Drawing.Point(52, 166)
        Me.cmdRestorePassword.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdRestorePassword.Name = "cmdRestorePassword"
        Me.cmdRestorePassword.Size = New System.Drawing.Size(61, 26)
        Me.cmdRestorePassword.TabIndex = 34
        Me.cmdRestorePassword.Text = "Restore"
        Me.cmdRestorePassword.UseVisualStyleBackColor = True
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(105, 78)
        Me.txtPassword.Margin = New System.Windows.Forms.Padding(2)
        Me.txtPassword.MaxLength = 8
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Size = New System.Drawing.Size(114, 20)
        Me.txtPassword.TabIndex = 33
        '
        'grpARModules
        '
        Me.grpARModules.Controls.Add(Me.txtDataBit)
        Me.grpARModules.Controls.Add(Me.lblDataBit)
        Me.grpARModules.Controls.Add(Me.cmdUp)
        Me.grpARModules.Controls.Add(Me.cmdDown)
        Me.grpARModules.Controls.Add(Me.txtDec)
        Me.grpARModules.Controls.Add(Me.lblCSEnable)
        Me.grpARModules.Controls.Add(Me.txtCSEnable)
        Me.grpARModules.Controls.Add(Me.txtCSFlag)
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
        Me.grpARModules.Controls.Add(Me.lblCSFlag)
        Me.grpARModules.Controls.Add(Me.lblHex)
        Me.grpARModules.Controls.Add(Me.txtHex)
        Me.grpARModules.Controls.Add(Me.lblBaudRate)
        Me.grpARModules.Controls.Add(Me.lblStation)
        Me.grpARModules.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpARModules.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.grpARModules.Location = New System.Drawing.Point(12, 12)
        Me.grpARModules.Margin = New System.Windows.Forms.Padding(2)
        Me.grpARModules.Name = "grpARModules"
        Me.grpARModules.Padding = New System.Windows.Forms.Padding(2)
        Me.grpARModules.Size = New System.Drawing.Size(235, 290)
        Me.grpARModules.TabIndex = 22
        Me.grpARModules.TabStop = False
        Me.grpARModules.Text = " 1060 Modbus "
        '
        'txtDataBit
        '
        Me.txtDataBit.Enabled = False
        Me.txtDataBit.Location = New System.Drawing.Point(88, 103)
        Me.txtDataBit.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDataBit.Name = "txtDataBit"
        Me.txtDataBit.Size = New System.Drawing.Size(114, 21)
        Me.txtDataBit.TabIndex = 37
        Me.txtDataBit.Text = "8"
        '
        'lblDataBit
        '
        Me.lblDataBit.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataBit.Location = New System.Drawing.Point(16, 106)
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
        Me.cmdUp.Location = New System.Drawing.Point(202, 18)
        Me.cmdUp.Margin = New System.Windows.Forms.Padding(1)
        Me.cmdUp.Name = "cmdUp"
        Me.cmdUp.Size = New System.Drawing.Size(17, 14)
        Me.cmdUp.TabIndex = 35
        Me.cmdUp.UseVisualStyleBackColor = True
        '
        'cmdDown
        '
        Me.cmdDown.Font = New System.Drawing.Font("細明體", 3.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.cmdDown.Image = CType(resources.GetObject("cmdDown.Image"), System.Drawing.Image)
        Me.cmdDown.Location = New System.Drawing.Point(202, 30)
        Me.cmdDown.Margin = New System.Windows.Forms.Padding(1)
        Me.cmdDown.Name = "cmdDown"
        Me.cmdDown.Size = New System.Drawing.Size(17, 14)
        Me.cmdDown.TabIndex = 36
        Me.cmdDown.UseVisualStyleBackColor = True
        '
        'txtDec
        '
        Me.txtDec.Location = New System.Drawing.Point(160, 20)
        Me.txtDec.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDec.MaxLength = 3
        Me.txtDec.Name = "txtDec"
        Me.txtDec.Size = New System.Drawing.Size(41, 21)
        Me.txtDec.TabIndex = 17
        '
        'lblCSEnable
        '
        Me.lblCSEnable.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCSEnable.Location = New System.Drawing.Point(9, 260)
        Me.lblCSEnable.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblCSEnable.Name = "lblCSEnable"
        Me.lblCSEnable.Size = New System.Drawing.Size(127, 15)
        Me.lblCSEnable.TabIndex = 34
        Me.lblCSEnable.Text = "Comm Safety Flag :"
        Me.lblCSEnable.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCSEnable
        '
        Me.txtCSEnable.Enabled = False
        Me.txtCSEnable.Location = New System.Drawing.Point(137, 257)
        Me.txtCSEnable.Margin = New System.Windows.Forms.Padding(2)
        Me.txtCSEnable.MaxLength = 10
        Me.txtCSEnable.Name = "txtCSEnable"
        Me.txtCSEnable.Size = New System.Drawing.Size(65, 21)
        Me.txtCSEnable.TabIndex = 33
        '
        'txtCSFlag
        '
        Me.txtCSFlag.Enabled = False
        Me.txtCSFlag.Location = New System.Drawing.Point(26, 230)
        Me.txtCSFlag.Margin = New System.Windows.Forms.Padding(2)
        Me.txtCSFlag.MaxLength = 100
        Me.txtCSFlag.Name = "txtCSFlag"
        Me.txtCSFlag.Size = New System.Drawing.Size(176, 21)
        Me.txtCSFlag.TabIndex = 32
        '
        'cmdUpdateModuleCommParameter
        '
        Me.cmdUpdateModuleCommParameter.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUpdateModuleCommParameter.Location = New System.Drawing.Point(142, 185)
        Me.cmdUpdateModuleCommParameter.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdUpdateModuleCommParameter.Name = "cmdUpdateModuleCommParameter"
        Me.cmdUpdateModuleCommParameter.Size = New System.Drawing.Size(60, 28)
        Me.cmdUpdateModuleCommParameter.TabIndex = 31
        Me.cmdUpdateModuleCommParameter.Text = "Update"
        Me.cmdUpdateModuleCommParameter.UseVisualStyleBackColor = True
        '
        'lblFirmware
        '
        Me.lblFirmware.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFirmware.Location = New System.Drawing.Point(16, 191)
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
        Me.txtVer.Location = New System.Drawing.Point(88, 188)
        Me.txtVer.Margin = New System.Windows.Forms.Padding(2)
        Me.txtVer.MaxLength = 10
        Me.txtVer.Name = "txtVer"
        Me.txtVer.Size = New System.Drawing.Size(50, 21)
        Me.txtVer.TabIndex = 29
        '
        'cboProtocol
        '
        Me.cboProtocol.FormattingEnabled = True
        Me.cboProtocol.Items.AddRange(New Object() {"Modbus-RTU", "Modbus-ASCII"})
        Me.cboProtocol.Location = New System.Drawing.Point(88, 158)
        Me.cboProtocol.Margin = New System.Windows.Forms.Padding(2)
        Me.cboProtocol.Name = "cboProtocol"
        Me.cboProtocol.Size = New System.Drawing.Size(114, 23)
        Me.cboProtocol.TabIndex = 28
        '
        'lblProtocol
        '
        Me.lblProtocol.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProtocol.Location = New System.Drawing.Point(16, 161)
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
        Me.cboStopBits.Location = New System.Drawing.Point(88, 129)
        Me.cboStopBits.Margin = New System.Windows.Forms.Padding(2)
        Me.cboStopBits.Name = "cboStopBits"
        Me.cboStopBits.Size = New System.Drawing.Size(114, 23)
        Me.cboStopBits.TabIndex = 26
        '
        'lblStopBit
        '
        Me.lblStopBit.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStopBit.Location = New System.Drawing.Point(16, 132)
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
        Me.cboParity.Location = New System.Drawing.Point(88, 74)
        Me.cboParity.Margin = New System.Windows.Forms.Padding(2)
        Me.cboParity.Name = "cboParity"
        Me.cboParity.Size = New System.Drawing.Size(114, 23)
        Me.cboParity.TabIndex = 24
        '
        'lblParity
        '
        Me.lblParity.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblParity.Location = New System.Drawing.Point(16, 78)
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
        Me.cboBaudRate.Items.AddRange(New Object() {"1200", "2400", "4800", "9600", "14400", "19200", "28800", "38400", "57600", "115200"})
        Me.cboBaudRate.Location = New System.Drawing.Point(88, 46)
        Me.cboBaudRate.Margin = New System.Windows.Forms.Padding(2)
        Me.cboBaudRate.Name = "cboBaudRate"
        Me.cboBaudRate.Size = New System.Drawing.Size(114, 23)
        Me.cboBaudRate.TabIndex = 22
        '
        'lblDec
        '
        Me.lblDec.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDec.Location = New System.Drawing.Point(132, 23)
        Me.lblDec.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblDec.Name = "lblDec"
        Me.lblDec.Size = New System.Drawing.Size(29, 15)
        Me.lblDec.TabIndex = 20
        Me.lblDec.Text = "Dec"
        Me.lblDec.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCSFlag
        '
        Me.lblCSFlag.AutoSize = True
        Me.lblCSFlag.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCSFlag.Location = New System.Drawing.Point(26, 214)
        Me.lblCSFlag.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblCSFlag.Name = "lblCSFlag"
        Me.lblCSFlag.Size = New System.Drawing.Size(141, 15)
        Me.lblCSFlag.TabIndex = 19
        Me.lblCSFlag.Text = "The Last Modified Time :"
        '
        'lblHex
        '
        Me.lblHex.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHex.Location = New System.Drawing.Point(67, 23)
        Me.lblHex.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblHex.Name = "lblHex"
        Me.lblHex.Size = New System.Drawing.Size(28, 15)
        Me.lblHex.TabIndex = 18
        Me.lblHex.Text = "Hex"
        Me.lblHex.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtHex
        '
        Me.txtHex.Enabled = False
        Me.txtHex.Location = New System.Drawing.Point(95, 20)
        Me.txtHex.Margin = New System.Windows.Forms.Padding(2)
        Me.txtHex.MaxLength = 3
        Me.txtHex.Name = "txtHex"
        Me.txtHex.Size = New System.Drawing.Size(34, 21)
        Me.txtHex.TabIndex = 16
        '
        'lblBaudRate
        '
        Me.lblBaudRate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBaudRate.Location = New System.Drawing.Point(16, 50)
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
        Me.lblStation.Location = New System.Drawing.Point(16, 23)
        Me.lblStation.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblStation.Name = "lblStation"
        Me.lblStation.Size = New System.Drawing.Size(51, 15)
        Me.lblStation.TabIndex = 14
        Me.lblStation.Text = "Station :"
        Me.lblStation.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ModuleSettingsForm5
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(775, 624)
        Me.ControlBox = False
        Me.Controls.Add(Me.picModule)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(200, -25)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ModuleSettingsForm5"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.picModule.ResumeLayout(False)
        Me.SSTab.ResumeLayout(False)
        Me.Tab1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.Tab2.ResumeLayout(False)
        Me.Tab2.PerformLayout()
        Me.Tab3.ResumeLayout(False)
        Me.Tab3.PerformLayout()
        Me.Tab4.ResumeLayout(False)
        Me.Tab4.PerformLayout()
        Me.Tab5.ResumeLayout(False)
        Me.Tab5.PerformLayout()
        Me.Tab6.ResumeLayout(False)
        Me.Tab6.PerformLayout()
        Me.grpDI.ResumeLayout(False)
        Me.grpDI.PerformLayout()
        CType(Me.picDI6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDI7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDI4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDI5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDI2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDI3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDI0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDI1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDO.ResumeLayout(False)
        Me.grpDO.PerformLayout()
        Me.SSTabModule.ResumeLayout(False)
        Me.TabMapping.ResumeLayout(False)
        CType(Me.GridMapping, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabCFS.ResumeLayout(False)
        Me.TabCFS.PerformLayout()
        Me.TabPODO.ResumeLayout(False)
        Me.TabRemarks.ResumeLayout(False)
        Me.TabRemarks.PerformLayout()
        Me.TabVerification.ResumeLayout(False)
        Me.TabVerification.PerformLayout()
        Me.grpARModules.ResumeLayout(False)
        Me.grpARModules.PerformLayout()
        Me.ResumeLayout(False)

    End Sub


End Class
