Public Class StartTests
    <Fact>
    Public Sub MainFormLoadBuildsTheTreeOfPortsAndEthernet()
        Ui.MainForm()
        Dim roots = Function() WindowsApplication1.My.MyProject.Forms.frmTree.TreeView1.Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text).ToList()
        Assert.True(Ui.WaitFor(Function() roots().Contains("Ethernet")))
        Assert.Equal({"Ports", "Ethernet"}, Ui.Run(roots))
        ' The Ethernet root lists this machine's adapters, loopback among them.
        Assert.Contains("127.0.0.1", Ui.Run(Function() WindowsApplication1.My.MyProject.Forms.frmTree.TreeView1.Nodes(1).Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text).ToList()))
    End Sub
End Class
