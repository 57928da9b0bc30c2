<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInfo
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
        Me.picInfo = New System.Windows.Forms.Panel
        Me.lblInfo = New System.Windows.Forms.Label
        Me.picInfo.SuspendLayout()
        Me.SuspendLayout()
        Me.picInfo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picInfo.Controls.Add(Me.lblInfo)
        Me.picInfo.Location = New System.Drawing.Point(3, 5)
        Me.picInfo.Name = "picInfo"
        Me.picInfo.Size = New System.Drawing.Size(740, 585)
        Me.picInfo.TabIndex = 0
        Me.lblInfo.AutoSize = True
        Me.lblInfo.Location = New System.Drawing.Point(30, 45)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.TabIndex = 0
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(753, 600)
        Me.ControlBox = False
        Me.Controls.Add(Me.picInfo)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmInfo"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.picInfo.ResumeLayout(False)
        Me.picInfo.PerformLayout()
        Me.ResumeLayout(False)
    End Sub
    Friend WithEvents picInfo As System.Windows.Forms.Panel
    Friend WithEvents lblInfo As System.Windows.Forms.Label
End Class
