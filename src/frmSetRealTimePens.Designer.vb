<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSetRealTimePens
    Inherits System.Windows.Forms.Form

    'Form 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    '為 Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

    '注意: 以下為 Windows Form 設計工具所需的程序
    '可以使用 Windows Form 設計工具進行修改。
    '請不要使用程式碼編輯器進行修改。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSetRealTimePens))
        Me.lblPen = New System.Windows.Forms.Label
        Me.cboPen = New System.Windows.Forms.ComboBox
        Me.txtPen = New System.Windows.Forms.TextBox
        Me.cmdOK = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.lblMax = New System.Windows.Forms.Label
        Me.txtMax = New System.Windows.Forms.TextBox
        Me.txtHigh = New System.Windows.Forms.TextBox
        Me.lblHiAlarm = New System.Windows.Forms.Label
        Me.txtLow = New System.Windows.Forms.TextBox
        Me.lblLoAlarm = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'lblPen
        '
        Me.lblPen.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPen.ForeColor = System.Drawing.Color.Black
        Me.lblPen.Location = New System.Drawing.Point(49, 30)
        Me.lblPen.Name = "lblPen"
        Me.lblPen.Size = New System.Drawing.Size(50, 15)
        Me.lblPen.TabIndex = 130
        Me.lblPen.Text = "Tag"
        Me.lblPen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboPen
        '
        Me.cboPen.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPen.ForeColor = System.Drawing.Color.Black
        Me.cboPen.FormattingEnabled = True
        Me.cboPen.Items.AddRange(New Object() {"None", "AI", "AQ", "AM"})
        Me.cboPen.Location = New System.Drawing.Point(101, 26)
        Me.cboPen.Name = "cboPen"
        Me.cboPen.Size = New System.Drawing.Size(73, 23)
        Me.cboPen.TabIndex = 0
        '
        'txtPen
        '
        Me.txtPen.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPen.ForeColor = System.Drawing.Color.Black
        Me.txtPen.Location = New System.Drawing.Point(176, 27)
        Me.txtPen.MaxLength = 3
        Me.txtPen.Name = "txtPen"
        Me.txtPen.Size = New System.Drawing.Size(39, 21)
        Me.txtPen.TabIndex = 1
        '
        'cmdOK
        '
        Me.cmdOK.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.Location = New System.Drawing.Point(46, 162)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(60, 32)
        Me.cmdOK.TabIndex = 5
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.Location = New System.Drawing.Point(157, 162)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(60, 32)
        Me.cmdCancel.TabIndex = 6
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'lblMax
        '
        Me.lblMax.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMax.ForeColor = System.Drawing.Color.Black
        Me.lblMax.Location = New System.Drawing.Point(49, 60)
        Me.lblMax.Name = "lblMax"
        Me.lblMax.Size = New System.Drawing.Size(50, 15)
        Me.lblMax.TabIndex = 131
        Me.lblMax.Text = "Max"
        Me.lblMax.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMax
        '
        Me.txtMax.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMax.ForeColor = System.Drawing.Color.Black
        Me.txtMax.Location = New System.Drawing.Point(101, 57)
        Me.txtMax.MaxLength = 5
        Me.txtMax.Name = "txtMax"
        Me.txtMax.Size = New System.Drawing.Size(86, 21)
        Me.txtMax.TabIndex = 2
        '
        'txtHigh
        '
        Me.txtHigh.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHigh.ForeColor = System.Drawing.Color.Black
        Me.txtHigh.Location = New System.Drawing.Point(101, 86)
        Me.txtHigh.MaxLength = 5
        Me.txtHigh.Name = "txtHigh"
        Me.txtHigh.Size = New System.Drawing.Size(86, 21)
        Me.txtHigh.TabIndex = 3
        '
        'lblHiAlarm
        '
        Me.lblHiAlarm.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHiAlarm.ForeColor = System.Drawing.Color.Black
        Me.lblHiAlarm.Location = New System.Drawing.Point(31, 89)
        Me.lblHiAlarm.Name = "lblHiAlarm"
        Me.lblHiAlarm.Size = New System.Drawing.Size(68, 15)
        Me.lblHiAlarm.TabIndex = 133
        Me.lblHiAlarm.Text = "High Alarm"
        Me.lblHiAlarm.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtLow
        '
        Me.txtLow.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLow.ForeColor = System.Drawing.Color.Black
        Me.txtLow.Location = New System.Drawing.Point(101, 115)
        Me.txtLow.MaxLength = 5
        Me.txtLow.Name = "txtLow"
        Me.txtLow.Size = New System.Drawing.Size(86, 21)
        Me.txtLow.TabIndex = 4
        '
        'lblLoAlarm
        '
        Me.lblLoAlarm.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoAlarm.ForeColor = System.Drawing.Color.Black
        Me.lblLoAlarm.Location = New System.Drawing.Point(34, 118)
        Me.lblLoAlarm.Name = "lblLoAlarm"
        Me.lblLoAlarm.Size = New System.Drawing.Size(65, 15)
        Me.lblLoAlarm.TabIndex = 135
        Me.lblLoAlarm.Text = "Low Alarm"
        Me.lblLoAlarm.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmSetRealTimePens
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(258, 223)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtLow)
        Me.Controls.Add(Me.lblLoAlarm)
        Me.Controls.Add(Me.txtHigh)
        Me.Controls.Add(Me.lblHiAlarm)
        Me.Controls.Add(Me.txtMax)
        Me.Controls.Add(Me.lblMax)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.txtPen)
        Me.Controls.Add(Me.cboPen)
        Me.Controls.Add(Me.lblPen)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmSetRealTimePens"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Settings of Pen"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblPen As System.Windows.Forms.Label
    Friend WithEvents cboPen As System.Windows.Forms.ComboBox
    Friend WithEvents txtPen As System.Windows.Forms.TextBox
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents lblMax As System.Windows.Forms.Label
    Friend WithEvents txtMax As System.Windows.Forms.TextBox
    Friend WithEvents txtHigh As System.Windows.Forms.TextBox
    Friend WithEvents lblHiAlarm As System.Windows.Forms.Label
    Friend WithEvents txtLow As System.Windows.Forms.TextBox
    Friend WithEvents lblLoAlarm As System.Windows.Forms.Label
End Class
