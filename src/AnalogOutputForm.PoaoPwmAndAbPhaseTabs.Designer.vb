Partial Public Class AnalogOutputForm
    Inherits System.Windows.Forms.Form

#Region "Form & Component Initialize"
    <System.Diagnostics.DebuggerStepThrough()> _
Private Sub InitializeComponentPart6()

        Me.PfpoaoTabPage.Controls.Add(Me.lblPFPOAO)
        Me.PfpoaoTabPage.Controls.Add(Me.txtAQ7PFPOAO)
        Me.PfpoaoTabPage.Controls.Add(Me.txtAQ6PFPOAO)
        Me.PfpoaoTabPage.Controls.Add(Me.PfPoaoBox5)
        Me.PfpoaoTabPage.Controls.Add(Me.PfPoaoBox4)
        Me.PfpoaoTabPage.Controls.Add(Me.PfPoaoBox3)
        Me.PfpoaoTabPage.Controls.Add(Me.PfPoaoBox2)
        Me.PfpoaoTabPage.Controls.Add(Me.PfPoaoBox1)
        Me.PfpoaoTabPage.Controls.Add(Me.PfPoaoBox0)
        Me.PfpoaoTabPage.Controls.Add(Me.lblAQ6PFPOAO)
        Me.PfpoaoTabPage.Controls.Add(Me.lblAQ7PFPOAO)
        Me.PfpoaoTabPage.Controls.Add(Me.lblAQ4PFPOAO)
        Me.PfpoaoTabPage.Controls.Add(Me.lblAQ5PFPOAO)
        Me.PfpoaoTabPage.Controls.Add(Me.lblAQ2PFPOAO)
        Me.PfpoaoTabPage.Controls.Add(Me.lblAQ3PFPOAO)
        Me.PfpoaoTabPage.Controls.Add(Me.lblAQ0PFPOAO)
        Me.PfpoaoTabPage.Controls.Add(Me.lblAQ1PFPOAO)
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
        'txtAQ7PFPOAO
        '
        Me.txtAQ7PFPOAO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ7PFPOAO.Location = New System.Drawing.Point(329, 40)
        Me.txtAQ7PFPOAO.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ7PFPOAO.MaxLength = 5
        Me.txtAQ7PFPOAO.Name = "txtAQ7PFPOAO"
        Me.txtAQ7PFPOAO.Size = New System.Drawing.Size(56, 21)
        Me.txtAQ7PFPOAO.TabIndex = 29
        Me.ToolTip1.SetToolTip(Me.txtAQ7PFPOAO, "10 ~ 10000")
        '
        'txtAQ6PFPOAO
        '
        Me.txtAQ6PFPOAO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ6PFPOAO.Location = New System.Drawing.Point(234, 40)
        Me.txtAQ6PFPOAO.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ6PFPOAO.MaxLength = 5
        Me.txtAQ6PFPOAO.Name = "txtAQ6PFPOAO"
        Me.txtAQ6PFPOAO.Size = New System.Drawing.Size(56, 21)
        Me.txtAQ6PFPOAO.TabIndex = 28
        Me.ToolTip1.SetToolTip(Me.txtAQ6PFPOAO, "10 ~ 10000")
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
        'lblAQ6PFPOAO
        '
        Me.lblAQ6PFPOAO.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ6PFPOAO.Location = New System.Drawing.Point(204, 43)
        Me.lblAQ6PFPOAO.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ6PFPOAO.Name = "lblAQ6PFPOAO"
        Me.lblAQ6PFPOAO.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ6PFPOAO.TabIndex = 253
        Me.lblAQ6PFPOAO.Text = "AQ6"
        Me.lblAQ6PFPOAO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAQ7PFPOAO
        '
        Me.lblAQ7PFPOAO.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ7PFPOAO.Location = New System.Drawing.Point(299, 43)
        Me.lblAQ7PFPOAO.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ7PFPOAO.Name = "lblAQ7PFPOAO"
        Me.lblAQ7PFPOAO.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ7PFPOAO.TabIndex = 252
        Me.lblAQ7PFPOAO.Text = "AQ7"
        Me.lblAQ7PFPOAO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAQ4PFPOAO
        '
        Me.lblAQ4PFPOAO.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ4PFPOAO.Location = New System.Drawing.Point(14, 43)
        Me.lblAQ4PFPOAO.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ4PFPOAO.Name = "lblAQ4PFPOAO"
        Me.lblAQ4PFPOAO.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ4PFPOAO.TabIndex = 251
        Me.lblAQ4PFPOAO.Text = "AQ4"
        Me.lblAQ4PFPOAO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAQ5PFPOAO
        '
        Me.lblAQ5PFPOAO.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ5PFPOAO.Location = New System.Drawing.Point(109, 43)
        Me.lblAQ5PFPOAO.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ5PFPOAO.Name = "lblAQ5PFPOAO"
        Me.lblAQ5PFPOAO.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ5PFPOAO.TabIndex = 250
        Me.lblAQ5PFPOAO.Text = "AQ5"
        Me.lblAQ5PFPOAO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAQ2PFPOAO
        '
        Me.lblAQ2PFPOAO.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ2PFPOAO.Location = New System.Drawing.Point(204, 17)
        Me.lblAQ2PFPOAO.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ2PFPOAO.Name = "lblAQ2PFPOAO"
        Me.lblAQ2PFPOAO.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ2PFPOAO.TabIndex = 249
        Me.lblAQ2PFPOAO.Text = "AQ2"
        Me.lblAQ2PFPOAO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAQ3PFPOAO
        '
        Me.lblAQ3PFPOAO.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ3PFPOAO.Location = New System.Drawing.Point(299, 17)
        Me.lblAQ3PFPOAO.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ3PFPOAO.Name = "lblAQ3PFPOAO"
        Me.lblAQ3PFPOAO.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ3PFPOAO.TabIndex = 248
        Me.lblAQ3PFPOAO.Text = "AQ3"
        Me.lblAQ3PFPOAO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAQ0PFPOAO
        '
        Me.lblAQ0PFPOAO.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ0PFPOAO.Location = New System.Drawing.Point(14, 17)
        Me.lblAQ0PFPOAO.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ0PFPOAO.Name = "lblAQ0PFPOAO"
        Me.lblAQ0PFPOAO.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ0PFPOAO.TabIndex = 247
        Me.lblAQ0PFPOAO.Text = "AQ0"
        Me.lblAQ0PFPOAO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAQ1PFPOAO
        '
        Me.lblAQ1PFPOAO.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ1PFPOAO.Location = New System.Drawing.Point(109, 17)
        Me.lblAQ1PFPOAO.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ1PFPOAO.Name = "lblAQ1PFPOAO"
        Me.lblAQ1PFPOAO.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ1PFPOAO.TabIndex = 246
        Me.lblAQ1PFPOAO.Text = "AQ1"
        Me.lblAQ1PFPOAO.TextAlign = System.Drawing.ContentAlignment.MiddleRight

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
        Me.TabPRPOAO.Controls.Add(Me.lblAQ6PRPOAO)
        Me.TabPRPOAO.Controls.Add(Me.lblAQ7PRPOAO)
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
        'lblAQ6PRPOAO
        '
        Me.lblAQ6PRPOAO.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ6PRPOAO.Location = New System.Drawing.Point(205, 53)
        Me.lblAQ6PRPOAO.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ6PRPOAO.Name = "lblAQ6PRPOAO"
        Me.lblAQ6PRPOAO.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ6PRPOAO.TabIndex = 253
        Me.lblAQ6PRPOAO.Text = "AQ6"
        Me.lblAQ6PRPOAO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAQ7PRPOAO
        '
        Me.lblAQ7PRPOAO.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ7PRPOAO.Location = New System.Drawing.Point(298, 53)
        Me.lblAQ7PRPOAO.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ7PRPOAO.Name = "lblAQ7PRPOAO"
        Me.lblAQ7PRPOAO.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ7PRPOAO.TabIndex = 252
        Me.lblAQ7PRPOAO.Text = "AQ7"
        Me.lblAQ7PRPOAO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAQ4PRPOAO
        '
        Me.lblAQ4PRPOAO.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ4PRPOAO.Location = New System.Drawing.Point(19, 53)
        Me.lblAQ4PRPOAO.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ4PRPOAO.Name = "lblAQ4PRPOAO"
        Me.lblAQ4PRPOAO.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ4PRPOAO.TabIndex = 251
        Me.lblAQ4PRPOAO.Text = "AQ4"
        Me.lblAQ4PRPOAO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAQ5PRPOAO
        '
        Me.lblAQ5PRPOAO.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ5PRPOAO.Location = New System.Drawing.Point(112, 53)
        Me.lblAQ5PRPOAO.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ5PRPOAO.Name = "lblAQ5PRPOAO"
        Me.lblAQ5PRPOAO.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ5PRPOAO.TabIndex = 250
        Me.lblAQ5PRPOAO.Text = "AQ5"
        Me.lblAQ5PRPOAO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAQ2PRPOAO
        '
        Me.lblAQ2PRPOAO.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ2PRPOAO.Location = New System.Drawing.Point(205, 27)
        Me.lblAQ2PRPOAO.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ2PRPOAO.Name = "lblAQ2PRPOAO"
        Me.lblAQ2PRPOAO.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ2PRPOAO.TabIndex = 249
        Me.lblAQ2PRPOAO.Text = "AQ2"
        Me.lblAQ2PRPOAO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAQ3PRPOAO
        '
        Me.lblAQ3PRPOAO.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ3PRPOAO.Location = New System.Drawing.Point(298, 27)
        Me.lblAQ3PRPOAO.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ3PRPOAO.Name = "lblAQ3PRPOAO"
        Me.lblAQ3PRPOAO.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ3PRPOAO.TabIndex = 248
        Me.lblAQ3PRPOAO.Text = "AQ3"
        Me.lblAQ3PRPOAO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAQ0PRPOAO
        '
        Me.lblAQ0PRPOAO.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ0PRPOAO.Location = New System.Drawing.Point(19, 27)
        Me.lblAQ0PRPOAO.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ0PRPOAO.Name = "lblAQ0PRPOAO"
        Me.lblAQ0PRPOAO.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ0PRPOAO.TabIndex = 247
        Me.lblAQ0PRPOAO.Text = "AQ0"
        Me.lblAQ0PRPOAO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAQ1PRPOAO
        '
        Me.lblAQ1PRPOAO.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ1PRPOAO.Location = New System.Drawing.Point(112, 27)
        Me.lblAQ1PRPOAO.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ1PRPOAO.Name = "lblAQ1PRPOAO"
        Me.lblAQ1PRPOAO.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ1PRPOAO.TabIndex = 246
        Me.lblAQ1PRPOAO.Text = "AQ1"
        Me.lblAQ1PRPOAO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        Me.TabABFPOAO.Controls.Add(Me.lblAQ2ABFPOAO)
        Me.TabABFPOAO.Controls.Add(Me.lblAQ3ABFPOAO)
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
        'lblAQ2ABFPOAO
        '
        Me.lblAQ2ABFPOAO.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ2ABFPOAO.Location = New System.Drawing.Point(51, 43)
        Me.lblAQ2ABFPOAO.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ2ABFPOAO.Name = "lblAQ2ABFPOAO"
        Me.lblAQ2ABFPOAO.Size = New System.Drawing.Size(65, 14)
        Me.lblAQ2ABFPOAO.TabIndex = 265
        Me.lblAQ2ABFPOAO.Text = "AB-Phase 2"
        Me.lblAQ2ABFPOAO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAQ3ABFPOAO
        '
        Me.lblAQ3ABFPOAO.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ3ABFPOAO.Location = New System.Drawing.Point(195, 43)
        Me.lblAQ3ABFPOAO.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ3ABFPOAO.Name = "lblAQ3ABFPOAO"
        Me.lblAQ3ABFPOAO.Size = New System.Drawing.Size(65, 14)
        Me.lblAQ3ABFPOAO.TabIndex = 264
        Me.lblAQ3ABFPOAO.Text = "AB-Phase 3"
        Me.lblAQ3ABFPOAO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAQ0ABFPOAO
        '
        Me.lblAQ0ABFPOAO.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ0ABFPOAO.Location = New System.Drawing.Point(51, 17)
        Me.lblAQ0ABFPOAO.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ0ABFPOAO.Name = "lblAQ0ABFPOAO"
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
        Me.lblAQ1ABFPOAO.Name = "lblAQ1ABFPOAO"
        Me.lblAQ1ABFPOAO.Size = New System.Drawing.Size(65, 14)
        Me.lblAQ1ABFPOAO.TabIndex = 262
        Me.lblAQ1ABFPOAO.Text = "AB-Phase 1"
        Me.lblAQ1ABFPOAO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
