''' <summary>
''' Monitor database form: frmSettings reads its previous serial setting (f_sPreSettings) and
''' writes the chosen "baud,parity,databits,stopbits" string back into cboSettings; frmMain
''' disposes it when polling all modules starts.
''' </summary>
Public Class frmDBMonitor
    Inherits System.Windows.Forms.Form

    'Communication
    Public f_sPreSettings As String

    Friend WithEvents cboSettings As System.Windows.Forms.ComboBox

    Public Sub New()
        Me.cboSettings = New System.Windows.Forms.ComboBox
        Me.SuspendLayout()
        Me.cboSettings.Location = New System.Drawing.Point(12, 12)
        Me.cboSettings.Name = "cboSettings"
        Me.cboSettings.Size = New System.Drawing.Size(160, 23)
        Me.ClientSize = New System.Drawing.Size(184, 47)
        Me.Controls.Add(Me.cboSettings)
        Me.Name = "frmDBMonitor"
        Me.ResumeLayout(False)
    End Sub

End Class
