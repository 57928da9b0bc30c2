Partial Class AnalogOutputForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        '
        'txtAQ5CFS
        '
        Me.txtAQ5CFS.Location = New System.Drawing.Point(142, 50)
        Me.txtAQ5CFS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ5CFS.MaxLength = 4
        Me.txtAQ5CFS.Name = "txtAQ5CFS"
        Me.txtAQ5CFS.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ5CFS.TabIndex = 27
        Me.ToolTip1.SetToolTip(Me.txtAQ5CFS, "0 ~ 4000")
        '
        'txtAQ4CFS
        '
        Me.txtAQ4CFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ4CFS.Location = New System.Drawing.Point(49, 50)
        Me.txtAQ4CFS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ4CFS.MaxLength = 4
        Me.txtAQ4CFS.Name = "txtAQ4CFS"
        Me.txtAQ4CFS.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ4CFS.TabIndex = 26
        Me.ToolTip1.SetToolTip(Me.txtAQ4CFS, "0 ~ 4000")
        '
        'txtAQ3CFS
        '
        Me.txtAQ3CFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ3CFS.Location = New System.Drawing.Point(328, 24)
        Me.txtAQ3CFS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ3CFS.MaxLength = 4
        Me.txtAQ3CFS.Name = "txtAQ3CFS"
        Me.txtAQ3CFS.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ3CFS.TabIndex = 25
        Me.ToolTip1.SetToolTip(Me.txtAQ3CFS, "0 ~ 4000")
        '
        'txtAQ2CFS
        '
        Me.txtAQ2CFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ2CFS.Location = New System.Drawing.Point(235, 24)
        Me.txtAQ2CFS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ2CFS.MaxLength = 4
        Me.txtAQ2CFS.Name = "txtAQ2CFS"
        Me.txtAQ2CFS.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ2CFS.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.txtAQ2CFS, "0 ~ 4000")
        '
        'txtAQ1CFS
        '
        Me.txtAQ1CFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ1CFS.Location = New System.Drawing.Point(142, 24)
        Me.txtAQ1CFS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ1CFS.MaxLength = 4
        Me.txtAQ1CFS.Name = "txtAQ1CFS"
        Me.txtAQ1CFS.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ1CFS.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.txtAQ1CFS, "0 ~ 4000")
        '
        'txtAQ0CFS
        '
        Me.txtAQ0CFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ0CFS.Location = New System.Drawing.Point(49, 24)
        Me.txtAQ0CFS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ0CFS.MaxLength = 4
        Me.txtAQ0CFS.Name = "txtAQ0CFS"
        Me.txtAQ0CFS.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ0CFS.TabIndex = 22
        Me.ToolTip1.SetToolTip(Me.txtAQ0CFS, "0 ~ 4000")
        '
        'AqCfsLabel6
        '
        Me.AqCfsLabel6.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.AqCfsLabel6.Location = New System.Drawing.Point(205, 53)
        Me.AqCfsLabel6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.AqCfsLabel6.Name = "lblAQ6CFS"
        Me.AqCfsLabel6.Size = New System.Drawing.Size(29, 14)
        Me.AqCfsLabel6.TabIndex = 237
        Me.AqCfsLabel6.Text = "AQ6"
        Me.AqCfsLabel6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'AqCfsLabel7
        '
        Me.AqCfsLabel7.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.AqCfsLabel7.Location = New System.Drawing.Point(298, 53)
        Me.AqCfsLabel7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.AqCfsLabel7.Name = "lblAQ7CFS"
        Me.AqCfsLabel7.Size = New System.Drawing.Size(29, 14)
        Me.AqCfsLabel7.TabIndex = 236
        Me.AqCfsLabel7.Text = "AQ7"
        Me.AqCfsLabel7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'AqCfsLabel4
        '
        Me.AqCfsLabel4.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.AqCfsLabel4.Location = New System.Drawing.Point(19, 53)
        Me.AqCfsLabel4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.AqCfsLabel4.Name = "lblAQ4CFS"
        Me.AqCfsLabel4.Size = New System.Drawing.Size(29, 14)
        Me.AqCfsLabel4.TabIndex = 235
        Me.AqCfsLabel4.Text = "AQ4"
        Me.AqCfsLabel4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'AqCfsLabel5
        '
        Me.AqCfsLabel5.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.AqCfsLabel5.Location = New System.Drawing.Point(112, 53)
        Me.AqCfsLabel5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.AqCfsLabel5.Name = "lblAQ5CFS"
        Me.AqCfsLabel5.Size = New System.Drawing.Size(29, 14)
        Me.AqCfsLabel5.TabIndex = 234
        Me.AqCfsLabel5.Text = "AQ5"
        Me.AqCfsLabel5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'AqCfsLabel2
        '
        Me.AqCfsLabel2.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.AqCfsLabel2.Location = New System.Drawing.Point(205, 27)
        Me.AqCfsLabel2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.AqCfsLabel2.Name = "lblAQ2CFS"
        Me.AqCfsLabel2.Size = New System.Drawing.Size(29, 14)
        Me.AqCfsLabel2.TabIndex = 233
        Me.AqCfsLabel2.Text = "AQ2"
        Me.AqCfsLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'AqCfsLabel3
        '
        Me.AqCfsLabel3.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.AqCfsLabel3.Location = New System.Drawing.Point(298, 27)
        Me.AqCfsLabel3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.AqCfsLabel3.Name = "lblAQ3CFS"
        Me.AqCfsLabel3.Size = New System.Drawing.Size(29, 14)
        Me.AqCfsLabel3.TabIndex = 232
        Me.AqCfsLabel3.Text = "AQ3"
        Me.AqCfsLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'AqCfsLabel0
        '
        Me.AqCfsLabel0.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.AqCfsLabel0.Location = New System.Drawing.Point(19, 27)
        Me.AqCfsLabel0.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.AqCfsLabel0.Name = "lblAQ0CFS"
        Me.AqCfsLabel0.Size = New System.Drawing.Size(29, 14)
        Me.AqCfsLabel0.TabIndex = 231
        Me.AqCfsLabel0.Text = "AQ0"
        Me.AqCfsLabel0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'AqCfsLabel1
        '
        Me.AqCfsLabel1.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.AqCfsLabel1.Location = New System.Drawing.Point(112, 27)
        Me.AqCfsLabel1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.AqCfsLabel1.Name = "lblAQ1CFS"
        Me.AqCfsLabel1.Size = New System.Drawing.Size(29, 14)
        Me.AqCfsLabel1.TabIndex = 230
        Me.AqCfsLabel1.Text = "AQ1"
        Me.AqCfsLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabPACFS
        '
        Me.TabPACFS.BackColor = System.Drawing.SystemColors.Control
        Me.TabPACFS.Controls.Add(Me.txtAQ7PACFS)
        Me.TabPACFS.Controls.Add(Me.txtAQ6PACFS)
        Me.TabPACFS.Controls.Add(Me.txtAQ5PACFS)
        Me.TabPACFS.Controls.Add(Me.txtAQ4PACFS)
        Me.TabPACFS.Controls.Add(Me.txtAQ3PACFS)
        Me.TabPACFS.Controls.Add(Me.txtAQ2PACFS)
        Me.TabPACFS.Controls.Add(Me.txtAQ1PACFS)
        Me.TabPACFS.Controls.Add(Me.txtAQ0PACFS)
        Me.TabPACFS.Controls.Add(Me.lblAQ6PACFS)
        Me.TabPACFS.Controls.Add(Me.lblAQ7PACFS)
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
        '
        'txtAQ7PACFS
        '
        Me.txtAQ7PACFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ7PACFS.Location = New System.Drawing.Point(328, 50)
        Me.txtAQ7PACFS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ7PACFS.MaxLength = 4
        Me.txtAQ7PACFS.Name = "txtAQ7PACFS"
        Me.txtAQ7PACFS.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ7PACFS.TabIndex = 29
        Me.ToolTip1.SetToolTip(Me.txtAQ7PACFS, "0 ~ 4000")
        '
        'txtAQ6PACFS
        '
        Me.txtAQ6PACFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ6PACFS.Location = New System.Drawing.Point(235, 50)
        Me.txtAQ6PACFS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ6PACFS.MaxLength = 4
        Me.txtAQ6PACFS.Name = "txtAQ6PACFS"
        Me.txtAQ6PACFS.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ6PACFS.TabIndex = 28
        Me.ToolTip1.SetToolTip(Me.txtAQ6PACFS, "0 ~ 4000")
        '
        'txtAQ5PACFS
        '
        Me.txtAQ5PACFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ5PACFS.Location = New System.Drawing.Point(142, 50)
        Me.txtAQ5PACFS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ5PACFS.MaxLength = 4
        Me.txtAQ5PACFS.Name = "txtAQ5PACFS"
        Me.txtAQ5PACFS.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ5PACFS.TabIndex = 27
        Me.ToolTip1.SetToolTip(Me.txtAQ5PACFS, "0 ~ 4000")
        '
        'txtAQ4PACFS
        '
        Me.txtAQ4PACFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ4PACFS.Location = New System.Drawing.Point(49, 50)
        Me.txtAQ4PACFS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ4PACFS.MaxLength = 4
        Me.txtAQ4PACFS.Name = "txtAQ4PACFS"
        Me.txtAQ4PACFS.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ4PACFS.TabIndex = 26
        Me.ToolTip1.SetToolTip(Me.txtAQ4PACFS, "0 ~ 4000")
        '
        'txtAQ3PACFS
        '
        Me.txtAQ3PACFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ3PACFS.Location = New System.Drawing.Point(328, 24)
        Me.txtAQ3PACFS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ3PACFS.MaxLength = 4
        Me.txtAQ3PACFS.Name = "txtAQ3PACFS"
        Me.txtAQ3PACFS.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ3PACFS.TabIndex = 25
        Me.ToolTip1.SetToolTip(Me.txtAQ3PACFS, "0 ~ 4000")
        '
        'txtAQ2PACFS
        '
        Me.txtAQ2PACFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ2PACFS.Location = New System.Drawing.Point(235, 24)
        Me.txtAQ2PACFS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ2PACFS.MaxLength = 4
        Me.txtAQ2PACFS.Name = "txtAQ2PACFS"
        Me.txtAQ2PACFS.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ2PACFS.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.txtAQ2PACFS, "0 ~ 4000")
        '
        'txtAQ1PACFS
        '
        Me.txtAQ1PACFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ1PACFS.Location = New System.Drawing.Point(142, 24)
        Me.txtAQ1PACFS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ1PACFS.MaxLength = 4
        Me.txtAQ1PACFS.Name = "txtAQ1PACFS"
        Me.txtAQ1PACFS.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ1PACFS.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.txtAQ1PACFS, "0 ~ 4000")
        '
        'txtAQ0PACFS
        '
        Me.txtAQ0PACFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ0PACFS.Location = New System.Drawing.Point(49, 24)
        Me.txtAQ0PACFS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ0PACFS.MaxLength = 4
        Me.txtAQ0PACFS.Name = "txtAQ0PACFS"
        Me.txtAQ0PACFS.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ0PACFS.TabIndex = 22
        Me.ToolTip1.SetToolTip(Me.txtAQ0PACFS, "0 ~ 4000")
        '
        'lblAQ6PACFS
        '
        Me.lblAQ6PACFS.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ6PACFS.Location = New System.Drawing.Point(205, 53)
        Me.lblAQ6PACFS.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ6PACFS.Name = "lblAQ6PACFS"
        Me.lblAQ6PACFS.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ6PACFS.TabIndex = 253
        Me.lblAQ6PACFS.Text = "AQ6"
        Me.lblAQ6PACFS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAQ7PACFS
        '
        Me.lblAQ7PACFS.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ7PACFS.Location = New System.Drawing.Point(298, 53)
        Me.lblAQ7PACFS.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ7PACFS.Name = "lblAQ7PACFS"
        Me.lblAQ7PACFS.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ7PACFS.TabIndex = 252
        Me.lblAQ7PACFS.Text = "AQ7"
        Me.lblAQ7PACFS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAQ4PACFS
        '
        Me.lblAQ4PACFS.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ4PACFS.Location = New System.Drawing.Point(19, 53)
        Me.lblAQ4PACFS.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ4PACFS.Name = "lblAQ4PACFS"
        Me.lblAQ4PACFS.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ4PACFS.TabIndex = 251
        Me.lblAQ4PACFS.Text = "AQ4"
        Me.lblAQ4PACFS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAQ5PACFS
        '
        Me.lblAQ5PACFS.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ5PACFS.Location = New System.Drawing.Point(112, 53)
        Me.lblAQ5PACFS.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ5PACFS.Name = "lblAQ5PACFS"
        Me.lblAQ5PACFS.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ5PACFS.TabIndex = 250
        Me.lblAQ5PACFS.Text = "AQ5"
        Me.lblAQ5PACFS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAQ2PACFS
        '
        Me.lblAQ2PACFS.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ2PACFS.Location = New System.Drawing.Point(205, 27)
        Me.lblAQ2PACFS.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ2PACFS.Name = "lblAQ2PACFS"
        Me.lblAQ2PACFS.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ2PACFS.TabIndex = 249
        Me.lblAQ2PACFS.Text = "AQ2"
        Me.lblAQ2PACFS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAQ3PACFS
        '
        Me.lblAQ3PACFS.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ3PACFS.Location = New System.Drawing.Point(298, 27)
        Me.lblAQ3PACFS.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ3PACFS.Name = "lblAQ3PACFS"
        Me.lblAQ3PACFS.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ3PACFS.TabIndex = 248
        Me.lblAQ3PACFS.Text = "AQ3"
        Me.lblAQ3PACFS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAQ0PACFS
        '
        Me.lblAQ0PACFS.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ0PACFS.Location = New System.Drawing.Point(19, 27)
        Me.lblAQ0PACFS.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ0PACFS.Name = "lblAQ0PACFS"
        Me.lblAQ0PACFS.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ0PACFS.TabIndex = 247
        Me.lblAQ0PACFS.Text = "AQ0"
        Me.lblAQ0PACFS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAQ1PACFS
        '
        Me.lblAQ1PACFS.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ1PACFS.Location = New System.Drawing.Point(112, 27)
        Me.lblAQ1PACFS.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ1PACFS.Name = "lblAQ1PACFS"
        Me.lblAQ1PACFS.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ1PACFS.TabIndex = 246
        Me.lblAQ1PACFS.Text = "AQ1"
        Me.lblAQ1PACFS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PfCfsTab
        '
        Me.PfCfsTab.BackColor = System.Drawing.SystemColors.Control
        Me.PfCfsTab.Controls.Add(Me.lblPFCFS_Title)
        Me.PfCfsTab.Controls.Add(Me.lblPFCFS)
        Me.PfCfsTab.Controls.Add(Me.AqPfCfsTextBox7)
        Me.PfCfsTab.Controls.Add(Me.AqPfCfsTextBox6)
        Me.PfCfsTab.Controls.Add(Me.AqPfCfsTextBox5)
        Me.PfCfsTab.Controls.Add(Me.PfcfsInput4)
        Me.PfCfsTab.Controls.Add(Me.PfcfsInput3)
        Me.PfCfsTab.Controls.Add(Me.PfcfsInput2)
        Me.PfCfsTab.Controls.Add(Me.PfcfsInput1)
        Me.PfCfsTab.Controls.Add(Me.PfcfsInput0)
        Me.PfCfsTab.Controls.Add(Me.PfcfsCaption6)
        Me.PfCfsTab.Controls.Add(Me.PfcfsCaption7)
        Me.PfCfsTab.Controls.Add(Me.PfcfsCaption4)
        Me.PfCfsTab.Controls.Add(Me.PfcfsCaption5)
        Me.PfCfsTab.Controls.Add(Me.PfcfsCaption2)
        Me.PfCfsTab.Controls.Add(Me.PfcfsCaption3)
        Me.PfCfsTab.Controls.Add(Me.PfcfsCaption0)
        Me.PfCfsTab.Controls.Add(Me.PfcfsCaption1)
        Me.PfCfsTab.Location = New System.Drawing.Point(4, 23)
        Me.PfCfsTab.Name = "TabPFCFS"
        Me.PfCfsTab.Size = New System.Drawing.Size(402, 103)
        Me.PfCfsTab.TabIndex = 5
        Me.PfCfsTab.Text = "PWM Frequency"
        '
        'lblPFCFS_Title
        '
        Me.lblPFCFS_Title.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblPFCFS_Title.ForeColor = System.Drawing.Color.Maroon
        Me.lblPFCFS_Title.Location = New System.Drawing.Point(109, 73)
        Me.lblPFCFS_Title.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblPFCFS_Title.Name = "lblPFCFS_Title"
        Me.lblPFCFS_Title.Size = New System.Drawing.Size(29, 14)
        Me.lblPFCFS_Title.TabIndex = 263
        Me.lblPFCFS_Title.Text = "AQ0"
        Me.lblPFCFS_Title.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPFCFS
        '
        Me.lblPFCFS.AutoSize = True
        Me.lblPFCFS.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblPFCFS.Location = New System.Drawing.Point(137, 73)
        Me.lblPFCFS.Name = "lblPFCFS"
        Me.lblPFCFS.Size = New System.Drawing.Size(149, 14)
        Me.lblPFCFS.TabIndex = 262
        Me.lblPFCFS.Text = "(10000.00 Hz) [0.05ms/pulse]"
        Me.lblPFCFS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AqPfCfsTextBox7
        '
        Me.AqPfCfsTextBox7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AqPfCfsTextBox7.Location = New System.Drawing.Point(329, 40)
        Me.AqPfCfsTextBox7.Margin = New System.Windows.Forms.Padding(2)
        Me.AqPfCfsTextBox7.MaxLength = 5
        Me.AqPfCfsTextBox7.Name = "txtAQ7PFCFS"
        Me.AqPfCfsTextBox7.Size = New System.Drawing.Size(56, 21)
        Me.AqPfCfsTextBox7.TabIndex = 29
        Me.ToolTip1.SetToolTip(Me.AqPfCfsTextBox7, "10 ~ 10000")
        '
        'AqPfCfsTextBox6
        '
        Me.AqPfCfsTextBox6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AqPfCfsTextBox6.Location = New System.Drawing.Point(234, 40)
        Me.AqPfCfsTextBox6.Margin = New System.Windows.Forms.Padding(2)
        Me.AqPfCfsTextBox6.MaxLength = 5
        Me.AqPfCfsTextBox6.Name = "txtAQ6PFCFS"
        Me.AqPfCfsTextBox6.Size = New System.Drawing.Size(56, 21)
        Me.AqPfCfsTextBox6.TabIndex = 28
        Me.ToolTip1.SetToolTip(Me.AqPfCfsTextBox6, "10 ~ 10000")
        '
        'AqPfCfsTextBox5
        '
        Me.AqPfCfsTextBox5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AqPfCfsTextBox5.Location = New System.Drawing.Point(139, 40)
        Me.AqPfCfsTextBox5.Margin = New System.Windows.Forms.Padding(2)
        Me.AqPfCfsTextBox5.MaxLength = 5
        Me.AqPfCfsTextBox5.Name = "txtAQ5PFCFS"
        Me.AqPfCfsTextBox5.Size = New System.Drawing.Size(56, 21)
        Me.AqPfCfsTextBox5.TabIndex = 27
        Me.ToolTip1.SetToolTip(Me.AqPfCfsTextBox5, "10 ~ 10000")
        '
        'PfcfsInput4
        '
        Me.PfcfsInput4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PfcfsInput4.Location = New System.Drawing.Point(44, 40)
        Me.PfcfsInput4.Margin = New System.Windows.Forms.Padding(2)
        Me.PfcfsInput4.MaxLength = 5
        Me.PfcfsInput4.Name = "txtAQ4PFCFS"
        Me.PfcfsInput4.Size = New System.Drawing.Size(56, 21)
        Me.PfcfsInput4.TabIndex = 26
        Me.ToolTip1.SetToolTip(Me.PfcfsInput4, "10 ~ 10000")
        '
        'PfcfsInput3
        '
        Me.PfcfsInput3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PfcfsInput3.Location = New System.Drawing.Point(329, 14)
        Me.PfcfsInput3.Margin = New System.Windows.Forms.Padding(2)
        Me.PfcfsInput3.MaxLength = 5
        Me.PfcfsInput3.Name = "txtAQ3PFCFS"
        Me.PfcfsInput3.Size = New System.Drawing.Size(56, 21)
        Me.PfcfsInput3.TabIndex = 25
        Me.ToolTip1.SetToolTip(Me.PfcfsInput3, "10 ~ 10000")
        '
        'PfcfsInput2
        '
        Me.PfcfsInput2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PfcfsInput2.Location = New System.Drawing.Point(234, 14)
        Me.PfcfsInput2.Margin = New System.Windows.Forms.Padding(2)
        Me.PfcfsInput2.MaxLength = 5
        Me.PfcfsInput2.Name = "txtAQ2PFCFS"
        Me.PfcfsInput2.Size = New System.Drawing.Size(56, 21)
        Me.PfcfsInput2.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.PfcfsInput2, "10 ~ 10000")
        '
        'PfcfsInput1
        '
        Me.PfcfsInput1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PfcfsInput1.Location = New System.Drawing.Point(139, 14)
        Me.PfcfsInput1.Margin = New System.Windows.Forms.Padding(2)
        Me.PfcfsInput1.MaxLength = 5
        Me.PfcfsInput1.Name = "txtAQ1PFCFS"
        Me.PfcfsInput1.Size = New System.Drawing.Size(56, 21)
        Me.PfcfsInput1.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.PfcfsInput1, "10 ~ 10000")
        '
        'PfcfsInput0
        '
        Me.PfcfsInput0.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PfcfsInput0.Location = New System.Drawing.Point(44, 14)
        Me.PfcfsInput0.Margin = New System.Windows.Forms.Padding(2)
        Me.PfcfsInput0.MaxLength = 5
        Me.PfcfsInput0.Name = "txtAQ0PFCFS"
        Me.PfcfsInput0.Size = New System.Drawing.Size(56, 21)
        Me.PfcfsInput0.TabIndex = 22
        Me.ToolTip1.SetToolTip(Me.PfcfsInput0, "10 ~ 10000")
        '
        'PfcfsCaption6
        '
        Me.PfcfsCaption6.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.PfcfsCaption6.Location = New System.Drawing.Point(204, 43)
        Me.PfcfsCaption6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.PfcfsCaption6.Name = "lblAQ6PFCFS"
        Me.PfcfsCaption6.Size = New System.Drawing.Size(29, 14)
        Me.PfcfsCaption6.TabIndex = 253
        Me.PfcfsCaption6.Text = "AQ6"
        Me.PfcfsCaption6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PfcfsCaption7
        '
        Me.PfcfsCaption7.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.PfcfsCaption7.Location = New System.Drawing.Point(299, 43)
        Me.PfcfsCaption7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.PfcfsCaption7.Name = "lblAQ7PFCFS"
        Me.PfcfsCaption7.Size = New System.Drawing.Size(29, 14)
        Me.PfcfsCaption7.TabIndex = 252
        Me.PfcfsCaption7.Text = "AQ7"
        Me.PfcfsCaption7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PfcfsCaption4
        '
        Me.PfcfsCaption4.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.PfcfsCaption4.Location = New System.Drawing.Point(14, 43)
        Me.PfcfsCaption4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.PfcfsCaption4.Name = "lblAQ4PFCFS"
        Me.PfcfsCaption4.Size = New System.Drawing.Size(29, 14)
        Me.PfcfsCaption4.TabIndex = 251
        Me.PfcfsCaption4.Text = "AQ4"
        Me.PfcfsCaption4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PfcfsCaption5
        '
        Me.PfcfsCaption5.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.PfcfsCaption5.Location = New System.Drawing.Point(109, 43)
        Me.PfcfsCaption5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.PfcfsCaption5.Name = "lblAQ5PFCFS"
        Me.PfcfsCaption5.Size = New System.Drawing.Size(29, 14)
        Me.PfcfsCaption5.TabIndex = 250
        Me.PfcfsCaption5.Text = "AQ5"
        Me.PfcfsCaption5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PfcfsCaption2
        '
        Me.PfcfsCaption2.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.PfcfsCaption2.Location = New System.Drawing.Point(204, 17)
        Me.PfcfsCaption2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.PfcfsCaption2.Name = "lblAQ2PFCFS"
        Me.PfcfsCaption2.Size = New System.Drawing.Size(29, 14)
        Me.PfcfsCaption2.TabIndex = 249
        Me.PfcfsCaption2.Text = "AQ2"
        Me.PfcfsCaption2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PfcfsCaption3
        '
        Me.PfcfsCaption3.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.PfcfsCaption3.Location = New System.Drawing.Point(299, 17)
        Me.PfcfsCaption3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.PfcfsCaption3.Name = "lblAQ3PFCFS"
        Me.PfcfsCaption3.Size = New System.Drawing.Size(29, 14)
        Me.PfcfsCaption3.TabIndex = 248
        Me.PfcfsCaption3.Text = "AQ3"
        Me.PfcfsCaption3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PfcfsCaption0
        '
        Me.PfcfsCaption0.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.PfcfsCaption0.Location = New System.Drawing.Point(14, 17)
        Me.PfcfsCaption0.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.PfcfsCaption0.Name = "lblAQ0PFCFS"
        Me.PfcfsCaption0.Size = New System.Drawing.Size(29, 14)
        Me.PfcfsCaption0.TabIndex = 247
        Me.PfcfsCaption0.Text = "AQ0"
        Me.PfcfsCaption0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PfcfsCaption1
        '
        Me.PfcfsCaption1.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.PfcfsCaption1.Location = New System.Drawing.Point(109, 17)
        Me.PfcfsCaption1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.PfcfsCaption1.Name = "lblAQ1PFCFS"
        Me.PfcfsCaption1.Size = New System.Drawing.Size(29, 14)
        Me.PfcfsCaption1.TabIndex = 246
        Me.PfcfsCaption1.Text = "AQ1"
        Me.PfcfsCaption1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabPRCFS
        '
        Me.TabPRCFS.BackColor = System.Drawing.SystemColors.Control
        Me.TabPRCFS.Controls.Add(Me.lblAQ7PRCFS_percent)
        Me.TabPRCFS.Controls.Add(Me.lblAQ3PRCFS_percent)
        Me.TabPRCFS.Controls.Add(Me.lblAQ6PRCFS_percent)
        Me.TabPRCFS.Controls.Add(Me.lblAQ2PRCFS_percent)
        Me.TabPRCFS.Controls.Add(Me.lblAQ5PRCFS_percent)
        Me.TabPRCFS.Controls.Add(Me.lblAQ1PRCFS_percent)
        Me.TabPRCFS.Controls.Add(Me.lblAQ4PRCFS_percent)
        Me.TabPRCFS.Controls.Add(Me.lblAQ0PRCFS_percent)
        Me.TabPRCFS.Controls.Add(Me.txtAQ7PRCFS)
        Me.TabPRCFS.Controls.Add(Me.txtAQ6PRCFS)
        Me.TabPRCFS.Controls.Add(Me.txtAQ5PRCFS)
        Me.TabPRCFS.Controls.Add(Me.txtAQ4PRCFS)
        Me.TabPRCFS.Controls.Add(Me.txtAQ3PRCFS)
        Me.TabPRCFS.Controls.Add(Me.txtAQ2PRCFS)
        Me.TabPRCFS.Controls.Add(Me.txtAQ1PRCFS)
        Me.TabPRCFS.Controls.Add(Me.txtAQ0PRCFS)
        Me.TabPRCFS.Controls.Add(Me.PrcfsCaption6)
        Me.TabPRCFS.Controls.Add(Me.PrcfsCaption7)
        Me.TabPRCFS.Controls.Add(Me.PrcfsCaption4)
        Me.TabPRCFS.Controls.Add(Me.PrcfsCaption5)
        Me.TabPRCFS.Controls.Add(Me.PrcfsCaption2)
        Me.TabPRCFS.Controls.Add(Me.PrcfsCaption3)
        Me.TabPRCFS.Controls.Add(Me.PrcfsCaption0)
        Me.TabPRCFS.Controls.Add(Me.PrcfsCaption1)
        Me.TabPRCFS.Location = New System.Drawing.Point(4, 23)
        Me.TabPRCFS.Name = "TabPRCFS"
        Me.TabPRCFS.Size = New System.Drawing.Size(402, 103)
        Me.TabPRCFS.TabIndex = 2
        Me.TabPRCFS.Text = "PWM Duty Ratio"
        '
        'lblAQ7PRCFS_percent
        '
        Me.lblAQ7PRCFS_percent.AutoSize = True
        Me.lblAQ7PRCFS_percent.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ7PRCFS_percent.Location = New System.Drawing.Point(366, 53)
        Me.lblAQ7PRCFS_percent.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ7PRCFS_percent.Name = "lblAQ7PRCFS_percent"
        Me.lblAQ7PRCFS_percent.Size = New System.Drawing.Size(17, 14)
        Me.lblAQ7PRCFS_percent.TabIndex = 269
        Me.lblAQ7PRCFS_percent.Text = "%"
        Me.lblAQ7PRCFS_percent.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAQ3PRCFS_percent
        '
        Me.lblAQ3PRCFS_percent.AutoSize = True
        Me.lblAQ3PRCFS_percent.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ3PRCFS_percent.Location = New System.Drawing.Point(366, 27)
        Me.lblAQ3PRCFS_percent.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ3PRCFS_percent.Name = "lblAQ3PRCFS_percent"
        Me.lblAQ3PRCFS_percent.Size = New System.Drawing.Size(17, 14)
        Me.lblAQ3PRCFS_percent.TabIndex = 268
        Me.lblAQ3PRCFS_percent.Text = "%"
        Me.lblAQ3PRCFS_percent.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAQ6PRCFS_percent
        '
        Me.lblAQ6PRCFS_percent.AutoSize = True
        Me.lblAQ6PRCFS_percent.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ6PRCFS_percent.Location = New System.Drawing.Point(273, 53)
        Me.lblAQ6PRCFS_percent.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ6PRCFS_percent.Name = "lblAQ6PRCFS_percent"
        Me.lblAQ6PRCFS_percent.Size = New System.Drawing.Size(17, 14)
        Me.lblAQ6PRCFS_percent.TabIndex = 267
        Me.lblAQ6PRCFS_percent.Text = "%"
        Me.lblAQ6PRCFS_percent.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAQ2PRCFS_percent
        '
        Me.lblAQ2PRCFS_percent.AutoSize = True
        Me.lblAQ2PRCFS_percent.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ2PRCFS_percent.Location = New System.Drawing.Point(273, 27)
        Me.lblAQ2PRCFS_percent.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ2PRCFS_percent.Name = "lblAQ2PRCFS_percent"
        Me.lblAQ2PRCFS_percent.Size = New System.Drawing.Size(17, 14)
        Me.lblAQ2PRCFS_percent.TabIndex = 266
        Me.lblAQ2PRCFS_percent.Text = "%"
        Me.lblAQ2PRCFS_percent.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAQ5PRCFS_percent
        '
        Me.lblAQ5PRCFS_percent.AutoSize = True
        Me.lblAQ5PRCFS_percent.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ5PRCFS_percent.Location = New System.Drawing.Point(180, 53)
        Me.lblAQ5PRCFS_percent.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ5PRCFS_percent.Name = "lblAQ5PRCFS_percent"
        Me.lblAQ5PRCFS_percent.Size = New System.Drawing.Size(17, 14)
        Me.lblAQ5PRCFS_percent.TabIndex = 265
        Me.lblAQ5PRCFS_percent.Text = "%"
        Me.lblAQ5PRCFS_percent.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAQ1PRCFS_percent
        '
        Me.lblAQ1PRCFS_percent.AutoSize = True
        Me.lblAQ1PRCFS_percent.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ1PRCFS_percent.Location = New System.Drawing.Point(180, 27)
        Me.lblAQ1PRCFS_percent.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ1PRCFS_percent.Name = "lblAQ1PRCFS_percent"
        Me.lblAQ1PRCFS_percent.Size = New System.Drawing.Size(17, 14)
        Me.lblAQ1PRCFS_percent.TabIndex = 264
        Me.lblAQ1PRCFS_percent.Text = "%"
        Me.lblAQ1PRCFS_percent.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAQ4PRCFS_percent
        '
        Me.lblAQ4PRCFS_percent.AutoSize = True
        Me.lblAQ4PRCFS_percent.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ4PRCFS_percent.Location = New System.Drawing.Point(87, 53)
        Me.lblAQ4PRCFS_percent.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ4PRCFS_percent.Name = "lblAQ4PRCFS_percent"
        Me.lblAQ4PRCFS_percent.Size = New System.Drawing.Size(17, 14)
        Me.lblAQ4PRCFS_percent.TabIndex = 263
        Me.lblAQ4PRCFS_percent.Text = "%"
        Me.lblAQ4PRCFS_percent.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAQ0PRCFS_percent
        '
        Me.lblAQ0PRCFS_percent.AutoSize = True
        Me.lblAQ0PRCFS_percent.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ0PRCFS_percent.Location = New System.Drawing.Point(87, 27)
        Me.lblAQ0PRCFS_percent.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ0PRCFS_percent.Name = "lblAQ0PRCFS_percent"
        Me.lblAQ0PRCFS_percent.Size = New System.Drawing.Size(17, 14)
        Me.lblAQ0PRCFS_percent.TabIndex = 262
        Me.lblAQ0PRCFS_percent.Text = "%"
        Me.lblAQ0PRCFS_percent.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAQ7PRCFS
        '
        Me.txtAQ7PRCFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ7PRCFS.Location = New System.Drawing.Point(328, 50)
        Me.txtAQ7PRCFS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ7PRCFS.MaxLength = 3
        Me.txtAQ7PRCFS.Name = "txtAQ7PRCFS"
        Me.txtAQ7PRCFS.Size = New System.Drawing.Size(56, 21)
        Me.txtAQ7PRCFS.TabIndex = 29
        Me.ToolTip1.SetToolTip(Me.txtAQ7PRCFS, "0 ~ 100")
        '
        'txtAQ6PRCFS
        '
        Me.txtAQ6PRCFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ6PRCFS.Location = New System.Drawing.Point(235, 50)
        Me.txtAQ6PRCFS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ6PRCFS.MaxLength = 3
        Me.txtAQ6PRCFS.Name = "txtAQ6PRCFS"
        Me.txtAQ6PRCFS.Size = New System.Drawing.Size(56, 21)
        Me.txtAQ6PRCFS.TabIndex = 28
        Me.ToolTip1.SetToolTip(Me.txtAQ6PRCFS, "0 ~ 100")
        '
        'txtAQ5PRCFS
        '
        Me.txtAQ5PRCFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ5PRCFS.Location = New System.Drawing.Point(142, 50)
        Me.txtAQ5PRCFS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ5PRCFS.MaxLength = 3
        Me.txtAQ5PRCFS.Name = "txtAQ5PRCFS"
        Me.txtAQ5PRCFS.Size = New System.Drawing.Size(56, 21)
        Me.txtAQ5PRCFS.TabIndex = 27
        Me.ToolTip1.SetToolTip(Me.txtAQ5PRCFS, "0 ~ 100")
        '
        'txtAQ4PRCFS
        '
        Me.txtAQ4PRCFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ4PRCFS.Location = New System.Drawing.Point(49, 50)
        Me.txtAQ4PRCFS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ4PRCFS.MaxLength = 3
        Me.txtAQ4PRCFS.Name = "txtAQ4PRCFS"
        Me.txtAQ4PRCFS.Size = New System.Drawing.Size(56, 21)
        Me.txtAQ4PRCFS.TabIndex = 26
        Me.ToolTip1.SetToolTip(Me.txtAQ4PRCFS, "0 ~ 100")
        '
        'txtAQ3PRCFS
        '
        Me.txtAQ3PRCFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ3PRCFS.Location = New System.Drawing.Point(328, 24)
        Me.txtAQ3PRCFS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ3PRCFS.MaxLength = 3
        Me.txtAQ3PRCFS.Name = "txtAQ3PRCFS"
        Me.txtAQ3PRCFS.Size = New System.Drawing.Size(56, 21)
        Me.txtAQ3PRCFS.TabIndex = 25
        Me.ToolTip1.SetToolTip(Me.txtAQ3PRCFS, "0 ~ 100")
        '
        'txtAQ2PRCFS
        '
        Me.txtAQ2PRCFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ2PRCFS.Location = New System.Drawing.Point(235, 24)
        Me.txtAQ2PRCFS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ2PRCFS.MaxLength = 3
        Me.txtAQ2PRCFS.Name = "txtAQ2PRCFS"
        Me.txtAQ2PRCFS.Size = New System.Drawing.Size(56, 21)
        Me.txtAQ2PRCFS.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.txtAQ2PRCFS, "0 ~ 100")
        '
        'txtAQ1PRCFS
        '
        Me.txtAQ1PRCFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ1PRCFS.Location = New System.Drawing.Point(142, 24)
        Me.txtAQ1PRCFS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ1PRCFS.MaxLength = 3
        Me.txtAQ1PRCFS.Name = "txtAQ1PRCFS"
        Me.txtAQ1PRCFS.Size = New System.Drawing.Size(56, 21)
        Me.txtAQ1PRCFS.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.txtAQ1PRCFS, "0 ~ 100")
        '
        'txtAQ0PRCFS
        '
        Me.txtAQ0PRCFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ0PRCFS.Location = New System.Drawing.Point(49, 24)
        Me.txtAQ0PRCFS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ0PRCFS.MaxLength = 3
        Me.txtAQ0PRCFS.Name = "txtAQ0PRCFS"
        Me.txtAQ0PRCFS.Size = New System.Drawing.Size(56, 21)
        Me.txtAQ0PRCFS.TabIndex = 22
        Me.ToolTip1.SetToolTip(Me.txtAQ0PRCFS, "0 ~ 100")
        '
        'PrcfsCaption6
        '
        Me.PrcfsCaption6.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.PrcfsCaption6.Location = New System.Drawing.Point(205, 53)
        Me.PrcfsCaption6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.PrcfsCaption6.Name = "lblAQ6PRCFS"
        Me.PrcfsCaption6.Size = New System.Drawing.Size(29, 14)
        Me.PrcfsCaption6.TabIndex = 253
        Me.PrcfsCaption6.Text = "AQ6"
        Me.PrcfsCaption6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PrcfsCaption7
        '
        Me.PrcfsCaption7.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.PrcfsCaption7.Location = New System.Drawing.Point(298, 53)
        Me.PrcfsCaption7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.PrcfsCaption7.Name = "lblAQ7PRCFS"
        Me.PrcfsCaption7.Size = New System.Drawing.Size(29, 14)
        Me.PrcfsCaption7.TabIndex = 252
        Me.PrcfsCaption7.Text = "AQ7"
        Me.PrcfsCaption7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PrcfsCaption4
        '
        Me.PrcfsCaption4.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.PrcfsCaption4.Location = New System.Drawing.Point(19, 53)
        Me.PrcfsCaption4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.PrcfsCaption4.Name = "lblAQ4PRCFS"
        Me.PrcfsCaption4.Size = New System.Drawing.Size(29, 14)
        Me.PrcfsCaption4.TabIndex = 251
        Me.PrcfsCaption4.Text = "AQ4"
        Me.PrcfsCaption4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PrcfsCaption5
        '
        Me.PrcfsCaption5.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.PrcfsCaption5.Location = New System.Drawing.Point(112, 53)
        Me.PrcfsCaption5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.PrcfsCaption5.Name = "lblAQ5PRCFS"
        Me.PrcfsCaption5.Size = New System.Drawing.Size(29, 14)
        Me.PrcfsCaption5.TabIndex = 250
        Me.PrcfsCaption5.Text = "AQ5"
        Me.PrcfsCaption5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PrcfsCaption2
        '
        Me.PrcfsCaption2.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.PrcfsCaption2.Location = New System.Drawing.Point(205, 27)
        Me.PrcfsCaption2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.PrcfsCaption2.Name = "lblAQ2PRCFS"
        Me.PrcfsCaption2.Size = New System.Drawing.Size(29, 14)
        Me.PrcfsCaption2.TabIndex = 249
        Me.PrcfsCaption2.Text = "AQ2"
        Me.PrcfsCaption2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PrcfsCaption3
        '
        Me.PrcfsCaption3.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.PrcfsCaption3.Location = New System.Drawing.Point(298, 27)
        Me.PrcfsCaption3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.PrcfsCaption3.Name = "lblAQ3PRCFS"
        Me.PrcfsCaption3.Size = New System.Drawing.Size(29, 14)
        Me.PrcfsCaption3.TabIndex = 248
        Me.PrcfsCaption3.Text = "AQ3"
        Me.PrcfsCaption3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PrcfsCaption0
        '
        Me.PrcfsCaption0.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.PrcfsCaption0.Location = New System.Drawing.Point(19, 27)
    End Sub

End Class
