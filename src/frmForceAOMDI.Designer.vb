<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmForceAOMDI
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmForceAOMDI))
        Me.lblRange = New System.Windows.Forms.Label()
        Me.txtValue = New System.Windows.Forms.TextBox()
        Me.lblValue = New System.Windows.Forms.Label()
        Me.lblData = New System.Windows.Forms.Label()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdWrite = New System.Windows.Forms.Button()
        Me.lblShowFrequency = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lblRange
        '
        Me.lblRange.AutoSize = True
        Me.lblRange.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRange.ForeColor = System.Drawing.Color.Blue
        Me.lblRange.Location = New System.Drawing.Point(31, 107)
        Me.lblRange.Name = "lblRange"
        Me.lblRange.Size = New System.Drawing.Size(165, 15)
        Me.lblRange.TabIndex = 50
        Me.lblRange.Text = "The range of value : 0 ~ 1000"
        Me.lblRange.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtValue
        '
        Me.txtValue.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValue.Location = New System.Drawing.Point(77, 51)
        Me.txtValue.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtValue.MaxLength = 4
        Me.txtValue.Name = "txtValue"
        Me.txtValue.Size = New System.Drawing.Size(66, 21)
        Me.txtValue.TabIndex = 49
        '
        'lblValue
        '
        Me.lblValue.AutoSize = True
        Me.lblValue.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValue.Location = New System.Drawing.Point(31, 54)
        Me.lblValue.Name = "lblValue"
        Me.lblValue.Size = New System.Drawing.Size(43, 15)
        Me.lblValue.TabIndex = 48
        Me.lblValue.Text = "Value :"
        '
        'lblData
        '
        Me.lblData.AutoSize = True
        Me.lblData.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblData.Location = New System.Drawing.Point(31, 22)
        Me.lblData.Name = "lblData"
        Me.lblData.Size = New System.Drawing.Size(51, 15)
        Me.lblData.TabIndex = 47
        Me.lblData.Text = "Tag : AQ"
        Me.lblData.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdCancel
        '
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.Location = New System.Drawing.Point(224, 74)
        Me.cmdCancel.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(59, 31)
        Me.cmdCancel.TabIndex = 46
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdWrite
        '
        Me.cmdWrite.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdWrite.Location = New System.Drawing.Point(224, 27)
        Me.cmdWrite.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.cmdWrite.Name = "cmdWrite"
        Me.cmdWrite.Size = New System.Drawing.Size(59, 31)
        Me.cmdWrite.TabIndex = 45
        Me.cmdWrite.Text = "Write"
        Me.cmdWrite.UseVisualStyleBackColor = True
        '
        'lblShowFrequency
        '
        Me.lblShowFrequency.AutoSize = True
        Me.lblShowFrequency.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblShowFrequency.Location = New System.Drawing.Point(31, 76)
        Me.lblShowFrequency.Name = "lblShowFrequency"
        Me.lblShowFrequency.Size = New System.Drawing.Size(169, 15)
        Me.lblShowFrequency.TabIndex = 51
        Me.lblShowFrequency.Text = "(10000.00 Hz) [0.05ms/pulse]"
        Me.lblShowFrequency.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblShowFrequency.Visible = False
        '
        'frmForceAOMDI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(328, 146)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblShowFrequency)
        Me.Controls.Add(Me.lblRange)
        Me.Controls.Add(Me.txtValue)
        Me.Controls.Add(Me.lblValue)
        Me.Controls.Add(Me.lblData)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdWrite)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "frmForceAOMDI"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Change the value of analog output"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblRange As System.Windows.Forms.Label
    Friend WithEvents txtValue As System.Windows.Forms.TextBox
    Friend WithEvents lblValue As System.Windows.Forms.Label
    Friend WithEvents lblData As System.Windows.Forms.Label
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdWrite As System.Windows.Forms.Button
    Friend WithEvents lblShowFrequency As System.Windows.Forms.Label
End Class
