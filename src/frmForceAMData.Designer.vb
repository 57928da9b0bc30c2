<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmForceAMData
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblRange = New System.Windows.Forms.Label()
        Me.txtValue = New System.Windows.Forms.TextBox()
        Me.lblValue = New System.Windows.Forms.Label()
        Me.lblData = New System.Windows.Forms.Label()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdWrite = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.lblRange.AutoSize = True
        Me.lblRange.ForeColor = System.Drawing.Color.Blue
        Me.lblRange.Location = New System.Drawing.Point(31, 107)
        Me.lblRange.Name = "lblRange"
        Me.lblRange.TabIndex = 4
        Me.txtValue.Location = New System.Drawing.Point(77, 51)
        Me.txtValue.MaxLength = 20
        Me.txtValue.Name = "txtValue"
        Me.txtValue.Size = New System.Drawing.Size(140, 21)
        Me.txtValue.TabIndex = 0
        Me.lblValue.AutoSize = True
        Me.lblValue.Location = New System.Drawing.Point(31, 54)
        Me.lblValue.Name = "lblValue"
        Me.lblValue.TabIndex = 3
        Me.lblData.AutoSize = True
        Me.lblData.Location = New System.Drawing.Point(31, 22)
        Me.lblData.Name = "lblData"
        Me.lblData.TabIndex = 2
        Me.cmdCancel.Location = New System.Drawing.Point(240, 74)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(59, 31)
        Me.cmdCancel.TabIndex = 5
        Me.cmdCancel.UseVisualStyleBackColor = True
        Me.cmdWrite.Location = New System.Drawing.Point(240, 27)
        Me.cmdWrite.Name = "cmdWrite"
        Me.cmdWrite.Size = New System.Drawing.Size(59, 31)
        Me.cmdWrite.TabIndex = 1
        Me.cmdWrite.UseVisualStyleBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(328, 146)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblRange)
        Me.Controls.Add(Me.txtValue)
        Me.Controls.Add(Me.lblValue)
        Me.Controls.Add(Me.lblData)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdWrite)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmForceAMData"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents lblRange As System.Windows.Forms.Label
    Friend WithEvents txtValue As System.Windows.Forms.TextBox
    Friend WithEvents lblValue As System.Windows.Forms.Label
    Friend WithEvents lblData As System.Windows.Forms.Label
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdWrite As System.Windows.Forms.Button
End Class
