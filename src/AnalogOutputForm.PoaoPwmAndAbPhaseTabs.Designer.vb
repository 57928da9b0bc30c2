Partial Public Class AnalogOutputForm
    Inherits System.Windows.Forms.Form

#Region "Form & Component Initialize"
    <System.Diagnostics.DebuggerStepThrough()> _
Private Sub InitializeComponentPart6()

        Me.PfpoaoTabPage.Controls.Add(Me.lblPFPOAO)
        Me.PfpoaoTabPage.Controls.Add(Me.PfValue7Text)
        Me.PfpoaoTabPage.Controls.Add(Me.PfValue6Text)
        Me.PfpoaoTabPage.Controls.Add(Me.PfPoaoBox5)
        Me.PfpoaoTabPage.Controls.Add(Me.PfPoaoBox4)
        Me.PfpoaoTabPage.Controls.Add(Me.PfPoaoBox3)
        Me.PfpoaoTabPage.Controls.Add(Me.PfPoaoBox2)
        Me.PfpoaoTabPage.Controls.Add(Me.PfPoaoBox1)
        Me.PfpoaoTabPage.Controls.Add(Me.PfPoaoBox0)
        Me.PfpoaoTabPage.Controls.Add(Me.PrimaryLabel6)
        Me.PfpoaoTabPage.Controls.Add(Me.PrimaryLabel7)
        Me.PfpoaoTabPage.Controls.Add(Me.PrimaryLabel4)
        Me.PfpoaoTabPage.Controls.Add(Me.PrimaryLabel5)
        Me.PfpoaoTabPage.Controls.Add(Me.PrimaryLabel2)
        Me.PfpoaoTabPage.Controls.Add(Me.PrimaryLabel3)
        Me.PfpoaoTabPage.Controls.Add(Me.PrimaryLabel0)
        Me.PfpoaoTabPage.Controls.Add(Me.PrimaryLabel1)
        Me.PfpoaoTabPage.Location = New System.Drawing.Point(4, 23)
        Me.PfpoaoTabPage.Name = "TabPFPOAO"
        Me.PfpoaoTabPage.Size = New System.Drawing.Size(402, 103)
        Me.PfpoaoTabPage.TabIndex = 5
        Me.PfpoaoTabPage.Text = "PWM Frequency"

        Me.lblPFPOAO_Title.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblPFPOAO_Title.ForeColor = System.Drawing.Color.Maroon
        Me.lblPFPOAO_Title.Location = New System.Drawing.Point(109, 73)
        Me.lblPFPOAO_Title.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblPFPOAO_Title.Name = "lblPFPOAO_Title"
        Me.lblPFPOAO_Title.Size = New System.Drawing.Size(29, 14)
        Me.lblPFPOAO_Title.TabIndex = 271
        Me.lblPFPOAO_Title.Text = "AQ0"
        Me.lblPFPOAO_Title.TextAlign = System.Drawing.ContentAlignment.MiddleRight

        Me.lblPFPOAO.AutoSize = True
        Me.lblPFPOAO.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblPFPOAO.Location = New System.Drawing.Point(137, 73)
        Me.lblPFPOAO.Name = "lblPFPOAO"
        Me.lblPFPOAO.Size = New System.Drawing.Size(149, 14)
        Me.lblPFPOAO.TabIndex = 270
        Me.lblPFPOAO.Text = "(10000.00 Hz) [0.05ms/pulse]"
        Me.lblPFPOAO.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PfValue7Text
        '
        Me.PfValue7Text.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PfValue7Text.Location = New System.Drawing.Point(329, 40)
        Me.PfValue7Text.Margin = New System.Windows.Forms.Padding(2)
        Me.PfValue7Text.MaxLength = 5
        Me.PfValue7Text.Name = "txtAQ7PFPOAO"
        Me.PfValue7Text.Size = New System.Drawing.Size(56, 21)
        Me.PfValue7Text.TabIndex = 29
        Me.ToolTip1.SetToolTip(Me.PfValue7Text, "10 ~ 10000")
        '
        'PfValue6Text
        '
        Me.PfValue6Text.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PfValue6Text.Location = New System.Drawing.Point(234, 40)
        Me.PfValue6Text.Margin = New System.Windows.Forms.Padding(2)
        Me.PfValue6Text.MaxLength = 5
        Me.PfValue6Text.Name = "txtAQ6PFPOAO"
        Me.PfValue6Text.Size = New System.Drawing.Size(56, 21)
        Me.PfValue6Text.TabIndex = 28
        Me.ToolTip1.SetToolTip(Me.PfValue6Text, "10 ~ 10000")
        '
        'PfPoaoBox5
        '
        Me.PfPoaoBox5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PfPoaoBox5.Location = New System.Drawing.Point(139, 40)
        Me.PfPoaoBox5.Margin = New System.Windows.Forms.Padding(2)
        Me.PfPoaoBox5.MaxLength = 5
        Me.PfPoaoBox5.Name = "txtAQ5PFPOAO"
        Me.PfPoaoBox5.Size = New System.Drawing.Size(56, 21)
        Me.PfPoaoBox5.TabIndex = 27
        Me.ToolTip1.SetToolTip(Me.PfPoaoBox5, "10 ~ 10000")
        '
        'PfPoaoBox4
        '
        Me.PfPoaoBox4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PfPoaoBox4.Location = New System.Drawing.Point(44, 40)
        Me.PfPoaoBox4.Margin = New System.Windows.Forms.Padding(2)
        Me.PfPoaoBox4.MaxLength = 5
        Me.PfPoaoBox4.Name = "txtAQ4PFPOAO"
        Me.PfPoaoBox4.Size = New System.Drawing.Size(56, 21)
        Me.PfPoaoBox4.TabIndex = 26
        Me.ToolTip1.SetToolTip(Me.PfPoaoBox4, "10 ~ 10000")
        '
        'PfPoaoBox3
        '
        Me.PfPoaoBox3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PfPoaoBox3.Location = New System.Drawing.Point(329, 14)
        Me.PfPoaoBox3.Margin = New System.Windows.Forms.Padding(2)
        Me.PfPoaoBox3.MaxLength = 5
        Me.PfPoaoBox3.Name = "txtAQ3PFPOAO"
        Me.PfPoaoBox3.Size = New System.Drawing.Size(56, 21)
        Me.PfPoaoBox3.TabIndex = 25
        Me.ToolTip1.SetToolTip(Me.PfPoaoBox3, "10 ~ 10000")
        '
        'PfPoaoBox2
        '
        Me.PfPoaoBox2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PfPoaoBox2.Location = New System.Drawing.Point(234, 14)
        Me.PfPoaoBox2.Margin = New System.Windows.Forms.Padding(2)
        Me.PfPoaoBox2.MaxLength = 5
        Me.PfPoaoBox2.Name = "txtAQ2PFPOAO"
        Me.PfPoaoBox2.Size = New System.Drawing.Size(56, 21)
        Me.PfPoaoBox2.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.PfPoaoBox2, "10 ~ 10000")
        '
        'PfPoaoBox1
        '
        Me.PfPoaoBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PfPoaoBox1.Location = New System.Drawing.Point(139, 14)
        Me.PfPoaoBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.PfPoaoBox1.MaxLength = 5
        Me.PfPoaoBox1.Name = "txtAQ1PFPOAO"
        Me.PfPoaoBox1.Size = New System.Drawing.Size(56, 21)
        Me.PfPoaoBox1.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.PfPoaoBox1, "10 ~ 10000")
        '
        'PfPoaoBox0
        '
        Me.PfPoaoBox0.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PfPoaoBox0.Location = New System.Drawing.Point(44, 14)
        Me.PfPoaoBox0.Margin = New System.Windows.Forms.Padding(2)
        Me.PfPoaoBox0.MaxLength = 5
        Me.PfPoaoBox0.Name = "txtAQ0PFPOAO"
        Me.PfPoaoBox0.Size = New System.Drawing.Size(56, 21)
        Me.PfPoaoBox0.TabIndex = 22
        Me.ToolTip1.SetToolTip(Me.PfPoaoBox0, "10 ~ 10000")
        '
        'PrimaryLabel6
        '
        Me.PrimaryLabel6.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.PrimaryLabel6.Location = New System.Drawing.Point(204, 43)
        Me.PrimaryLabel6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.PrimaryLabel6.Name = "lblAQ6PFPOAO"
        Me.PrimaryLabel6.Size = New System.Drawing.Size(29, 14)
        Me.PrimaryLabel6.TabIndex = 253
        Me.PrimaryLabel6.Text = "AQ6"
        Me.PrimaryLabel6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PrimaryLabel7
        '
        Me.PrimaryLabel7.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.PrimaryLabel7.Location = New System.Drawing.Point(299, 43)
        Me.PrimaryLabel7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.PrimaryLabel7.Name = "lblAQ7PFPOAO"
        Me.PrimaryLabel7.Size = New System.Drawing.Size(29, 14)
        Me.PrimaryLabel7.TabIndex = 252
        Me.PrimaryLabel7.Text = "AQ7"
        Me.PrimaryLabel7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PrimaryLabel4
        '
        Me.PrimaryLabel4.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.PrimaryLabel4.Location = New System.Drawing.Point(14, 43)
        Me.PrimaryLabel4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.PrimaryLabel4.Name = "lblAQ4PFPOAO"
        Me.PrimaryLabel4.Size = New System.Drawing.Size(29, 14)
        Me.PrimaryLabel4.TabIndex = 251
        Me.PrimaryLabel4.Text = "AQ4"
        Me.PrimaryLabel4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PrimaryLabel5
        '
        Me.PrimaryLabel5.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.PrimaryLabel5.Location = New System.Drawing.Point(109, 43)
        Me.PrimaryLabel5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.PrimaryLabel5.Name = "lblAQ5PFPOAO"
        Me.PrimaryLabel5.Size = New System.Drawing.Size(29, 14)
        Me.PrimaryLabel5.TabIndex = 250
        Me.PrimaryLabel5.Text = "AQ5"
        Me.PrimaryLabel5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PrimaryLabel2
        '
        Me.PrimaryLabel2.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.PrimaryLabel2.Location = New System.Drawing.Point(204, 17)
        Me.PrimaryLabel2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.PrimaryLabel2.Name = "lblAQ2PFPOAO"
        Me.PrimaryLabel2.Size = New System.Drawing.Size(29, 14)
        Me.PrimaryLabel2.TabIndex = 249
        Me.PrimaryLabel2.Text = "AQ2"
        Me.PrimaryLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PrimaryLabel3
        '
        Me.PrimaryLabel3.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.PrimaryLabel3.Location = New System.Drawing.Point(299, 17)
        Me.PrimaryLabel3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.PrimaryLabel3.Name = "lblAQ3PFPOAO"
        Me.PrimaryLabel3.Size = New System.Drawing.Size(29, 14)
        Me.PrimaryLabel3.TabIndex = 248
        Me.PrimaryLabel3.Text = "AQ3"
        Me.PrimaryLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PrimaryLabel0
        '
        Me.PrimaryLabel0.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.PrimaryLabel0.Location = New System.Drawing.Point(14, 17)
        Me.PrimaryLabel0.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.PrimaryLabel0.Name = "lblAQ0PFPOAO"
        Me.PrimaryLabel0.Size = New System.Drawing.Size(29, 14)
        Me.PrimaryLabel0.TabIndex = 247
        Me.PrimaryLabel0.Text = "AQ0"
        Me.PrimaryLabel0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PrimaryLabel1
        '
        Me.PrimaryLabel1.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.PrimaryLabel1.Location = New System.Drawing.Point(109, 17)
        Me.PrimaryLabel1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.PrimaryLabel1.Name = "lblAQ1PFPOAO"
        Me.PrimaryLabel1.Size = New System.Drawing.Size(29, 14)
        Me.PrimaryLabel1.TabIndex = 246
        Me.PrimaryLabel1.Text = "AQ1"
        Me.PrimaryLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleRight

        '
        'TabPRPOAO
        '
        Me.TabPRPOAO.BackColor = System.Drawing.SystemColors.Control
        Me.TabPRPOAO.Controls.Add(Me.lblAQ7PRPOAO_percent)
        Me.TabPRPOAO.Controls.Add(Me.lblAQ3PRPOAO_percent)
        Me.TabPRPOAO.Controls.Add(Me.lblAQ6PRPOAO_percent)
        Me.TabPRPOAO.Controls.Add(Me.lblAQ2PRPOAO_percent)
        Me.TabPRPOAO.Controls.Add(Me.lblAQ5PRPOAO_percent)
        Me.TabPRPOAO.Controls.Add(Me.lblAQ1PRPOAO_percent)
        Me.TabPRPOAO.Controls.Add(Me.lblAQ4PRPOAO_percent)
        Me.TabPRPOAO.Controls.Add(Me.lblAQ0PRPOAO_percent)
        Me.TabPRPOAO.Controls.Add(Me.txtAQ7PRPOAO)
        Me.TabPRPOAO.Controls.Add(Me.txtAQ6PRPOAO)
        Me.TabPRPOAO.Controls.Add(Me.txtAQ5PRPOAO)
        Me.TabPRPOAO.Controls.Add(Me.txtAQ4PRPOAO)
        Me.TabPRPOAO.Controls.Add(Me.txtAQ3PRPOAO)
        Me.TabPRPOAO.Controls.Add(Me.txtAQ2PRPOAO)
        Me.TabPRPOAO.Controls.Add(Me.txtAQ1PRPOAO)
        Me.TabPRPOAO.Controls.Add(Me.txtAQ0PRPOAO)
        Me.TabPRPOAO.Controls.Add(Me.SecondaryLabel6)
        Me.TabPRPOAO.Controls.Add(Me.SecondaryLabel7)
        Me.TabPRPOAO.Controls.Add(Me.SecondaryLabel4)
        Me.TabPRPOAO.Controls.Add(Me.SecondaryLabel5)
        Me.TabPRPOAO.Controls.Add(Me.SecondaryLabel2)
        Me.TabPRPOAO.Controls.Add(Me.SecondaryLabel3)
        Me.TabPRPOAO.Controls.Add(Me.SecondaryLabel0)
        Me.TabPRPOAO.Controls.Add(Me.SecondaryLabel1)
        Me.TabPRPOAO.Location = New System.Drawing.Point(4, 23)
        Me.TabPRPOAO.Name = "TabPRPOAO"
        Me.TabPRPOAO.Size = New System.Drawing.Size(402, 103)
        Me.TabPRPOAO.TabIndex = 2
        Me.TabPRPOAO.Text = "PWM Duty Ratio"

        'lblAQ7PRPOAO_percent
        '
        Me.lblAQ7PRPOAO_percent.AutoSize = True
        Me.lblAQ7PRPOAO_percent.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ7PRPOAO_percent.Location = New System.Drawing.Point(366, 53)
        Me.lblAQ7PRPOAO_percent.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ7PRPOAO_percent.Name = "lblAQ7PRPOAO_percent"
        Me.lblAQ7PRPOAO_percent.Size = New System.Drawing.Size(17, 14)
        Me.lblAQ7PRPOAO_percent.TabIndex = 269
        Me.lblAQ7PRPOAO_percent.Text = "%"
        Me.lblAQ7PRPOAO_percent.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAQ3PRPOAO_percent
        '
        Me.lblAQ3PRPOAO_percent.AutoSize = True
        Me.lblAQ3PRPOAO_percent.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ3PRPOAO_percent.Location = New System.Drawing.Point(366, 27)
        Me.lblAQ3PRPOAO_percent.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ3PRPOAO_percent.Name = "lblAQ3PRPOAO_percent"
        Me.lblAQ3PRPOAO_percent.Size = New System.Drawing.Size(17, 14)
        Me.lblAQ3PRPOAO_percent.TabIndex = 268
        Me.lblAQ3PRPOAO_percent.Text = "%"
        Me.lblAQ3PRPOAO_percent.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAQ6PRPOAO_percent
        '
        Me.lblAQ6PRPOAO_percent.AutoSize = True
        Me.lblAQ6PRPOAO_percent.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ6PRPOAO_percent.Location = New System.Drawing.Point(273, 53)
        Me.lblAQ6PRPOAO_percent.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ6PRPOAO_percent.Name = "lblAQ6PRPOAO_percent"
        Me.lblAQ6PRPOAO_percent.Size = New System.Drawing.Size(17, 14)
        Me.lblAQ6PRPOAO_percent.TabIndex = 267
        Me.lblAQ6PRPOAO_percent.Text = "%"
        Me.lblAQ6PRPOAO_percent.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAQ2PRPOAO_percent
        '
        Me.lblAQ2PRPOAO_percent.AutoSize = True
        Me.lblAQ2PRPOAO_percent.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ2PRPOAO_percent.Location = New System.Drawing.Point(273, 27)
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
        Me.lblAQ5PRPOAO_percent.Location = New System.Drawing.Point(180, 53)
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
        Me.lblAQ1PRPOAO_percent.Location = New System.Drawing.Point(180, 27)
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
        Me.lblAQ4PRPOAO_percent.Location = New System.Drawing.Point(87, 53)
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
        Me.lblAQ0PRPOAO_percent.Location = New System.Drawing.Point(87, 27)
        Me.lblAQ0PRPOAO_percent.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ0PRPOAO_percent.Name = "lblAQ0PRPOAO_percent"
        Me.lblAQ0PRPOAO_percent.Size = New System.Drawing.Size(17, 14)
        Me.lblAQ0PRPOAO_percent.TabIndex = 262
        Me.lblAQ0PRPOAO_percent.Text = "%"
        Me.lblAQ0PRPOAO_percent.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAQ7PRPOAO
        '
        Me.txtAQ7PRPOAO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ7PRPOAO.Location = New System.Drawing.Point(328, 50)
        Me.txtAQ7PRPOAO.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ7PRPOAO.MaxLength = 3
        Me.txtAQ7PRPOAO.Name = "txtAQ7PRPOAO"
        Me.txtAQ7PRPOAO.Size = New System.Drawing.Size(56, 21)
        Me.txtAQ7PRPOAO.TabIndex = 29
        Me.ToolTip1.SetToolTip(Me.txtAQ7PRPOAO, "0 ~ 100")
        '
        'txtAQ6PRPOAO
        '
        Me.txtAQ6PRPOAO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ6PRPOAO.Location = New System.Drawing.Point(235, 50)
        Me.txtAQ6PRPOAO.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ6PRPOAO.MaxLength = 3
        Me.txtAQ6PRPOAO.Name = "txtAQ6PRPOAO"
        Me.txtAQ6PRPOAO.Size = New System.Drawing.Size(56, 21)
        Me.txtAQ6PRPOAO.TabIndex = 28
        Me.ToolTip1.SetToolTip(Me.txtAQ6PRPOAO, "0 ~ 100")
        '
        'txtAQ5PRPOAO
        '
        Me.txtAQ5PRPOAO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ5PRPOAO.Location = New System.Drawing.Point(142, 50)
        Me.txtAQ5PRPOAO.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ5PRPOAO.MaxLength = 3
        Me.txtAQ5PRPOAO.Name = "txtAQ5PRPOAO"
        Me.txtAQ5PRPOAO.Size = New System.Drawing.Size(56, 21)
        Me.txtAQ5PRPOAO.TabIndex = 27
        Me.ToolTip1.SetToolTip(Me.txtAQ5PRPOAO, "0 ~ 100")
        '
        'txtAQ4PRPOAO
        '
        Me.txtAQ4PRPOAO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ4PRPOAO.Location = New System.Drawing.Point(49, 50)
        Me.txtAQ4PRPOAO.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ4PRPOAO.MaxLength = 3
        Me.txtAQ4PRPOAO.Name = "txtAQ4PRPOAO"
        Me.txtAQ4PRPOAO.Size = New System.Drawing.Size(56, 21)
        Me.txtAQ4PRPOAO.TabIndex = 26
        Me.ToolTip1.SetToolTip(Me.txtAQ4PRPOAO, "0 ~ 100")
        '
        'txtAQ3PRPOAO
        '
        Me.txtAQ3PRPOAO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ3PRPOAO.Location = New System.Drawing.Point(328, 24)
        Me.txtAQ3PRPOAO.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ3PRPOAO.MaxLength = 3
        Me.txtAQ3PRPOAO.Name = "txtAQ3PRPOAO"
        Me.txtAQ3PRPOAO.Size = New System.Drawing.Size(56, 21)
        Me.txtAQ3PRPOAO.TabIndex = 25
        Me.ToolTip1.SetToolTip(Me.txtAQ3PRPOAO, "0 ~ 100")
        '
        'txtAQ2PRPOAO
        '
        Me.txtAQ2PRPOAO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ2PRPOAO.Location = New System.Drawing.Point(235, 24)
        Me.txtAQ2PRPOAO.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ2PRPOAO.MaxLength = 3
        Me.txtAQ2PRPOAO.Name = "txtAQ2PRPOAO"
        Me.txtAQ2PRPOAO.Size = New System.Drawing.Size(56, 21)
        Me.txtAQ2PRPOAO.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.txtAQ2PRPOAO, "0 ~ 100")
        '
        'txtAQ1PRPOAO
        '
        Me.txtAQ1PRPOAO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ1PRPOAO.Location = New System.Drawing.Point(142, 24)
        Me.txtAQ1PRPOAO.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ1PRPOAO.MaxLength = 3
        Me.txtAQ1PRPOAO.Name = "txtAQ1PRPOAO"
        Me.txtAQ1PRPOAO.Size = New System.Drawing.Size(56, 21)
        Me.txtAQ1PRPOAO.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.txtAQ1PRPOAO, "0 ~ 100")
        '
        'txtAQ0PRPOAO
        '
        Me.txtAQ0PRPOAO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ0PRPOAO.Location = New System.Drawing.Point(49, 24)
        Me.txtAQ0PRPOAO.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ0PRPOAO.MaxLength = 3
        Me.txtAQ0PRPOAO.Name = "txtAQ0PRPOAO"
        Me.txtAQ0PRPOAO.Size = New System.Drawing.Size(56, 21)
        Me.txtAQ0PRPOAO.TabIndex = 22
        Me.ToolTip1.SetToolTip(Me.txtAQ0PRPOAO, "0 ~ 100")
        '
        'SecondaryLabel6
        '
        Me.SecondaryLabel6.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.SecondaryLabel6.Location = New System.Drawing.Point(205, 53)
        Me.SecondaryLabel6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.SecondaryLabel6.Name = "lblAQ6PRPOAO"
        Me.SecondaryLabel6.Size = New System.Drawing.Size(29, 14)
        Me.SecondaryLabel6.TabIndex = 253
        Me.SecondaryLabel6.Text = "AQ6"
        Me.SecondaryLabel6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'SecondaryLabel7
        '
        Me.SecondaryLabel7.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.SecondaryLabel7.Location = New System.Drawing.Point(298, 53)
        Me.SecondaryLabel7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.SecondaryLabel7.Name = "lblAQ7PRPOAO"
        Me.SecondaryLabel7.Size = New System.Drawing.Size(29, 14)
        Me.SecondaryLabel7.TabIndex = 252
        Me.SecondaryLabel7.Text = "AQ7"
        Me.SecondaryLabel7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'SecondaryLabel4
        '
        Me.SecondaryLabel4.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.SecondaryLabel4.Location = New System.Drawing.Point(19, 53)
        Me.SecondaryLabel4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.SecondaryLabel4.Name = "lblAQ4PRPOAO"
        Me.SecondaryLabel4.Size = New System.Drawing.Size(29, 14)
        Me.SecondaryLabel4.TabIndex = 251
        Me.SecondaryLabel4.Text = "AQ4"
        Me.SecondaryLabel4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'SecondaryLabel5
        '
        Me.SecondaryLabel5.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.SecondaryLabel5.Location = New System.Drawing.Point(112, 53)
        Me.SecondaryLabel5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.SecondaryLabel5.Name = "lblAQ5PRPOAO"
        Me.SecondaryLabel5.Size = New System.Drawing.Size(29, 14)
        Me.SecondaryLabel5.TabIndex = 250
        Me.SecondaryLabel5.Text = "AQ5"
        Me.SecondaryLabel5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'SecondaryLabel2
        '
        Me.SecondaryLabel2.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.SecondaryLabel2.Location = New System.Drawing.Point(205, 27)
        Me.SecondaryLabel2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.SecondaryLabel2.Name = "lblAQ2PRPOAO"
        Me.SecondaryLabel2.Size = New System.Drawing.Size(29, 14)
        Me.SecondaryLabel2.TabIndex = 249
        Me.SecondaryLabel2.Text = "AQ2"
        Me.SecondaryLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'SecondaryLabel3
        '
        Me.SecondaryLabel3.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.SecondaryLabel3.Location = New System.Drawing.Point(298, 27)
        Me.SecondaryLabel3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.SecondaryLabel3.Name = "lblAQ3PRPOAO"
        Me.SecondaryLabel3.Size = New System.Drawing.Size(29, 14)
        Me.SecondaryLabel3.TabIndex = 248
        Me.SecondaryLabel3.Text = "AQ3"
        Me.SecondaryLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'SecondaryLabel0
        '
        Me.SecondaryLabel0.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.SecondaryLabel0.Location = New System.Drawing.Point(19, 27)
        Me.SecondaryLabel0.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.SecondaryLabel0.Name = "lblAQ0PRPOAO"
        Me.SecondaryLabel0.Size = New System.Drawing.Size(29, 14)
        Me.SecondaryLabel0.TabIndex = 247
        Me.SecondaryLabel0.Text = "AQ0"
        Me.SecondaryLabel0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'SecondaryLabel1
        '
        Me.SecondaryLabel1.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.SecondaryLabel1.Location = New System.Drawing.Point(112, 27)
        Me.SecondaryLabel1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.SecondaryLabel1.Name = "lblAQ1PRPOAO"
        Me.SecondaryLabel1.Size = New System.Drawing.Size(29, 14)
        Me.SecondaryLabel1.TabIndex = 246
        Me.SecondaryLabel1.Text = "AQ1"
        Me.SecondaryLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabABAPOAO
        '
        Me.TabABAPOAO.BackColor = System.Drawing.SystemColors.Control
        Me.TabABAPOAO.Controls.Add(Me.txtAQ3ABAPOAO)
        Me.TabABAPOAO.Controls.Add(Me.txtAQ2ABAPOAO)
        Me.TabABAPOAO.Controls.Add(Me.txtAQ1ABAPOAO)
        Me.TabABAPOAO.Controls.Add(Me.txtAQ0ABAPOAO)
        Me.TabABAPOAO.Controls.Add(Me.lblAQ2ABAPOAO)
        Me.TabABAPOAO.Controls.Add(Me.lblAQ3ABAPOAO)
        Me.TabABAPOAO.Controls.Add(Me.lblAQ0ABAPOAO)
        Me.TabABAPOAO.Controls.Add(Me.lblAQ1ABAPOAO)
        Me.TabABAPOAO.Location = New System.Drawing.Point(4, 23)
        Me.TabABAPOAO.Name = "TabABAPOAO"
        Me.TabABAPOAO.Size = New System.Drawing.Size(402, 103)
        Me.TabABAPOAO.TabIndex = 3
        Me.TabABAPOAO.Text = "AB-Phase Amplitude"
        '
        'txtAQ3ABAPOAO
        '
        Me.txtAQ3ABAPOAO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ3ABAPOAO.Location = New System.Drawing.Point(256, 50)
        Me.txtAQ3ABAPOAO.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ3ABAPOAO.MaxLength = 4
        Me.txtAQ3ABAPOAO.Name = "txtAQ3ABAPOAO"
        Me.txtAQ3ABAPOAO.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ3ABAPOAO.TabIndex = 25
        Me.ToolTip1.SetToolTip(Me.txtAQ3ABAPOAO, "0 ~ 4000")
        '
        'txtAQ2ABAPOAO
        '
        Me.txtAQ2ABAPOAO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ2ABAPOAO.Location = New System.Drawing.Point(115, 50)
        Me.txtAQ2ABAPOAO.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ2ABAPOAO.MaxLength = 4
        Me.txtAQ2ABAPOAO.Name = "txtAQ2ABAPOAO"
        Me.txtAQ2ABAPOAO.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ2ABAPOAO.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.txtAQ2ABAPOAO, "0 ~ 4000")
        '
        'txtAQ1ABAPOAO
        '
        Me.txtAQ1ABAPOAO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ1ABAPOAO.Location = New System.Drawing.Point(256, 24)
        Me.txtAQ1ABAPOAO.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ1ABAPOAO.MaxLength = 4
        Me.txtAQ1ABAPOAO.Name = "txtAQ1ABAPOAO"
        Me.txtAQ1ABAPOAO.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ1ABAPOAO.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.txtAQ1ABAPOAO, "0 ~ 4000")
        '
        'txtAQ0ABAPOAO
        '
        Me.txtAQ0ABAPOAO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ0ABAPOAO.Location = New System.Drawing.Point(115, 24)
        Me.txtAQ0ABAPOAO.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ0ABAPOAO.MaxLength = 4
        Me.txtAQ0ABAPOAO.Name = "txtAQ0ABAPOAO"
        Me.txtAQ0ABAPOAO.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ0ABAPOAO.TabIndex = 22
        Me.ToolTip1.SetToolTip(Me.txtAQ0ABAPOAO, "0 ~ 4000")
        '
        'lblAQ2ABAPOAO
        '
        Me.lblAQ2ABAPOAO.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ2ABAPOAO.Location = New System.Drawing.Point(49, 53)
        Me.lblAQ2ABAPOAO.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ2ABAPOAO.Name = "lblAQ2ABAPOAO"
        Me.lblAQ2ABAPOAO.Size = New System.Drawing.Size(65, 14)
        Me.lblAQ2ABAPOAO.TabIndex = 249
        Me.lblAQ2ABAPOAO.Text = "AB-Phase 2"
        Me.lblAQ2ABAPOAO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAQ3ABAPOAO
        '
        Me.lblAQ3ABAPOAO.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ3ABAPOAO.Location = New System.Drawing.Point(190, 53)
        Me.lblAQ3ABAPOAO.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ3ABAPOAO.Name = "lblAQ3ABAPOAO"
        Me.lblAQ3ABAPOAO.Size = New System.Drawing.Size(65, 14)
        Me.lblAQ3ABAPOAO.TabIndex = 248
        Me.lblAQ3ABAPOAO.Text = "AB-Phase 3"
        Me.lblAQ3ABAPOAO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAQ0ABAPOAO
        '
        Me.lblAQ0ABAPOAO.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ0ABAPOAO.Location = New System.Drawing.Point(49, 27)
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
        Me.lblAQ1ABAPOAO.Location = New System.Drawing.Point(190, 27)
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
        Me.TabABFPOAO.Controls.Add(Me.AbValueBox3)
        Me.TabABFPOAO.Controls.Add(Me.AbValueBox2)
        Me.TabABFPOAO.Controls.Add(Me.AbValueBox1)
        Me.TabABFPOAO.Controls.Add(Me.AbValueBox0)
        Me.TabABFPOAO.Controls.Add(Me.AbfGroupLabel2)
        Me.TabABFPOAO.Controls.Add(Me.AbfGroupLabel3)
        Me.TabABFPOAO.Controls.Add(Me.AbfGroupLabel0)
        Me.TabABFPOAO.Controls.Add(Me.AbfGroupLabel1)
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
        Me.lblABFPOAO_Title.Location = New System.Drawing.Point(72, 73)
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
        Me.lblABFPOAO.Location = New System.Drawing.Point(137, 73)
        Me.lblABFPOAO.Name = "lblABFPOAO"
        Me.lblABFPOAO.Size = New System.Drawing.Size(149, 14)
        Me.lblABFPOAO.TabIndex = 274
        Me.lblABFPOAO.Text = "(10000.00 Hz) [0.05ms/pulse]"
        Me.lblABFPOAO.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AbValueBox3
        '
        Me.AbValueBox3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AbValueBox3.Location = New System.Drawing.Point(261, 40)
        Me.AbValueBox3.Margin = New System.Windows.Forms.Padding(2)
        Me.AbValueBox3.MaxLength = 5
        Me.AbValueBox3.Name = "txtAQ3ABFPOAO"
        Me.AbValueBox3.Size = New System.Drawing.Size(56, 21)
        Me.AbValueBox3.TabIndex = 25
        Me.ToolTip1.SetToolTip(Me.AbValueBox3, "10 ~ 10000")
        '
        'AbValueBox2
        '
        Me.AbValueBox2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AbValueBox2.Location = New System.Drawing.Point(117, 40)
        Me.AbValueBox2.Margin = New System.Windows.Forms.Padding(2)
        Me.AbValueBox2.MaxLength = 5
        Me.AbValueBox2.Name = "txtAQ2ABFPOAO"
        Me.AbValueBox2.Size = New System.Drawing.Size(56, 21)
        Me.AbValueBox2.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.AbValueBox2, "10 ~ 10000")
        '
        'AbValueBox1
        '
        Me.AbValueBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AbValueBox1.Location = New System.Drawing.Point(261, 14)
        Me.AbValueBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.AbValueBox1.MaxLength = 5
        Me.AbValueBox1.Name = "txtAQ1ABFPOAO"
        Me.AbValueBox1.Size = New System.Drawing.Size(56, 21)
        Me.AbValueBox1.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.AbValueBox1, "10 ~ 10000")
        '
        'AbValueBox0
        '
        Me.AbValueBox0.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AbValueBox0.Location = New System.Drawing.Point(117, 14)
        Me.AbValueBox0.Margin = New System.Windows.Forms.Padding(2)
        Me.AbValueBox0.MaxLength = 5
        Me.AbValueBox0.Name = "txtAQ0ABFPOAO"
        Me.AbValueBox0.Size = New System.Drawing.Size(56, 21)
        Me.AbValueBox0.TabIndex = 22
        Me.ToolTip1.SetToolTip(Me.AbValueBox0, "10 ~ 10000")
        '
        'AbfGroupLabel2
        '
        Me.AbfGroupLabel2.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.AbfGroupLabel2.Location = New System.Drawing.Point(51, 43)
        Me.AbfGroupLabel2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.AbfGroupLabel2.Name = "lblAQ2ABFPOAO"
        Me.AbfGroupLabel2.Size = New System.Drawing.Size(65, 14)
        Me.AbfGroupLabel2.TabIndex = 265
        Me.AbfGroupLabel2.Text = "AB-Phase 2"
        Me.AbfGroupLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'AbfGroupLabel3
        '
        Me.AbfGroupLabel3.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.AbfGroupLabel3.Location = New System.Drawing.Point(195, 43)
        Me.AbfGroupLabel3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.AbfGroupLabel3.Name = "lblAQ3ABFPOAO"
        Me.AbfGroupLabel3.Size = New System.Drawing.Size(65, 14)
        Me.AbfGroupLabel3.TabIndex = 264
        Me.AbfGroupLabel3.Text = "AB-Phase 3"
        Me.AbfGroupLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'AbfGroupLabel0
        '
        Me.AbfGroupLabel0.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.AbfGroupLabel0.Location = New System.Drawing.Point(51, 17)
        Me.AbfGroupLabel0.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.AbfGroupLabel0.Name = "lblAQ0ABFPOAO"
        Me.AbfGroupLabel0.Size = New System.Drawing.Size(65, 14)
        Me.AbfGroupLabel0.TabIndex = 263
        Me.AbfGroupLabel0.Text = "AB-Phase 0"
        Me.AbfGroupLabel0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'AbfGroupLabel1
        '
        Me.AbfGroupLabel1.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.AbfGroupLabel1.Location = New System.Drawing.Point(195, 17)
        Me.AbfGroupLabel1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.AbfGroupLabel1.Name = "lblAQ1ABFPOAO"
        Me.AbfGroupLabel1.Size = New System.Drawing.Size(65, 14)
        Me.AbfGroupLabel1.TabIndex = 262
        Me.AbfGroupLabel1.Text = "AB-Phase 1"
        Me.AbfGroupLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabABDPOAO
        '
        Me.TabABDPOAO.BackColor = System.Drawing.SystemColors.Control
        Me.TabABDPOAO.Controls.Add(Me.grpAQ3ABDPOAO)
        Me.TabABDPOAO.Controls.Add(Me.grpAQ1ABDPOAO)
        Me.TabABDPOAO.Controls.Add(Me.grpAQ2ABDPOAO)
        Me.TabABDPOAO.Controls.Add(Me.grpAQ0ABDPOAO)
        Me.TabABDPOAO.Location = New System.Drawing.Point(4, 23)
        Me.TabABDPOAO.Name = "TabABDPOAO"
        Me.TabABDPOAO.Size = New System.Drawing.Size(402, 103)
        Me.TabABDPOAO.TabIndex = 6
        Me.TabABDPOAO.Text = "AB-Phase Direction"
        '
        'grpAQ3ABDPOAO
        '
        Me.grpAQ3ABDPOAO.Controls.Add(Me.optAQ31ABDPOAO)
        Me.grpAQ3ABDPOAO.Controls.Add(Me.optAQ3ABDPOAO)
        Me.grpAQ3ABDPOAO.Location = New System.Drawing.Point(209, 53)
        Me.grpAQ3ABDPOAO.Name = "grpAQ3ABDPOAO"
        Me.grpAQ3ABDPOAO.Size = New System.Drawing.Size(140, 40)
        Me.grpAQ3ABDPOAO.TabIndex = 39
        Me.grpAQ3ABDPOAO.TabStop = False
        Me.grpAQ3ABDPOAO.Text = " AB-Phase 3 "
        '
        'optAQ31ABDPOAO
        '
        Me.optAQ31ABDPOAO.AutoSize = True
        Me.optAQ31ABDPOAO.Location = New System.Drawing.Point(75, 15)
        Me.optAQ31ABDPOAO.Name = "optAQ31ABDPOAO"
        Me.optAQ31ABDPOAO.Size = New System.Drawing.Size(49, 18)
        Me.optAQ31ABDPOAO.TabIndex = 41
        Me.optAQ31ABDPOAO.Text = "CCW"
        Me.optAQ31ABDPOAO.UseVisualStyleBackColor = True
        '
        'optAQ3ABDPOAO
        '
        Me.optAQ3ABDPOAO.AutoSize = True
        Me.optAQ3ABDPOAO.Checked = True
        Me.optAQ3ABDPOAO.Location = New System.Drawing.Point(22, 15)
        Me.optAQ3ABDPOAO.Name = "optAQ3ABDPOAO"
        Me.optAQ3ABDPOAO.Size = New System.Drawing.Size(42, 18)
        Me.optAQ3ABDPOAO.TabIndex = 40
        Me.optAQ3ABDPOAO.TabStop = True
        Me.optAQ3ABDPOAO.Text = "CW"
        Me.optAQ3ABDPOAO.UseVisualStyleBackColor = True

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

    End Sub

#End Region

End Class
