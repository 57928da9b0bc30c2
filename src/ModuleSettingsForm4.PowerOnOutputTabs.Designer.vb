Partial Class ModuleSettingsForm4
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Me.AbfCfsLabel1.Size = New System.Drawing.Size(65, 14)
        Me.AbfCfsLabel1.TabIndex = 262
        Me.AbfCfsLabel1.Text = "AB-Phase 1"
        Me.AbfCfsLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabABDCFS
        '
        Me.TabABDCFS.BackColor = System.Drawing.SystemColors.Control
        Me.TabABDCFS.Controls.Add(Me.grpAQ1ABDCFS)
        Me.TabABDCFS.Controls.Add(Me.grpAQ2ABDCFS)
        Me.TabABDCFS.Controls.Add(Me.grpAQ0ABDCFS)
        Me.TabABDCFS.Location = New System.Drawing.Point(4, 23)
        Me.TabABDCFS.Name = "TabABDCFS"
        Me.TabABDCFS.Size = New System.Drawing.Size(402, 103)
        Me.TabABDCFS.TabIndex = 6
        Me.TabABDCFS.Text = "AB-Phase Direction"
        '
        'grpAQ1ABDCFS
        '
        Me.grpAQ1ABDCFS.Controls.Add(Me.optAQ11ABDCFS)
        Me.grpAQ1ABDCFS.Controls.Add(Me.optAQ1ABDCFS)
        Me.grpAQ1ABDCFS.Location = New System.Drawing.Point(209, 7)
        Me.grpAQ1ABDCFS.Name = "grpAQ1ABDCFS"
        Me.grpAQ1ABDCFS.Size = New System.Drawing.Size(140, 40)
        Me.grpAQ1ABDCFS.TabIndex = 53
        Me.grpAQ1ABDCFS.TabStop = False
        Me.grpAQ1ABDCFS.Text = " AB-Phase 1 "
        '
        'optAQ11ABDCFS
        '
        Me.optAQ11ABDCFS.AutoSize = True
        Me.optAQ11ABDCFS.Location = New System.Drawing.Point(75, 15)
        Me.optAQ11ABDCFS.Name = "optAQ11ABDCFS"
        Me.optAQ11ABDCFS.Size = New System.Drawing.Size(49, 18)
        Me.optAQ11ABDCFS.TabIndex = 55
        Me.optAQ11ABDCFS.Text = "CCW"
        Me.optAQ11ABDCFS.UseVisualStyleBackColor = True
        '
        'optAQ1ABDCFS
        '
        Me.optAQ1ABDCFS.AutoSize = True
        Me.optAQ1ABDCFS.Checked = True
        Me.optAQ1ABDCFS.Location = New System.Drawing.Point(22, 15)
        Me.optAQ1ABDCFS.Name = "optAQ1ABDCFS"
        Me.optAQ1ABDCFS.Size = New System.Drawing.Size(42, 18)
        Me.optAQ1ABDCFS.TabIndex = 54
        Me.optAQ1ABDCFS.TabStop = True
        Me.optAQ1ABDCFS.Text = "CW"
        Me.optAQ1ABDCFS.UseVisualStyleBackColor = True
        '
        'grpAQ2ABDCFS
        '
        Me.grpAQ2ABDCFS.Controls.Add(Me.optAQ21ABDCFS)
        Me.grpAQ2ABDCFS.Controls.Add(Me.optAQ2ABDCFS)
        Me.grpAQ2ABDCFS.Location = New System.Drawing.Point(51, 53)
        Me.grpAQ2ABDCFS.Name = "grpAQ2ABDCFS"
        Me.grpAQ2ABDCFS.Size = New System.Drawing.Size(140, 40)
        Me.grpAQ2ABDCFS.TabIndex = 56
        Me.grpAQ2ABDCFS.TabStop = False
        Me.grpAQ2ABDCFS.Text = " AB-Phase 2 "
        '
        'optAQ21ABDCFS
        '
        Me.optAQ21ABDCFS.AutoSize = True
        Me.optAQ21ABDCFS.Location = New System.Drawing.Point(75, 15)
        Me.optAQ21ABDCFS.Name = "optAQ21ABDCFS"
        Me.optAQ21ABDCFS.Size = New System.Drawing.Size(49, 18)
        Me.optAQ21ABDCFS.TabIndex = 58
        Me.optAQ21ABDCFS.Text = "CCW"
        Me.optAQ21ABDCFS.UseVisualStyleBackColor = True
        '
        'optAQ2ABDCFS
        '
        Me.optAQ2ABDCFS.AutoSize = True
        Me.optAQ2ABDCFS.Checked = True
        Me.optAQ2ABDCFS.Location = New System.Drawing.Point(22, 15)
        Me.optAQ2ABDCFS.Name = "optAQ2ABDCFS"
        Me.optAQ2ABDCFS.Size = New System.Drawing.Size(42, 18)
        Me.optAQ2ABDCFS.TabIndex = 57
        Me.optAQ2ABDCFS.TabStop = True
        Me.optAQ2ABDCFS.Text = "CW"
        Me.optAQ2ABDCFS.UseVisualStyleBackColor = True
        '
        'grpAQ0ABDCFS
        '
        Me.grpAQ0ABDCFS.Controls.Add(Me.optAQ01ABDCFS)
        Me.grpAQ0ABDCFS.Controls.Add(Me.optAQ0ABDCFS)
        Me.grpAQ0ABDCFS.Location = New System.Drawing.Point(51, 7)
        Me.grpAQ0ABDCFS.Name = "grpAQ0ABDCFS"
        Me.grpAQ0ABDCFS.Size = New System.Drawing.Size(140, 40)
        Me.grpAQ0ABDCFS.TabIndex = 50
        Me.grpAQ0ABDCFS.TabStop = False
        Me.grpAQ0ABDCFS.Text = " AB-Phase 0 "
        '
        'optAQ01ABDCFS
        '
        Me.optAQ01ABDCFS.AutoSize = True
        Me.optAQ01ABDCFS.Location = New System.Drawing.Point(75, 15)
        Me.optAQ01ABDCFS.Name = "optAQ01ABDCFS"
        Me.optAQ01ABDCFS.Size = New System.Drawing.Size(49, 18)
        Me.optAQ01ABDCFS.TabIndex = 52
        Me.optAQ01ABDCFS.Text = "CCW"
        Me.optAQ01ABDCFS.UseVisualStyleBackColor = True
        '
        'optAQ0ABDCFS
        '
        Me.optAQ0ABDCFS.AutoSize = True
        Me.optAQ0ABDCFS.Checked = True
        Me.optAQ0ABDCFS.Location = New System.Drawing.Point(22, 15)
        Me.optAQ0ABDCFS.Name = "optAQ0ABDCFS"
        Me.optAQ0ABDCFS.Size = New System.Drawing.Size(42, 18)
        Me.optAQ0ABDCFS.TabIndex = 51
        Me.optAQ0ABDCFS.TabStop = True
        Me.optAQ0ABDCFS.Text = "CW"
        Me.optAQ0ABDCFS.UseVisualStyleBackColor = True
        '
        'lblCFSsec
        '
        Me.lblCFSsec.AutoSize = True
        Me.lblCFSsec.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblCFSsec.Location = New System.Drawing.Point(227, 168)
        Me.lblCFSsec.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblCFSsec.Name = "lblCFSsec"
        Me.lblCFSsec.Size = New System.Drawing.Size(25, 14)
        Me.lblCFSsec.TabIndex = 193
        Me.lblCFSsec.Text = "sec"
        Me.lblCFSsec.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTimeoutCFS
        '
        Me.lblTimeoutCFS.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblTimeoutCFS.Location = New System.Drawing.Point(51, 168)
        Me.lblTimeoutCFS.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTimeoutCFS.Name = "lblTimeoutCFS"
        Me.lblTimeoutCFS.Size = New System.Drawing.Size(119, 15)
        Me.lblTimeoutCFS.TabIndex = 192
        Me.lblTimeoutCFS.Text = "Timeout Setting :"
        Me.lblTimeoutCFS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdUpdateCFS
        '
        Me.cmdUpdateCFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUpdateCFS.Location = New System.Drawing.Point(235, 203)
        Me.cmdUpdateCFS.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdUpdateCFS.Name = "cmdUpdateCFS"
        Me.cmdUpdateCFS.Size = New System.Drawing.Size(61, 26)
        Me.cmdUpdateCFS.TabIndex = 72
        Me.cmdUpdateCFS.Text = "Update"
        Me.cmdUpdateCFS.UseVisualStyleBackColor = True
        '
        'cmdRestoreCFS
        '
        Me.cmdRestoreCFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRestoreCFS.Location = New System.Drawing.Point(135, 203)
        Me.cmdRestoreCFS.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdRestoreCFS.Name = "cmdRestoreCFS"
        Me.cmdRestoreCFS.Size = New System.Drawing.Size(61, 26)
        Me.cmdRestoreCFS.TabIndex = 71
        Me.cmdRestoreCFS.Text = "Restore"
        Me.cmdRestoreCFS.UseVisualStyleBackColor = True
        '
        'TabPOAO
        '
        Me.TabPOAO.BackColor = System.Drawing.SystemColors.Control
        Me.TabPOAO.Controls.Add(Me.TabSubPOAO)
        Me.TabPOAO.Controls.Add(Me.cmdUpdatePOAO)
        Me.TabPOAO.Controls.Add(Me.cmdRestorePOAO)
        Me.TabPOAO.Location = New System.Drawing.Point(4, 23)
        Me.TabPOAO.Name = "TabPOAO"
        Me.TabPOAO.Size = New System.Drawing.Size(429, 255)
        Me.TabPOAO.TabIndex = 6
        Me.TabPOAO.Text = "Power On Analog Output"
        '
        'TabSubPOAO
        '
        Me.TabSubPOAO.Controls.Add(Me.TabAQPOAO)
        Me.TabSubPOAO.Controls.Add(Me.TabPAPOAO)
        Me.TabSubPOAO.Controls.Add(Me.TabPFPOAO)
        Me.TabSubPOAO.Controls.Add(Me.TabPRPOAO)
        Me.TabSubPOAO.Controls.Add(Me.TabABAPOAO)
        Me.TabSubPOAO.Controls.Add(Me.TabABFPOAO)
        Me.TabSubPOAO.Controls.Add(Me.TabABDPOAO)
        Me.TabSubPOAO.Location = New System.Drawing.Point(10, 18)
        Me.TabSubPOAO.Name = "TabSubPOAO"
        Me.TabSubPOAO.SelectedIndex = 0
        Me.TabSubPOAO.Size = New System.Drawing.Size(410, 130)
        Me.TabSubPOAO.TabIndex = 31
        '
        'TabAQPOAO
        '
        Me.TabAQPOAO.BackColor = System.Drawing.SystemColors.Control
        Me.TabAQPOAO.Controls.Add(Me.txtAQ5POAO)
        Me.TabAQPOAO.Controls.Add(Me.txtAQ4POAO)
        Me.TabAQPOAO.Controls.Add(Me.txtAQ3POAO)
        Me.TabAQPOAO.Controls.Add(Me.txtAQ2POAO)
        Me.TabAQPOAO.Controls.Add(Me.txtAQ1POAO)
        Me.TabAQPOAO.Controls.Add(Me.txtAQ0POAO)
        Me.TabAQPOAO.Controls.Add(Me.PoaoLabel4)
        Me.TabAQPOAO.Controls.Add(Me.PoaoLabel5)
        Me.TabAQPOAO.Controls.Add(Me.PoaoLabel2)
        Me.TabAQPOAO.Controls.Add(Me.PoaoLabel3)
        Me.TabAQPOAO.Controls.Add(Me.PoaoLabel0)
        Me.TabAQPOAO.Controls.Add(Me.PoaoLabel1)
        Me.TabAQPOAO.Location = New System.Drawing.Point(4, 23)
        Me.TabAQPOAO.Name = "TabAQPOAO"
        Me.TabAQPOAO.Padding = New System.Windows.Forms.Padding(3)
        Me.TabAQPOAO.Size = New System.Drawing.Size(402, 103)
        Me.TabAQPOAO.TabIndex = 0
        Me.TabAQPOAO.Text = " AQ "
        '
        'PoaoLabel4
        '
        Me.PoaoLabel4.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.PoaoLabel4.Location = New System.Drawing.Point(152, 53)
        Me.PoaoLabel4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.PoaoLabel4.Name = "PoaoLabel4"
        Me.PoaoLabel4.Size = New System.Drawing.Size(29, 14)
        Me.PoaoLabel4.TabIndex = 227
        Me.PoaoLabel4.Text = "AQ4"
        Me.PoaoLabel4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PoaoLabel5
        '
        Me.PoaoLabel5.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.PoaoLabel5.Location = New System.Drawing.Point(252, 53)
        Me.PoaoLabel5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.PoaoLabel5.Name = "PoaoLabel5"
        Me.PoaoLabel5.Size = New System.Drawing.Size(29, 14)
        Me.PoaoLabel5.TabIndex = 226
        Me.PoaoLabel5.Text = "AQ5"
        Me.PoaoLabel5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PoaoLabel2
        '
        Me.PoaoLabel2.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.PoaoLabel2.Location = New System.Drawing.Point(252, 27)
        Me.PoaoLabel2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.PoaoLabel2.Name = "PoaoLabel2"
        Me.PoaoLabel2.Size = New System.Drawing.Size(29, 14)
        Me.PoaoLabel2.TabIndex = 225
        Me.PoaoLabel2.Text = "AQ2"
        Me.PoaoLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PoaoLabel3
        '
        Me.PoaoLabel3.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.PoaoLabel3.Location = New System.Drawing.Point(52, 53)
        Me.PoaoLabel3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.PoaoLabel3.Name = "PoaoLabel3"
        Me.PoaoLabel3.Size = New System.Drawing.Size(29, 14)
        Me.PoaoLabel3.TabIndex = 224
        Me.PoaoLabel3.Text = "AQ3"
        Me.PoaoLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PoaoLabel0
        '
        Me.PoaoLabel0.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.PoaoLabel0.Location = New System.Drawing.Point(52, 27)
        Me.PoaoLabel0.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.PoaoLabel0.Name = "PoaoLabel0"
        Me.PoaoLabel0.Size = New System.Drawing.Size(29, 14)
        Me.PoaoLabel0.TabIndex = 223
        Me.PoaoLabel0.Text = "AQ0"
        Me.PoaoLabel0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PoaoLabel1
        '
        Me.PoaoLabel1.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.PoaoLabel1.Location = New System.Drawing.Point(152, 27)
        Me.PoaoLabel1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.PoaoLabel1.Name = "PoaoLabel1"
        Me.PoaoLabel1.Size = New System.Drawing.Size(29, 14)
        Me.PoaoLabel1.TabIndex = 222
        Me.PoaoLabel1.Text = "AQ1"
        Me.PoaoLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabPAPOAO
        '
        Me.TabPAPOAO.BackColor = System.Drawing.SystemColors.Control
        Me.TabPAPOAO.Controls.Add(Me.txtAQ5PAPOAO)
        Me.TabPAPOAO.Controls.Add(Me.txtAQ4PAPOAO)
        Me.TabPAPOAO.Controls.Add(Me.txtAQ3PAPOAO)
        Me.TabPAPOAO.Controls.Add(Me.txtAQ2PAPOAO)
        Me.TabPAPOAO.Controls.Add(Me.txtAQ1PAPOAO)
        Me.TabPAPOAO.Controls.Add(Me.txtAQ0PAPOAO)
        Me.TabPAPOAO.Controls.Add(Me.lblAQ4PAPOAO)
        Me.TabPAPOAO.Controls.Add(Me.lblAQ5PAPOAO)
        Me.TabPAPOAO.Controls.Add(Me.lblAQ2PAPOAO)
        Me.TabPAPOAO.Controls.Add(Me.lblAQ3PAPOAO)
        Me.TabPAPOAO.Controls.Add(Me.lblAQ0PAPOAO)
        Me.TabPAPOAO.Controls.Add(Me.lblAQ1PAPOAO)
        Me.TabPAPOAO.Location = New System.Drawing.Point(4, 23)
        Me.TabPAPOAO.Name = "TabPAPOAO"
        Me.TabPAPOAO.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPAPOAO.Size = New System.Drawing.Size(402, 103)
        Me.TabPAPOAO.TabIndex = 1
        Me.TabPAPOAO.Text = "PWM Amplitude"
        '
        'lblAQ4PAPOAO
        '
        Me.lblAQ4PAPOAO.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ4PAPOAO.Location = New System.Drawing.Point(152, 53)
        Me.lblAQ4PAPOAO.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ4PAPOAO.Name = "lblAQ4PAPOAO"
        Me.lblAQ4PAPOAO.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ4PAPOAO.TabIndex = 251
        Me.lblAQ4PAPOAO.Text = "AQ4"
        Me.lblAQ4PAPOAO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAQ5PAPOAO
        '
        Me.lblAQ5PAPOAO.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ5PAPOAO.Location = New System.Drawing.Point(252, 53)
        Me.lblAQ5PAPOAO.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ5PAPOAO.Name = "lblAQ5PAPOAO"
        Me.lblAQ5PAPOAO.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ5PAPOAO.TabIndex = 250
        Me.lblAQ5PAPOAO.Text = "AQ5"
        Me.lblAQ5PAPOAO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAQ2PAPOAO
        '
        Me.lblAQ2PAPOAO.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ2PAPOAO.Location = New System.Drawing.Point(252, 27)
        Me.lblAQ2PAPOAO.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ2PAPOAO.Name = "lblAQ2PAPOAO"
        Me.lblAQ2PAPOAO.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ2PAPOAO.TabIndex = 249
        Me.lblAQ2PAPOAO.Text = "AQ2"
        Me.lblAQ2PAPOAO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAQ3PAPOAO
        '
        Me.lblAQ3PAPOAO.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ3PAPOAO.Location = New System.Drawing.Point(52, 53)
        Me.lblAQ3PAPOAO.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ3PAPOAO.Name = "lblAQ3PAPOAO"
        Me.lblAQ3PAPOAO.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ3PAPOAO.TabIndex = 248
        Me.lblAQ3PAPOAO.Text = "AQ3"
        Me.lblAQ3PAPOAO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAQ0PAPOAO
        '
        Me.lblAQ0PAPOAO.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ0PAPOAO.Location = New System.Drawing.Point(52, 27)
        Me.lblAQ0PAPOAO.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ0PAPOAO.Name = "lblAQ0PAPOAO"
        Me.lblAQ0PAPOAO.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ0PAPOAO.TabIndex = 247
        Me.lblAQ0PAPOAO.Text = "AQ0"
        Me.lblAQ0PAPOAO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAQ1PAPOAO
        '
        Me.lblAQ1PAPOAO.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ1PAPOAO.Location = New System.Drawing.Point(152, 27)
        Me.lblAQ1PAPOAO.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ1PAPOAO.Name = "lblAQ1PAPOAO"
        Me.lblAQ1PAPOAO.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ1PAPOAO.TabIndex = 246
        Me.lblAQ1PAPOAO.Text = "AQ1"
        Me.lblAQ1PAPOAO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabPFPOAO
        '
        Me.TabPFPOAO.BackColor = System.Drawing.SystemColors.Control
        Me.TabPFPOAO.Controls.Add(Me.lblPFPOAO_Title)
        Me.TabPFPOAO.Controls.Add(Me.lblPFPOAO)
        Me.TabPFPOAO.Controls.Add(Me.txtAQ5PFPOAO)
        Me.TabPFPOAO.Controls.Add(Me.txtAQ4PFPOAO)
        Me.TabPFPOAO.Controls.Add(Me.txtAQ3PFPOAO)
        Me.TabPFPOAO.Controls.Add(Me.txtAQ2PFPOAO)
        Me.TabPFPOAO.Controls.Add(Me.txtAQ1PFPOAO)
        Me.TabPFPOAO.Controls.Add(Me.txtAQ0PFPOAO)
        Me.TabPFPOAO.Controls.Add(Me.lblAQ4PFPOAO)
        Me.TabPFPOAO.Controls.Add(Me.lblAQ5PFPOAO)
        Me.TabPFPOAO.Controls.Add(Me.lblAQ2PFPOAO)
        Me.TabPFPOAO.Controls.Add(Me.lblAQ3PFPOAO)
        Me.TabPFPOAO.Controls.Add(Me.lblAQ0PFPOAO)
        Me.TabPFPOAO.Controls.Add(Me.lblAQ1PFPOAO)
        Me.TabPFPOAO.Location = New System.Drawing.Point(4, 23)
        Me.TabPFPOAO.Name = "SectionTwoTab"
        Me.TabPFPOAO.Size = New System.Drawing.Size(402, 103)
        Me.TabPFPOAO.TabIndex = 5
        Me.TabPFPOAO.Text = "PWM Frequency"
        '
        'lblPFPOAO_Title
        '
        Me.lblPFPOAO_Title.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblPFPOAO_Title.ForeColor = System.Drawing.Color.Maroon
        Me.lblPFPOAO_Title.Location = New System.Drawing.Point(109, 73)
        Me.lblPFPOAO_Title.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblPFPOAO_Title.Name = "lblPFPOAO_Title"
        Me.lblPFPOAO_Title.Size = New System.Drawing.Size(29, 14)
        Me.lblPFPOAO_Title.TabIndex = 273
        Me.lblPFPOAO_Title.Text = "AQ0"
        Me.lblPFPOAO_Title.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPFPOAO
        '
        Me.lblPFPOAO.AutoSize = True
        Me.lblPFPOAO.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblPFPOAO.Location = New System.Drawing.Point(137, 73)
        Me.lblPFPOAO.Name = "lblPFPOAO"
        Me.lblPFPOAO.Size = New System.Drawing.Size(149, 14)
        Me.lblPFPOAO.TabIndex = 272
        Me.lblPFPOAO.Text = "(10000.00 Hz) [0.05ms/pulse]"
        Me.lblPFPOAO.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAQ4PFPOAO
        '
        Me.lblAQ4PFPOAO.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ4PFPOAO.Location = New System.Drawing.Point(152, 43)
        Me.lblAQ4PFPOAO.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ4PFPOAO.Name = "SectionTwoLabel4"
        Me.lblAQ4PFPOAO.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ4PFPOAO.TabIndex = 251
        Me.lblAQ4PFPOAO.Text = "AQ4"
        Me.lblAQ4PFPOAO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAQ5PFPOAO
        '
        Me.lblAQ5PFPOAO.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ5PFPOAO.Location = New System.Drawing.Point(252, 43)
        Me.lblAQ5PFPOAO.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ5PFPOAO.Name = "SectionTwoLabel5"
        Me.lblAQ5PFPOAO.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ5PFPOAO.TabIndex = 250
        Me.lblAQ5PFPOAO.Text = "AQ5"
        Me.lblAQ5PFPOAO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAQ2PFPOAO
        '
        Me.lblAQ2PFPOAO.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ2PFPOAO.Location = New System.Drawing.Point(252, 17)
        Me.lblAQ2PFPOAO.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ2PFPOAO.Name = "SectionTwoLabel2"
        Me.lblAQ2PFPOAO.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ2PFPOAO.TabIndex = 249
        Me.lblAQ2PFPOAO.Text = "AQ2"
        Me.lblAQ2PFPOAO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAQ3PFPOAO
        '
        Me.lblAQ3PFPOAO.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ3PFPOAO.Location = New System.Drawing.Point(52, 43)
        Me.lblAQ3PFPOAO.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ3PFPOAO.Name = "SectionTwoLabel3"
        Me.lblAQ3PFPOAO.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ3PFPOAO.TabIndex = 248
        Me.lblAQ3PFPOAO.Text = "AQ3"
        Me.lblAQ3PFPOAO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAQ0PFPOAO
        '
        Me.lblAQ0PFPOAO.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ0PFPOAO.Location = New System.Drawing.Point(52, 17)
        Me.lblAQ0PFPOAO.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ0PFPOAO.Name = "SectionTwoLabel0"
        Me.lblAQ0PFPOAO.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ0PFPOAO.TabIndex = 247
        Me.lblAQ0PFPOAO.Text = "AQ0"
        Me.lblAQ0PFPOAO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAQ1PFPOAO
        '
        Me.lblAQ1PFPOAO.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ1PFPOAO.Location = New System.Drawing.Point(152, 17)
        Me.lblAQ1PFPOAO.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ1PFPOAO.Name = "SectionTwoLabel1"
        Me.lblAQ1PFPOAO.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ1PFPOAO.TabIndex = 246
        Me.lblAQ1PFPOAO.Text = "AQ1"
        Me.lblAQ1PFPOAO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabPRPOAO
        '
        Me.TabPRPOAO.BackColor = System.Drawing.SystemColors.Control
        Me.TabPRPOAO.Controls.Add(Me.lblAQ3PRPOAO_percent)
        Me.TabPRPOAO.Controls.Add(Me.lblAQ2PRPOAO_percent)
        Me.TabPRPOAO.Controls.Add(Me.lblAQ5PRPOAO_percent)
        Me.TabPRPOAO.Controls.Add(Me.lblAQ1PRPOAO_percent)
        Me.TabPRPOAO.Controls.Add(Me.lblAQ4PRPOAO_percent)
        Me.TabPRPOAO.Controls.Add(Me.lblAQ0PRPOAO_percent)
        Me.TabPRPOAO.Controls.Add(Me.txtAQ5PRPOAO)
        Me.TabPRPOAO.Controls.Add(Me.txtAQ4PRPOAO)
        Me.TabPRPOAO.Controls.Add(Me.txtAQ3PRPOAO)
        Me.TabPRPOAO.Controls.Add(Me.txtAQ2PRPOAO)
        Me.TabPRPOAO.Controls.Add(Me.txtAQ1PRPOAO)
        Me.TabPRPOAO.Controls.Add(Me.txtAQ0PRPOAO)
        Me.TabPRPOAO.Controls.Add(Me.lblAQ4PRPOAO)
        Me.TabPRPOAO.Controls.Add(Me.lblAQ5PRPOAO)
        Me.TabPRPOAO.Controls.Add(Me.lblAQ2PRPOAO)
        Me.TabPRPOAO.Controls.Add(Me.lblAQ3PRPOAO)
        Me.TabPRPOAO.Controls.Add(Me.lblAQ0PRPOAO)
        Me.TabPRPOAO.Controls.Add(Me.lblAQ1PRPOAO)
        Me.TabPRPOAO.Location = New System.Drawing.Point(4, 23)
        Me.TabPRPOAO.Name = "TabPRPOAO"
        Me.TabPRPOAO.Size = New System.Drawing.Size(402, 103)
        Me.TabPRPOAO.TabIndex = 2
        Me.TabPRPOAO.Text = "PWM Duty Ratio"
        '
        'lblAQ3PRPOAO_percent
        '
        Me.lblAQ3PRPOAO_percent.AutoSize = True
        Me.lblAQ3PRPOAO_percent.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ3PRPOAO_percent.Location = New System.Drawing.Point(120, 53)
        Me.lblAQ3PRPOAO_percent.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ3PRPOAO_percent.Name = "lblAQ3PRPOAO_percent"
        Me.lblAQ3PRPOAO_percent.Size = New System.Drawing.Size(17, 14)
        Me.lblAQ3PRPOAO_percent.TabIndex = 268
        Me.lblAQ3PRPOAO_percent.Text = "%"
        Me.lblAQ3PRPOAO_percent.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAQ2PRPOAO_percent
        '
        Me.lblAQ2PRPOAO_percent.AutoSize = True
        Me.lblAQ2PRPOAO_percent.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ2PRPOAO_percent.Location = New System.Drawing.Point(320, 27)
        Me.lblAQ2PRPOAO_percent.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ2PRPOAO_percent.Name = "lblAQ2PRPOAO_percent"
        Me.lblAQ2PRPOAO_percent.Size = New System.Drawing.Size(17, 14)
        Me.lblAQ2PRPOAO_percent.TabIndex = 266
        Me.lblAQ2PRPOAO_percent.Text = "%"
        Me.lblAQ2PRPOAO_percent.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAQ5PRPOAO_percent
        '
        Me.lblAQ5PRPOAO_percent.AutoSize = True
        Me.lblAQ5PRPOAO_percent.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ5PRPOAO_percent.Location = New System.Drawing.Point(320, 53)
        Me.lblAQ5PRPOAO_percent.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ5PRPOAO_percent.Name = "lblAQ5PRPOAO_percent"
        Me.lblAQ5PRPOAO_percent.Size = New System.Drawing.Size(17, 14)
        Me.lblAQ5PRPOAO_percent.TabIndex = 265
        Me.lblAQ5PRPOAO_percent.Text = "%"
        Me.lblAQ5PRPOAO_percent.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAQ1PRPOAO_percent
        '
        Me.lblAQ1PRPOAO_percent.AutoSize = True
        Me.lblAQ1PRPOAO_percent.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ1PRPOAO_percent.Location = New System.Drawing.Point(220, 27)
        Me.lblAQ1PRPOAO_percent.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ1PRPOAO_percent.Name = "lblAQ1PRPOAO_percent"
        Me.lblAQ1PRPOAO_percent.Size = New System.Drawing.Size(17, 14)
        Me.lblAQ1PRPOAO_percent.TabIndex = 264
        Me.lblAQ1PRPOAO_percent.Text = "%"
        Me.lblAQ1PRPOAO_percent.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAQ4PRPOAO_percent
        '
        Me.lblAQ4PRPOAO_percent.AutoSize = True
        Me.lblAQ4PRPOAO_percent.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ4PRPOAO_percent.Location = New System.Drawing.Point(220, 53)
        Me.lblAQ4PRPOAO_percent.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ4PRPOAO_percent.Name = "lblAQ4PRPOAO_percent"
        Me.lblAQ4PRPOAO_percent.Size = New System.Drawing.Size(17, 14)
        Me.lblAQ4PRPOAO_percent.TabIndex = 263
        Me.lblAQ4PRPOAO_percent.Text = "%"
        Me.lblAQ4PRPOAO_percent.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAQ0PRPOAO_percent
        '
        Me.lblAQ0PRPOAO_percent.AutoSize = True
        Me.lblAQ0PRPOAO_percent.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ0PRPOAO_percent.Location = New System.Drawing.Point(120, 27)
        Me.lblAQ0PRPOAO_percent.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ0PRPOAO_percent.Name = "lblAQ0PRPOAO_percent"
        Me.lblAQ0PRPOAO_percent.Size = New System.Drawing.Size(17, 14)
        Me.lblAQ0PRPOAO_percent.TabIndex = 262
        Me.lblAQ0PRPOAO_percent.Text = "%"
        Me.lblAQ0PRPOAO_percent.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAQ4PRPOAO
        '
        Me.lblAQ4PRPOAO.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ4PRPOAO.Location = New System.Drawing.Point(152, 53)
        Me.lblAQ4PRPOAO.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ4PRPOAO.Name = "SectionThreeLabel4"
        Me.lblAQ4PRPOAO.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ4PRPOAO.TabIndex = 251
        Me.lblAQ4PRPOAO.Text = "AQ4"
        Me.lblAQ4PRPOAO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAQ5PRPOAO
        '
        Me.lblAQ5PRPOAO.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ5PRPOAO.Location = New System.Drawing.Point(252, 53)
        Me.lblAQ5PRPOAO.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ5PRPOAO.Name = "SectionThreeLabel5"
        Me.lblAQ5PRPOAO.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ5PRPOAO.TabIndex = 250
        Me.lblAQ5PRPOAO.Text = "AQ5"
        Me.lblAQ5PRPOAO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAQ2PRPOAO
        '
        Me.lblAQ2PRPOAO.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ2PRPOAO.Location = New System.Drawing.Point(252, 27)
        Me.lblAQ2PRPOAO.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ2PRPOAO.Name = "SectionThreeLabel2"
        Me.lblAQ2PRPOAO.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ2PRPOAO.TabIndex = 249
        Me.lblAQ2PRPOAO.Text = "AQ2"
        Me.lblAQ2PRPOAO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAQ3PRPOAO
        '
        Me.lblAQ3PRPOAO.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ3PRPOAO.Location = New System.Drawing.Point(52, 53)
        Me.lblAQ3PRPOAO.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ3PRPOAO.Name = "SectionThreeLabel3"
        Me.lblAQ3PRPOAO.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ3PRPOAO.TabIndex = 248
        Me.lblAQ3PRPOAO.Text = "AQ3"
        Me.lblAQ3PRPOAO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAQ0PRPOAO
        '
        Me.lblAQ0PRPOAO.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ0PRPOAO.Location = New System.Drawing.Point(52, 27)
        Me.lblAQ0PRPOAO.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ0PRPOAO.Name = "SectionThreeLabel0"
        Me.lblAQ0PRPOAO.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ0PRPOAO.TabIndex = 247
        Me.lblAQ0PRPOAO.Text = "AQ0"
        Me.lblAQ0PRPOAO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAQ1PRPOAO
        '
        Me.lblAQ1PRPOAO.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ1PRPOAO.Location = New System.Drawing.Point(152, 27)
        Me.lblAQ1PRPOAO.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ1PRPOAO.Name = "SectionThreeLabel1"
        Me.lblAQ1PRPOAO.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ1PRPOAO.TabIndex = 246
        Me.lblAQ1PRPOAO.Text = "AQ1"
        Me.lblAQ1PRPOAO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabABAPOAO
        '
        Me.TabABAPOAO.BackColor = System.Drawing.SystemColors.Control
        Me.TabABAPOAO.Controls.Add(Me.txtAQ2ABAPOAO)
        Me.TabABAPOAO.Controls.Add(Me.txtAQ1ABAPOAO)
        Me.TabABAPOAO.Controls.Add(Me.txtAQ0ABAPOAO)
        Me.TabABAPOAO.Controls.Add(Me.lblAQ2ABAPOAO)
        Me.TabABAPOAO.Controls.Add(Me.lblAQ0ABAPOAO)
        Me.TabABAPOAO.Controls.Add(Me.lblAQ1ABAPOAO)
        Me.TabABAPOAO.Location = New System.Drawing.Point(4, 23)
        Me.TabABAPOAO.Name = "TabABAPOAO"
        Me.TabABAPOAO.Size = New System.Drawing.Size(402, 103)
        Me.TabABAPOAO.TabIndex = 3
        Me.TabABAPOAO.Text = "AB-Phase Amplitude"
        '
        'lblAQ2ABAPOAO
        '
        Me.lblAQ2ABAPOAO.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ2ABAPOAO.Location = New System.Drawing.Point(54, 53)
        Me.lblAQ2ABAPOAO.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ2ABAPOAO.Name = "lblAQ2ABAPOAO"
        Me.lblAQ2ABAPOAO.Size = New System.Drawing.Size(65, 14)
        Me.lblAQ2ABAPOAO.TabIndex = 249
        Me.lblAQ2ABAPOAO.Text = "AB-Phase 2"
        Me.lblAQ2ABAPOAO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAQ0ABAPOAO
        '
        Me.lblAQ0ABAPOAO.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ0ABAPOAO.Location = New System.Drawing.Point(54, 27)
        Me.lblAQ0ABAPOAO.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ0ABAPOAO.Name = "lblAQ0ABAPOAO"
        Me.lblAQ0ABAPOAO.Size = New System.Drawing.Size(65, 14)
        Me.lblAQ0ABAPOAO.TabIndex = 247
        Me.lblAQ0ABAPOAO.Text = "AB-Phase 0"
        Me.lblAQ0ABAPOAO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAQ1ABAPOAO
        '
        Me.lblAQ1ABAPOAO.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ1ABAPOAO.Location = New System.Drawing.Point(195, 27)
        Me.lblAQ1ABAPOAO.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ1ABAPOAO.Name = "lblAQ1ABAPOAO"
        Me.lblAQ1ABAPOAO.Size = New System.Drawing.Size(65, 14)
        Me.lblAQ1ABAPOAO.TabIndex = 246
        Me.lblAQ1ABAPOAO.Text = "AB-Phase 1"
        Me.lblAQ1ABAPOAO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabABFPOAO
        '
        Me.TabABFPOAO.BackColor = System.Drawing.SystemColors.Control
        Me.TabABFPOAO.Controls.Add(Me.lblABFPOAO_Title)
        Me.TabABFPOAO.Controls.Add(Me.lblABFPOAO)
        Me.TabABFPOAO.Controls.Add(Me.txtAQ2ABFPOAO)
        Me.TabABFPOAO.Controls.Add(Me.txtAQ1ABFPOAO)
        Me.TabABFPOAO.Controls.Add(Me.txtAQ0ABFPOAO)
        Me.TabABFPOAO.Controls.Add(Me.lblAQ2ABFPOAO)
        Me.TabABFPOAO.Controls.Add(Me.lblAQ0ABFPOAO)
        Me.TabABFPOAO.Controls.Add(Me.lblAQ1ABFPOAO)
        Me.TabABFPOAO.Location = New System.Drawing.Point(4, 23)
        Me.TabABFPOAO.Name = "TabABFPOAO"
        Me.TabABFPOAO.Size = New System.Drawing.Size(402, 103)
        Me.TabABFPOAO.TabIndex = 4
        Me.TabABFPOAO.Text = "AB-Phase Frequency"
        '
        'lblABFPOAO_Title
        '
        Me.lblABFPOAO_Title.AutoSize = True
        Me.lblABFPOAO_Title.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblABFPOAO_Title.ForeColor = System.Drawing.Color.Maroon
        Me.lblABFPOAO_Title.Location = New System.Drawing.Point(85, 73)
        Me.lblABFPOAO_Title.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblABFPOAO_Title.Name = "lblABFPOAO_Title"
        Me.lblABFPOAO_Title.Size = New System.Drawing.Size(65, 14)
        Me.lblABFPOAO_Title.TabIndex = 275
        Me.lblABFPOAO_Title.Text = "AB-Phase 0"
        Me.lblABFPOAO_Title.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblABFPOAO
        '
        Me.lblABFPOAO.AutoSize = True
        Me.lblABFPOAO.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblABFPOAO.Location = New System.Drawing.Point(150, 73)
        Me.lblABFPOAO.Name = "lblABFPOAO"
        Me.lblABFPOAO.Size = New System.Drawing.Size(149, 14)
        Me.lblABFPOAO.TabIndex = 274
        Me.lblABFPOAO.Text = "(10000.00 Hz) [0.05ms/pulse]"
        Me.lblABFPOAO.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAQ2ABFPOAO
        '
        Me.lblAQ2ABFPOAO.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ2ABFPOAO.Location = New System.Drawing.Point(54, 43)
        Me.lblAQ2ABFPOAO.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ2ABFPOAO.Name = "SecondaryLabelAq2"
        Me.lblAQ2ABFPOAO.Size = New System.Drawing.Size(65, 14)
        Me.lblAQ2ABFPOAO.TabIndex = 265
        Me.lblAQ2ABFPOAO.Text = "AB-Phase 2"
        Me.lblAQ2ABFPOAO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAQ0ABFPOAO
        '
        Me.lblAQ0ABFPOAO.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ0ABFPOAO.Location = New System.Drawing.Point(54, 17)
        Me.lblAQ0ABFPOAO.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ0ABFPOAO.Name = "SecondaryLabelAq0"
        Me.lblAQ0ABFPOAO.Size = New System.Drawing.Size(65, 14)
        Me.lblAQ0ABFPOAO.TabIndex = 263
        Me.lblAQ0ABFPOAO.Text = "AB-Phase 0"
        Me.lblAQ0ABFPOAO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAQ1ABFPOAO
        '
        Me.lblAQ1ABFPOAO.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ1ABFPOAO.Location = New System.Drawing.Point(195, 17)
        Me.lblAQ1ABFPOAO.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ1ABFPOAO.Name = "SecondaryLabelAq1"
        Me.lblAQ1ABFPOAO.Size = New System.Drawing.Size(65, 14)
        Me.lblAQ1ABFPOAO.TabIndex = 262
        Me.lblAQ1ABFPOAO.Text = "AB-Phase 1"
        Me.lblAQ1ABFPOAO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabABDPOAO
        '
        Me.TabABDPOAO.BackColor = System.Drawing.SystemColors.Control
        Me.TabABDPOAO.Controls.Add(Me.grpAQ1ABDPOAO)
        Me.TabABDPOAO.Controls.Add(Me.grpAQ2ABDPOAO)
        Me.TabABDPOAO.Controls.Add(Me.grpAQ0ABDPOAO)
        Me.TabABDPOAO.Location = New System.Drawing.Point(4, 23)
        Me.TabABDPOAO.Name = "TabABDPOAO"
        Me.TabABDPOAO.Size = New System.Drawing.Size(402, 103)
        Me.TabABDPOAO.TabIndex = 6
        Me.TabABDPOAO.Text = "AB-Phase Direction"
        '
        'grpAQ1ABDPOAO
        '
        Me.grpAQ1ABDPOAO.Controls.Add(Me.optAQ11ABDPOAO)
        Me.grpAQ1ABDPOAO.Controls.Add(Me.optAQ1ABDPOAO)
        Me.grpAQ1ABDPOAO.Location = New System.Drawing.Point(209, 7)
        Me.grpAQ1ABDPOAO.Name = "grpAQ1ABDPOAO"
        Me.grpAQ1ABDPOAO.Size = New System.Drawing.Size(140, 40)
        Me.grpAQ1ABDPOAO.TabIndex = 33
        Me.grpAQ1ABDPOAO.TabStop = False
        Me.grpAQ1ABDPOAO.Text = " AB-Phase 1 "
        '
        'optAQ11ABDPOAO
        '
        Me.optAQ11ABDPOAO.AutoSize = True
        Me.optAQ11ABDPOAO.Location = New System.Drawing.Point(75, 15)
        Me.optAQ11ABDPOAO.Name = "optAQ11ABDPOAO"
        Me.optAQ11ABDPOAO.Size = New System.Drawing.Size(49, 18)
        Me.optAQ11ABDPOAO.TabIndex = 35
        Me.optAQ11ABDPOAO.Text = "CCW"
        Me.optAQ11ABDPOAO.UseVisualStyleBackColor = True
        '
        'optAQ1ABDPOAO
        '
        Me.optAQ1ABDPOAO.AutoSize = True
        Me.optAQ1ABDPOAO.Checked = True
        Me.optAQ1ABDPOAO.Location = New System.Drawing.Point(22, 15)
        Me.optAQ1ABDPOAO.Name = "optAQ1ABDPOAO"
        Me.optAQ1ABDPOAO.Size = New System.Drawing.Size(42, 18)
        Me.optAQ1ABDPOAO.TabIndex = 34
        Me.optAQ1ABDPOAO.TabStop = True
        Me.optAQ1ABDPOAO.Text = "CW"
        Me.optAQ1ABDPOAO.UseVisualStyleBackColor = True
        '
        'grpAQ2ABDPOAO
        '
        Me.grpAQ2ABDPOAO.Controls.Add(Me.optAQ21ABDPOAO)
        Me.grpAQ2ABDPOAO.Controls.Add(Me.optAQ2ABDPOAO)
        Me.grpAQ2ABDPOAO.Location = New System.Drawing.Point(51, 53)
        Me.grpAQ2ABDPOAO.Name = "grpAQ2ABDPOAO"
        Me.grpAQ2ABDPOAO.Size = New System.Drawing.Size(140, 40)
        Me.grpAQ2ABDPOAO.TabIndex = 36
        Me.grpAQ2ABDPOAO.TabStop = False
        Me.grpAQ2ABDPOAO.Text = " AB-Phase 2 "
        '
        'optAQ21ABDPOAO
        '
        Me.optAQ21ABDPOAO.AutoSize = True
        Me.optAQ21ABDPOAO.Location = New System.Drawing.Point(75, 15)
        Me.optAQ21ABDPOAO.Name = "optAQ21ABDPOAO"
        Me.optAQ21ABDPOAO.Size = New System.Drawing.Size(49, 18)
        Me.optAQ21ABDPOAO.TabIndex = 38
        Me.optAQ21ABDPOAO.Text = "CCW"
        Me.optAQ21ABDPOAO.UseVisualStyleBackColor = True
        '
        'optAQ2ABDPOAO
        '
        Me.optAQ2ABDPOAO.AutoSize = True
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
        'TabTypeCode
        '
        Me.TabTypeCode.BackColor = System.Drawing.SystemColors.Control
        Me.TabTypeCode.Controls.Add(Me.lblCode4)
        Me.TabTypeCode.Controls.Add(Me.lblCode5)
        Me.TabTypeCode.Controls.Add(Me.lblCode2)
        Me.TabTypeCode.Controls.Add(Me.lblCode3)
        Me.TabTypeCode.Controls.Add(Me.lblCode0)
        Me.TabTypeCode.Controls.Add(Me.lblCode1)
        Me.TabTypeCode.Controls.Add(Me.cboCodeOut5)
        Me.TabTypeCode.Controls.Add(Me.cboCodeOut4)
        Me.TabTypeCode.Controls.Add(Me.cboCodeOut3)
        Me.TabTypeCode.Controls.Add(Me.cboCodeOut2)
        Me.TabTypeCode.Controls.Add(Me.cboCodeOut1)
        Me.TabTypeCode.Controls.Add(Me.cboCodeOut0)
        Me.TabTypeCode.Controls.Add(Me.cmdUpdateCode)
        Me.TabTypeCode.Controls.Add(Me.cmdRestoreCode)
        Me.TabTypeCode.Location = New System.Drawing.Point(4, 23)
        Me.TabTypeCode.Name = "TabTypeCode"
        Me.TabTypeCode.Size = New System.Drawing.Size(429, 255)
        Me.TabTypeCode.TabIndex = 4
        Me.TabTypeCode.Text = "Analog Output Type"
        '
        'lblCode4
        '
        Me.lblCode4.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblCode4.Location = New System.Drawing.Point(155, 96)
        Me.lblCode4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblCode4.Name = "lblCode4"
    End Sub

End Class
