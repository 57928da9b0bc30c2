<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSettingAdvTimer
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSettingAdvTimer))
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
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.optPMOff = New System.Windows.Forms.RadioButton()
        Me.optAMOff = New System.Windows.Forms.RadioButton()
        Me.chkSatOff = New System.Windows.Forms.CheckBox()
        Me.chkFriOff = New System.Windows.Forms.CheckBox()
        Me.chkThuOff = New System.Windows.Forms.CheckBox()
        Me.chkWedOff = New System.Windows.Forms.CheckBox()
        Me.chkTueOff = New System.Windows.Forms.CheckBox()
        Me.chkSunOff = New System.Windows.Forms.CheckBox()
        Me.chkMonOff = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtMinOff = New System.Windows.Forms.TextBox()
        Me.txtHourOff = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdOK
        '
        Me.cmdOK.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.Location = New System.Drawing.Point(108, 277)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(68, 32)
        Me.cmdOK.TabIndex = 2
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.Location = New System.Drawing.Point(273, 277)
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
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.optPMOff)
        Me.GroupBox3.Controls.Add(Me.optAMOff)
        Me.GroupBox3.Controls.Add(Me.chkSatOff)
        Me.GroupBox3.Controls.Add(Me.chkFriOff)
        Me.GroupBox3.Controls.Add(Me.chkThuOff)
        Me.GroupBox3.Controls.Add(Me.chkWedOff)
        Me.GroupBox3.Controls.Add(Me.chkTueOff)
        Me.GroupBox3.Controls.Add(Me.chkSunOff)
        Me.GroupBox3.Controls.Add(Me.chkMonOff)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.txtMinOff)
        Me.GroupBox3.Controls.Add(Me.txtHourOff)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(21, 148)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(409, 107)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = " Off "
        '
        'optPMOff
        '
        Me.optPMOff.AutoSize = True
        Me.optPMOff.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPMOff.Location = New System.Drawing.Point(245, 67)
        Me.optPMOff.Name = "optPMOff"
        Me.optPMOff.Size = New System.Drawing.Size(42, 19)
        Me.optPMOff.TabIndex = 3
        Me.optPMOff.Text = "PM"
        Me.optPMOff.UseVisualStyleBackColor = True
        '
        'optAMOff
        '
        Me.optAMOff.AutoSize = True
        Me.optAMOff.Checked = True
        Me.optAMOff.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optAMOff.Location = New System.Drawing.Point(188, 67)
        Me.optAMOff.Name = "optAMOff"
        Me.optAMOff.Size = New System.Drawing.Size(41, 19)
        Me.optAMOff.TabIndex = 2
        Me.optAMOff.TabStop = True
        Me.optAMOff.Text = "AM"
        Me.optAMOff.UseVisualStyleBackColor = True
        '
        'chkSatOff
        '
        Me.chkSatOff.AutoSize = True
        Me.chkSatOff.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSatOff.Location = New System.Drawing.Point(344, 29)
        Me.chkSatOff.Name = "chkSatOff"
        Me.chkSatOff.Size = New System.Drawing.Size(44, 19)
        Me.chkSatOff.TabIndex = 10
        Me.chkSatOff.Text = "Sat"
        Me.chkSatOff.UseVisualStyleBackColor = True
        '
        'chkFriOff
        '
        Me.chkFriOff.AutoSize = True
        Me.chkFriOff.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFriOff.Location = New System.Drawing.Point(298, 29)
        Me.chkFriOff.Name = "chkFriOff"
        Me.chkFriOff.Size = New System.Drawing.Size(40, 19)
        Me.chkFriOff.TabIndex = 9
        Me.chkFriOff.Text = "Fri"
        Me.chkFriOff.UseVisualStyleBackColor = True
        '
        'chkThuOff
        '
        Me.chkThuOff.AutoSize = True
        Me.chkThuOff.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkThuOff.Location = New System.Drawing.Point(245, 29)
        Me.chkThuOff.Name = "chkThuOff"
        Me.chkThuOff.Size = New System.Drawing.Size(47, 19)
        Me.chkThuOff.TabIndex = 8
        Me.chkThuOff.Text = "Thu"
        Me.chkThuOff.UseVisualStyleBackColor = True
        '
        'chkWedOff
        '
        Me.chkWedOff.AutoSize = True
        Me.chkWedOff.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkWedOff.Location = New System.Drawing.Point(188, 29)
        Me.chkWedOff.Name = "chkWedOff"
        Me.chkWedOff.Size = New System.Drawing.Size(51, 19)
        Me.chkWedOff.TabIndex = 7
        Me.chkWedOff.Text = "Wed"
        Me.chkWedOff.UseVisualStyleBackColor = True
        '
        'chkTueOff
        '
        Me.chkTueOff.AutoSize = True
        Me.chkTueOff.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTueOff.Location = New System.Drawing.Point(135, 29)
        Me.chkTueOff.Name = "chkTueOff"
        Me.chkTueOff.Size = New System.Drawing.Size(47, 19)
        Me.chkTueOff.TabIndex = 6
        Me.chkTueOff.Text = "Tue"
        Me.chkTueOff.UseVisualStyleBackColor = True
        '
        'chkSunOff
        '
        Me.chkSunOff.AutoSize = True
        Me.chkSunOff.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSunOff.Location = New System.Drawing.Point(26, 29)
        Me.chkSunOff.Name = "chkSunOff"
        Me.chkSunOff.Size = New System.Drawing.Size(48, 19)
        Me.chkSunOff.TabIndex = 4
        Me.chkSunOff.Text = "Sun"
        Me.chkSunOff.UseVisualStyleBackColor = True
        '
        'chkMonOff
        '
        Me.chkMonOff.AutoSize = True
        Me.chkMonOff.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMonOff.Location = New System.Drawing.Point(80, 29)
        Me.chkMonOff.Name = "chkMonOff"
        Me.chkMonOff.Size = New System.Drawing.Size(49, 19)
        Me.chkMonOff.TabIndex = 5
        Me.chkMonOff.Text = "Mon"
        Me.chkMonOff.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(114, 67)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(10, 15)
        Me.Label7.TabIndex = 19
        Me.Label7.Text = ":"
        '
        'txtMinOff
        '
        Me.txtMinOff.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMinOff.Location = New System.Drawing.Point(130, 64)
        Me.txtMinOff.MaxLength = 2
        Me.txtMinOff.Name = "txtMinOff"
        Me.txtMinOff.Size = New System.Drawing.Size(33, 21)
        Me.txtMinOff.TabIndex = 1
        Me.txtMinOff.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtHourOff
        '
        Me.txtHourOff.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHourOff.Location = New System.Drawing.Point(75, 64)
        Me.txtHourOff.MaxLength = 2
        Me.txtHourOff.Name = "txtHourOff"
        Me.txtHourOff.Size = New System.Drawing.Size(33, 21)
        Me.txtHourOff.TabIndex = 0
        Me.txtHourOff.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(32, 67)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 15)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "Time"
        '
        'frmSettingAdvTimer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(455, 332)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmSettingAdvTimer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Advanced Timer Settings"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtMinOn As System.Windows.Forms.TextBox
    Friend WithEvents txtHourOn As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtMinOff As System.Windows.Forms.TextBox
    Friend WithEvents txtHourOff As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkSatOn As System.Windows.Forms.CheckBox
    Friend WithEvents chkFriOn As System.Windows.Forms.CheckBox
    Friend WithEvents chkThuOn As System.Windows.Forms.CheckBox
    Friend WithEvents chkWedOn As System.Windows.Forms.CheckBox
    Friend WithEvents chkTueOn As System.Windows.Forms.CheckBox
    Friend WithEvents chkSunOn As System.Windows.Forms.CheckBox
    Friend WithEvents chkMonOn As System.Windows.Forms.CheckBox
    Friend WithEvents chkSatOff As System.Windows.Forms.CheckBox
    Friend WithEvents chkFriOff As System.Windows.Forms.CheckBox
    Friend WithEvents chkThuOff As System.Windows.Forms.CheckBox
    Friend WithEvents chkWedOff As System.Windows.Forms.CheckBox
    Friend WithEvents chkTueOff As System.Windows.Forms.CheckBox
    Friend WithEvents chkSunOff As System.Windows.Forms.CheckBox
    Friend WithEvents chkMonOff As System.Windows.Forms.CheckBox
    Friend WithEvents optPMOn As System.Windows.Forms.RadioButton
    Friend WithEvents optAMOn As System.Windows.Forms.RadioButton
    Friend WithEvents optPMOff As System.Windows.Forms.RadioButton
    Friend WithEvents optAMOff As System.Windows.Forms.RadioButton
End Class
