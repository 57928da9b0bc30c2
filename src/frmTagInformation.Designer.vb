<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTagInformation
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTagInformation))
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.lblTag = New System.Windows.Forms.Label
        Me.lblAlias = New System.Windows.Forms.Label
        Me.txtTag = New System.Windows.Forms.TextBox
        Me.txtAlias = New System.Windows.Forms.TextBox
        Me.txtAddress = New System.Windows.Forms.TextBox
        Me.lblAddress = New System.Windows.Forms.Label
        Me.cmdExit = New System.Windows.Forms.Button
        Me.cmdUpdate = New System.Windows.Forms.Button
        Me.txtSub = New System.Windows.Forms.TextBox
        Me.txtMain = New System.Windows.Forms.TextBox
        Me.lblSub = New System.Windows.Forms.Label
        Me.lblMain = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'cmdCancel
        '
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.Location = New System.Drawing.Point(166, 193)
        Me.cmdCancel.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(55, 28)
        Me.cmdCancel.TabIndex = 2
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        Me.cmdCancel.Visible = False
        '
        'lblTag
        '
        Me.lblTag.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTag.Location = New System.Drawing.Point(108, 86)
        Me.lblTag.Name = "lblTag"
        Me.lblTag.Size = New System.Drawing.Size(40, 15)
        Me.lblTag.TabIndex = 29
        Me.lblTag.Text = "Tag"
        Me.lblTag.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAlias
        '
        Me.lblAlias.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlias.Location = New System.Drawing.Point(108, 119)
        Me.lblAlias.Name = "lblAlias"
        Me.lblAlias.Size = New System.Drawing.Size(40, 15)
        Me.lblAlias.TabIndex = 32
        Me.lblAlias.Text = "Alias"
        Me.lblAlias.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTag
        '
        Me.txtTag.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTag.Location = New System.Drawing.Point(150, 83)
        Me.txtTag.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtTag.Name = "txtTag"
        Me.txtTag.ReadOnly = True
        Me.txtTag.Size = New System.Drawing.Size(174, 21)
        Me.txtTag.TabIndex = 33
        '
        'txtAlias
        '
        Me.txtAlias.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAlias.Location = New System.Drawing.Point(150, 116)
        Me.txtAlias.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtAlias.Name = "txtAlias"
        Me.txtAlias.ReadOnly = True
        Me.txtAlias.Size = New System.Drawing.Size(174, 21)
        Me.txtAlias.TabIndex = 34
        '
        'txtAddress
        '
        Me.txtAddress.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress.Location = New System.Drawing.Point(150, 149)
        Me.txtAddress.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.ReadOnly = True
        Me.txtAddress.Size = New System.Drawing.Size(174, 21)
        Me.txtAddress.TabIndex = 38
        '
        'lblAddress
        '
        Me.lblAddress.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAddress.Location = New System.Drawing.Point(95, 152)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Size = New System.Drawing.Size(53, 15)
        Me.lblAddress.TabIndex = 37
        Me.lblAddress.Text = "Address"
        Me.lblAddress.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdExit
        '
        Me.cmdExit.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExit.Location = New System.Drawing.Point(245, 193)
        Me.cmdExit.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(55, 28)
        Me.cmdExit.TabIndex = 0
        Me.cmdExit.Text = "Exit"
        Me.cmdExit.UseVisualStyleBackColor = True
        '
        'cmdUpdate
        '
        Me.cmdUpdate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUpdate.Location = New System.Drawing.Point(87, 193)
        Me.cmdUpdate.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.cmdUpdate.Name = "cmdUpdate"
        Me.cmdUpdate.Size = New System.Drawing.Size(55, 28)
        Me.cmdUpdate.TabIndex = 1
        Me.cmdUpdate.Text = "Update"
        Me.cmdUpdate.UseVisualStyleBackColor = True
        Me.cmdUpdate.Visible = False
        '
        'txtSub
        '
        Me.txtSub.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSub.Location = New System.Drawing.Point(150, 50)
        Me.txtSub.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtSub.Name = "txtSub"
        Me.txtSub.ReadOnly = True
        Me.txtSub.Size = New System.Drawing.Size(174, 21)
        Me.txtSub.TabIndex = 42
        '
        'txtMain
        '
        Me.txtMain.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMain.Location = New System.Drawing.Point(150, 17)
        Me.txtMain.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtMain.Name = "txtMain"
        Me.txtMain.ReadOnly = True
        Me.txtMain.Size = New System.Drawing.Size(174, 21)
        Me.txtMain.TabIndex = 41
        '
        'lblSub
        '
        Me.lblSub.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSub.Location = New System.Drawing.Point(31, 53)
        Me.lblSub.Name = "lblSub"
        Me.lblSub.Size = New System.Drawing.Size(117, 15)
        Me.lblSub.TabIndex = 40
        Me.lblSub.Text = "Secondary Category"
        Me.lblSub.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMain
        '
        Me.lblMain.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMain.Location = New System.Drawing.Point(47, 20)
        Me.lblMain.Name = "lblMain"
        Me.lblMain.Size = New System.Drawing.Size(101, 15)
        Me.lblMain.TabIndex = 39
        Me.lblMain.Text = "Primary Category"
        Me.lblMain.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmTagInformation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(386, 245)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtSub)
        Me.Controls.Add(Me.txtMain)
        Me.Controls.Add(Me.lblSub)
        Me.Controls.Add(Me.lblMain)
        Me.Controls.Add(Me.cmdUpdate)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.txtAddress)
        Me.Controls.Add(Me.lblAddress)
        Me.Controls.Add(Me.txtAlias)
        Me.Controls.Add(Me.txtTag)
        Me.Controls.Add(Me.lblAlias)
        Me.Controls.Add(Me.lblTag)
        Me.Controls.Add(Me.cmdCancel)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "frmTagInformation"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "More Information of Tag"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents lblTag As System.Windows.Forms.Label
    Friend WithEvents lblAlias As System.Windows.Forms.Label
    Friend WithEvents txtTag As System.Windows.Forms.TextBox
    Friend WithEvents txtAlias As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents lblAddress As System.Windows.Forms.Label
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents cmdUpdate As System.Windows.Forms.Button
    Friend WithEvents txtSub As System.Windows.Forms.TextBox
    Friend WithEvents txtMain As System.Windows.Forms.TextBox
    Friend WithEvents lblSub As System.Windows.Forms.Label
    Friend WithEvents lblMain As System.Windows.Forms.Label
End Class
