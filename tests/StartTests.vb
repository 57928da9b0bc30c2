Public Class StartTests
    <Fact>
    Public Sub MainFormLoadBuildsTheTreeOfPortsAndEthernet()
        Ui.MainForm()
        Dim roots = Function() WindowsApplication1.My.MyProject.Forms.frmTree.TreeView1.Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text).ToList()
        Assert.True(Ui.WaitFor(Function() roots().Contains("Ethernet")))
        Assert.Equal({"Ports", "Ethernet"}, Ui.Run(roots))
    End Sub
End Class
