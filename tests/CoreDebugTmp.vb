Public Class CoreDebugTmp
    <Fact>
    Public Sub Dbg()
        Dim unused = GetType(CoreTests)
        Ui.MainForm()
        Dim ip = Ui.Run(Function()
                            Dim tree = WindowsApplication1.My.MyProject.Forms.frmTree.TreeView1
                            Dim node = tree.Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = "Ethernet").Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = "127.0.0.1")
                            tree.SelectedNode = node
                            Dim eth = WindowsApplication1.My.MyProject.Forms.frmEthernet
                            eth.cboConnection.Text = "Modbus RTU Over TCP/IP"
                            eth.txtIP1.Text = "127" : eth.txtIP2.Text = "0" : eth.txtIP3.Text = "0" : eth.txtIP4.Text = "1"
                            eth.txtPortTx.Text = "5021"
                            eth.txtStationE0.Text = "0" : eth.txtStationE1.Text = "3"
                            Return node
                        End Function)
        Ui.Run(Sub()
                   Dim f = WindowsApplication1.My.MyProject.Forms.frmMainMDI
                   Console.WriteLine("before: enabled=" & f.ToolbarSearch.Enabled & " eth=" & g_isEthernetConnected & " type=" & g_strClientType & " server=" & g_sServerIP & " E0=" & WindowsApplication1.My.MyProject.Forms.frmEthernet.chkModbusE0.Checked)
                   f.BeginInvoke(New Action(Sub() f.ToolbarSearch.PerformClick()))
               End Sub)
        For i = 1 To 30
            Threading.Thread.Sleep(500)
            Console.WriteLine(Ui.Run(Function()
                                         Dim f = WindowsApplication1.My.MyProject.Forms.frmMainMDI
                                         Return i & ": s1=" & f.Status1.Text & " s2=" & f.Status2.Text & " s4=" & f.Status4.Text & " search=" & g_isInSearching & " st=" & g_iStation & " err=" & g_strErrMessage & " msgs=" & String.Join("|", Ui.Messages) & " nodes=" & ip.Nodes.Count & " errs=" & String.Join("|", Ui.Errors.Select(Function(x) x.Message))
                                     End Function))
        Next
    End Sub
End Class
