Public Class StartTests
    <Fact>
    Public Sub MainFormLoadBuildsTheTreeOfPortsAndEthernet()
        Ui.MainForm()
        Dim roots = Ui.Run(Function() WindowsApplication1.My.MyProject.Forms.frmTree.TreeView1.Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text).ToList())
        Assert.Contains("Ports", roots)
        Assert.Contains("Ethernet", roots)
    End Sub
End Class
