Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTree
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
        Me.components = New System.ComponentModel.Container
        Dim TreeNode1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Ports")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTree))
        Me.TreeView1 = New System.Windows.Forms.TreeView
        Me.Image21_New = New System.Windows.Forms.ImageList(Me.components)
        Me.Image21 = New System.Windows.Forms.ImageList(Me.components)
        Me.SuspendLayout()
        '
        'TreeView1
        '
        Me.TreeView1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TreeView1.ImageIndex = 0
        Me.TreeView1.ImageList = Me.Image21_New
        Me.TreeView1.Location = New System.Drawing.Point(5, 5)
        Me.TreeView1.Margin = New System.Windows.Forms.Padding(2)
        Me.TreeView1.Name = "TreeView1"
        TreeNode1.ImageIndex = 0
        TreeNode1.Name = "Node0"
        TreeNode1.Text = "Ports"
        Me.TreeView1.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode1})
        Me.TreeView1.SelectedImageIndex = 0
        Me.TreeView1.Size = New System.Drawing.Size(192, 291)
        Me.TreeView1.TabIndex = 4
        '
        'Image21_New
        '
        Me.Image21_New.ImageStream = CType(resources.GetObject("Image21_New.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.Image21_New.TransparentColor = System.Drawing.Color.Transparent
        Me.Image21_New.Images.SetKeyName(0, "usbpendrive.png")
        Me.Image21_New.Images.SetKeyName(1, "port.ico")
        Me.Image21_New.Images.SetKeyName(2, "port_selected.ico")
        Me.Image21_New.Images.SetKeyName(3, "AR_RTU.ico")
        Me.Image21_New.Images.SetKeyName(4, "AR_RTU_Selected.ico")
        Me.Image21_New.Images.SetKeyName(5, "AR_ASC.ico")
        Me.Image21_New.Images.SetKeyName(6, "AR_ASC_Selected.ico")
        Me.Image21_New.Images.SetKeyName(7, "AR_00.ico")
        Me.Image21_New.Images.SetKeyName(8, "AR_00_Selected.ico")
        Me.Image21_New.Images.SetKeyName(9, "AR_ALL.ico")
        Me.Image21_New.Images.SetKeyName(10, "AR_ALL_Selected.ico")
        Me.Image21_New.Images.SetKeyName(11, "TS4848_RTU.ico")
        Me.Image21_New.Images.SetKeyName(12, "TS4848_RTU_Selected.ico")
        Me.Image21_New.Images.SetKeyName(13, "TS4848_ASC.ico")
        Me.Image21_New.Images.SetKeyName(14, "TS4848_ASC_Selected.ico")
        Me.Image21_New.Images.SetKeyName(15, "Dongle.ico")
        Me.Image21_New.Images.SetKeyName(16, "Dongle_Selected.ico")
        Me.Image21_New.Images.SetKeyName(17, "Ethernet.ico")
        Me.Image21_New.Images.SetKeyName(18, "Ethernet_Selected.ico")
        Me.Image21_New.Images.SetKeyName(19, "network.png")
        Me.Image21_New.Images.SetKeyName(20, "Serial.ico")
        '
        'Image21
        '
        Me.Image21.ImageStream = CType(resources.GetObject("Image21.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.Image21.TransparentColor = System.Drawing.Color.Transparent
        Me.Image21.Images.SetKeyName(0, "computer_pc_32px_11132_easyicon.net.png")
        Me.Image21.Images.SetKeyName(1, "COM.ico")
        Me.Image21.Images.SetKeyName(2, "COM_Selected.ico")
        Me.Image21.Images.SetKeyName(3, "AR_RTU.ico")
        Me.Image21.Images.SetKeyName(4, "AR_RTU_Selected.ico")
        Me.Image21.Images.SetKeyName(5, "AR_ASC.ico")
        Me.Image21.Images.SetKeyName(6, "AR_ASC_Selected.ico")
        Me.Image21.Images.SetKeyName(7, "AR_00.ico")
        Me.Image21.Images.SetKeyName(8, "AR_00_Selected.ico")
        Me.Image21.Images.SetKeyName(9, "AR_ALL.ico")
        Me.Image21.Images.SetKeyName(10, "AR_ALL_Selected.ico")
        Me.Image21.Images.SetKeyName(11, "TS4848_RTU.ico")
        Me.Image21.Images.SetKeyName(12, "TS4848_RTU_Selected.ico")
        Me.Image21.Images.SetKeyName(13, "TS4848_ASC.ico")
        Me.Image21.Images.SetKeyName(14, "TS4848_ASC_Selected.ico")
        Me.Image21.Images.SetKeyName(15, "Dongle.ico")
        Me.Image21.Images.SetKeyName(16, "Dongle_Selected.ico")
        Me.Image21.Images.SetKeyName(17, "Ethernet.ico")
        Me.Image21.Images.SetKeyName(18, "Ethernet_Selected.ico")
        Me.Image21.Images.SetKeyName(19, "notification_network_ethernet_connected_24px_519710_easyicon.net.png")
        Me.Image21.Images.SetKeyName(20, "Serial.ico")
        '
        'frmTree
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(289, 516)
        Me.ControlBox = False
        Me.Controls.Add(Me.TreeView1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmTree"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents Image21 As System.Windows.Forms.ImageList
    Friend WithEvents Image21_New As System.Windows.Forms.ImageList
End Class
