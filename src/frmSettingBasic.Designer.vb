<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSettingBasic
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSettingBasic))
        Me.cmdOK = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.grpTimer = New System.Windows.Forms.GroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtMinOff = New System.Windows.Forms.TextBox
        Me.txtHourOff = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtMinOn = New System.Windows.Forms.TextBox
        Me.txtHourOn = New System.Windows.Forms.TextBox
        Me.grpCycle = New System.Windows.Forms.GroupBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtDurationMinOff = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtDurationMinOn = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtDurationHourOff = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtDurationHourOn = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtMinTo = New System.Windows.Forms.TextBox
        Me.txtHourTo = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtMinFrom = New System.Windows.Forms.TextBox
        Me.txtHourFrom = New System.Windows.Forms.TextBox
        Me.grpType = New System.Windows.Forms.GroupBox
        Me.optCycle = New System.Windows.Forms.RadioButton
        Me.optTimer = New System.Windows.Forms.RadioButton
        Me.grpTimer.SuspendLayout()
        Me.grpCycle.SuspendLayout()
        Me.grpType.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdOK
        '
        Me.cmdOK.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.Location = New System.Drawing.Point(430, 23)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(68, 32)
        Me.cmdOK.TabIndex = 3
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.Location = New System.Drawing.Point(430, 76)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(68, 32)
        Me.cmdCancel.TabIndex = 4
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'grpTimer
        '
        Me.grpTimer.Controls.Add(Me.Label3)
        Me.grpTimer.Controls.Add(Me.Label7)
        Me.grpTimer.Controls.Add(Me.txtMinOff)
        Me.grpTimer.Controls.Add(Me.txtHourOff)
        Me.grpTimer.Controls.Add(Me.Label4)
        Me.grpTimer.Controls.Add(Me.Label2)
        Me.grpTimer.Controls.Add(Me.txtMinOn)
        Me.grpTimer.Controls.Add(Me.txtHourOn)
        Me.grpTimer.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpTimer.Location = New System.Drawing.Point(26, 82)
        Me.grpTimer.Name = "grpTimer"
        Me.grpTimer.Size = New System.Drawing.Size(166, 99)
        Me.grpTimer.TabIndex = 0
        Me.grpTimer.TabStop = False
        Me.grpTimer.Text = " Timer "
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(34, 63)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(22, 15)
        Me.Label3.TabIndex = 23
        Me.Label3.Text = "Off"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(86, 63)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(10, 15)
        Me.Label7.TabIndex = 22
        Me.Label7.Text = ":"
        '
        'txtMinOff
        '
        Me.txtMinOff.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMinOff.Location = New System.Drawing.Point(98, 60)
        Me.txtMinOff.MaxLength = 2
        Me.txtMinOff.Name = "txtMinOff"
        Me.txtMinOff.Size = New System.Drawing.Size(24, 21)
        Me.txtMinOff.TabIndex = 3
        Me.txtMinOff.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtHourOff
        '
        Me.txtHourOff.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHourOff.Location = New System.Drawing.Point(60, 60)
        Me.txtHourOff.MaxLength = 2
        Me.txtHourOff.Name = "txtHourOff"
        Me.txtHourOff.Size = New System.Drawing.Size(24, 21)
        Me.txtHourOff.TabIndex = 2
        Me.txtHourOff.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(33, 29)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(23, 15)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "On"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(86, 29)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(10, 15)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = ":"
        '
        'txtMinOn
        '
        Me.txtMinOn.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMinOn.Location = New System.Drawing.Point(98, 26)
        Me.txtMinOn.MaxLength = 2
        Me.txtMinOn.Name = "txtMinOn"
        Me.txtMinOn.Size = New System.Drawing.Size(24, 21)
        Me.txtMinOn.TabIndex = 1
        Me.txtMinOn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtHourOn
        '
        Me.txtHourOn.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHourOn.Location = New System.Drawing.Point(60, 26)
        Me.txtHourOn.MaxLength = 2
        Me.txtHourOn.Name = "txtHourOn"
        Me.txtHourOn.Size = New System.Drawing.Size(24, 21)
        Me.txtHourOn.TabIndex = 0
        Me.txtHourOn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'grpCycle
        '
        Me.grpCycle.Controls.Add(Me.Label11)
        Me.grpCycle.Controls.Add(Me.txtDurationMinOff)
        Me.grpCycle.Controls.Add(Me.Label12)
        Me.grpCycle.Controls.Add(Me.txtDurationMinOn)
        Me.grpCycle.Controls.Add(Me.Label10)
        Me.grpCycle.Controls.Add(Me.txtDurationHourOff)
        Me.grpCycle.Controls.Add(Me.Label9)
        Me.grpCycle.Controls.Add(Me.txtDurationHourOn)
        Me.grpCycle.Controls.Add(Me.Label1)
        Me.grpCycle.Controls.Add(Me.Label5)
        Me.grpCycle.Controls.Add(Me.txtMinTo)
        Me.grpCycle.Controls.Add(Me.txtHourTo)
        Me.grpCycle.Controls.Add(Me.Label6)
        Me.grpCycle.Controls.Add(Me.Label8)
        Me.grpCycle.Controls.Add(Me.txtMinFrom)
        Me.grpCycle.Controls.Add(Me.txtHourFrom)
        Me.grpCycle.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpCycle.Location = New System.Drawing.Point(208, 14)
        Me.grpCycle.Name = "grpCycle"
        Me.grpCycle.Size = New System.Drawing.Size(197, 167)
        Me.grpCycle.TabIndex = 1
        Me.grpCycle.TabStop = False
        Me.grpCycle.Text = " Cycle "
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(132, 127)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(10, 15)
        Me.Label11.TabIndex = 39
        Me.Label11.Text = ":"
        '
        'txtDurationMinOff
        '
        Me.txtDurationMinOff.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDurationMinOff.Location = New System.Drawing.Point(144, 124)
        Me.txtDurationMinOff.MaxLength = 2
        Me.txtDurationMinOff.Name = "txtDurationMinOff"
        Me.txtDurationMinOff.Size = New System.Drawing.Size(24, 21)
        Me.txtDurationMinOff.TabIndex = 7
        Me.txtDurationMinOff.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(132, 94)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(10, 15)
        Me.Label12.TabIndex = 38
        Me.Label12.Text = ":"
        '
        'txtDurationMinOn
        '
        Me.txtDurationMinOn.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDurationMinOn.Location = New System.Drawing.Point(144, 91)
        Me.txtDurationMinOn.MaxLength = 2
        Me.txtDurationMinOn.Name = "txtDurationMinOn"
        Me.txtDurationMinOn.Size = New System.Drawing.Size(24, 21)
        Me.txtDurationMinOn.TabIndex = 5
        Me.txtDurationMinOn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(22, 127)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(80, 15)
        Me.Label10.TabIndex = 35
        Me.Label10.Text = "Duration (Off)"
        '
        'txtDurationHourOff
        '
        Me.txtDurationHourOff.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDurationHourOff.Location = New System.Drawing.Point(106, 124)
        Me.txtDurationHourOff.MaxLength = 2
        Me.txtDurationHourOff.Name = "txtDurationHourOff"
        Me.txtDurationHourOff.Size = New System.Drawing.Size(24, 21)
        Me.txtDurationHourOff.TabIndex = 6
        Me.txtDurationHourOff.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(21, 94)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(81, 15)
        Me.Label9.TabIndex = 33
        Me.Label9.Text = "Duration (On)"
        '
        'txtDurationHourOn
        '
        Me.txtDurationHourOn.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDurationHourOn.Location = New System.Drawing.Point(106, 91)
        Me.txtDurationHourOn.MaxLength = 2
        Me.txtDurationHourOn.Name = "txtDurationHourOn"
        Me.txtDurationHourOn.Size = New System.Drawing.Size(24, 21)
        Me.txtDurationHourOn.TabIndex = 4
        Me.txtDurationHourOn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(70, 61)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(32, 15)
        Me.Label1.TabIndex = 31
        Me.Label1.Text = "Stop"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(132, 61)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(10, 15)
        Me.Label5.TabIndex = 30
        Me.Label5.Text = ":"
        '
        'txtMinTo
        '
        Me.txtMinTo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMinTo.Location = New System.Drawing.Point(144, 58)
        Me.txtMinTo.MaxLength = 2
        Me.txtMinTo.Name = "txtMinTo"
        Me.txtMinTo.Size = New System.Drawing.Size(24, 21)
        Me.txtMinTo.TabIndex = 3
        Me.txtMinTo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtHourTo
        '
        Me.txtHourTo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHourTo.Location = New System.Drawing.Point(106, 58)
        Me.txtHourTo.MaxLength = 2
        Me.txtHourTo.Name = "txtHourTo"
        Me.txtHourTo.Size = New System.Drawing.Size(24, 21)
        Me.txtHourTo.TabIndex = 2
        Me.txtHourTo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(70, 28)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(32, 15)
        Me.Label6.TabIndex = 27
        Me.Label6.Text = "Start"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(132, 28)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(10, 15)
        Me.Label8.TabIndex = 26
        Me.Label8.Text = ":"
        '
        'txtMinFrom
        '
        Me.txtMinFrom.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMinFrom.Location = New System.Drawing.Point(144, 25)
        Me.txtMinFrom.MaxLength = 2
        Me.txtMinFrom.Name = "txtMinFrom"
        Me.txtMinFrom.Size = New System.Drawing.Size(24, 21)
        Me.txtMinFrom.TabIndex = 1
        Me.txtMinFrom.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtHourFrom
        '
        Me.txtHourFrom.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHourFrom.Location = New System.Drawing.Point(106, 25)
        Me.txtHourFrom.MaxLength = 2
        Me.txtHourFrom.Name = "txtHourFrom"
        Me.txtHourFrom.Size = New System.Drawing.Size(24, 21)
        Me.txtHourFrom.TabIndex = 0
        Me.txtHourFrom.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'grpType
        '
        Me.grpType.Controls.Add(Me.optCycle)
        Me.grpType.Controls.Add(Me.optTimer)
        Me.grpType.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpType.Location = New System.Drawing.Point(26, 14)
        Me.grpType.Name = "grpType"
        Me.grpType.Size = New System.Drawing.Size(166, 59)
        Me.grpType.TabIndex = 2
        Me.grpType.TabStop = False
        Me.grpType.Text = " Type "
        '
        'optCycle
        '
        Me.optCycle.AutoSize = True
        Me.optCycle.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optCycle.Location = New System.Drawing.Point(93, 24)
        Me.optCycle.Name = "optCycle"
        Me.optCycle.Size = New System.Drawing.Size(55, 19)
        Me.optCycle.TabIndex = 1
        Me.optCycle.Text = "Cycle"
        Me.optCycle.UseVisualStyleBackColor = True
        '
        'optTimer
        '
        Me.optTimer.AutoSize = True
        Me.optTimer.Checked = True
        Me.optTimer.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optTimer.Location = New System.Drawing.Point(20, 24)
        Me.optTimer.Name = "optTimer"
        Me.optTimer.Size = New System.Drawing.Size(57, 19)
        Me.optTimer.TabIndex = 0
        Me.optTimer.TabStop = True
        Me.optTimer.Text = "Timer"
        Me.optTimer.UseVisualStyleBackColor = True
        '
        'frmSettingBasic
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(523, 202)
        Me.ControlBox = False
        Me.Controls.Add(Me.grpType)
        Me.Controls.Add(Me.grpCycle)
        Me.Controls.Add(Me.grpTimer)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmSettingBasic"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Basic Settings"
        Me.grpTimer.ResumeLayout(False)
        Me.grpTimer.PerformLayout()
        Me.grpCycle.ResumeLayout(False)
        Me.grpCycle.PerformLayout()
        Me.grpType.ResumeLayout(False)
        Me.grpType.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents grpTimer As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtMinOn As System.Windows.Forms.TextBox
    Friend WithEvents txtHourOn As System.Windows.Forms.TextBox
    Friend WithEvents grpCycle As System.Windows.Forms.GroupBox
    Friend WithEvents grpType As System.Windows.Forms.GroupBox
    Friend WithEvents optCycle As System.Windows.Forms.RadioButton
    Friend WithEvents optTimer As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtMinOff As System.Windows.Forms.TextBox
    Friend WithEvents txtHourOff As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtMinTo As System.Windows.Forms.TextBox
    Friend WithEvents txtHourTo As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtMinFrom As System.Windows.Forms.TextBox
    Friend WithEvents txtHourFrom As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtDurationHourOff As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtDurationHourOn As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtDurationMinOff As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtDurationMinOn As System.Windows.Forms.TextBox
End Class
