Partial Public Class DatabaseForm3
    Inherits Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart11()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DatabaseForm3))
        PenCell10.BackColor = System.Drawing.Color.LightGreen
        PenCell10.ForeColor = System.Drawing.Color.LightGreen
        PenCell10.Location = New System.Drawing.Point(103, 80)
        PenCell10.Name = "PenCell10"
        PenCell10.Size = New System.Drawing.Size(29, 7)
        PenCell10.TabIndex = 173
        '
        'PenCell11
        '
        PenCell11.BackColor = System.Drawing.Color.LightGreen
        PenCell11.ForeColor = System.Drawing.Color.LightGreen
        PenCell11.Location = New System.Drawing.Point(103, 72)
        PenCell11.Name = "PenCell11"
        PenCell11.Size = New System.Drawing.Size(29, 7)
        PenCell11.TabIndex = 172
        '
        'PenCell12
        '
        PenCell12.BackColor = System.Drawing.Color.LightGreen
        PenCell12.ForeColor = System.Drawing.Color.LightGreen
        PenCell12.Location = New System.Drawing.Point(103, 64)
        PenCell12.Name = "PenCell12"
        PenCell12.Size = New System.Drawing.Size(29, 7)
        PenCell12.TabIndex = 171
        '
        'PenCell13
        '
        PenCell13.BackColor = System.Drawing.Color.LightGreen
        PenCell13.ForeColor = System.Drawing.Color.LightGreen
        PenCell13.Location = New System.Drawing.Point(103, 56)
        PenCell13.Name = "PenCell13"
        PenCell13.Size = New System.Drawing.Size(29, 7)
        PenCell13.TabIndex = 170
        '
        'PenCell14
        '
        PenCell14.BackColor = System.Drawing.Color.LightGreen
        PenCell14.ForeColor = System.Drawing.Color.LightGreen
        PenCell14.Location = New System.Drawing.Point(103, 48)
        PenCell14.Name = "PenCell14"
        PenCell14.Size = New System.Drawing.Size(29, 7)
        PenCell14.TabIndex = 169
        '
        'PenCell15
        '
        PenCell15.BackColor = System.Drawing.Color.LightGreen
        PenCell15.ForeColor = System.Drawing.Color.LightGreen
        PenCell15.Location = New System.Drawing.Point(103, 40)
        PenCell15.Name = "PenCell15"
        PenCell15.Size = New System.Drawing.Size(29, 7)
        PenCell15.TabIndex = 168
        '
        'PenCell16
        '
        PenCell16.BackColor = System.Drawing.Color.LightGreen
        PenCell16.ForeColor = System.Drawing.Color.LightGreen
        PenCell16.Location = New System.Drawing.Point(103, 32)
        PenCell16.Name = "PenCell16"
        PenCell16.Size = New System.Drawing.Size(29, 7)
        PenCell16.TabIndex = 167
        '
        'PenCell17
        '
        PenCell17.BackColor = System.Drawing.Color.LightGreen
        PenCell17.ForeColor = System.Drawing.Color.LightGreen
        PenCell17.Location = New System.Drawing.Point(103, 24)
        PenCell17.Name = "PenCell17"
        PenCell17.Size = New System.Drawing.Size(29, 7)
        PenCell17.TabIndex = 166
        '
        'PenCell18
        '
        PenCell18.BackColor = System.Drawing.Color.LightGreen
        PenCell18.ForeColor = System.Drawing.Color.LightGreen
        PenCell18.Location = New System.Drawing.Point(103, 16)
        PenCell18.Name = "PenCell18"
        PenCell18.Size = New System.Drawing.Size(29, 7)
        PenCell18.TabIndex = 165
        '
        'lblValL1
        '
        lblValL1.BackColor = System.Drawing.Color.White
        lblValL1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblValL1.ForeColor = System.Drawing.Color.Green
        lblValL1.Location = New System.Drawing.Point(-2, 38)
        lblValL1.Name = "lblValL1"
        lblValL1.Size = New System.Drawing.Size(62, 15)
        lblValL1.TabIndex = 144
        lblValL1.Text = "Value :"
        lblValL1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblValR1
        '
        lblValR1.BackColor = System.Drawing.Color.White
        lblValR1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblValR1.ForeColor = System.Drawing.Color.Green
        lblValR1.Location = New System.Drawing.Point(54, 38)
        lblValR1.Name = "lblValR1"
        lblValR1.Size = New System.Drawing.Size(45, 15)
        lblValR1.TabIndex = 143
        lblValR1.Text = "100"
        lblValR1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMaxL1
        '
        lblMaxL1.BackColor = System.Drawing.Color.White
        lblMaxL1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblMaxL1.ForeColor = System.Drawing.Color.Green
        lblMaxL1.Location = New System.Drawing.Point(-2, 23)
        lblMaxL1.Name = "lblMaxL1"
        lblMaxL1.Size = New System.Drawing.Size(62, 15)
        lblMaxL1.TabIndex = 142
        lblMaxL1.Text = "Max :"
        lblMaxL1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMaxR1
        '
        lblMaxR1.BackColor = System.Drawing.Color.White
        lblMaxR1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblMaxR1.ForeColor = System.Drawing.Color.Green
        lblMaxR1.Location = New System.Drawing.Point(54, 23)
        lblMaxR1.Name = "lblMaxR1"
        lblMaxR1.Size = New System.Drawing.Size(45, 15)
        lblMaxR1.TabIndex = 141
        lblMaxR1.Text = "100"
        lblMaxR1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDataL1
        '
        lblDataL1.BackColor = System.Drawing.Color.White
        lblDataL1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblDataL1.ForeColor = System.Drawing.Color.MediumBlue
        lblDataL1.Location = New System.Drawing.Point(-2, 8)
        lblDataL1.Name = "lblDataL1"
        lblDataL1.Size = New System.Drawing.Size(62, 15)
        lblDataL1.TabIndex = 140
        lblDataL1.Text = "Data :"
        lblDataL1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDataR1
        '
        lblDataR1.BackColor = System.Drawing.Color.White
        lblDataR1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblDataR1.ForeColor = System.Drawing.Color.MediumBlue
        lblDataR1.Location = New System.Drawing.Point(54, 8)
        lblDataR1.Name = "lblDataR1"
        lblDataR1.Size = New System.Drawing.Size(45, 15)
        lblDataR1.TabIndex = 139
        lblDataR1.Text = "AM250"
        lblDataR1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DatabaseForm3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1380, 672)
        Me.Controls.Add(Me.SSTabMain)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmDB5388"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Database"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.SSTabMain.ResumeLayout(False)
        Me.TabController.ResumeLayout(False)
        Me.SSTabController.ResumeLayout(False)
        Me.TabSystemInfo.ResumeLayout(False)
        Me.grpLastShutdown.ResumeLayout(False)
        Me.grpBasicInfo.ResumeLayout(False)
        Me.grpMisc.ResumeLayout(False)
        Me.grpSysStatus.ResumeLayout(False)
        Me.grpSysStatus.PerformLayout()
        Me.TabEthernet.ResumeLayout(False)
        Me.grpRemoteIP.ResumeLayout(False)
        Me.TabTagName.ResumeLayout(False)
        Me.SSTabTagName.ResumeLayout(False)
        Me.TabCategory.ResumeLayout(False)
        Me.grpSubClass.ResumeLayout(False)
        Me.grpSubClass.PerformLayout()
        CType(Me.GridCategorySub, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpMainClass.ResumeLayout(False)
        Me.grpMainClass.PerformLayout()
        CType(Me.GridCategoryMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabTag.ResumeLayout(False)
        Me.TabTag.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabDigital.ResumeLayout(False)
        Me.SSTabDigital.ResumeLayout(False)
        Me.TabIO.ResumeLayout(False)
        Me.TabIO.PerformLayout()
        CType(Me.GridDigitalDisplay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabFlag.ResumeLayout(False)
        Me.TabFlag.PerformLayout()
        CType(Me.GridDigitalFlagDisplay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabMisc.ResumeLayout(False)
        Me.TabMisc.PerformLayout()
        CType(Me.GridShiftRegister, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabAnalog.ResumeLayout(False)
        Me.SSTabAnalog.ResumeLayout(False)
        Me.TabAnalogIO.ResumeLayout(False)
        Me.TabAnalogIO.PerformLayout()
        CType(Me.GridAIQ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridAnalogDisplay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabAnalogFlag.ResumeLayout(False)
        Me.TabAnalogFlag.PerformLayout()
        CType(Me.GridAnalogFlagDisplay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabCateAllTags.ResumeLayout(False)
        CType(Me.GridTagAFlagRAM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridTagDFlagRM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridTagAFlag, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridTagAQ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridTagAI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridTagDFlag, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridTagDQ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridTagDI, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabFunBlock.ResumeLayout(False)
        Me.TabFunBlock.PerformLayout()
        CType(Me.GridFunBlock, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabDatabase.ResumeLayout(False)
        Me.TabDatabase.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.grpInterval.ResumeLayout(False)
        Me.grpInterval.PerformLayout()
        Me.grpHexDec.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        CType(Me.GridDatabase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabHistTrend.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxChartSpace1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox23.ResumeLayout(False)
        Me.GroupBox22.ResumeLayout(False)
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox20.ResumeLayout(False)
        Me.GroupBox20.PerformLayout()
        Me.GroupBox21.ResumeLayout(False)
        Me.GroupBox21.PerformLayout()
        Me.TabRTTrend.ResumeLayout(False)
        Me.grpPen8.ResumeLayout(False)
        CType(Me.AxChartPen8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel8.ResumeLayout(False)
        Me.PenGroup6.ResumeLayout(False)
        CType(Me.AxChartPen6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        Me.PenGroup4.ResumeLayout(False)
        CType(Me.AxChartPen4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.grpPen2.ResumeLayout(False)
        CType(Me.AxChartPen2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.grpPen7.ResumeLayout(False)
        CType(Me.AxChartPen7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel7.ResumeLayout(False)
        Me.grpPen5.ResumeLayout(False)
        CType(Me.AxChartPen5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.PenGroupBox3.ResumeLayout(False)
        CType(Me.AxChartPen3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.PenGroupBox1.ResumeLayout(False)
        CType(Me.AxChartPen1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
