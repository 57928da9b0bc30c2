Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        '
        'TabPODO
        '
        Me.TabPODO.Size = New System.Drawing.Size(261, 262)
        Me.TabPODO.TabIndex = 1
        Me.TabPODO.Text = "Power On Digital Output"
        '
        'cmdAnaloInfo2
        '
        Me.cmdAnaloInfo2.Image = CType(resources.GetObject("cmdAnaloInfo2.Image"), System.Drawing.Image)
        Me.cmdAnaloInfo2.Location = New System.Drawing.Point(115, 222)
        Me.cmdAnaloInfo2.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdAnaloInfo2.Name = "cmdAnaloInfo2"
        Me.cmdAnaloInfo2.Size = New System.Drawing.Size(31, 31)
        Me.cmdAnaloInfo2.TabIndex = 152
        Me.ToolTip1.SetToolTip(Me.cmdAnaloInfo2, "More information")
        Me.cmdAnaloInfo2.UseVisualStyleBackColor = True
        '
        'lblAQ1POAO
        '
        Me.lblAQ1POAO.AutoSize = True
        Me.lblAQ1POAO.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAQ1POAO.Location = New System.Drawing.Point(150, 11)
        Me.lblAQ1POAO.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ1POAO.Name = "lblAQ1POAO"
        Me.lblAQ1POAO.Size = New System.Drawing.Size(37, 15)
        Me.lblAQ1POAO.TabIndex = 109
        Me.lblAQ1POAO.Text = "AQ1 :"
        '
        'txtAQ1POAO
        '
        Me.txtAQ1POAO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ1POAO.Location = New System.Drawing.Point(189, 8)
        Me.txtAQ1POAO.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ1POAO.MaxLength = 4
        Me.txtAQ1POAO.Name = "txtAQ1POAO"
        Me.txtAQ1POAO.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ1POAO.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.txtAQ1POAO, "0 ~ 1000")
        '
        'lblAQ0POAO
        '
        Me.lblAQ0POAO.AutoSize = True
        Me.lblAQ0POAO.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAQ0POAO.Location = New System.Drawing.Point(15, 11)
        Me.lblAQ0POAO.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ0POAO.Name = "lblAQ0POAO"
        Me.lblAQ0POAO.Size = New System.Drawing.Size(37, 15)
        Me.lblAQ0POAO.TabIndex = 107
        Me.lblAQ0POAO.Text = "AQ0 :"
        '
        'txtAQ0POAO
        '
        Me.txtAQ0POAO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ0POAO.Location = New System.Drawing.Point(54, 8)
        Me.txtAQ0POAO.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ0POAO.MaxLength = 4
        Me.txtAQ0POAO.Name = "txtAQ0POAO"
        Me.txtAQ0POAO.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ0POAO.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me.txtAQ0POAO, "0 ~ 1000")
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
        Me.ToolTip1.SetToolTip(Me.cmdUpdatePODO, "Update module's settings")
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
        'cmdPowerOnDO8
        '
        Me.cmdPowerOnDO8.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPowerOnDO8.Image = CType(resources.GetObject("cmdPowerOnDO8.Image"), System.Drawing.Image)
        Me.cmdPowerOnDO8.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdPowerOnDO8.Location = New System.Drawing.Point(169, 106)
        Me.cmdPowerOnDO8.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdPowerOnDO8.Name = "cmdPowerOnDO8"
        Me.cmdPowerOnDO8.Size = New System.Drawing.Size(40, 37)
        Me.cmdPowerOnDO8.TabIndex = 8
        Me.cmdPowerOnDO8.Text = "DO 8"
        Me.cmdPowerOnDO8.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdPowerOnDO8.UseVisualStyleBackColor = True
        '
        'cmdPowerOnDO9
        '
        Me.cmdPowerOnDO9.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPowerOnDO9.Image = CType(resources.GetObject("cmdPowerOnDO9.Image"), System.Drawing.Image)
        Me.cmdPowerOnDO9.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdPowerOnDO9.Location = New System.Drawing.Point(130, 106)
        Me.cmdPowerOnDO9.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdPowerOnDO9.Name = "cmdPowerOnDO9"
        Me.cmdPowerOnDO9.Size = New System.Drawing.Size(40, 37)
        Me.cmdPowerOnDO9.TabIndex = 9
        Me.cmdPowerOnDO9.Text = "DO 9"
        Me.cmdPowerOnDO9.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdPowerOnDO9.UseVisualStyleBackColor = True
        '
        'cmdPowerOnDO10
        '
        Me.cmdPowerOnDO10.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPowerOnDO10.Image = CType(resources.GetObject("cmdPowerOnDO10.Image"), System.Drawing.Image)
        Me.cmdPowerOnDO10.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdPowerOnDO10.Location = New System.Drawing.Point(91, 106)
        Me.cmdPowerOnDO10.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdPowerOnDO10.Name = "cmdPowerOnDO10"
        Me.cmdPowerOnDO10.Size = New System.Drawing.Size(40, 37)
        Me.cmdPowerOnDO10.TabIndex = 10
        Me.cmdPowerOnDO10.Text = "DO 10"
        Me.cmdPowerOnDO10.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdPowerOnDO10.UseVisualStyleBackColor = True
        '
        'cmdPowerOnDO11
        '
        Me.cmdPowerOnDO11.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPowerOnDO11.Image = CType(resources.GetObject("cmdPowerOnDO11.Image"), System.Drawing.Image)
        Me.cmdPowerOnDO11.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdPowerOnDO11.Location = New System.Drawing.Point(52, 106)
        Me.cmdPowerOnDO11.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdPowerOnDO11.Name = "cmdPowerOnDO11"
        Me.cmdPowerOnDO11.Size = New System.Drawing.Size(40, 37)
        Me.cmdPowerOnDO11.TabIndex = 11
        Me.cmdPowerOnDO11.Text = "DO 11"
        Me.cmdPowerOnDO11.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdPowerOnDO11.UseVisualStyleBackColor = True
        '
        'cmdPowerOnDO4
        '
        Me.cmdPowerOnDO4.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPowerOnDO4.Image = CType(resources.GetObject("cmdPowerOnDO4.Image"), System.Drawing.Image)
        Me.cmdPowerOnDO4.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdPowerOnDO4.Location = New System.Drawing.Point(169, 70)
        Me.cmdPowerOnDO4.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdPowerOnDO4.Name = "cmdPowerOnDO4"
        Me.cmdPowerOnDO4.Size = New System.Drawing.Size(40, 37)
        Me.cmdPowerOnDO4.TabIndex = 4
        Me.cmdPowerOnDO4.Text = "DO 4"
        Me.cmdPowerOnDO4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdPowerOnDO4.UseVisualStyleBackColor = True
        '
        'cmdPowerOnDO5
        '
        Me.cmdPowerOnDO5.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPowerOnDO5.Image = CType(resources.GetObject("cmdPowerOnDO5.Image"), System.Drawing.Image)
        Me.cmdPowerOnDO5.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdPowerOnDO5.Location = New System.Drawing.Point(130, 70)
        Me.cmdPowerOnDO5.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdPowerOnDO5.Name = "cmdPowerOnDO5"
        Me.cmdPowerOnDO5.Size = New System.Drawing.Size(40, 37)
        Me.cmdPowerOnDO5.TabIndex = 5
        Me.cmdPowerOnDO5.Text = "DO 5"
        Me.cmdPowerOnDO5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdPowerOnDO5.UseVisualStyleBackColor = True
        '
        'cmdPowerOnDO6
        '
        Me.cmdPowerOnDO6.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPowerOnDO6.Image = CType(resources.GetObject("cmdPowerOnDO6.Image"), System.Drawing.Image)
        Me.cmdPowerOnDO6.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdPowerOnDO6.Location = New System.Drawing.Point(91, 70)
        Me.cmdPowerOnDO6.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdPowerOnDO6.Name = "cmdPowerOnDO6"
        Me.cmdPowerOnDO6.Size = New System.Drawing.Size(40, 37)
        Me.cmdPowerOnDO6.TabIndex = 6
        Me.cmdPowerOnDO6.Text = "DO 6"
        Me.cmdPowerOnDO6.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdPowerOnDO6.UseVisualStyleBackColor = True
        '
        'cmdPowerOnDO7
        '
        Me.cmdPowerOnDO7.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPowerOnDO7.Image = CType(resources.GetObject("cmdPowerOnDO7.Image"), System.Drawing.Image)
        Me.cmdPowerOnDO7.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdPowerOnDO7.Location = New System.Drawing.Point(52, 70)
        Me.cmdPowerOnDO7.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdPowerOnDO7.Name = "cmdPowerOnDO7"
        Me.cmdPowerOnDO7.Size = New System.Drawing.Size(40, 37)
        Me.cmdPowerOnDO7.TabIndex = 7
        Me.cmdPowerOnDO7.Text = "DO 7"
        Me.cmdPowerOnDO7.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdPowerOnDO7.UseVisualStyleBackColor = True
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
        'TabAQType
        '
        Me.TabAQType.BackColor = System.Drawing.SystemColors.Control
        Me.TabAQType.Controls.Add(Me.cmdAnaloInfo3)
        Me.TabAQType.Controls.Add(Me.cmdUpdateAQType)
        Me.TabAQType.Controls.Add(Me.cmdRestoreAQType)
        Me.TabAQType.Controls.Add(Me.cboAQType1)
        Me.TabAQType.Controls.Add(Me.cboAQType0)
        Me.TabAQType.Controls.Add(Me.lblAQType1)
        Me.TabAQType.Controls.Add(Me.lblAQType0)
        Me.TabAQType.Location = New System.Drawing.Point(4, 23)
        Me.TabAQType.Name = "TabAQType"
        Me.TabAQType.Size = New System.Drawing.Size(261, 262)
        Me.TabAQType.TabIndex = 9
        Me.TabAQType.Text = "Analog Output Type"
        '
        'cmdAnaloInfo3
        '
        Me.cmdAnaloInfo3.Image = CType(resources.GetObject("cmdAnaloInfo3.Image"), System.Drawing.Image)
        Me.cmdAnaloInfo3.Location = New System.Drawing.Point(115, 222)
        Me.cmdAnaloInfo3.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdAnaloInfo3.Name = "cmdAnaloInfo3"
        Me.cmdAnaloInfo3.Size = New System.Drawing.Size(31, 31)
        Me.cmdAnaloInfo3.TabIndex = 153
        Me.ToolTip1.SetToolTip(Me.cmdAnaloInfo3, "More information")
        Me.cmdAnaloInfo3.UseVisualStyleBackColor = True
        '
        'cmdUpdateAQType
        '
        Me.cmdUpdateAQType.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUpdateAQType.Location = New System.Drawing.Point(149, 169)
        Me.cmdUpdateAQType.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdUpdateAQType.Name = "cmdUpdateAQType"
        Me.cmdUpdateAQType.Size = New System.Drawing.Size(61, 26)
        Me.cmdUpdateAQType.TabIndex = 118
        Me.cmdUpdateAQType.Text = "Update"
        Me.cmdUpdateAQType.UseVisualStyleBackColor = True
        '
        'cmdRestoreAQType
        '
        Me.cmdRestoreAQType.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRestoreAQType.Location = New System.Drawing.Point(52, 169)
        Me.cmdRestoreAQType.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdRestoreAQType.Name = "cmdRestoreAQType"
        Me.cmdRestoreAQType.Size = New System.Drawing.Size(61, 26)
        Me.cmdRestoreAQType.TabIndex = 117
        Me.cmdRestoreAQType.Text = "Restore"
        Me.cmdRestoreAQType.UseVisualStyleBackColor = True
        '
        'cboAQType1
        '
        Me.cboAQType1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAQType1.FormattingEnabled = True
        Me.cboAQType1.Items.AddRange(New Object() {"0 ~ 20 mA", "4 ~ 20 mA"})
        Me.cboAQType1.Location = New System.Drawing.Point(108, 92)
        Me.cboAQType1.Margin = New System.Windows.Forms.Padding(2)
        Me.cboAQType1.Name = "cboAQType1"
        Me.cboAQType1.Size = New System.Drawing.Size(89, 23)
        Me.cboAQType1.TabIndex = 116
        Me.cboAQType1.Text = "0 ~ 20 mA"
        '
        'cboAQType0
        '
        Me.cboAQType0.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAQType0.FormattingEnabled = True
        Me.cboAQType0.Items.AddRange(New Object() {"0 ~ 20 mA", "4 ~ 20 mA"})
        Me.cboAQType0.Location = New System.Drawing.Point(108, 51)
        Me.cboAQType0.Margin = New System.Windows.Forms.Padding(2)
        Me.cboAQType0.Name = "cboAQType0"
        Me.cboAQType0.Size = New System.Drawing.Size(89, 23)
        Me.cboAQType0.TabIndex = 115
        Me.cboAQType0.Text = "0 ~ 20 mA"
        '
        'lblAQType1
        '
        Me.lblAQType1.AutoSize = True
        Me.lblAQType1.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAQType1.Location = New System.Drawing.Point(68, 96)
        Me.lblAQType1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQType1.Name = "lblAQType1"
        Me.lblAQType1.Size = New System.Drawing.Size(37, 15)
        Me.lblAQType1.TabIndex = 113
        Me.lblAQType1.Text = "AQ1 :"
        '
        'lblAQType0
        '
        Me.lblAQType0.AutoSize = True
        Me.lblAQType0.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAQType0.Location = New System.Drawing.Point(68, 55)
        Me.lblAQType0.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQType0.Name = "lblAQType0"
        Me.lblAQType0.Size = New System.Drawing.Size(37, 15)
        Me.lblAQType0.TabIndex = 112
        Me.lblAQType0.Text = "AQ0 :"
        '
        'TabIDCode
        '
        Me.TabIDCode.BackColor = System.Drawing.SystemColors.Control
        Me.TabIDCode.Controls.Add(Me.cmdUpdateIDCode)
        Me.TabIDCode.Controls.Add(Me.cmdRestoreIDCode)
        Me.TabIDCode.Controls.Add(Me.txtIDCode3)
        Me.TabIDCode.Controls.Add(Me.lblIDCode)
        Me.TabIDCode.Controls.Add(Me.txtIDCode1)
        Me.TabIDCode.Location = New System.Drawing.Point(4, 23)
        Me.TabIDCode.Name = "TabIDCode"
        Me.TabIDCode.Size = New System.Drawing.Size(261, 262)
        Me.TabIDCode.TabIndex = 8
        Me.TabIDCode.Text = "ID Code"
        '
        'cmdUpdateIDCode
        '
        Me.cmdUpdateIDCode.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUpdateIDCode.Location = New System.Drawing.Point(149, 161)
        Me.cmdUpdateIDCode.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdUpdateIDCode.Name = "cmdUpdateIDCode"
        Me.cmdUpdateIDCode.Size = New System.Drawing.Size(61, 27)
        Me.cmdUpdateIDCode.TabIndex = 103
        Me.cmdUpdateIDCode.Text = "Update"
        Me.ToolTip1.SetToolTip(Me.cmdUpdateIDCode, "Update module's ID code")
        Me.cmdUpdateIDCode.UseVisualStyleBackColor = True
        '
        'cmdRestoreIDCode
        '
        Me.cmdRestoreIDCode.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRestoreIDCode.Location = New System.Drawing.Point(52, 161)
        Me.cmdRestoreIDCode.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdRestoreIDCode.Name = "cmdRestoreIDCode"
        Me.cmdRestoreIDCode.Size = New System.Drawing.Size(61, 27)
        Me.cmdRestoreIDCode.TabIndex = 102
        Me.cmdRestoreIDCode.Text = "Restore"
        Me.cmdRestoreIDCode.UseVisualStyleBackColor = True
        '
        'txtIDCode3
        '
        Me.txtIDCode3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIDCode3.Location = New System.Drawing.Point(141, 93)
        Me.txtIDCode3.Margin = New System.Windows.Forms.Padding(2)
        Me.txtIDCode3.MaxLength = 4
        Me.txtIDCode3.Name = "txtIDCode3"
        Me.txtIDCode3.Size = New System.Drawing.Size(54, 21)
        Me.txtIDCode3.TabIndex = 96
        '
        'lblIDCode
        '
        Me.lblIDCode.AutoSize = True
        Me.lblIDCode.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIDCode.Location = New System.Drawing.Point(50, 80)
        Me.lblIDCode.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblIDCode.Name = "lblIDCode"
        Me.lblIDCode.Size = New System.Drawing.Size(88, 15)
        Me.lblIDCode.TabIndex = 95
        Me.lblIDCode.Text = "ID_Code (Hex)"
        '
        'txtIDCode1
        '
        Me.txtIDCode1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIDCode1.Location = New System.Drawing.Point(141, 62)
        Me.txtIDCode1.Margin = New System.Windows.Forms.Padding(2)
        Me.txtIDCode1.MaxLength = 4
        Me.txtIDCode1.Name = "txtIDCode1"
        Me.txtIDCode1.Size = New System.Drawing.Size(54, 21)
        Me.txtIDCode1.TabIndex = 94
        '
        'TabCFSAudio
        '
        Me.TabCFSAudio.BackColor = System.Drawing.SystemColors.Control
        Me.TabCFSAudio.Controls.Add(Me.Label38)
        Me.TabCFSAudio.Controls.Add(Me.cboPlayModeCFS)
        Me.TabCFSAudio.Controls.Add(Me.Label36)
        Me.TabCFSAudio.Controls.Add(Me.txtSectionCFS)
        Me.TabCFSAudio.Controls.Add(Me.txtTimeoutAudio)
        Me.TabCFSAudio.Controls.Add(Me.cmdUpdateCFSAudio)
        Me.TabCFSAudio.Controls.Add(Me.cmdRestoreCFSAudio)
        Me.TabCFSAudio.Controls.Add(Me.Label8)
        Me.TabCFSAudio.Controls.Add(Me.Label33)
        Me.TabCFSAudio.Location = New System.Drawing.Point(4, 23)
        Me.TabCFSAudio.Margin = New System.Windows.Forms.Padding(2)
        Me.TabCFSAudio.Name = "TabCFSAudio"
        Me.TabCFSAudio.Size = New System.Drawing.Size(261, 262)
        Me.TabCFSAudio.TabIndex = 3
        Me.TabCFSAudio.Text = "Comm. Fail Safe"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(56, 50)
        Me.Label38.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(69, 15)
        Me.Label38.TabIndex = 98
        Me.Label38.Text = "Play Mode :"
        '
        'cboPlayModeCFS
        '
        Me.cboPlayModeCFS.FormattingEnabled = True
        Me.cboPlayModeCFS.Items.AddRange(New Object() {"Stop", "Direct", "Cycle"})
        Me.cboPlayModeCFS.Location = New System.Drawing.Point(127, 48)
        Me.cboPlayModeCFS.Margin = New System.Windows.Forms.Padding(2)
        Me.cboPlayModeCFS.Name = "cboPlayModeCFS"
        Me.cboPlayModeCFS.Size = New System.Drawing.Size(89, 22)
        Me.cboPlayModeCFS.TabIndex = 97
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(71, 85)
        Me.Label36.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(54, 15)
        Me.Label36.TabIndex = 93
        Me.Label36.Text = "Section :"
        '
        'txtSectionCFS
        '
        Me.txtSectionCFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSectionCFS.Location = New System.Drawing.Point(127, 82)
        Me.txtSectionCFS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtSectionCFS.Name = "txtSectionCFS"
        Me.txtSectionCFS.Size = New System.Drawing.Size(54, 21)
        Me.txtSectionCFS.TabIndex = 92
        '
        'txtTimeoutAudio
        '
        Me.txtTimeoutAudio.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTimeoutAudio.Location = New System.Drawing.Point(127, 116)
        Me.txtTimeoutAudio.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTimeoutAudio.Name = "txtTimeoutAudio"
        Me.txtTimeoutAudio.Size = New System.Drawing.Size(54, 21)
        Me.txtTimeoutAudio.TabIndex = 58
        Me.ToolTip1.SetToolTip(Me.txtTimeoutAudio, "0 ~ 6553.5")
        '
        'cmdUpdateCFSAudio
        '
        Me.cmdUpdateCFSAudio.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUpdateCFSAudio.Location = New System.Drawing.Point(152, 170)
        Me.cmdUpdateCFSAudio.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdUpdateCFSAudio.Name = "cmdUpdateCFSAudio"
        Me.cmdUpdateCFSAudio.Size = New System.Drawing.Size(61, 26)
        Me.cmdUpdateCFSAudio.TabIndex = 61
        Me.cmdUpdateCFSAudio.Text = "Update"
        Me.cmdUpdateCFSAudio.UseVisualStyleBackColor = True
        '
        'cmdRestoreCFSAudio
        '
        Me.cmdRestoreCFSAudio.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRestoreCFSAudio.Location = New System.Drawing.Point(52, 170)
        Me.cmdRestoreCFSAudio.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdRestoreCFSAudio.Name = "cmdRestoreCFSAudio"
        Me.cmdRestoreCFSAudio.Size = New System.Drawing.Size(61, 26)
        Me.cmdRestoreCFSAudio.TabIndex = 60
        Me.cmdRestoreCFSAudio.Text = "Restore"
        Me.cmdRestoreCFSAudio.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(182, 119)
        Me.Label8.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(27, 15)
        Me.Label8.TabIndex = 59
        Me.Label8.Text = "sec"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(26, 119)
        Me.Label33.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(99, 15)
        Me.Label33.TabIndex = 57
        Me.Label33.Text = "Timeout Setting :"
        '
        'TabPOAO
        '
        Me.TabPOAO.BackColor = System.Drawing.SystemColors.Control
        Me.TabPOAO.Controls.Add(Me.Label39)
        Me.TabPOAO.Controls.Add(Me.cboPlayModePOAO)
        Me.TabPOAO.Controls.Add(Me.Label37)
        Me.TabPOAO.Controls.Add(Me.txtSectionPOAO)
        Me.TabPOAO.Controls.Add(Me.cmdUpdatePOAO)
        Me.TabPOAO.Controls.Add(Me.cmdRestorePOAO)
        Me.TabPOAO.Location = New System.Drawing.Point(4, 23)
        Me.TabPOAO.Margin = New System.Windows.Forms.Padding(2)
        Me.TabPOAO.Name = "TabPOAO"
        Me.TabPOAO.Size = New System.Drawing.Size(261, 262)
        Me.TabPOAO.TabIndex = 4
        Me.TabPOAO.Text = "Power On Audio Output"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(56, 61)
        Me.Label39.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(69, 15)
        Me.Label39.TabIndex = 105
        Me.Label39.Text = "Play Mode :"
        '
        'cboPlayModePOAO
        '
        Me.cboPlayModePOAO.FormattingEnabled = True
        Me.cboPlayModePOAO.Items.AddRange(New Object() {"Stop", "Direct", "Cycle"})
        Me.cboPlayModePOAO.Location = New System.Drawing.Point(127, 56)
        Me.cboPlayModePOAO.Margin = New System.Windows.Forms.Padding(2)
        Me.cboPlayModePOAO.Name = "cboPlayModePOAO"
        Me.cboPlayModePOAO.Size = New System.Drawing.Size(89, 22)
        Me.cboPlayModePOAO.TabIndex = 104
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(71, 103)
        Me.Label37.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(54, 15)
        Me.Label37.TabIndex = 103
        Me.Label37.Text = "Section :"
        '
        'txtSectionPOAO
        '
        Me.txtSectionPOAO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSectionPOAO.Location = New System.Drawing.Point(127, 98)
        Me.txtSectionPOAO.Margin = New System.Windows.Forms.Padding(2)
        Me.txtSectionPOAO.Name = "txtSectionPOAO"
        Me.txtSectionPOAO.Size = New System.Drawing.Size(54, 21)
        Me.txtSectionPOAO.TabIndex = 102
        '
        'cmdUpdatePOAO
        '
        Me.cmdUpdatePOAO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUpdatePOAO.Location = New System.Drawing.Point(152, 170)
        Me.cmdUpdatePOAO.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdUpdatePOAO.Name = "cmdUpdatePOAO"
        Me.cmdUpdatePOAO.Size = New System.Drawing.Size(61, 26)
        Me.cmdUpdatePOAO.TabIndex = 101
        Me.cmdUpdatePOAO.Text = "Update"
        Me.cmdUpdatePOAO.UseVisualStyleBackColor = True
        '
        'cmdRestorePOAO
        '
        Me.cmdRestorePOAO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRestorePOAO.Location = New System.Drawing.Point(52, 170)
        Me.cmdRestorePOAO.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdRestorePOAO.Name = "cmdRestorePOAO"
        Me.cmdRestorePOAO.Size = New System.Drawing.Size(61, 26)
        Me.cmdRestorePOAO.TabIndex = 100
        Me.cmdRestorePOAO.Text = "Restore"
        Me.cmdRestorePOAO.UseVisualStyleBackColor = True
        '
        'TabDongle
        '
        Me.TabDongle.BackColor = System.Drawing.SystemColors.Control
        Me.TabDongle.Location = New System.Drawing.Point(4, 23)
        Me.TabDongle.Margin = New System.Windows.Forms.Padding(2)
        Me.TabDongle.Name = "TabDongle"
        Me.TabDongle.Size = New System.Drawing.Size(261, 262)
        Me.TabDongle.TabIndex = 6
        Me.TabDongle.Text = "Dongle Settings"
        '
        'TabTimeSwitch
        '
        Me.TabTimeSwitch.BackColor = System.Drawing.SystemColors.Control
        Me.TabTimeSwitch.Controls.Add(Me.GroupBox4)
        Me.TabTimeSwitch.Controls.Add(Me.GroupBox3)
        Me.TabTimeSwitch.Controls.Add(Me.GroupBox2)
        Me.TabTimeSwitch.Controls.Add(Me.cmdWTimer)
        Me.TabTimeSwitch.Location = New System.Drawing.Point(4, 23)
        Me.TabTimeSwitch.Margin = New System.Windows.Forms.Padding(2)
        Me.TabTimeSwitch.Name = "TabTimeSwitch"
        Me.TabTimeSwitch.Size = New System.Drawing.Size(261, 262)
        Me.TabTimeSwitch.TabIndex = 5
        Me.TabTimeSwitch.Text = "Timer Settings"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label61)
        Me.GroupBox4.Controls.Add(Me.txtNextOpTime2)
        Me.GroupBox4.Controls.Add(Me.picWTimerCh2)
        Me.GroupBox4.Controls.Add(Me.Label62)
        Me.GroupBox4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(133, 13)
        Me.GroupBox4.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox4.Size = New System.Drawing.Size(121, 65)
        Me.GroupBox4.TabIndex = 1
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = " Circuit 2 "
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.Location = New System.Drawing.Point(47, 43)
        Me.Label61.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(71, 14)
        Me.Label61.TabIndex = 2
        Me.Label61.Text = "Next Op Time"
        '
        'txtNextOpTime2
        '
        Me.txtNextOpTime2.Enabled = False
        Me.txtNextOpTime2.Location = New System.Drawing.Point(50, 20)
        Me.txtNextOpTime2.Margin = New System.Windows.Forms.Padding(2)
        Me.txtNextOpTime2.Name = "txtNextOpTime2"
        Me.txtNextOpTime2.Size = New System.Drawing.Size(60, 21)
        Me.txtNextOpTime2.TabIndex = 0
        '
        'picWTimerCh2
        '
        Me.picWTimerCh2.Image = CType(resources.GetObject("picWTimerCh2.Image"), System.Drawing.Image)
        Me.picWTimerCh2.Location = New System.Drawing.Point(17, 25)
        Me.picWTimerCh2.Margin = New System.Windows.Forms.Padding(2)
        Me.picWTimerCh2.Name = "picWTimerCh2"
        Me.picWTimerCh2.Size = New System.Drawing.Size(20, 19)
        Me.picWTimerCh2.TabIndex = 19
        Me.picWTimerCh2.TabStop = False
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.Location = New System.Drawing.Point(4, 43)
        Me.Label62.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(39, 14)
        Me.Label62.TabIndex = 1
        Me.Label62.Text = "Output"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.picWTimerCh1)
        Me.GroupBox3.Controls.Add(Me.Label53)
        Me.GroupBox3.Controls.Add(Me.txtNextOpTime1)
        Me.GroupBox3.Controls.Add(Me.Label49)
        Me.GroupBox3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(6, 13)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox3.Size = New System.Drawing.Size(121, 65)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = " Circuit 1 "
        '
        'picWTimerCh1
        '
        Me.picWTimerCh1.Image = CType(resources.GetObject("picWTimerCh1.Image"), System.Drawing.Image)
        Me.picWTimerCh1.Location = New System.Drawing.Point(17, 25)
        Me.picWTimerCh1.Margin = New System.Windows.Forms.Padding(2)
        Me.picWTimerCh1.Name = "picWTimerCh1"
        Me.picWTimerCh1.Size = New System.Drawing.Size(20, 19)
        Me.picWTimerCh1.TabIndex = 16
        Me.picWTimerCh1.TabStop = False
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(47, 43)
        Me.Label53.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(71, 14)
        Me.Label53.TabIndex = 2
        Me.Label53.Text = "Next Op Time"
        '
        'txtNextOpTime1
        '
        Me.txtNextOpTime1.Enabled = False
        Me.txtNextOpTime1.Location = New System.Drawing.Point(50, 20)
        Me.txtNextOpTime1.Margin = New System.Windows.Forms.Padding(2)
        Me.txtNextOpTime1.Name = "txtNextOpTime1"
        Me.txtNextOpTime1.Size = New System.Drawing.Size(60, 21)
        Me.txtNextOpTime1.TabIndex = 0
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(4, 43)
        Me.Label49.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(39, 14)
        Me.Label49.TabIndex = 1
        Me.Label49.Text = "Output"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cmdUpdateRTC)
        Me.GroupBox2.Controls.Add(Me.cmdRestoreRTC)
        Me.GroupBox2.Controls.Add(Me.cboWeekdayRTC)
        Me.GroupBox2.Controls.Add(Me.Label57)
        Me.GroupBox2.Controls.Add(Me.Label56)
        Me.GroupBox2.Controls.Add(Me.Label55)
        Me.GroupBox2.Controls.Add(Me.txtSecRTC)
        Me.GroupBox2.Controls.Add(Me.txtMinRTC)
        Me.GroupBox2.Controls.Add(Me.txtHourRTC)
        Me.GroupBox2.Controls.Add(Me.Label54)
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(31, 88)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox2.Size = New System.Drawing.Size(197, 118)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = " Real Time Clock "
        '
        'cmdUpdateRTC
        '
        Me.cmdUpdateRTC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUpdateRTC.Location = New System.Drawing.Point(108, 80)
        Me.cmdUpdateRTC.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdUpdateRTC.Name = "cmdUpdateRTC"
        Me.cmdUpdateRTC.Size = New System.Drawing.Size(60, 25)
        Me.cmdUpdateRTC.TabIndex = 7
        Me.cmdUpdateRTC.Text = "Update"
        Me.ToolTip1.SetToolTip(Me.cmdUpdateRTC, "Update RTC in time switch")
        Me.cmdUpdateRTC.UseVisualStyleBackColor = True
        '
        'cmdRestoreRTC
        '
        Me.cmdRestoreRTC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRestoreRTC.Location = New System.Drawing.Point(29, 80)
        Me.cmdRestoreRTC.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdRestoreRTC.Name = "cmdRestoreRTC"
        Me.cmdRestoreRTC.Size = New System.Drawing.Size(60, 25)
        Me.cmdRestoreRTC.TabIndex = 6
        Me.cmdRestoreRTC.Text = "Restore"
        Me.cmdRestoreRTC.UseVisualStyleBackColor = True
        '
        'cboWeekdayRTC
        '
        Me.cboWeekdayRTC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboWeekdayRTC.FormattingEnabled = True
        Me.cboWeekdayRTC.Items.AddRange(New Object() {"Sun", "Mon", "Tue", "Wed", "Thu", "Fri", "Sat"})
        Me.cboWeekdayRTC.Location = New System.Drawing.Point(89, 20)
        Me.cboWeekdayRTC.Margin = New System.Windows.Forms.Padding(2)
        Me.cboWeekdayRTC.Name = "cboWeekdayRTC"
        Me.cboWeekdayRTC.Size = New System.Drawing.Size(78, 23)
        Me.cboWeekdayRTC.TabIndex = 2
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(131, 54)
        Me.Label57.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(10, 15)
        Me.Label57.TabIndex = 52
        Me.Label57.Text = ":"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(94, 54)
        Me.Label56.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(10, 15)
        Me.Label56.TabIndex = 51
        Me.Label56.Text = ":"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(26, 54)
        Me.Label55.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(41, 15)
        Me.Label55.TabIndex = 50
        Me.Label55.Text = "Time :"
        '
        'txtSecRTC
        '
        Me.txtSecRTC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSecRTC.Location = New System.Drawing.Point(144, 50)
        Me.txtSecRTC.Margin = New System.Windows.Forms.Padding(2)
        Me.txtSecRTC.MaxLength = 2
        Me.txtSecRTC.Name = "txtSecRTC"
        Me.txtSecRTC.Size = New System.Drawing.Size(23, 21)
        Me.txtSecRTC.TabIndex = 5
        Me.txtSecRTC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMinRTC
        '
        Me.txtMinRTC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMinRTC.Location = New System.Drawing.Point(106, 50)
        Me.txtMinRTC.Margin = New System.Windows.Forms.Padding(2)
        Me.txtMinRTC.MaxLength = 2
        Me.txtMinRTC.Name = "txtMinRTC"
        Me.txtMinRTC.Size = New System.Drawing.Size(23, 21)
        Me.txtMinRTC.TabIndex = 4
        Me.txtMinRTC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtHourRTC
        '
        Me.txtHourRTC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHourRTC.Location = New System.Drawing.Point(68, 50)
        Me.txtHourRTC.Margin = New System.Windows.Forms.Padding(2)
        Me.txtHourRTC.MaxLength = 2
        Me.txtHourRTC.Name = "txtHourRTC"
        Me.txtHourRTC.Size = New System.Drawing.Size(23, 21)
        Me.txtHourRTC.TabIndex = 3
        Me.txtHourRTC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(24, 25)
        Me.Label54.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(63, 15)
        Me.Label54.TabIndex = 43
        Me.Label54.Text = "Weekday :"
        '
        'cmdWTimer
        '
        Me.cmdWTimer.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdWTimer.Image = CType(resources.GetObject("cmdWTimer.Image"), System.Drawing.Image)
        Me.cmdWTimer.Location = New System.Drawing.Point(114, 217)
        Me.cmdWTimer.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdWTimer.Name = "cmdWTimer"
        Me.cmdWTimer.Size = New System.Drawing.Size(31, 31)
        Me.cmdWTimer.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.cmdWTimer, "More settings")
        Me.cmdWTimer.UseVisualStyleBackColor = True
        '
        'TabController
        '
        Me.TabController.BackColor = System.Drawing.SystemColors.Control
        Me.TabController.Controls.Add(Me.cmdWiFiSettings)
        Me.TabController.Controls.Add(Me.cmdDBController)
        Me.TabController.Controls.Add(Me.grp1188RTC)
        Me.TabController.Location = New System.Drawing.Point(4, 23)
        Me.TabController.Margin = New System.Windows.Forms.Padding(2)
        Me.TabController.Name = "TabController"
        Me.TabController.Size = New System.Drawing.Size(261, 262)
        Me.TabController.TabIndex = 7
        Me.TabController.Text = "Controller Settings"
        '
        'cmdWiFiSettings
        '
        Me.cmdWiFiSettings.Image = CType(resources.GetObject("cmdWiFiSettings.Image"), System.Drawing.Image)
        Me.cmdWiFiSettings.Location = New System.Drawing.Point(85, 225)
        Me.cmdWiFiSettings.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdWiFiSettings.Name = "cmdWiFiSettings"
        Me.cmdWiFiSettings.Size = New System.Drawing.Size(31, 31)
        Me.cmdWiFiSettings.TabIndex = 62
        Me.ToolTip1.SetToolTip(Me.cmdWiFiSettings, "WiFi Settings")
        Me.cmdWiFiSettings.UseVisualStyleBackColor = True
        '
    End Sub

End Class
