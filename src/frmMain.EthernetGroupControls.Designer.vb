Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart9()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))

        Me.lblP3.Location = New System.Drawing.Point(187, 26)
        Me.lblP3.Name = "lblP3"
        Me.lblP3.Size = New System.Drawing.Size(10, 14)
        Me.lblP3.TabIndex = 114
        Me.lblP3.Text = "."
        Me.lblP3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblP2
        '
        Me.lblP2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblP2.AutoSize = True
        Me.lblP2.BackColor = System.Drawing.Color.White
        Me.lblP2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblP2.Location = New System.Drawing.Point(161, 26)
        Me.lblP2.Name = "lblP2"
        Me.lblP2.Size = New System.Drawing.Size(10, 14)
        Me.lblP2.TabIndex = 113
        Me.lblP2.Text = "."
        Me.lblP2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtIP1
        '
        Me.txtIP1.BackColor = System.Drawing.Color.White
        Me.txtIP1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtIP1.Location = New System.Drawing.Point(115, 25)
        Me.txtIP1.MaxLength = 3
        Me.txtIP1.Name = "txtIP1"
        Me.txtIP1.Size = New System.Drawing.Size(23, 14)
        Me.txtIP1.TabIndex = 30
        Me.txtIP1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblP1
        '
        Me.lblP1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblP1.AutoSize = True
        Me.lblP1.BackColor = System.Drawing.Color.White
        Me.lblP1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblP1.Location = New System.Drawing.Point(135, 26)
        Me.lblP1.Name = "lblP1"
        Me.lblP1.Size = New System.Drawing.Size(10, 14)
        Me.lblP1.TabIndex = 112
        Me.lblP1.Text = "."
        Me.lblP1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblRx
        '
        Me.lblRx.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRx.Location = New System.Drawing.Point(170, 80)
        Me.lblRx.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblRx.Name = "lblRx"
        Me.lblRx.Size = New System.Drawing.Size(27, 14)
        Me.lblRx.TabIndex = 29
        Me.lblRx.Text = "Rx"
        Me.lblRx.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTx
        '
        Me.lblTx.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTx.Location = New System.Drawing.Point(170, 53)
        Me.lblTx.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTx.Name = "lblTx"
        Me.lblTx.Size = New System.Drawing.Size(51, 14)
        Me.lblTx.TabIndex = 28
        Me.lblTx.Text = "Tx/Rx"
        Me.lblTx.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPortRx
        '
        Me.lblPortRx.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPortRx.Location = New System.Drawing.Point(11, 80)
        Me.lblPortRx.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblPortRx.Name = "lblPortRx"
        Me.lblPortRx.Size = New System.Drawing.Size(100, 15)
        Me.lblPortRx.TabIndex = 27
        Me.lblPortRx.Text = "通訊埠 (Port)"
        Me.lblPortRx.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMSec3
        '
        Me.lblMSec3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMSec3.Location = New System.Drawing.Point(170, 108)
        Me.lblMSec3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblMSec3.Name = "lblMSec3"
        Me.lblMSec3.Size = New System.Drawing.Size(27, 14)
        Me.lblMSec3.TabIndex = 25
        Me.lblMSec3.Text = "ms"
        Me.lblMSec3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTimeoutConnect
        '
        Me.lblTimeoutConnect.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimeoutConnect.Location = New System.Drawing.Point(9, 108)
        Me.lblTimeoutConnect.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTimeoutConnect.Name = "lblTimeoutConnect"
        Me.lblTimeoutConnect.Size = New System.Drawing.Size(102, 15)
        Me.lblTimeoutConnect.TabIndex = 24
        Me.lblTimeoutConnect.Text = "Connect Timeout"
        Me.lblTimeoutConnect.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPortTx
        '
        Me.lblPortTx.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPortTx.Location = New System.Drawing.Point(11, 53)
        Me.lblPortTx.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblPortTx.Name = "lblPortTx"
        Me.lblPortTx.Size = New System.Drawing.Size(100, 15)
        Me.lblPortTx.TabIndex = 22
        Me.lblPortTx.Text = "通訊埠 (Port)"
        Me.lblPortTx.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblIP
        '
        Me.lblIP.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIP.Location = New System.Drawing.Point(23, 24)
        Me.lblIP.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblIP.Name = "lblIP"
        Me.lblIP.Size = New System.Drawing.Size(88, 16)
        Me.lblIP.TabIndex = 20
        Me.lblIP.Text = "IP Address"
        Me.lblIP.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpEthernet0
        '
        Me.grpEthernet0.Controls.Add(Me.cboConnection)
        Me.grpEthernet0.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpEthernet0.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.grpEthernet0.Location = New System.Drawing.Point(23, 18)
        Me.grpEthernet0.Margin = New System.Windows.Forms.Padding(2)
        Me.grpEthernet0.Name = "grpEthernet0"
        Me.grpEthernet0.Padding = New System.Windows.Forms.Padding(2)
        Me.grpEthernet0.Size = New System.Drawing.Size(230, 56)
        Me.grpEthernet0.TabIndex = 13
        Me.grpEthernet0.TabStop = False
        Me.grpEthernet0.Text = " Connection "
        '
        'cboConnection
        '
        Me.cboConnection.FormattingEnabled = True
        Me.cboConnection.Items.AddRange(New Object() {"Modbus RTU Over TCP/IP", "Modbus RTU Over UDP/IP"})
        Me.cboConnection.Location = New System.Drawing.Point(12, 20)
        Me.cboConnection.Name = "cboConnection"
        Me.cboConnection.Size = New System.Drawing.Size(207, 23)
        Me.cboConnection.TabIndex = 0
        Me.cboConnection.Text = "Modbus RTU Over TCP/IP"
        '
        'grpEthernet2
        '
        Me.grpEthernet2.Controls.Add(Me.lblHexE1)
        Me.grpEthernet2.Controls.Add(Me.lblHexE0)
        Me.grpEthernet2.Controls.Add(Me.txtStationE1)
        Me.grpEthernet2.Controls.Add(Me.txtStationE0)
        Me.grpEthernet2.Controls.Add(Me.Label13)
        Me.grpEthernet2.Controls.Add(Me.Label14)
        Me.grpEthernet2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpEthernet2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.grpEthernet2.Location = New System.Drawing.Point(23, 142)
        Me.grpEthernet2.Margin = New System.Windows.Forms.Padding(2)
        Me.grpEthernet2.Name = "grpEthernet2"
        Me.grpEthernet2.Padding = New System.Windows.Forms.Padding(2)
        Me.grpEthernet2.Size = New System.Drawing.Size(230, 80)
        Me.grpEthernet2.TabIndex = 3
        Me.grpEthernet2.TabStop = False
        Me.grpEthernet2.Text = " Station ID (0~255) "
        '
        'lblHexE1
        '
        Me.lblHexE1.AutoSize = True
        Me.lblHexE1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHexE1.Location = New System.Drawing.Point(122, 52)
        Me.lblHexE1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblHexE1.Name = "lblHexE1"
        Me.lblHexE1.Size = New System.Drawing.Size(59, 15)
        Me.lblHexE1.TabIndex = 19
        Me.lblHexE1.Text = "(Hex : 05)"
        '
        'lblHexE0
        '
        Me.lblHexE0.AutoSize = True
        Me.lblHexE0.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHexE0.Location = New System.Drawing.Point(122, 26)
        Me.lblHexE0.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblHexE0.Name = "lblHexE0"
        Me.lblHexE0.Size = New System.Drawing.Size(59, 15)
        Me.lblHexE0.TabIndex = 18
        Me.lblHexE0.Text = "(Hex : 00)"
        '
        'txtStationE1
        '
        Me.txtStationE1.Location = New System.Drawing.Point(72, 49)
        Me.txtStationE1.Margin = New System.Windows.Forms.Padding(2)
        Me.txtStationE1.MaxLength = 3
        Me.txtStationE1.Name = "txtStationE1"
        Me.txtStationE1.Size = New System.Drawing.Size(41, 21)
        Me.txtStationE1.TabIndex = 5
        Me.txtStationE1.Text = "10"
        '
        'txtStationE0
        '
        Me.txtStationE0.Location = New System.Drawing.Point(72, 22)
        Me.txtStationE0.Margin = New System.Windows.Forms.Padding(2)
        Me.txtStationE0.MaxLength = 3
        Me.txtStationE0.Name = "txtStationE0"
        Me.txtStationE0.Size = New System.Drawing.Size(41, 21)
        Me.txtStationE0.TabIndex = 4
        Me.txtStationE0.Text = "0"
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(34, 52)
        Me.Label13.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(36, 15)
        Me.Label13.TabIndex = 15
        Me.Label13.Text = "To"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(34, 25)
        Me.Label14.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(36, 15)
        Me.Label14.TabIndex = 14
        Me.Label14.Text = "From"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpEthernet5
        '
        Me.grpEthernet5.Controls.Add(Me.lblMSec5)
        Me.grpEthernet5.Controls.Add(Me.txtDelayEthernet)
        Me.grpEthernet5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpEthernet5.Location = New System.Drawing.Point(23, 445)
        Me.grpEthernet5.Margin = New System.Windows.Forms.Padding(2)
        Me.grpEthernet5.Name = "grpEthernet5"
        Me.grpEthernet5.Padding = New System.Windows.Forms.Padding(2)
        Me.grpEthernet5.Size = New System.Drawing.Size(230, 55)
        Me.grpEthernet5.TabIndex = 12
        Me.grpEthernet5.TabStop = False
        Me.grpEthernet5.Text = " Delay Between Polls "
        '
        'lblMSec5
        '
        Me.lblMSec5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMSec5.Location = New System.Drawing.Point(115, 25)
        Me.lblMSec5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblMSec5.Name = "lblMSec5"
        Me.lblMSec5.Size = New System.Drawing.Size(50, 15)
        Me.lblMSec5.TabIndex = 20
        Me.lblMSec5.Text = "ms"
        '
        'grpEthernet4
        '
        Me.grpEthernet4.Controls.Add(Me.lblMSec4)
        Me.grpEthernet4.Controls.Add(Me.txtTimeoutEthernet)
        Me.grpEthernet4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpEthernet4.Location = New System.Drawing.Point(23, 381)
        Me.grpEthernet4.Margin = New System.Windows.Forms.Padding(2)
        Me.grpEthernet4.Name = "grpEthernet4"
        Me.grpEthernet4.Padding = New System.Windows.Forms.Padding(2)
        Me.grpEthernet4.Size = New System.Drawing.Size(230, 55)
        Me.grpEthernet4.TabIndex = 10
        Me.grpEthernet4.TabStop = False
        Me.grpEthernet4.Text = " Response Timeout "
        '
        'lblMSec4
        '
        Me.lblMSec4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMSec4.Location = New System.Drawing.Point(115, 25)
        Me.lblMSec4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblMSec4.Name = "lblMSec4"
        Me.lblMSec4.Size = New System.Drawing.Size(50, 15)
        Me.lblMSec4.TabIndex = 20
        Me.lblMSec4.Text = "ms"
        '
        'grpEthernet1
        '
        Me.grpEthernet1.Controls.Add(Me.chkModbusE1)
        Me.grpEthernet1.Controls.Add(Me.chkModbusE0)
        Me.grpEthernet1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpEthernet1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.grpEthernet1.Location = New System.Drawing.Point(23, 83)
        Me.grpEthernet1.Margin = New System.Windows.Forms.Padding(2)
        Me.grpEthernet1.Name = "grpEthernet1"
        Me.grpEthernet1.Padding = New System.Windows.Forms.Padding(2)
        Me.grpEthernet1.Size = New System.Drawing.Size(230, 50)
        Me.grpEthernet1.TabIndex = 0
        Me.grpEthernet1.TabStop = False
        Me.grpEthernet1.Text = " Modbus "
        '
        'chkModbusE1
        '
        Me.chkModbusE1.AutoSize = True
        Me.chkModbusE1.ForeColor = System.Drawing.SystemColors.AppWorkspace
        Me.chkModbusE1.Location = New System.Drawing.Point(128, 21)
        Me.chkModbusE1.Margin = New System.Windows.Forms.Padding(2)
        Me.chkModbusE1.Name = "chkModbusE1"
        Me.chkModbusE1.Size = New System.Drawing.Size(56, 19)
        Me.chkModbusE1.TabIndex = 3
        Me.chkModbusE1.Text = "ASCII"
        Me.chkModbusE1.UseVisualStyleBackColor = True
        '
        'chkModbusE0
        '
        Me.chkModbusE0.AutoSize = True
        Me.chkModbusE0.Checked = True
        Me.chkModbusE0.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkModbusE0.ForeColor = System.Drawing.SystemColors.AppWorkspace
        Me.chkModbusE0.Location = New System.Drawing.Point(46, 21)
        Me.chkModbusE0.Margin = New System.Windows.Forms.Padding(2)
        Me.chkModbusE0.Name = "chkModbusE0"
        Me.chkModbusE0.Size = New System.Drawing.Size(51, 19)
        Me.chkModbusE0.TabIndex = 2
        Me.chkModbusE0.Text = "RTU"
        Me.chkModbusE0.UseVisualStyleBackColor = True
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(912, 724)
        Me.Controls.Add(Me.picRoot)
        Me.Controls.Add(Me.picCOM)
        Me.Controls.Add(Me.picMonitorAll)
        Me.Controls.Add(Me.picNone)
        Me.Controls.Add(Me.TreeView1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.picModule)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.picEthernet)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Automation Utility"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.picRoot.ResumeLayout(False)
        Me.picRoot.PerformLayout()
        Me.picCOM.ResumeLayout(False)
        Me.grpDelay.ResumeLayout(False)
        Me.grpDelay.PerformLayout()
        Me.grpTimeout.ResumeLayout(False)
        Me.grpTimeout.PerformLayout()
        Me.grpBaudRate.ResumeLayout(False)
        Me.grpBaudRate.PerformLayout()
        Me.grpSettings.ResumeLayout(False)
        Me.grpSettings.PerformLayout()
        Me.grpStationNo.ResumeLayout(False)
        Me.grpStationNo.PerformLayout()
        Me.grpModbus.ResumeLayout(False)
        Me.grpModbus.PerformLayout()
        Me.picModule.ResumeLayout(False)
        Me.SSTabRFValue.ResumeLayout(False)
        Me.TabCounter.ResumeLayout(False)
        Me.TabCounter.PerformLayout()
        Me.TabTimer.ResumeLayout(False)
        Me.TabTimer.PerformLayout()
        Me.TabSC.ResumeLayout(False)
        Me.TabSC.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.TabControlMode.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.TabControlButton.ResumeLayout(False)
        Me.TabControlButton.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.grpAudio.ResumeLayout(False)
        Me.grpAudio.PerformLayout()
        Me.grpARModules.ResumeLayout(False)
        Me.grpARModules.PerformLayout()
        Me.grpARController.ResumeLayout(False)
        Me.grpARController.PerformLayout()
        Me.grpAI_BurnOutSignal.ResumeLayout(False)
        Me.grpAI_BurnOutSignal.PerformLayout()
        Me.grpAI.ResumeLayout(False)
        Me.grpAI.PerformLayout()
        Me.grpAO.ResumeLayout(False)
        Me.grpAO.PerformLayout()
        Me.grpDI.ResumeLayout(False)
        Me.grpDI.PerformLayout()
        Me.SSTabModule.ResumeLayout(False)
        Me.TabMapping.ResumeLayout(False)
        CType(Me.GridMapping, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabCFS.ResumeLayout(False)
        Me.TabCFS.PerformLayout()
        Me.TabPODO.ResumeLayout(False)
        Me.TabPODO.PerformLayout()
        Me.TabAQType.ResumeLayout(False)
        Me.TabAQType.PerformLayout()
        Me.TabIDCode.ResumeLayout(False)
        Me.TabIDCode.PerformLayout()
        Me.TabCFSAudio.ResumeLayout(False)
        Me.TabCFSAudio.PerformLayout()
        Me.TabPOAO.ResumeLayout(False)
        Me.TabPOAO.PerformLayout()
        Me.TabTimeSwitch.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.picWTimerCh2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.picWTimerCh1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabController.ResumeLayout(False)
        Me.grp1188RTC.ResumeLayout(False)
        Me.grp1188RTC.PerformLayout()
        Me.TabRFSettings.ResumeLayout(False)
        Me.TabRFSettings.PerformLayout()
        CType(Me.GridControllerCOM, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpTimeSwitch.ResumeLayout(False)
        Me.grpTimeSwitch.PerformLayout()
        Me.grpDO.ResumeLayout(False)
        Me.grpDO.PerformLayout()
        Me.picMonitorAll.ResumeLayout(False)
        Me.picMonitorAll.PerformLayout()
        Me.panDetailedDesc.ResumeLayout(False)
        CType(Me.GridMonitorAll, System.ComponentModel.ISupportInitialize).EndInit()
        Me.picNone.ResumeLayout(False)
        Me.picNone.PerformLayout()
        Me.picEthernet.ResumeLayout(False)
        Me.grpEthernet3.ResumeLayout(False)
        Me.grpEthernet3.PerformLayout()
        Me.grpEthernet0.ResumeLayout(False)
        Me.grpEthernet2.ResumeLayout(False)
        Me.grpEthernet2.PerformLayout()
        Me.grpEthernet5.ResumeLayout(False)
        Me.grpEthernet5.PerformLayout()
        Me.grpEthernet4.ResumeLayout(False)
        Me.grpEthernet4.PerformLayout()
        Me.grpEthernet1.ResumeLayout(False)
        Me.grpEthernet1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
