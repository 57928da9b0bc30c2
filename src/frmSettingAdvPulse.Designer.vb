<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSettingAdvPulse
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
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.optPMOn = New System.Windows.Forms.RadioButton()
        Me.optAMOn = New System.Windows.Forms.RadioButton()
        Me.chkSatOn = New System.Windows.Forms.CheckBox()
        Me.chkFriOn = New System.Windows.Forms.CheckBox()
        Me.chkThuOn = New System.Windows.Forms.CheckBox()
        Me.chkWedOn = New System.Windows.Forms.CheckBox()
        Me.chkTueOn = New System.Windows.Forms.CheckBox()
        Me.chkSunOn = New System.Windows.Forms.CheckBox()
        Me.chkMonOn = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtMinOn = New System.Windows.Forms.TextBox()
        Me.txtHourOn = New System.Windows.Forms.TextBox()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdOK
        '
        Me.cmdOK.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.Location = New System.Drawing.Point(108, 151)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(68, 32)
        Me.cmdOK.TabIndex = 2
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.Location = New System.Drawing.Point(273, 151)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(68, 32)
        Me.cmdCancel.TabIndex = 3
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.optPMOn)
        Me.GroupBox2.Controls.Add(Me.optAMOn)
        Me.GroupBox2.Controls.Add(Me.chkSatOn)
        Me.GroupBox2.Controls.Add(Me.chkFriOn)
        Me.GroupBox2.Controls.Add(Me.chkThuOn)
        Me.GroupBox2.Controls.Add(Me.chkWedOn)
        Me.GroupBox2.Controls.Add(Me.chkTueOn)
        Me.GroupBox2.Controls.Add(Me.chkSunOn)
        Me.GroupBox2.Controls.Add(Me.chkMonOn)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.txtMinOn)
        Me.GroupBox2.Controls.Add(Me.txtHourOn)
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(21, 22)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(409, 107)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = " On "
        '
        'optPMOn
        '
        Me.optPMOn.AutoSize = True
        Me.optPMOn.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPMOn.Location = New System.Drawing.Point(245, 67)
        Me.optPMOn.Name = "optPMOn"
        Me.optPMOn.Size = New System.Drawing.Size(42, 19)
        Me.optPMOn.TabIndex = 3
        Me.optPMOn.Text = "PM"
        Me.optPMOn.UseVisualStyleBackColor = True
        '
        'optAMOn
        '
        Me.optAMOn.AutoSize = True
        Me.optAMOn.Checked = True
        Me.optAMOn.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optAMOn.Location = New System.Drawing.Point(188, 67)
        Me.optAMOn.Name = "optAMOn"
        Me.optAMOn.Size = New System.Drawing.Size(41, 19)
        Me.optAMOn.TabIndex = 2
        Me.optAMOn.TabStop = True
        Me.optAMOn.Text = "AM"
        Me.optAMOn.UseVisualStyleBackColor = True
        '
        'chkSatOn
        '
        Me.chkSatOn.AutoSize = True
        Me.chkSatOn.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSatOn.Location = New System.Drawing.Point(344, 29)
        Me.chkSatOn.Name = "chkSatOn"
        Me.chkSatOn.Size = New System.Drawing.Size(44, 19)
        Me.chkSatOn.TabIndex = 10
        Me.chkSatOn.Text = "Sat"
        Me.chkSatOn.UseVisualStyleBackColor = True
        '
        'chkFriOn
        '
        Me.chkFriOn.AutoSize = True
        Me.chkFriOn.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFriOn.Location = New System.Drawing.Point(298, 29)
        Me.chkFriOn.Name = "chkFriOn"
        Me.chkFriOn.Size = New System.Drawing.Size(40, 19)
        Me.chkFriOn.TabIndex = 9
        Me.chkFriOn.Text = "Fri"
        Me.chkFriOn.UseVisualStyleBackColor = True
        '
        'chkThuOn
        '
        Me.chkThuOn.AutoSize = True
        Me.chkThuOn.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkThuOn.Location = New System.Drawing.Point(245, 29)
        Me.chkThuOn.Name = "chkThuOn"
        Me.chkThuOn.Size = New System.Drawing.Size(47, 19)
        Me.chkThuOn.TabIndex = 8
        Me.chkThuOn.Text = "Thu"
        Me.chkThuOn.UseVisualStyleBackColor = True
        '
        'chkWedOn
        '
        Me.chkWedOn.AutoSize = True
        Me.chkWedOn.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkWedOn.Location = New System.Drawing.Point(188, 29)
        Me.chkWedOn.Name = "chkWedOn"
        Me.chkWedOn.Size = New System.Drawing.Size(51, 19)
        Me.chkWedOn.TabIndex = 7
        Me.chkWedOn.Text = "Wed"
        Me.chkWedOn.UseVisualStyleBackColor = True
        '
        'chkTueOn
        '
        Me.chkTueOn.AutoSize = True
        Me.chkTueOn.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTueOn.Location = New System.Drawing.Point(135, 29)
        Me.chkTueOn.Name = "chkTueOn"
        Me.chkTueOn.Size = New System.Drawing.Size(47, 19)
        Me.chkTueOn.TabIndex = 6
        Me.chkTueOn.Text = "Tue"
        Me.chkTueOn.UseVisualStyleBackColor = True
        '
        'chkSunOn
        '
        Me.chkSunOn.AutoSize = True
        Me.chkSunOn.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSunOn.Location = New System.Drawing.Point(26, 29)
        Me.chkSunOn.Name = "chkSunOn"
        Me.chkSunOn.Size = New System.Drawing.Size(48, 19)
        Me.chkSunOn.TabIndex = 4
        Me.chkSunOn.Text = "Sun"
        Me.chkSunOn.UseVisualStyleBackColor = True
        '
        'chkMonOn
        '
        Me.chkMonOn.AutoSize = True
        Me.chkMonOn.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMonOn.Location = New System.Drawing.Point(80, 29)
        Me.chkMonOn.Name = "chkMonOn"
        Me.chkMonOn.Size = New System.Drawing.Size(49, 19)
        Me.chkMonOn.TabIndex = 5
        Me.chkMonOn.Text = "Mon"
        Me.chkMonOn.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(32, 67)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(35, 15)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "Time"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(114, 67)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(10, 15)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = ":"
        '
        'txtMinOn
        '
        Me.txtMinOn.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMinOn.Location = New System.Drawing.Point(130, 64)
        Me.txtMinOn.MaxLength = 2
        Me.txtMinOn.Name = "txtMinOn"
        Me.txtMinOn.Size = New System.Drawing.Size(33, 21)
        Me.txtMinOn.TabIndex = 1
        Me.txtMinOn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtHourOn
        '
        Me.txtHourOn.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHourOn.Location = New System.Drawing.Point(75, 64)
        Me.txtHourOn.MaxLength = 2
        Me.txtHourOn.Name = "txtHourOn"
        Me.txtHourOn.Size = New System.Drawing.Size(33, 21)
        Me.txtHourOn.TabIndex = 0
        Me.txtHourOn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'frmSettingAdvPulse
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(455, 206)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.Name = "frmSettingAdvPulse"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Advanced Pulse Settings"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtMinOn As System.Windows.Forms.TextBox
    Friend WithEvents txtHourOn As System.Windows.Forms.TextBox
    Friend WithEvents chkSatOn As System.Windows.Forms.CheckBox
    Friend WithEvents chkFriOn As System.Windows.Forms.CheckBox
    Friend WithEvents chkThuOn As System.Windows.Forms.CheckBox
    Friend WithEvents chkWedOn As System.Windows.Forms.CheckBox
    Friend WithEvents chkTueOn As System.Windows.Forms.CheckBox
    Friend WithEvents chkSunOn As System.Windows.Forms.CheckBox
    Friend WithEvents chkMonOn As System.Windows.Forms.CheckBox
    Friend WithEvents optPMOn As System.Windows.Forms.RadioButton
    Friend WithEvents optAMOn As System.Windows.Forms.RadioButton
End Class
