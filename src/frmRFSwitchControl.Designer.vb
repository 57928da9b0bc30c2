<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRFSwitchControl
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRFSwitchControl))
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.cmdRFRestore = New System.Windows.Forms.Button()
        Me.cmdRFUpdate = New System.Windows.Forms.Button()
        Me.optClearRFValue = New System.Windows.Forms.RadioButton()
        Me.optKeepRFValue = New System.Windows.Forms.RadioButton()
        Me.Image16 = New System.Windows.Forms.ImageList(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmdRFStop = New System.Windows.Forms.Button()
        Me.cmdRFRun = New System.Windows.Forms.Button()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdExit
        '
        Me.cmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdExit.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExit.Location = New System.Drawing.Point(190, 132)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(64, 28)
        Me.cmdExit.TabIndex = 6
        Me.cmdExit.Text = "Exit"
        Me.cmdExit.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.cmdRFRestore)
        Me.GroupBox5.Controls.Add(Me.cmdRFUpdate)
        Me.GroupBox5.Controls.Add(Me.optClearRFValue)
        Me.GroupBox5.Controls.Add(Me.optKeepRFValue)
        Me.GroupBox5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(20, 25)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(255, 80)
        Me.GroupBox5.TabIndex = 40
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = " When the RF module stops "
        '
        'cmdRFRestore
        '
        Me.cmdRFRestore.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRFRestore.Location = New System.Drawing.Point(170, 16)
        Me.cmdRFRestore.Name = "cmdRFRestore"
        Me.cmdRFRestore.Size = New System.Drawing.Size(61, 27)
        Me.cmdRFRestore.TabIndex = 2
        Me.cmdRFRestore.Text = "Restore"
        Me.cmdRFRestore.UseVisualStyleBackColor = True
        '
        'cmdRFUpdate
        '
        Me.cmdRFUpdate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRFUpdate.Location = New System.Drawing.Point(170, 44)
        Me.cmdRFUpdate.Name = "cmdRFUpdate"
        Me.cmdRFUpdate.Size = New System.Drawing.Size(61, 27)
        Me.cmdRFUpdate.TabIndex = 3
        Me.cmdRFUpdate.Text = "Update"
        Me.cmdRFUpdate.UseVisualStyleBackColor = True
        '
        'optClearRFValue
        '
        Me.optClearRFValue.AutoSize = True
        Me.optClearRFValue.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optClearRFValue.Location = New System.Drawing.Point(26, 46)
        Me.optClearRFValue.Name = "optClearRFValue"
        Me.optClearRFValue.Size = New System.Drawing.Size(131, 19)
        Me.optClearRFValue.TabIndex = 1
        Me.optClearRFValue.Text = "Clear output values"
        Me.optClearRFValue.UseVisualStyleBackColor = True
        '
        'optKeepRFValue
        '
        Me.optKeepRFValue.AutoSize = True
        Me.optKeepRFValue.Checked = True
        Me.optKeepRFValue.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optKeepRFValue.Location = New System.Drawing.Point(26, 23)
        Me.optKeepRFValue.Name = "optKeepRFValue"
        Me.optKeepRFValue.Size = New System.Drawing.Size(130, 19)
        Me.optKeepRFValue.TabIndex = 0
        Me.optKeepRFValue.TabStop = True
        Me.optKeepRFValue.Text = "Keep output values"
        Me.optKeepRFValue.UseVisualStyleBackColor = True
        '
        'Image16
        '
        Me.Image16.ImageStream = CType(resources.GetObject("Image16.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.Image16.TransparentColor = System.Drawing.Color.Transparent
        Me.Image16.Images.SetKeyName(0, "Bulb_On.ico")
        Me.Image16.Images.SetKeyName(1, "Bulb_Off.ico")
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmdRFStop)
        Me.GroupBox1.Controls.Add(Me.cmdRFRun)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(292, 25)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(135, 80)
        Me.GroupBox1.TabIndex = 41
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = " LGD Run / Stop "
        '
        'cmdRFStop
        '
        Me.cmdRFStop.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRFStop.Image = CType(resources.GetObject("cmdRFStop.Image"), System.Drawing.Image)
        Me.cmdRFStop.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdRFStop.Location = New System.Drawing.Point(74, 24)
        Me.cmdRFStop.Name = "cmdRFStop"
        Me.cmdRFStop.Size = New System.Drawing.Size(42, 39)
        Me.cmdRFStop.TabIndex = 5
        Me.cmdRFStop.Text = "Stop"
        Me.cmdRFStop.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdRFStop.UseVisualStyleBackColor = True
        '
        'cmdRFRun
        '
        Me.cmdRFRun.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRFRun.Image = CType(resources.GetObject("cmdRFRun.Image"), System.Drawing.Image)
        Me.cmdRFRun.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdRFRun.Location = New System.Drawing.Point(19, 24)
        Me.cmdRFRun.Name = "cmdRFRun"
        Me.cmdRFRun.Size = New System.Drawing.Size(42, 39)
        Me.cmdRFRun.TabIndex = 4
        Me.cmdRFRun.Text = "Run"
        Me.cmdRFRun.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdRFRun.UseVisualStyleBackColor = True
        '
        'frmRFSwitchControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(449, 185)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.cmdExit)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRFSwitchControl"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Switch Control"
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdRFRestore As System.Windows.Forms.Button
    Friend WithEvents cmdRFUpdate As System.Windows.Forms.Button
    Friend WithEvents optClearRFValue As System.Windows.Forms.RadioButton
    Friend WithEvents optKeepRFValue As System.Windows.Forms.RadioButton
    Friend WithEvents Image16 As System.Windows.Forms.ImageList
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdRFStop As System.Windows.Forms.Button
    Friend WithEvents cmdRFRun As System.Windows.Forms.Button
End Class
