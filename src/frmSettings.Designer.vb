<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSettings
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSettings))
        Me.cmdOK = New System.Windows.Forms.Button
        Me.grpBaudRate = New System.Windows.Forms.GroupBox
        Me.opt230400 = New System.Windows.Forms.RadioButton
        Me.opt115200 = New System.Windows.Forms.RadioButton
        Me.opt57600 = New System.Windows.Forms.RadioButton
        Me.opt38400 = New System.Windows.Forms.RadioButton
        Me.opt28800 = New System.Windows.Forms.RadioButton
        Me.opt19200 = New System.Windows.Forms.RadioButton
        Me.opt14400 = New System.Windows.Forms.RadioButton
        Me.opt9600 = New System.Windows.Forms.RadioButton
        Me.opt4800 = New System.Windows.Forms.RadioButton
        Me.opt2400 = New System.Windows.Forms.RadioButton
        Me.opt1200 = New System.Windows.Forms.RadioButton
        Me.grpParityBit = New System.Windows.Forms.GroupBox
        Me.optOdd = New System.Windows.Forms.RadioButton
        Me.optEven = New System.Windows.Forms.RadioButton
        Me.optNone = New System.Windows.Forms.RadioButton
        Me.grpStopBit = New System.Windows.Forms.GroupBox
        Me.opt2 = New System.Windows.Forms.RadioButton
        Me.opt1 = New System.Windows.Forms.RadioButton
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.grpDataBit = New System.Windows.Forms.GroupBox
        Me.opt8 = New System.Windows.Forms.RadioButton
        Me.grpBaudRate.SuspendLayout()
        Me.grpParityBit.SuspendLayout()
        Me.grpStopBit.SuspendLayout()
        Me.grpDataBit.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdOK
        '
        Me.cmdOK.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.Location = New System.Drawing.Point(261, 203)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(85, 33)
        Me.cmdOK.TabIndex = 5
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'grpBaudRate
        '
        Me.grpBaudRate.Controls.Add(Me.opt230400)
        Me.grpBaudRate.Controls.Add(Me.opt115200)
        Me.grpBaudRate.Controls.Add(Me.opt57600)
        Me.grpBaudRate.Controls.Add(Me.opt38400)
        Me.grpBaudRate.Controls.Add(Me.opt28800)
        Me.grpBaudRate.Controls.Add(Me.opt19200)
        Me.grpBaudRate.Controls.Add(Me.opt14400)
        Me.grpBaudRate.Controls.Add(Me.opt9600)
        Me.grpBaudRate.Controls.Add(Me.opt4800)
        Me.grpBaudRate.Controls.Add(Me.opt2400)
        Me.grpBaudRate.Controls.Add(Me.opt1200)
        Me.grpBaudRate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpBaudRate.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.grpBaudRate.Location = New System.Drawing.Point(36, 27)
        Me.grpBaudRate.Margin = New System.Windows.Forms.Padding(2)
        Me.grpBaudRate.Name = "grpBaudRate"
        Me.grpBaudRate.Padding = New System.Windows.Forms.Padding(2)
        Me.grpBaudRate.Size = New System.Drawing.Size(197, 209)
        Me.grpBaudRate.TabIndex = 23
        Me.grpBaudRate.TabStop = False
        Me.grpBaudRate.Text = " Baud Rate (bps) "
        '
        'opt230400
        '
        Me.opt230400.AutoSize = True
        Me.opt230400.Location = New System.Drawing.Point(110, 141)
        Me.opt230400.Name = "opt230400"
        Me.opt230400.Size = New System.Drawing.Size(67, 19)
        Me.opt230400.TabIndex = 23
        Me.opt230400.Text = "230400"
        Me.opt230400.UseVisualStyleBackColor = True
        '
        'opt115200
        '
        Me.opt115200.AutoSize = True
        Me.opt115200.Location = New System.Drawing.Point(110, 113)
        Me.opt115200.Name = "opt115200"
        Me.opt115200.Size = New System.Drawing.Size(67, 19)
        Me.opt115200.TabIndex = 22
        Me.opt115200.Text = "115200"
        Me.opt115200.UseVisualStyleBackColor = True
        '
        'opt57600
        '
        Me.opt57600.AutoSize = True
        Me.opt57600.Location = New System.Drawing.Point(110, 85)
        Me.opt57600.Name = "opt57600"
        Me.opt57600.Size = New System.Drawing.Size(60, 19)
        Me.opt57600.TabIndex = 21
        Me.opt57600.Text = "57600"
        Me.opt57600.UseVisualStyleBackColor = True
        '
        'opt38400
        '
        Me.opt38400.AutoSize = True
        Me.opt38400.Location = New System.Drawing.Point(110, 57)
        Me.opt38400.Name = "opt38400"
        Me.opt38400.Size = New System.Drawing.Size(60, 19)
        Me.opt38400.TabIndex = 20
        Me.opt38400.Text = "38400"
        Me.opt38400.UseVisualStyleBackColor = True
        '
        'opt28800
        '
        Me.opt28800.AutoSize = True
        Me.opt28800.Location = New System.Drawing.Point(110, 29)
        Me.opt28800.Name = "opt28800"
        Me.opt28800.Size = New System.Drawing.Size(60, 19)
        Me.opt28800.TabIndex = 19
        Me.opt28800.Text = "28800"
        Me.opt28800.UseVisualStyleBackColor = True
        '
        'opt19200
        '
        Me.opt19200.AutoSize = True
        Me.opt19200.Location = New System.Drawing.Point(26, 169)
        Me.opt19200.Name = "opt19200"
        Me.opt19200.Size = New System.Drawing.Size(60, 19)
        Me.opt19200.TabIndex = 18
        Me.opt19200.Text = "19200"
        Me.opt19200.UseVisualStyleBackColor = True
        '
        'opt14400
        '
        Me.opt14400.AutoSize = True
        Me.opt14400.Location = New System.Drawing.Point(26, 141)
        Me.opt14400.Name = "opt14400"
        Me.opt14400.Size = New System.Drawing.Size(60, 19)
        Me.opt14400.TabIndex = 17
        Me.opt14400.Text = "14400"
        Me.opt14400.UseVisualStyleBackColor = True
        '
        'opt9600
        '
        Me.opt9600.AutoSize = True
        Me.opt9600.Checked = True
        Me.opt9600.Location = New System.Drawing.Point(26, 113)
        Me.opt9600.Name = "opt9600"
        Me.opt9600.Size = New System.Drawing.Size(53, 19)
        Me.opt9600.TabIndex = 16
        Me.opt9600.TabStop = True
        Me.opt9600.Text = "9600"
        Me.opt9600.UseVisualStyleBackColor = True
        '
        'opt4800
        '
        Me.opt4800.AutoSize = True
        Me.opt4800.Location = New System.Drawing.Point(26, 85)
        Me.opt4800.Name = "opt4800"
        Me.opt4800.Size = New System.Drawing.Size(53, 19)
        Me.opt4800.TabIndex = 15
        Me.opt4800.Text = "4800"
        Me.opt4800.UseVisualStyleBackColor = True
        '
        'opt2400
        '
        Me.opt2400.AutoSize = True
        Me.opt2400.Location = New System.Drawing.Point(26, 57)
        Me.opt2400.Name = "opt2400"
        Me.opt2400.Size = New System.Drawing.Size(53, 19)
        Me.opt2400.TabIndex = 14
        Me.opt2400.Text = "2400"
        Me.opt2400.UseVisualStyleBackColor = True
        '
        'opt1200
        '
        Me.opt1200.AutoSize = True
        Me.opt1200.Location = New System.Drawing.Point(26, 29)
        Me.opt1200.Name = "opt1200"
        Me.opt1200.Size = New System.Drawing.Size(53, 19)
        Me.opt1200.TabIndex = 13
        Me.opt1200.Text = "1200"
        Me.opt1200.UseVisualStyleBackColor = True
        '
        'grpParityBit
        '
        Me.grpParityBit.Controls.Add(Me.optOdd)
        Me.grpParityBit.Controls.Add(Me.optEven)
        Me.grpParityBit.Controls.Add(Me.optNone)
        Me.grpParityBit.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpParityBit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.grpParityBit.Location = New System.Drawing.Point(261, 27)
        Me.grpParityBit.Margin = New System.Windows.Forms.Padding(2)
        Me.grpParityBit.Name = "grpParityBit"
        Me.grpParityBit.Padding = New System.Windows.Forms.Padding(2)
        Me.grpParityBit.Size = New System.Drawing.Size(205, 45)
        Me.grpParityBit.TabIndex = 23
        Me.grpParityBit.TabStop = False
        Me.grpParityBit.Text = " Parity  "
        '
        'optOdd
        '
        Me.optOdd.AutoSize = True
        Me.optOdd.Location = New System.Drawing.Point(143, 17)
        Me.optOdd.Name = "optOdd"
        Me.optOdd.Size = New System.Drawing.Size(48, 19)
        Me.optOdd.TabIndex = 18
        Me.optOdd.Text = "Odd"
        Me.optOdd.UseVisualStyleBackColor = True
        '
        'optEven
        '
        Me.optEven.AutoSize = True
        Me.optEven.Location = New System.Drawing.Point(81, 17)
        Me.optEven.Name = "optEven"
        Me.optEven.Size = New System.Drawing.Size(52, 19)
        Me.optEven.TabIndex = 17
        Me.optEven.Text = "Even"
        Me.optEven.UseVisualStyleBackColor = True
        '
        'optNone
        '
        Me.optNone.AutoSize = True
        Me.optNone.Checked = True
        Me.optNone.Location = New System.Drawing.Point(16, 17)
        Me.optNone.Name = "optNone"
        Me.optNone.Size = New System.Drawing.Size(55, 19)
        Me.optNone.TabIndex = 16
        Me.optNone.TabStop = True
        Me.optNone.Text = "None"
        Me.optNone.UseVisualStyleBackColor = True
        '
        'grpStopBit
        '
        Me.grpStopBit.Controls.Add(Me.opt2)
        Me.grpStopBit.Controls.Add(Me.opt1)
        Me.grpStopBit.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpStopBit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.grpStopBit.Location = New System.Drawing.Point(261, 143)
        Me.grpStopBit.Margin = New System.Windows.Forms.Padding(2)
        Me.grpStopBit.Name = "grpStopBit"
        Me.grpStopBit.Padding = New System.Windows.Forms.Padding(2)
        Me.grpStopBit.Size = New System.Drawing.Size(205, 45)
        Me.grpStopBit.TabIndex = 24
        Me.grpStopBit.TabStop = False
        Me.grpStopBit.Text = " Stop Bit "
        '
        'opt2
        '
        Me.opt2.AutoSize = True
        Me.opt2.Location = New System.Drawing.Point(81, 17)
        Me.opt2.Name = "opt2"
        Me.opt2.Size = New System.Drawing.Size(32, 19)
        Me.opt2.TabIndex = 17
        Me.opt2.Text = "2"
        Me.opt2.UseVisualStyleBackColor = True
        '
        'opt1
        '
        Me.opt1.AutoSize = True
        Me.opt1.Checked = True
        Me.opt1.Location = New System.Drawing.Point(16, 17)
        Me.opt1.Name = "opt1"
        Me.opt1.Size = New System.Drawing.Size(32, 19)
        Me.opt1.TabIndex = 16
        Me.opt1.TabStop = True
        Me.opt1.Text = "1"
        Me.opt1.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.Location = New System.Drawing.Point(381, 203)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(85, 33)
        Me.cmdCancel.TabIndex = 25
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'grpDataBit
        '
        Me.grpDataBit.Controls.Add(Me.opt8)
        Me.grpDataBit.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpDataBit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.grpDataBit.Location = New System.Drawing.Point(261, 84)
        Me.grpDataBit.Margin = New System.Windows.Forms.Padding(2)
        Me.grpDataBit.Name = "grpDataBit"
        Me.grpDataBit.Padding = New System.Windows.Forms.Padding(2)
        Me.grpDataBit.Size = New System.Drawing.Size(205, 45)
        Me.grpDataBit.TabIndex = 26
        Me.grpDataBit.TabStop = False
        Me.grpDataBit.Text = " Data Bit "
        '
        'opt8
        '
        Me.opt8.AutoSize = True
        Me.opt8.Checked = True
        Me.opt8.Location = New System.Drawing.Point(16, 17)
        Me.opt8.Name = "opt8"
        Me.opt8.Size = New System.Drawing.Size(32, 19)
        Me.opt8.TabIndex = 17
        Me.opt8.TabStop = True
        Me.opt8.Text = "8"
        Me.opt8.UseVisualStyleBackColor = True
        '
        'frmSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(509, 271)
        Me.ControlBox = False
        Me.Controls.Add(Me.grpDataBit)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.grpStopBit)
        Me.Controls.Add(Me.grpParityBit)
        Me.Controls.Add(Me.grpBaudRate)
        Me.Controls.Add(Me.cmdOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmSettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Settings"
        Me.grpBaudRate.ResumeLayout(False)
        Me.grpBaudRate.PerformLayout()
        Me.grpParityBit.ResumeLayout(False)
        Me.grpParityBit.PerformLayout()
        Me.grpStopBit.ResumeLayout(False)
        Me.grpStopBit.PerformLayout()
        Me.grpDataBit.ResumeLayout(False)
        Me.grpDataBit.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents grpBaudRate As System.Windows.Forms.GroupBox
    Friend WithEvents opt28800 As System.Windows.Forms.RadioButton
    Friend WithEvents opt19200 As System.Windows.Forms.RadioButton
    Friend WithEvents opt14400 As System.Windows.Forms.RadioButton
    Friend WithEvents opt9600 As System.Windows.Forms.RadioButton
    Friend WithEvents opt4800 As System.Windows.Forms.RadioButton
    Friend WithEvents opt2400 As System.Windows.Forms.RadioButton
    Friend WithEvents opt1200 As System.Windows.Forms.RadioButton
    Friend WithEvents opt230400 As System.Windows.Forms.RadioButton
    Friend WithEvents opt115200 As System.Windows.Forms.RadioButton
    Friend WithEvents opt57600 As System.Windows.Forms.RadioButton
    Friend WithEvents opt38400 As System.Windows.Forms.RadioButton
    Friend WithEvents grpParityBit As System.Windows.Forms.GroupBox
    Friend WithEvents optOdd As System.Windows.Forms.RadioButton
    Friend WithEvents optEven As System.Windows.Forms.RadioButton
    Friend WithEvents optNone As System.Windows.Forms.RadioButton
    Friend WithEvents grpStopBit As System.Windows.Forms.GroupBox
    Friend WithEvents opt2 As System.Windows.Forms.RadioButton
    Friend WithEvents opt1 As System.Windows.Forms.RadioButton
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents grpDataBit As System.Windows.Forms.GroupBox
    Friend WithEvents opt8 As System.Windows.Forms.RadioButton
End Class
