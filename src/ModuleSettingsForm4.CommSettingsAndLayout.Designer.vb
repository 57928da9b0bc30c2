Partial Public Class ModuleSettingsForm4
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ModuleSettingsForm4))
        Me.cmdUpdateModuleCommParameter.Text = "Update"
        Me.cmdUpdateModuleCommParameter.UseVisualStyleBackColor = True
        Me.lblFirmware.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFirmware.Location = New System.Drawing.Point(27, 223)
        Me.lblFirmware.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblFirmware.Name = "lblFirmware"
        Me.lblFirmware.Size = New System.Drawing.Size(71, 15)
        Me.lblFirmware.TabIndex = 30
        Me.lblFirmware.Text = "Firmware :"
        Me.lblFirmware.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.txtVer.Enabled = False
        Me.txtVer.Location = New System.Drawing.Point(99, 221)
        Me.txtVer.Margin = New System.Windows.Forms.Padding(2)
        Me.txtVer.Name = "txtVer"
        Me.txtVer.Size = New System.Drawing.Size(50, 21)
        Me.txtVer.TabIndex = 11
        Me.cboProtocol.FormattingEnabled = True
        Me.cboProtocol.Items.AddRange(New Object() {"Modbus-RTU", "Modbus-ASCII"})
        Me.cboProtocol.Location = New System.Drawing.Point(99, 163)
        Me.cboProtocol.Margin = New System.Windows.Forms.Padding(2)
        Me.cboProtocol.Name = "cboProtocol"
        Me.cboProtocol.Size = New System.Drawing.Size(114, 23)
        Me.cboProtocol.TabIndex = 9
        Me.lblProtocol.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProtocol.Location = New System.Drawing.Point(27, 166)
        Me.lblProtocol.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblProtocol.Name = "lblProtocol"
        Me.lblProtocol.Size = New System.Drawing.Size(71, 15)
        Me.lblProtocol.TabIndex = 27
        Me.lblProtocol.Text = "Protocol :"
        Me.lblProtocol.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cboStopBits.FormattingEnabled = True
        Me.cboStopBits.Items.AddRange(New Object() {"1", "2"})
        Me.cboStopBits.Location = New System.Drawing.Point(99, 134)
        Me.cboStopBits.Margin = New System.Windows.Forms.Padding(2)
        Me.cboStopBits.Name = "cboStopBits"
        Me.cboStopBits.Size = New System.Drawing.Size(114, 23)
        Me.cboStopBits.TabIndex = 8
        Me.lblStopBit.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStopBit.Location = New System.Drawing.Point(27, 137)
        Me.lblStopBit.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblStopBit.Name = "lblStopBit"
        Me.lblStopBit.Size = New System.Drawing.Size(71, 15)
        Me.lblStopBit.TabIndex = 25
        Me.lblStopBit.Text = "Stop Bit :"
        Me.lblStopBit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cboParity.FormattingEnabled = True
        Me.cboParity.Items.AddRange(New Object() {"None", "Odd", "Even"})
        Me.cboParity.Location = New System.Drawing.Point(99, 77)
        Me.cboParity.Margin = New System.Windows.Forms.Padding(2)
        Me.cboParity.Name = "cboParity"
        Me.cboParity.Size = New System.Drawing.Size(114, 23)
        Me.cboParity.TabIndex = 6
        Me.lblParity.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblParity.Location = New System.Drawing.Point(27, 81)
        Me.lblParity.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblParity.Name = "lblParity"
        Me.lblParity.Size = New System.Drawing.Size(71, 15)
        Me.lblParity.TabIndex = 23
        Me.lblParity.Text = "Parity :"
        Me.lblParity.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cboBaudRate.FormattingEnabled = True
        Me.cboBaudRate.Items.AddRange(New Object() {"2400", "4800", "9600", "14400", "19200", "28800", "38400", "57600", "115200"})
        Me.cboBaudRate.Location = New System.Drawing.Point(99, 48)
        Me.cboBaudRate.Margin = New System.Windows.Forms.Padding(2)
        Me.cboBaudRate.Name = "cboBaudRate"
        Me.cboBaudRate.Size = New System.Drawing.Size(114, 23)
        Me.cboBaudRate.TabIndex = 5
        Me.lblDec.AutoSize = True
        Me.lblDec.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDec.Location = New System.Drawing.Point(143, 24)
        Me.lblDec.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblDec.Name = "lblDec"
        Me.lblDec.Size = New System.Drawing.Size(29, 15)
        Me.lblDec.TabIndex = 20
        Me.lblDec.Text = "Dec"
        Me.lblHex.AutoSize = True
        Me.lblHex.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHex.Location = New System.Drawing.Point(78, 24)
        Me.lblHex.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblHex.Name = "lblHex"
        Me.lblHex.Size = New System.Drawing.Size(28, 15)
        Me.lblHex.TabIndex = 18
        Me.lblHex.Text = "Hex"
        Me.txtHex.Enabled = False
        Me.txtHex.Location = New System.Drawing.Point(106, 21)
        Me.txtHex.Margin = New System.Windows.Forms.Padding(2)
        Me.txtHex.Name = "txtHex"
        Me.txtHex.Size = New System.Drawing.Size(34, 21)
        Me.txtHex.TabIndex = 1
        Me.lblBaudRate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBaudRate.Location = New System.Drawing.Point(27, 52)
        Me.lblBaudRate.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblBaudRate.Name = "lblBaudRate"
        Me.lblBaudRate.Size = New System.Drawing.Size(71, 15)
        Me.lblBaudRate.TabIndex = 15
        Me.lblBaudRate.Text = "Baud Rate :"
        Me.lblBaudRate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblStation.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStation.Location = New System.Drawing.Point(27, 24)
        Me.lblStation.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblStation.Name = "lblStation"
        Me.lblStation.Size = New System.Drawing.Size(51, 15)
        Me.lblStation.TabIndex = 14
        Me.lblStation.Text = "Station :"
        Me.lblStation.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(775, 640)
        Me.ControlBox = False
        Me.Controls.Add(Me.picModule)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(200, -25)
        Me.Name = "frm1026"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        CType(Me.GridAQ1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridAQ2, System.ComponentModel.ISupportInitialize).EndInit()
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
        Me.TabAnalog2.ResumeLayout(False)
        Me.SSTabModule.ResumeLayout(False)
        Me.TabCFS.ResumeLayout(False)
        Me.TabCFS.PerformLayout()
        Me.TabSubCFS.ResumeLayout(False)
        Me.TabAQCFS.ResumeLayout(False)
        Me.TabAQCFS.PerformLayout()
        Me.TabPACFS.ResumeLayout(False)
        Me.TabPACFS.PerformLayout()
        Me.TabPFCFS.ResumeLayout(False)
        Me.TabPFCFS.PerformLayout()
        Me.TabPRCFS.ResumeLayout(False)
        Me.TabPRCFS.PerformLayout()
        Me.TabABACFS.ResumeLayout(False)
        Me.TabABACFS.PerformLayout()
        Me.TabABFCFS.ResumeLayout(False)
        Me.TabABFCFS.PerformLayout()
        Me.TabABDCFS.ResumeLayout(False)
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
        Me.TabPFPOAO.ResumeLayout(False)
        Me.TabPFPOAO.PerformLayout()
        Me.TabPRPOAO.ResumeLayout(False)
        Me.TabPRPOAO.PerformLayout()
        Me.TabABAPOAO.ResumeLayout(False)
        Me.TabABAPOAO.PerformLayout()
        Me.TabABFPOAO.ResumeLayout(False)
        Me.TabABFPOAO.PerformLayout()
        Me.TabABDPOAO.ResumeLayout(False)
        Me.grpAQ1ABDPOAO.ResumeLayout(False)
        Me.grpAQ1ABDPOAO.PerformLayout()
        Me.grpAQ2ABDPOAO.ResumeLayout(False)
        Me.grpAQ2ABDPOAO.PerformLayout()
        Me.grpAQ0ABDPOAO.ResumeLayout(False)
        Me.grpAQ0ABDPOAO.PerformLayout()
        Me.TabTypeCode.ResumeLayout(False)
        Me.TabEnabled.ResumeLayout(False)
        Me.TabEnabled.PerformLayout()
        Me.grpABPhaseEnabled.ResumeLayout(False)
        Me.grpABPhaseEnabled.PerformLayout()
        Me.grpPMWEnabled.ResumeLayout(False)
        Me.grpPMWEnabled.PerformLayout()
        Me.TabMisc.ResumeLayout(False)
        Me.grpAQOffset10.ResumeLayout(False)
        Me.grpAQOffset10.PerformLayout()
        Me.grpAQOffset.ResumeLayout(False)
        Me.grpAQOffset.PerformLayout()
        Me.grpARModules.ResumeLayout(False)
        Me.grpARModules.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
