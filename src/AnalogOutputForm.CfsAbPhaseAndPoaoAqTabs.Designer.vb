Partial Class AnalogOutputForm
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart5()
        Me.PrcfsCaption0.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.PrcfsCaption0.Name = "lblAQ0PRCFS"
        Me.PrcfsCaption0.Size = New System.Drawing.Size(29, 14)
        Me.PrcfsCaption0.TabIndex = 247
        Me.PrcfsCaption0.Text = "AQ0"
        Me.PrcfsCaption0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.PrcfsCaption1.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.PrcfsCaption1.Location = New System.Drawing.Point(112, 27)
        Me.PrcfsCaption1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.PrcfsCaption1.Name = "lblAQ1PRCFS"
        Me.PrcfsCaption1.Size = New System.Drawing.Size(29, 14)
        Me.PrcfsCaption1.TabIndex = 246
        Me.PrcfsCaption1.Text = "AQ1"
        Me.PrcfsCaption1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TabABACFS.BackColor = System.Drawing.SystemColors.Control
        Me.TabABACFS.Controls.Add(Me.txtAQ3ABACFS)
        Me.TabABACFS.Controls.Add(Me.txtAQ2ABACFS)
        Me.TabABACFS.Controls.Add(Me.txtAQ1ABACFS)
        Me.TabABACFS.Controls.Add(Me.txtAQ0ABACFS)
        Me.TabABACFS.Controls.Add(Me.lblAQ2ABACFS)
        Me.TabABACFS.Controls.Add(Me.lblAQ3ABACFS)
        Me.TabABACFS.Controls.Add(Me.lblAQ0ABACFS)
        Me.TabABACFS.Controls.Add(Me.lblAQ1ABACFS)
        Me.TabABACFS.Location = New System.Drawing.Point(4, 23)
        Me.TabABACFS.Name = "TabABACFS"
        Me.TabABACFS.Size = New System.Drawing.Size(402, 103)
        Me.TabABACFS.TabIndex = 3
        Me.TabABACFS.Text = "AB-Phase Amplitude"
        Me.txtAQ3ABACFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ3ABACFS.Location = New System.Drawing.Point(256, 50)
        Me.txtAQ3ABACFS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ3ABACFS.MaxLength = 4
        Me.txtAQ3ABACFS.Name = "txtAQ3ABACFS"
        Me.txtAQ3ABACFS.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ3ABACFS.TabIndex = 25
        Me.ToolTip1.SetToolTip(Me.txtAQ3ABACFS, "0 ~ 4000")
        Me.txtAQ2ABACFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ2ABACFS.Location = New System.Drawing.Point(115, 50)
        Me.txtAQ2ABACFS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ2ABACFS.MaxLength = 4
        Me.txtAQ2ABACFS.Name = "txtAQ2ABACFS"
        Me.txtAQ2ABACFS.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ2ABACFS.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.txtAQ2ABACFS, "0 ~ 4000")
        Me.txtAQ1ABACFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ1ABACFS.Location = New System.Drawing.Point(256, 24)
        Me.txtAQ1ABACFS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ1ABACFS.MaxLength = 4
        Me.txtAQ1ABACFS.Name = "txtAQ1ABACFS"
        Me.txtAQ1ABACFS.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ1ABACFS.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.txtAQ1ABACFS, "0 ~ 4000")
        Me.txtAQ0ABACFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ0ABACFS.Location = New System.Drawing.Point(115, 24)
        Me.txtAQ0ABACFS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ0ABACFS.MaxLength = 4
        Me.txtAQ0ABACFS.Name = "txtAQ0ABACFS"
        Me.txtAQ0ABACFS.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ0ABACFS.TabIndex = 22
        Me.ToolTip1.SetToolTip(Me.txtAQ0ABACFS, "0 ~ 4000")
        Me.lblAQ2ABACFS.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ2ABACFS.Location = New System.Drawing.Point(49, 53)
        Me.lblAQ2ABACFS.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ2ABACFS.Name = "lblAQ2ABACFS"
        Me.lblAQ2ABACFS.Size = New System.Drawing.Size(65, 14)
        Me.lblAQ2ABACFS.TabIndex = 249
        Me.lblAQ2ABACFS.Text = "AB-Phase 2"
        Me.lblAQ2ABACFS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblAQ3ABACFS.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ3ABACFS.Location = New System.Drawing.Point(190, 53)
        Me.lblAQ3ABACFS.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ3ABACFS.Name = "lblAQ3ABACFS"
        Me.lblAQ3ABACFS.Size = New System.Drawing.Size(65, 14)
        Me.lblAQ3ABACFS.TabIndex = 248
        Me.lblAQ3ABACFS.Text = "AB-Phase 3"
        Me.lblAQ3ABACFS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblAQ0ABACFS.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ0ABACFS.Location = New System.Drawing.Point(49, 27)
        Me.lblAQ0ABACFS.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ0ABACFS.Name = "lblAQ0ABACFS"
        Me.lblAQ0ABACFS.Size = New System.Drawing.Size(65, 14)
        Me.lblAQ0ABACFS.TabIndex = 247
        Me.lblAQ0ABACFS.Text = "AB-Phase 0"
        Me.lblAQ0ABACFS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblAQ1ABACFS.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ1ABACFS.Location = New System.Drawing.Point(190, 27)
        Me.lblAQ1ABACFS.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ1ABACFS.Name = "lblAQ1ABACFS"
        Me.lblAQ1ABACFS.Size = New System.Drawing.Size(65, 14)
        Me.lblAQ1ABACFS.TabIndex = 246
        Me.lblAQ1ABACFS.Text = "AB-Phase 1"
        Me.lblAQ1ABACFS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TabABFCFS.BackColor = System.Drawing.SystemColors.Control
        Me.TabABFCFS.Controls.Add(Me.lblABFCFS_Title)
        Me.TabABFCFS.Controls.Add(Me.lblABFCFS)
        Me.TabABFCFS.Controls.Add(Me.AbPhase3Box)
        Me.TabABFCFS.Controls.Add(Me.AbPhase2Box)
        Me.TabABFCFS.Controls.Add(Me.AbPhase1Box)
        Me.TabABFCFS.Controls.Add(Me.AbPhase0Box)
        Me.TabABFCFS.Controls.Add(Me.AbfcfsCaption2)
        Me.TabABFCFS.Controls.Add(Me.AbfcfsCaption3)
        Me.TabABFCFS.Controls.Add(Me.AbfcfsCaption0)
        Me.TabABFCFS.Controls.Add(Me.AbfcfsCaption1)
        Me.TabABFCFS.Location = New System.Drawing.Point(4, 23)
        Me.TabABFCFS.Name = "TabABFCFS"
        Me.TabABFCFS.Size = New System.Drawing.Size(402, 103)
        Me.TabABFCFS.TabIndex = 4
        Me.TabABFCFS.Text = "AB-Phase Frequency"
        Me.lblABFCFS_Title.AutoSize = True
        Me.lblABFCFS_Title.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblABFCFS_Title.ForeColor = System.Drawing.Color.Maroon
        Me.lblABFCFS_Title.Location = New System.Drawing.Point(72, 73)
        Me.lblABFCFS_Title.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblABFCFS_Title.Name = "lblABFCFS_Title"
        Me.lblABFCFS_Title.Size = New System.Drawing.Size(65, 14)
        Me.lblABFCFS_Title.TabIndex = 271
        Me.lblABFCFS_Title.Text = "AB-Phase 0"
        Me.lblABFCFS_Title.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblABFCFS.AutoSize = True
        Me.lblABFCFS.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblABFCFS.Location = New System.Drawing.Point(137, 73)
        Me.lblABFCFS.Name = "lblABFCFS"
        Me.lblABFCFS.Size = New System.Drawing.Size(149, 14)
        Me.lblABFCFS.TabIndex = 270
        Me.lblABFCFS.Text = "(10000.00 Hz) [0.05ms/pulse]"
        Me.lblABFCFS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.AbPhase3Box.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AbPhase3Box.Location = New System.Drawing.Point(261, 40)
        Me.AbPhase3Box.Margin = New System.Windows.Forms.Padding(2)
        Me.AbPhase3Box.MaxLength = 5
        Me.AbPhase3Box.Name = "txtAQ3ABFCFS"
        Me.AbPhase3Box.Size = New System.Drawing.Size(56, 21)
        Me.AbPhase3Box.TabIndex = 25
        Me.ToolTip1.SetToolTip(Me.AbPhase3Box, "10 ~ 10000")
        Me.AbPhase2Box.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AbPhase2Box.Location = New System.Drawing.Point(117, 40)
        Me.AbPhase2Box.Margin = New System.Windows.Forms.Padding(2)
        Me.AbPhase2Box.MaxLength = 5
        Me.AbPhase2Box.Name = "txtAQ2ABFCFS"
        Me.AbPhase2Box.Size = New System.Drawing.Size(56, 21)
        Me.AbPhase2Box.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.AbPhase2Box, "10 ~ 10000")
        Me.AbPhase1Box.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AbPhase1Box.Location = New System.Drawing.Point(261, 14)
        Me.AbPhase1Box.Margin = New System.Windows.Forms.Padding(2)
        Me.AbPhase1Box.MaxLength = 5
        Me.AbPhase1Box.Name = "txtAQ1ABFCFS"
        Me.AbPhase1Box.Size = New System.Drawing.Size(56, 21)
        Me.AbPhase1Box.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.AbPhase1Box, "10 ~ 10000")
        Me.AbPhase0Box.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AbPhase0Box.Location = New System.Drawing.Point(117, 14)
        Me.AbPhase0Box.Margin = New System.Windows.Forms.Padding(2)
        Me.AbPhase0Box.MaxLength = 5
        Me.AbPhase0Box.Name = "txtAQ0ABFCFS"
        Me.AbPhase0Box.Size = New System.Drawing.Size(56, 21)
        Me.AbPhase0Box.TabIndex = 22
        Me.ToolTip1.SetToolTip(Me.AbPhase0Box, "10 ~ 10000")
        Me.AbfcfsCaption2.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.AbfcfsCaption2.Location = New System.Drawing.Point(51, 43)
        Me.AbfcfsCaption2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.AbfcfsCaption2.Name = "lblAQ2ABFCFS"
        Me.AbfcfsCaption2.Size = New System.Drawing.Size(65, 14)
        Me.AbfcfsCaption2.TabIndex = 265
        Me.AbfcfsCaption2.Text = "AB-Phase 2"
        Me.AbfcfsCaption2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.AbfcfsCaption3.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.AbfcfsCaption3.Location = New System.Drawing.Point(195, 43)
        Me.AbfcfsCaption3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.AbfcfsCaption3.Name = "lblAQ3ABFCFS"
        Me.AbfcfsCaption3.Size = New System.Drawing.Size(65, 14)
        Me.AbfcfsCaption3.TabIndex = 264
        Me.AbfcfsCaption3.Text = "AB-Phase 3"
        Me.AbfcfsCaption3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.AbfcfsCaption0.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.AbfcfsCaption0.Location = New System.Drawing.Point(51, 17)
        Me.AbfcfsCaption0.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.AbfcfsCaption0.Name = "lblAQ0ABFCFS"
        Me.AbfcfsCaption0.Size = New System.Drawing.Size(65, 14)
        Me.AbfcfsCaption0.TabIndex = 263
        Me.AbfcfsCaption0.Text = "AB-Phase 0"
        Me.AbfcfsCaption0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.AbfcfsCaption1.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.AbfcfsCaption1.Location = New System.Drawing.Point(195, 17)
        Me.AbfcfsCaption1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.AbfcfsCaption1.Name = "lblAQ1ABFCFS"
        Me.AbfcfsCaption1.Size = New System.Drawing.Size(65, 14)
        Me.AbfcfsCaption1.TabIndex = 262
        Me.AbfcfsCaption1.Text = "AB-Phase 1"
        Me.AbfcfsCaption1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TabABDCFS.BackColor = System.Drawing.SystemColors.Control
        Me.TabABDCFS.Controls.Add(Me.grpAQ3ABDCFS)
        Me.TabABDCFS.Controls.Add(Me.grpAQ1ABDCFS)
        Me.TabABDCFS.Controls.Add(Me.grpAQ2ABDCFS)
        Me.TabABDCFS.Controls.Add(Me.grpAQ0ABDCFS)
        Me.TabABDCFS.Location = New System.Drawing.Point(4, 23)
        Me.TabABDCFS.Name = "TabABDCFS"
        Me.TabABDCFS.Size = New System.Drawing.Size(402, 103)
        Me.TabABDCFS.TabIndex = 6
        Me.TabABDCFS.Text = "AB-Phase Direction"
        Me.grpAQ3ABDCFS.Controls.Add(Me.optAQ31ABDCFS)
        Me.grpAQ3ABDCFS.Controls.Add(Me.optAQ3ABDCFS)
        Me.grpAQ3ABDCFS.Location = New System.Drawing.Point(209, 53)
        Me.grpAQ3ABDCFS.Name = "grpAQ3ABDCFS"
        Me.grpAQ3ABDCFS.Size = New System.Drawing.Size(140, 40)
        Me.grpAQ3ABDCFS.TabIndex = 59
        Me.grpAQ3ABDCFS.TabStop = False
        Me.grpAQ3ABDCFS.Text = " AB-Phase 3 "
        Me.optAQ31ABDCFS.AutoSize = True
        Me.optAQ31ABDCFS.Location = New System.Drawing.Point(75, 15)
        Me.optAQ31ABDCFS.Name = "optAQ31ABDCFS"
        Me.optAQ31ABDCFS.Size = New System.Drawing.Size(49, 18)
        Me.optAQ31ABDCFS.TabIndex = 61
        Me.optAQ31ABDCFS.Text = "CCW"
        Me.optAQ31ABDCFS.UseVisualStyleBackColor = True
        Me.optAQ3ABDCFS.AutoSize = True
        Me.optAQ3ABDCFS.Checked = True
        Me.optAQ3ABDCFS.Location = New System.Drawing.Point(22, 15)
        Me.optAQ3ABDCFS.Name = "optAQ3ABDCFS"
        Me.optAQ3ABDCFS.Size = New System.Drawing.Size(42, 18)
        Me.optAQ3ABDCFS.TabIndex = 61
        Me.optAQ3ABDCFS.TabStop = True
        Me.optAQ3ABDCFS.Text = "CW"
        Me.optAQ3ABDCFS.UseVisualStyleBackColor = True
        Me.grpAQ1ABDCFS.Controls.Add(Me.optAQ11ABDCFS)
        Me.grpAQ1ABDCFS.Controls.Add(Me.optAQ1ABDCFS)
        Me.grpAQ1ABDCFS.Location = New System.Drawing.Point(209, 7)
        Me.grpAQ1ABDCFS.Name = "grpAQ1ABDCFS"
        Me.grpAQ1ABDCFS.Size = New System.Drawing.Size(140, 40)
        Me.grpAQ1ABDCFS.TabIndex = 53
        Me.grpAQ1ABDCFS.TabStop = False
        Me.grpAQ1ABDCFS.Text = " AB-Phase 1 "
        Me.optAQ11ABDCFS.AutoSize = True
        Me.optAQ11ABDCFS.Location = New System.Drawing.Point(75, 15)
        Me.optAQ11ABDCFS.Name = "optAQ11ABDCFS"
        Me.optAQ11ABDCFS.Size = New System.Drawing.Size(49, 18)
        Me.optAQ11ABDCFS.TabIndex = 55
        Me.optAQ11ABDCFS.Text = "CCW"
        Me.optAQ11ABDCFS.UseVisualStyleBackColor = True
        Me.optAQ1ABDCFS.AutoSize = True
        Me.optAQ1ABDCFS.Checked = True
        Me.optAQ1ABDCFS.Location = New System.Drawing.Point(22, 15)
        Me.optAQ1ABDCFS.Name = "optAQ1ABDCFS"
        Me.optAQ1ABDCFS.Size = New System.Drawing.Size(42, 18)
        Me.optAQ1ABDCFS.TabIndex = 54
        Me.optAQ1ABDCFS.TabStop = True
        Me.optAQ1ABDCFS.Text = "CW"
        Me.optAQ1ABDCFS.UseVisualStyleBackColor = True
        Me.grpAQ2ABDCFS.Controls.Add(Me.optAQ21ABDCFS)
        Me.grpAQ2ABDCFS.Controls.Add(Me.optAQ2ABDCFS)
        Me.grpAQ2ABDCFS.Location = New System.Drawing.Point(51, 53)
        Me.grpAQ2ABDCFS.Name = "grpAQ2ABDCFS"
        Me.grpAQ2ABDCFS.Size = New System.Drawing.Size(140, 40)
        Me.grpAQ2ABDCFS.TabIndex = 56
        Me.grpAQ2ABDCFS.TabStop = False
        Me.grpAQ2ABDCFS.Text = " AB-Phase 2 "
        Me.optAQ21ABDCFS.AutoSize = True
        Me.optAQ21ABDCFS.Location = New System.Drawing.Point(75, 15)
        Me.optAQ21ABDCFS.Name = "optAQ21ABDCFS"
        Me.optAQ21ABDCFS.Size = New System.Drawing.Size(49, 18)
        Me.optAQ21ABDCFS.TabIndex = 58
        Me.optAQ21ABDCFS.Text = "CCW"
        Me.optAQ21ABDCFS.UseVisualStyleBackColor = True
        Me.optAQ2ABDCFS.AutoSize = True
        Me.optAQ2ABDCFS.Checked = True
        Me.optAQ2ABDCFS.Location = New System.Drawing.Point(22, 15)
        Me.optAQ2ABDCFS.Name = "optAQ2ABDCFS"
        Me.optAQ2ABDCFS.Size = New System.Drawing.Size(42, 18)
        Me.optAQ2ABDCFS.TabIndex = 57
        Me.optAQ2ABDCFS.TabStop = True
        Me.optAQ2ABDCFS.Text = "CW"
        Me.optAQ2ABDCFS.UseVisualStyleBackColor = True
        Me.grpAQ0ABDCFS.Controls.Add(Me.optAQ01ABDCFS)
        Me.grpAQ0ABDCFS.Controls.Add(Me.optAQ0ABDCFS)
        Me.grpAQ0ABDCFS.Location = New System.Drawing.Point(51, 7)
        Me.grpAQ0ABDCFS.Name = "grpAQ0ABDCFS"
        Me.grpAQ0ABDCFS.Size = New System.Drawing.Size(140, 40)
        Me.grpAQ0ABDCFS.TabIndex = 50
        Me.grpAQ0ABDCFS.TabStop = False
        Me.grpAQ0ABDCFS.Text = " AB-Phase 0 "
        Me.optAQ01ABDCFS.AutoSize = True
        Me.optAQ01ABDCFS.Location = New System.Drawing.Point(75, 15)
        Me.optAQ01ABDCFS.Name = "optAQ01ABDCFS"
        Me.optAQ01ABDCFS.Size = New System.Drawing.Size(49, 18)
        Me.optAQ01ABDCFS.TabIndex = 52
        Me.optAQ01ABDCFS.Text = "CCW"
        Me.optAQ01ABDCFS.UseVisualStyleBackColor = True
        Me.optAQ0ABDCFS.AutoSize = True
        Me.optAQ0ABDCFS.Checked = True
        Me.optAQ0ABDCFS.Location = New System.Drawing.Point(22, 15)
        Me.optAQ0ABDCFS.Name = "optAQ0ABDCFS"
        Me.optAQ0ABDCFS.Size = New System.Drawing.Size(42, 18)
        Me.optAQ0ABDCFS.TabIndex = 51
        Me.optAQ0ABDCFS.TabStop = True
        Me.optAQ0ABDCFS.Text = "CW"
        Me.optAQ0ABDCFS.UseVisualStyleBackColor = True
        Me.lblCFSsec.AutoSize = True
        Me.lblCFSsec.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblCFSsec.Location = New System.Drawing.Point(227, 168)
        Me.lblCFSsec.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblCFSsec.Name = "lblCFSsec"
        Me.lblCFSsec.Size = New System.Drawing.Size(25, 14)
        Me.lblCFSsec.TabIndex = 193
        Me.lblCFSsec.Text = "sec"
        Me.lblCFSsec.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.txtTimeoutCFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTimeoutCFS.Location = New System.Drawing.Point(171, 165)
        Me.txtTimeoutCFS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTimeoutCFS.MaxLength = 5
        Me.txtTimeoutCFS.Name = "txtTimeoutCFS"
        Me.txtTimeoutCFS.Size = New System.Drawing.Size(54, 21)
        Me.txtTimeoutCFS.TabIndex = 70
        Me.ToolTip1.SetToolTip(Me.txtTimeoutCFS, "0 ~ 32767")
        Me.lblTimeoutCFS.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblTimeoutCFS.Location = New System.Drawing.Point(51, 168)
        Me.lblTimeoutCFS.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTimeoutCFS.Name = "lblTimeoutCFS"
        Me.lblTimeoutCFS.Size = New System.Drawing.Size(119, 15)
        Me.lblTimeoutCFS.TabIndex = 192
        Me.lblTimeoutCFS.Text = "Timeout Setting :"
        Me.lblTimeoutCFS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdUpdateCFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUpdateCFS.Location = New System.Drawing.Point(235, 203)
        Me.cmdUpdateCFS.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdUpdateCFS.Name = "cmdUpdateCFS"
        Me.cmdUpdateCFS.Size = New System.Drawing.Size(61, 26)
        Me.cmdUpdateCFS.TabIndex = 72
        Me.cmdUpdateCFS.Text = "Update"
        Me.cmdUpdateCFS.UseVisualStyleBackColor = True
        Me.cmdRestoreCFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRestoreCFS.Location = New System.Drawing.Point(135, 203)
        Me.cmdRestoreCFS.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdRestoreCFS.Name = "cmdRestoreCFS"
        Me.cmdRestoreCFS.Size = New System.Drawing.Size(61, 26)
        Me.cmdRestoreCFS.TabIndex = 71
        Me.cmdRestoreCFS.Text = "Restore"
        Me.cmdRestoreCFS.UseVisualStyleBackColor = True
        Me.TabPOAO.BackColor = System.Drawing.SystemColors.Control
        Me.TabPOAO.Controls.Add(Me.TabSubPOAO)
        Me.TabPOAO.Controls.Add(Me.cmdUpdatePOAO)
        Me.TabPOAO.Controls.Add(Me.cmdRestorePOAO)
        Me.TabPOAO.Location = New System.Drawing.Point(4, 23)
        Me.TabPOAO.Name = "TabPOAO"
        Me.TabPOAO.Size = New System.Drawing.Size(429, 255)
        Me.TabPOAO.TabIndex = 6
        Me.TabPOAO.Text = "Power On Analog Output"
        Me.TabSubPOAO.Controls.Add(Me.TabAQPOAO)
        Me.TabSubPOAO.Controls.Add(Me.TabPAPOAO)
        Me.TabSubPOAO.Controls.Add(Me.PfpoaoTabPage)
        Me.TabSubPOAO.Controls.Add(Me.TabPRPOAO)
        Me.TabSubPOAO.Controls.Add(Me.TabABAPOAO)
        Me.TabSubPOAO.Controls.Add(Me.TabABFPOAO)
        Me.TabSubPOAO.Controls.Add(Me.TabABDPOAO)
        Me.TabSubPOAO.Location = New System.Drawing.Point(10, 25)
        Me.TabSubPOAO.Name = "TabSubPOAO"
        Me.TabSubPOAO.SelectedIndex = 0
        Me.TabSubPOAO.Size = New System.Drawing.Size(410, 130)
        Me.TabSubPOAO.TabIndex = 31
        Me.TabAQPOAO.BackColor = System.Drawing.SystemColors.Control
        Me.TabAQPOAO.Controls.Add(Me.txtAQ7POAO)
        Me.TabAQPOAO.Controls.Add(Me.txtAQ6POAO)
        Me.TabAQPOAO.Controls.Add(Me.txtAQ5POAO)
        Me.TabAQPOAO.Controls.Add(Me.txtAQ4POAO)
        Me.TabAQPOAO.Controls.Add(Me.txtAQ3POAO)
        Me.TabAQPOAO.Controls.Add(Me.txtAQ2POAO)
        Me.TabAQPOAO.Controls.Add(Me.txtAQ1POAO)
        Me.TabAQPOAO.Controls.Add(Me.txtAQ0POAO)
        Me.TabAQPOAO.Controls.Add(Me.PoaoCaption6)
        Me.TabAQPOAO.Controls.Add(Me.PoaoCaption7)
        Me.TabAQPOAO.Controls.Add(Me.PoaoCaption4)
        Me.TabAQPOAO.Controls.Add(Me.PoaoCaption5)
        Me.TabAQPOAO.Controls.Add(Me.PoaoCaption2)
        Me.TabAQPOAO.Controls.Add(Me.PoaoCaption3)
        Me.TabAQPOAO.Controls.Add(Me.PoaoCaption0)
        Me.TabAQPOAO.Controls.Add(Me.PoaoCaption1)
        Me.TabAQPOAO.Location = New System.Drawing.Point(4, 23)
        Me.TabAQPOAO.Name = "TabAQPOAO"
        Me.TabAQPOAO.Padding = New System.Windows.Forms.Padding(3)
        Me.TabAQPOAO.Size = New System.Drawing.Size(402, 103)
        Me.TabAQPOAO.TabIndex = 0
        Me.TabAQPOAO.Text = " AQ "
        Me.txtAQ7POAO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ7POAO.Location = New System.Drawing.Point(328, 50)
        Me.txtAQ7POAO.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ7POAO.MaxLength = 4
        Me.txtAQ7POAO.Name = "txtAQ7POAO"
        Me.txtAQ7POAO.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ7POAO.TabIndex = 39
        Me.ToolTip1.SetToolTip(Me.txtAQ7POAO, "0 ~ 4000")
        Me.txtAQ6POAO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ6POAO.Location = New System.Drawing.Point(235, 50)
        Me.txtAQ6POAO.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ6POAO.MaxLength = 4
        Me.txtAQ6POAO.Name = "txtAQ6POAO"
        Me.txtAQ6POAO.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ6POAO.TabIndex = 38
        Me.ToolTip1.SetToolTip(Me.txtAQ6POAO, "0 ~ 4000")
        Me.txtAQ5POAO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ5POAO.Location = New System.Drawing.Point(142, 50)
        Me.txtAQ5POAO.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ5POAO.MaxLength = 4
        Me.txtAQ5POAO.Name = "txtAQ5POAO"
        Me.txtAQ5POAO.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ5POAO.TabIndex = 37
        Me.ToolTip1.SetToolTip(Me.txtAQ5POAO, "0 ~ 4000")
        Me.txtAQ4POAO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ4POAO.Location = New System.Drawing.Point(49, 50)
        Me.txtAQ4POAO.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ4POAO.MaxLength = 4
        Me.txtAQ4POAO.Name = "txtAQ4POAO"
        Me.txtAQ4POAO.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ4POAO.TabIndex = 36
        Me.ToolTip1.SetToolTip(Me.txtAQ4POAO, "0 ~ 4000")
        Me.txtAQ3POAO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ3POAO.Location = New System.Drawing.Point(328, 24)
        Me.txtAQ3POAO.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ3POAO.MaxLength = 4
        Me.txtAQ3POAO.Name = "txtAQ3POAO"
        Me.txtAQ3POAO.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ3POAO.TabIndex = 35
        Me.ToolTip1.SetToolTip(Me.txtAQ3POAO, "0 ~ 4000")
        Me.txtAQ2POAO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ2POAO.Location = New System.Drawing.Point(235, 24)
        Me.txtAQ2POAO.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ2POAO.MaxLength = 4
        Me.txtAQ2POAO.Name = "txtAQ2POAO"
        Me.txtAQ2POAO.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ2POAO.TabIndex = 34
        Me.ToolTip1.SetToolTip(Me.txtAQ2POAO, "0 ~ 4000")
        Me.txtAQ1POAO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ1POAO.Location = New System.Drawing.Point(142, 24)
        Me.txtAQ1POAO.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ1POAO.MaxLength = 4
        Me.txtAQ1POAO.Name = "txtAQ1POAO"
        Me.txtAQ1POAO.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ1POAO.TabIndex = 33
        Me.ToolTip1.SetToolTip(Me.txtAQ1POAO, "0 ~ 4000")
        Me.txtAQ0POAO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ0POAO.Location = New System.Drawing.Point(49, 24)
        Me.txtAQ0POAO.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ0POAO.MaxLength = 4
        Me.txtAQ0POAO.Name = "txtAQ0POAO"
        Me.txtAQ0POAO.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ0POAO.TabIndex = 32
        Me.ToolTip1.SetToolTip(Me.txtAQ0POAO, "0 ~ 4000")
        Me.PoaoCaption6.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.PoaoCaption6.Location = New System.Drawing.Point(205, 53)
        Me.PoaoCaption6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.PoaoCaption6.Name = "lblAQ6POAO"
        Me.PoaoCaption6.Size = New System.Drawing.Size(29, 14)
        Me.PoaoCaption6.TabIndex = 229
        Me.PoaoCaption6.Text = "AQ6"
        Me.PoaoCaption6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.PoaoCaption7.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.PoaoCaption7.Location = New System.Drawing.Point(298, 53)
        Me.PoaoCaption7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.PoaoCaption7.Name = "lblAQ7POAO"
        Me.PoaoCaption7.Size = New System.Drawing.Size(29, 14)
        Me.PoaoCaption7.TabIndex = 228
        Me.PoaoCaption7.Text = "AQ7"
        Me.PoaoCaption7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.PoaoCaption4.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.PoaoCaption4.Location = New System.Drawing.Point(19, 53)
        Me.PoaoCaption4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.PoaoCaption4.Name = "lblAQ4POAO"
        Me.PoaoCaption4.Size = New System.Drawing.Size(29, 14)
        Me.PoaoCaption4.TabIndex = 227
        Me.PoaoCaption4.Text = "AQ4"
        Me.PoaoCaption4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.PoaoCaption5.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.PoaoCaption5.Location = New System.Drawing.Point(112, 53)
        Me.PoaoCaption5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.PoaoCaption5.Name = "lblAQ5POAO"
        Me.PoaoCaption5.Size = New System.Drawing.Size(29, 14)
        Me.PoaoCaption5.TabIndex = 226
        Me.PoaoCaption5.Text = "AQ5"
        Me.PoaoCaption5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.PoaoCaption2.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.PoaoCaption2.Location = New System.Drawing.Point(205, 27)
        Me.PoaoCaption2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.PoaoCaption2.Name = "lblAQ2POAO"
        Me.PoaoCaption2.Size = New System.Drawing.Size(29, 14)
        Me.PoaoCaption2.TabIndex = 225
        Me.PoaoCaption2.Text = "AQ2"
        Me.PoaoCaption2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.PoaoCaption3.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.PoaoCaption3.Location = New System.Drawing.Point(298, 27)
        Me.PoaoCaption3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.PoaoCaption3.Name = "lblAQ3POAO"
        Me.PoaoCaption3.Size = New System.Drawing.Size(29, 14)
        Me.PoaoCaption3.TabIndex = 224
        Me.PoaoCaption3.Text = "AQ3"
        Me.PoaoCaption3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.PoaoCaption0.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.PoaoCaption0.Location = New System.Drawing.Point(19, 27)
        Me.PoaoCaption0.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.PoaoCaption0.Name = "lblAQ0POAO"
        Me.PoaoCaption0.Size = New System.Drawing.Size(29, 14)
        Me.PoaoCaption0.TabIndex = 223
        Me.PoaoCaption0.Text = "AQ0"
        Me.PoaoCaption0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.PoaoCaption1.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.PoaoCaption1.Location = New System.Drawing.Point(112, 27)
        Me.PoaoCaption1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.PoaoCaption1.Name = "lblAQ1POAO"
        Me.PoaoCaption1.Size = New System.Drawing.Size(29, 14)
        Me.PoaoCaption1.TabIndex = 222
        Me.PoaoCaption1.Text = "AQ1"
        Me.PoaoCaption1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TabPAPOAO.BackColor = System.Drawing.SystemColors.Control
        Me.TabPAPOAO.Controls.Add(Me.txtAQ7PAPOAO)
        Me.TabPAPOAO.Controls.Add(Me.txtAQ6PAPOAO)
        Me.TabPAPOAO.Controls.Add(Me.txtAQ5PAPOAO)
        Me.TabPAPOAO.Controls.Add(Me.txtAQ4PAPOAO)
        Me.TabPAPOAO.Controls.Add(Me.txtAQ3PAPOAO)
        Me.TabPAPOAO.Controls.Add(Me.txtAQ2PAPOAO)
        Me.TabPAPOAO.Controls.Add(Me.txtAQ1PAPOAO)
        Me.TabPAPOAO.Controls.Add(Me.txtAQ0PAPOAO)
        Me.TabPAPOAO.Controls.Add(Me.lblAQ6PAPOAO)
        Me.TabPAPOAO.Controls.Add(Me.lblAQ7PAPOAO)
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
        Me.txtAQ7PAPOAO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ7PAPOAO.Location = New System.Drawing.Point(328, 50)
        Me.txtAQ7PAPOAO.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ7PAPOAO.MaxLength = 4
        Me.txtAQ7PAPOAO.Name = "txtAQ7PAPOAO"
        Me.txtAQ7PAPOAO.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ7PAPOAO.TabIndex = 29
        Me.ToolTip1.SetToolTip(Me.txtAQ7PAPOAO, "0 ~ 4000")
        Me.txtAQ6PAPOAO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ6PAPOAO.Location = New System.Drawing.Point(235, 50)
        Me.txtAQ6PAPOAO.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ6PAPOAO.MaxLength = 4
        Me.txtAQ6PAPOAO.Name = "txtAQ6PAPOAO"
        Me.txtAQ6PAPOAO.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ6PAPOAO.TabIndex = 28
        Me.ToolTip1.SetToolTip(Me.txtAQ6PAPOAO, "0 ~ 4000")
        Me.txtAQ5PAPOAO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ5PAPOAO.Location = New System.Drawing.Point(142, 50)
        Me.txtAQ5PAPOAO.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ5PAPOAO.MaxLength = 4
        Me.txtAQ5PAPOAO.Name = "txtAQ5PAPOAO"
        Me.txtAQ5PAPOAO.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ5PAPOAO.TabIndex = 27
        Me.ToolTip1.SetToolTip(Me.txtAQ5PAPOAO, "0 ~ 4000")
        Me.txtAQ4PAPOAO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ4PAPOAO.Location = New System.Drawing.Point(49, 50)
        Me.txtAQ4PAPOAO.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ4PAPOAO.MaxLength = 4
        Me.txtAQ4PAPOAO.Name = "txtAQ4PAPOAO"
        Me.txtAQ4PAPOAO.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ4PAPOAO.TabIndex = 26
        Me.ToolTip1.SetToolTip(Me.txtAQ4PAPOAO, "0 ~ 4000")
        Me.txtAQ3PAPOAO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ3PAPOAO.Location = New System.Drawing.Point(328, 24)
        Me.txtAQ3PAPOAO.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ3PAPOAO.MaxLength = 4
        Me.txtAQ3PAPOAO.Name = "txtAQ3PAPOAO"
        Me.txtAQ3PAPOAO.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ3PAPOAO.TabIndex = 25
        Me.ToolTip1.SetToolTip(Me.txtAQ3PAPOAO, "0 ~ 4000")
        Me.txtAQ2PAPOAO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ2PAPOAO.Location = New System.Drawing.Point(235, 24)
        Me.txtAQ2PAPOAO.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ2PAPOAO.MaxLength = 4
        Me.txtAQ2PAPOAO.Name = "txtAQ2PAPOAO"
        Me.txtAQ2PAPOAO.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ2PAPOAO.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.txtAQ2PAPOAO, "0 ~ 4000")
        Me.txtAQ1PAPOAO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ1PAPOAO.Location = New System.Drawing.Point(142, 24)
        Me.txtAQ1PAPOAO.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ1PAPOAO.MaxLength = 4
        Me.txtAQ1PAPOAO.Name = "txtAQ1PAPOAO"
        Me.txtAQ1PAPOAO.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ1PAPOAO.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.txtAQ1PAPOAO, "0 ~ 4000")
        Me.txtAQ0PAPOAO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ0PAPOAO.Location = New System.Drawing.Point(49, 24)
        Me.txtAQ0PAPOAO.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ0PAPOAO.MaxLength = 4
        Me.txtAQ0PAPOAO.Name = "txtAQ0PAPOAO"
        Me.txtAQ0PAPOAO.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ0PAPOAO.TabIndex = 22
        Me.ToolTip1.SetToolTip(Me.txtAQ0PAPOAO, "0 ~ 4000")
        Me.lblAQ6PAPOAO.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ6PAPOAO.Location = New System.Drawing.Point(205, 53)
        Me.lblAQ6PAPOAO.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ6PAPOAO.Name = "lblAQ6PAPOAO"
        Me.lblAQ6PAPOAO.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ6PAPOAO.TabIndex = 253
        Me.lblAQ6PAPOAO.Text = "AQ6"
        Me.lblAQ6PAPOAO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblAQ7PAPOAO.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ7PAPOAO.Location = New System.Drawing.Point(298, 53)
        Me.lblAQ7PAPOAO.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ7PAPOAO.Name = "lblAQ7PAPOAO"
        Me.lblAQ7PAPOAO.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ7PAPOAO.TabIndex = 252
        Me.lblAQ7PAPOAO.Text = "AQ7"
        Me.lblAQ7PAPOAO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblAQ4PAPOAO.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ4PAPOAO.Location = New System.Drawing.Point(19, 53)
        Me.lblAQ4PAPOAO.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ4PAPOAO.Name = "lblAQ4PAPOAO"
        Me.lblAQ4PAPOAO.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ4PAPOAO.TabIndex = 251
        Me.lblAQ4PAPOAO.Text = "AQ4"
        Me.lblAQ4PAPOAO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblAQ5PAPOAO.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ5PAPOAO.Location = New System.Drawing.Point(112, 53)
        Me.lblAQ5PAPOAO.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ5PAPOAO.Name = "lblAQ5PAPOAO"
        Me.lblAQ5PAPOAO.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ5PAPOAO.TabIndex = 250
        Me.lblAQ5PAPOAO.Text = "AQ5"
        Me.lblAQ5PAPOAO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblAQ2PAPOAO.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ2PAPOAO.Location = New System.Drawing.Point(205, 27)
        Me.lblAQ2PAPOAO.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ2PAPOAO.Name = "lblAQ2PAPOAO"
        Me.lblAQ2PAPOAO.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ2PAPOAO.TabIndex = 249
        Me.lblAQ2PAPOAO.Text = "AQ2"
        Me.lblAQ2PAPOAO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblAQ3PAPOAO.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ3PAPOAO.Location = New System.Drawing.Point(298, 27)
        Me.lblAQ3PAPOAO.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ3PAPOAO.Name = "lblAQ3PAPOAO"
        Me.lblAQ3PAPOAO.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ3PAPOAO.TabIndex = 248
        Me.lblAQ3PAPOAO.Text = "AQ3"
        Me.lblAQ3PAPOAO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblAQ0PAPOAO.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ0PAPOAO.Location = New System.Drawing.Point(19, 27)
        Me.lblAQ0PAPOAO.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ0PAPOAO.Name = "lblAQ0PAPOAO"
        Me.lblAQ0PAPOAO.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ0PAPOAO.TabIndex = 247
        Me.lblAQ0PAPOAO.Text = "AQ0"
        Me.lblAQ0PAPOAO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblAQ1PAPOAO.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ1PAPOAO.Location = New System.Drawing.Point(112, 27)
        Me.lblAQ1PAPOAO.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ1PAPOAO.Name = "lblAQ1PAPOAO"
        Me.lblAQ1PAPOAO.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ1PAPOAO.TabIndex = 246
        Me.lblAQ1PAPOAO.Text = "AQ1"
        Me.lblAQ1PAPOAO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.PfpoaoTabPage.BackColor = System.Drawing.SystemColors.Control
        Me.PfpoaoTabPage.Controls.Add(Me.lblPFPOAO_Title)
    End Sub
#End Region
End Class
