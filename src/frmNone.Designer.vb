<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNone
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNone))
        Me.picNone = New System.Windows.Forms.Panel
        Me.lblMessage = New System.Windows.Forms.Label
        Me.picNone.SuspendLayout()
        Me.SuspendLayout()
        '
        'picNone
        '
        Me.picNone.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picNone.Controls.Add(Me.lblMessage)
        Me.picNone.Location = New System.Drawing.Point(3, 5)
        Me.picNone.Margin = New System.Windows.Forms.Padding(2)
        Me.picNone.Name = "picNone"
        Me.picNone.Size = New System.Drawing.Size(740, 585)
        Me.picNone.TabIndex = 18
        '
        'lblMessage
        '
        Me.lblMessage.AutoSize = True
        Me.lblMessage.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessage.Location = New System.Drawing.Point(34, 32)
        Me.lblMessage.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(315, 15)
        Me.lblMessage.TabIndex = 13
        Me.lblMessage.Text = "Automation Utility does not support the selected module."
        '
        'frmNone
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(753, 600)
        Me.ControlBox = False
        Me.Controls.Add(Me.picNone)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(200, -25)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNone"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.picNone.ResumeLayout(False)
        Me.picNone.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents picNone As System.Windows.Forms.Panel
    Friend WithEvents lblMessage As System.Windows.Forms.Label
End Class
