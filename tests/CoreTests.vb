Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

''' <summary>Core part: start page, Modbus RTU framing and transport (over TCP_RTU on 127.0.0.1),
''' the one-register editor and the Type B table.</summary>
Public Class CoreTests

    ''' <summary>A one-client RTU peer on 127.0.0.1: logs each request as hex and answers it by the rule.</summary>
    Private Class RtuPeer
        Private ReadOnly m_Listener As New TcpListener(IPAddress.Loopback, 0)
        Private ReadOnly m_Thread As Thread
        Public ReadOnly Frames As New List(Of String)

        Public Sub New(answer As Func(Of Byte(), Byte()))
            m_Listener.Start()
            m_Thread = New Thread(Sub()
                                    Try
                                        Dim s = m_Listener.AcceptTcpClient().GetStream()
                                        Dim buf(511) As Byte
                                        Do
                                            Dim n = s.Read(buf, 0, buf.Length)
                                            If n <= 0 Then Exit Do
                                            Dim req = buf.Take(n).ToArray()
                                            SyncLock Frames
                                                Frames.Add(BitConverter.ToString(req).Replace("-", ""))
                                            End SyncLock
                                            Dim rep = answer(req)
                                            If rep IsNot Nothing Then s.Write(rep, 0, rep.Length)
                                        Loop
                                    Catch ex As Exception
                                    End Try
                                End Sub)
            m_Thread.IsBackground = True
            m_Thread.Start()
            g_TcpClient = New TcpClient()
            g_TcpClient.Connect(IPAddress.Loopback, CType(m_Listener.LocalEndpoint, IPEndPoint).Port)
            g_isEthernetConnected = True
            g_strClientType = "TCP_RTU"
            g_isInSearching = False
            g_flgStopQuerying = False
            g_iSignalFrom = 0
        End Sub

        ''' <summary>Ends the link and the peer's thread before the next test (Mono 6.8 crashed when
        ''' it ended later, during another form's resource loading).</summary>
        Public Sub Close()
            g_TcpClient.Close()
            m_Thread.Join(2000)
            m_Listener.Stop()
        End Sub
    End Class

    Private Shared Function WithCrc(ParamArray b() As Byte) As Byte()
        Dim crc As Integer = &HFFFF
        For Each x In b
            crc = crc Xor x
            For i = 1 To 8
                crc = If((crc And 1) = 1, (crc >> 1) Xor &HA001, crc >> 1)
            Next
        Next
        Return b.Concat({CByte(crc And &HFF), CByte(crc >> 8)}).ToArray()
    End Function

    ''' <summary>Starts the device stand-in once (stubs/device-up.sh, idempotent), COM3 linked beside the tests.</summary>
    Friend Shared ReadOnly m_Device As New Lazy(Of Integer)(Function() DeviceUp(""))

    ''' <summary>Runs stubs/device-up.sh with sArg, COM3 linked beside the tests; returns its exit code.</summary>
    Private Shared Function DeviceUp(sArg As String) As Integer
        Dim d = New IO.DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        Do Until d Is Nothing OrElse IO.File.Exists(IO.Path.Combine(d.FullName, "stubs", "device-up.sh"))
            d = d.Parent
        Loop
        Assert.True(d IsNot Nothing, "stubs/device-up.sh not found above the tests' folder")
        Dim psi As New Diagnostics.ProcessStartInfo("sh", IO.Path.Combine(d.FullName, "stubs", "device-up.sh") & " " & sArg) With {.UseShellExecute = False}
        psi.EnvironmentVariables("DEVICE_LINK_DIRS") = AppDomain.CurrentDomain.BaseDirectory
        Using p = Diagnostics.Process.Start(psi)
            p.WaitForExit()
            Return p.ExitCode
        End Using
    End Function

    ''' <summary>Selects a root's child node by text, as a click in the tree does.</summary>
    Private Shared Function SelectNode(sRoot As String, sText As String) As TreeNode
        Dim tree = WindowsApplication1.My.MyProject.Forms.frmTree.TreeView1
        Dim node = tree.Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = sRoot).Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = sText)
        tree.SelectedNode = node
        Return node
    End Function

    ''' <summary>Clicks Search as the user does (posted, so its message boxes get answered) and
    ''' returns the module nodes added under the node once the search has ended.</summary>
    Private Shared Function Search(node As TreeNode) As String
        Ui.Run(Sub()
                   Ui.Messages.Clear()
                   Dim f = WindowsApplication1.My.MyProject.Forms.frmMainMDI
                   f.BeginInvoke(New Action(Sub() f.ToolbarSearch.PerformClick()))
               End Sub)
        Assert.True(Ui.WaitFor(Function() Ui.Messages.Any(Function(m) m.Contains(LoadLangString("0901"))) AndAlso Not g_isInSearching, 60000), Ui.Run(Function() WindowsApplication1.My.MyProject.Forms.frmMainMDI.Status2.Text & " " & g_strErrMessage & " " & String.Join("|", Ui.Messages)))
        Return Ui.Run(Function() String.Join(",", node.Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text)))
    End Function

    ''' <summary>Opens a module's screen as the user does: a search on COM3 at its station of the
    ''' device stand-in (or from it to iTo), then a click on the first node found (sNode, e.g.
    ''' "(7)1038", or the nodes found, e.g. "(12)1060N,(13)1068"). Returns the COM3 node.</summary>
    Friend Shared Function OpenFromCom3(iStation As Integer, sNode As String, Optional iTo As Integer = -1) As TreeNode
        Assert.Equal(0, m_Device.Value)
        Ui.MainForm()
        Dim com = Ui.Run(Function()
                             Dim node = SelectNode("Ports", "COM3")
                             Dim frm = WindowsApplication1.My.MyProject.Forms.frmCOM
                             frm.txtStation0.Text = CStr(iStation) : frm.txtStation1.Text = CStr(If(iTo < 0, iStation, iTo))
                             Return node
                         End Function)
        Assert.Equal(sNode, Search(com))
        Ui.Run(Sub() WindowsApplication1.My.MyProject.Forms.frmTree.TreeView1.SelectedNode = com.Nodes(0))
        Return com
    End Function

    ''' <summary>Searches the 127.0.0.1 node over the link set in frmEthernet, as the user sets it
    ''' there, from station iFrom to iTo; returns the module nodes added.</summary>
    Friend Shared Function SearchEthernet(sConnection As String, sPort As String, iFrom As Integer, iTo As Integer) As String
        Assert.Equal(0, m_Device.Value)
        Ui.MainForm()
        Dim ip = Ui.Run(Function()
                            Dim node = SelectNode("Ethernet", "127.0.0.1")
                            Dim eth = WindowsApplication1.My.MyProject.Forms.frmEthernet
                            eth.cboConnection.Text = sConnection
                            eth.txtIP1.Text = "127" : eth.txtIP2.Text = "0" : eth.txtIP3.Text = "0" : eth.txtIP4.Text = "1"
                            eth.txtPortTx.Text = sPort : eth.txtPortRx.Text = "2000"
                            eth.txtStationE0.Text = CStr(iFrom) : eth.txtStationE1.Text = CStr(iTo)
                            Return node
                        End Function)
        Return Search(ip)
    End Function

    <Theory>
    <InlineData("Modbus RTU Over TCP/IP", "TCP_RTU", "5021")>
    <InlineData("Modbus RTU Over UDP/IP", "UDP_RTU", "5021")>
    <InlineData("Modbus TCP/IP", "TCP", "5020")>
    <InlineData("Modbus UDP/IP", "UDP", "5020")>
    Public Sub EthernetSearchAddsTheFirstModuleFound(sConnection As String, sClientType As String, sPort As String)
        Dim sNodes = SearchEthernet(sConnection, sPort, 0, 3)
        Assert.Equal(sClientType, g_strClientType)
        ' Station 0 of modules.txt is a 1060 in set-up mode; the search stops at the first module.
        Assert.Contains("1060", sNodes)
        Assert.DoesNotContain(",", sNodes)
    End Sub

    <Fact>
    Public Sub SerialSearchOnCom3FindsTheModulesAtTheirLineSetting()
        Assert.Equal(0, m_Device.Value)
        Ui.MainForm()
        Dim com = Ui.Run(Function()
                                Dim node = SelectNode("Ports", "COM3")
                                Dim frm = WindowsApplication1.My.MyProject.Forms.frmCOM
                                frm.txtStation0.Text = "1" : frm.txtStation1.Text = "3"
                                Return node
                            End Function)
        Dim sNodes = Search(com)
        ' Stations 1-3 of modules.txt: 1010, 1012, 1013 at 9600,n,8,1 over RTU.
        Assert.Equal("(1)1010,(2)1012,(3)1013", sNodes)
    End Sub

    <Fact>
    Public Sub AfterAFullSerialSearchTheTreesLastNodeIsInsideTheMainWindow()
        Assert.Equal(0, m_Device.Value)
        Ui.MainForm()
        Dim com = Ui.Run(Function()
                             Dim node = SelectNode("Ports", "COM3")
                             Dim frm = WindowsApplication1.My.MyProject.Forms.frmCOM
                             frm.txtStation0.Text = "1" : frm.txtStation1.Text = "37"
                             Return node
                         End Function)
        Assert.Equal(37, Search(com).Split(","c).Length)
        Dim inside = Ui.Run(Function()
                                Dim tree = WindowsApplication1.My.MyProject.Forms.frmTree.TreeView1
                                Dim last = tree.Nodes(tree.Nodes.Count - 1).LastNode
                                last.EnsureVisible()
                                Dim client = WindowsApplication1.My.MyProject.Forms.frmMainMDI.Controls.OfType(Of MdiClient)().First()
                                Return client.RectangleToScreen(client.ClientRectangle).Contains(tree.RectangleToScreen(last.Bounds))
                            End Function)
        Assert.True(inside)
    End Sub

    <Fact>
    Public Sub Module1051InSetUpShowsItsFailSafePage()
        Ui.MainForm()
        ' Reads get zeros, writes their echo.
        Dim peer As New RtuPeer(Function(req) If(req(1) = 3, WithCrc(New Byte() {req(0), 3, CByte(2 * req(5))}.Concat(New Byte(2 * req(5) - 1) {}).ToArray()),
                                              If(req(1) = 1, WithCrc(req(0), 1, 2, 0, 0), WithCrc(req.Take(6).ToArray()))))
        g_iStation = 0 : g_sProtocol = "RTU" : g_sModuleType = "1051"
        ReDim g_arrCOMModule(0)
        g_arrCOMModule(0).arrModuleInfo = New ModuleInfoStruct(0) {}
        g_arrCOMModule(0).arrModuleInfo(0).iDICh = 16
        g_iModuleIndex = 0
        Dim f = WindowsApplication1.My.MyProject.Forms.frm1051
        ' "(*)" is how the search names a module in set-up; the tree then opens its screen so.
        Ui.Run(Sub()
                   g_SelectedNode = New TreeNode("COM3").Nodes.Add("(*)1051")
                   gs_CloseActiveForm(f)
               End Sub)
        Assert.True(Ui.Run(Function() f.SSTabModule.SelectedTab Is f.TabCFS AndAlso f.txtTimeoutCFS.Visible))
        peer.Close()
    End Sub

    <Fact>
    Public Sub EthernetRootShowsTheInfoPageWithTheSupportedSeries()
        Ui.MainForm()
        Assert.True(Ui.Run(Function()
                               Dim tree = WindowsApplication1.My.MyProject.Forms.frmTree.TreeView1
                               tree.SelectedNode = tree.Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = "Ethernet")
                               Return g_frmActiveForm Is WindowsApplication1.My.MyProject.Forms.frmInfo
                           End Function))
        Dim text = Ui.Run(Function() WindowsApplication1.My.MyProject.Forms.frmInfo.lblInfo.Text)
        Assert.Contains(LoadLangString("0040"), text)
        Assert.Contains(LoadLangString("0049"), text)
    End Sub

    <Fact>
    Public Sub Read03HSendsACrcFrameAndReturnsTheRegisters()
        Ui.MainForm()
        Dim peer As New RtuPeer(Function(req) WithCrc(req(0), 3, 6, &H10, &H60, 0, &H2, &H4E, 0))
        Dim sData = Ui.Run(Function() modModbusRTU.Modbus03H_RTU(1, 210, 3))
        Assert.Equal("OK", g_strErrMessage)
        Assert.Equal("106000024E00", sData)
        ' 01 03 00D2 0003 and its CRC, low byte first.
        Assert.Equal("010300D20003A5F2", peer.Frames(0))
        peer.Close()
    End Sub

    <Fact>
    Public Sub ExceptionReplyGivesItsTextAndBadCrcIsRefused()
        Ui.MainForm()
        Dim answers As New Queue(Of Byte())({WithCrc(1, &H83, 2), WithCrc(1, &H83, 2), WithCrc(1, &H83, 2), WithCrc(1, &H83, 2)})
        Dim peer As New RtuPeer(Function(req) answers.Dequeue())
        Assert.Equal("", Ui.Run(Function() modModbusRTU.Modbus03H_RTU(1, 999, 1)))
        Assert.Equal("Illegal Data Address", g_strErrMessage)
        ' A read that got an answer is retried 3 more times (g_iLimitPolling), then given up.
        Assert.Equal(4, peer.Frames.Count)
        peer.Close()

        Dim bad As New RtuPeer(Function(req) {1, 6, 0, &H40, 0, &H64, 0, 0})
        Assert.Equal("", Ui.Run(Function() modModbusRTU.Modbus06H_RTU(1, 64, "100")))
        Assert.Equal("CRC Error", g_strErrMessage)
        ' Decimal "100" goes out as 0064; a write is tried 4 times.
        Assert.StartsWith("010600400064", bad.Frames(0))
        Assert.Equal(4, bad.Frames.Count)
        bad.Close()
    End Sub

    <Fact>
    Public Sub ForceAMDataWrites32BitsLowWordFirstWith06H()
        Ui.MainForm()
        Dim peer As New RtuPeer(Function(req) WithCrc(req.Take(6).ToArray()))
        Ui.Run(Sub()
                   Dim f = WindowsApplication1.My.MyProject.Forms.frmForceAMData
                   f.f_iStation = 1 : f.f_sProtocol = "RTU" : f.f_iAddr = 424
                   f.f_ulngRangeLo = 0 : f.f_ulngRangeHi = &HFFFFFFFFUI
                   f.f_iUpdateLen = 8 : f.f_iBits = 32 : f.f_ulngValue = 131073
                   f.Show()
                   f.cmdWrite.PerformClick()
               End Sub)
        Assert.Equal("OK", g_strErrMessage)
        Assert.Equal(2, peer.Frames.Count)
        Assert.StartsWith("010601A80001", peer.Frames(0))
        Assert.StartsWith("010601A90002", peer.Frames(1))
        peer.Close()
    End Sub

    <Fact>
    Public Sub TypeBTableGivesThePublishedVoltages()
        Ui.MainForm()
        Dim rows = Ui.Run(Function()
                              Dim f = WindowsApplication1.My.MyProject.Forms.frmHelpWide
                              f.f_sPass = "TypeB"
                              f.Show()
                              Dim r = {f.GridT1.RowCount, f.GridT1.Rows(100).Cells(2).Value, f.GridT1.Rows(1000).Cells(2).Value, f.GridT1.Rows(1800).Cells(2).Value}
                              f.Dispose()
                              Return r
                          End Function)
        Assert.Equal(New Object() {1801, "0.033", "4.834", "13.591"}, rows)
    End Sub

    <Fact>
    Public Sub AboutOkEndsTheDialogAndGivesTheMainWindowBack()
        Dim f = Ui.MainForm()
        Dim bReturned As Boolean
        Ui.Run(Sub() f.BeginInvoke(New Action(Sub()
                                                  f.ToolbarAbout.PerformClick()
                                                  bReturned = True
                                              End Sub)))
        Assert.True(Ui.WaitFor(Function() Application.OpenForms.OfType(Of frmAbout)().Any(Function(d) d.Visible)))
        Ui.Run(Sub() Application.OpenForms.OfType(Of frmAbout)().First().cmdOK.PerformClick())
        Assert.True(Ui.WaitFor(Function() bReturned), "ShowDialog did not return")
        Assert.True(Ui.WaitFor(Function() f.Enabled AndAlso WindowsApplication1.My.MyProject.Forms.frmTree.Enabled), "the main window stays disabled")
    End Sub

    ''' <summary>Runs stubs/device-up.sh with sArg: "stop" ends the device side, as pulling the line
    ''' does (the program's open port loses its far end); "" starts it again on a new line.</summary>
    Friend Shared Sub Device(sArg As String)
        Assert.Equal(0, m_Device.Value)
        DeviceUp(sArg)
    End Sub

    <Fact>
    Public Sub LostPortOnThe1060NScreenIsNamedAndTakesAllThePortsModuleNodes()
        Dim com = OpenFromCom3(12, "(12)1060N,(13)1068", 13)
        Assert.True(Ui.WaitFor(Function() WindowsApplication1.My.MyProject.Forms.frmMainMDI.Status4.Text = "Polling"))
        ' Removing the open node selects (13)1068, removing that one the Ethernet root. Stopped on
        ' the UI thread, so between two polls of the screen.
        Ui.Messages.Clear()
        Ui.Run(Sub() Device("stop"))
        Try
            Assert.True(Ui.WaitFor(Function() Ui.Messages.Any(), 10000))
            Assert.Equal("COM3 " & LoadLangString("0920"), Ui.Run(Function() Ui.Messages(0).Trim()))
            Assert.Equal(0, Ui.Run(Function() com.Nodes.Count))
        Finally
            Device("")
        End Try
    End Sub

    <Fact>
    Public Sub LostLinkOnAnEthernetModuleTakesTheIpNodesModuleNodesAndANewSearchListsItOnce()
        Assert.Equal("(2)1012", SearchEthernet("Modbus RTU Over TCP/IP", "5021", 2, 2))
        Dim ip = Ui.Run(Function() SelectNode("Ethernet", "127.0.0.1"))
        Ui.Messages.Clear()
        Ui.Run(Sub() WindowsApplication1.My.MyProject.Forms.frmTree.TreeView1.SelectedNode = ip.Nodes(0))
        ' Over Ethernet the screen's display poll reports its link lost ("COM1000 is disconnected"):
        ' the IP node's module nodes go as a COM port's do.
        Assert.True(Ui.WaitFor(Function() Ui.Messages.Any(Function(m) m.Contains("COM1000")), 10000))
        Assert.Equal(0, Ui.Run(Function() ip.Nodes.Count))
        Assert.Equal("(2)1012", SearchEthernet("Modbus RTU Over TCP/IP", "5021", 2, 2))
        Ui.Run(Sub() WindowsApplication1.My.MyProject.Forms.frmTree.TreeView1.SelectedNode = ip.Nodes(0))
        Assert.True(Ui.WaitFor(Function() WindowsApplication1.My.MyProject.Forms.frmMainMDI.Status4.Text = "Polling"))
        Assert.Empty(Ui.Errors)
    End Sub

    <Fact>
    Public Sub AModbusTcpWriteAfterAFailedReadIsSent()
        Ui.MainForm()
        ' Station 1 answers 10H with its echo; a read gets no answer.
        Dim peer As New RtuPeer(Function(req) If(req(7) = &H10, New Byte() {req(0), req(1), 0, 0, 0, 6, req(6), req(7), req(8), req(9), req(10), req(11)}, Nothing))
        g_strClientType = "TCP"
        Assert.Equal("", Ui.Run(Function() modModbusTCP.Modbus03H_TCP(1, 64, 1)))
        Assert.Equal("OK", Ui.Run(Function()
                                      modModbusTCP.Modbus10H_TCP(1, 64, 2, "00010002")
                                      Return g_strErrMessage
                                  End Function))
        peer.Close()
    End Sub

    <Fact>
    Public Sub AModbusTcpCoilWriteCountsAllItsDataBytesInTheHeader()
        Ui.MainForm()
        Dim peer As New RtuPeer(Function(req) New Byte() {req(0), req(1), 0, 0, 0, 6, req(6), req(7), req(8), req(9), req(10), req(11)})
        g_strClientType = "TCP"
        Ui.Run(Function() modModbusTCP.Modbus0FH_TCP(1, 0, 16, "FF01"))
        Assert.Equal("OK", g_strErrMessage)
        ' 16 coils are 2 data bytes: the length is unit, function, start, count, byte count and
        ' data, 7 + 2 = 9.
        Assert.Equal("000000000009010F0000001002FF01", peer.Frames(0))
        peer.Close()
    End Sub

    <Fact>
    Public Sub TypeSTableGivesThePublishedVoltages()
        Ui.MainForm()
        Dim rows = Ui.Run(Function()
                              Dim f = WindowsApplication1.My.MyProject.Forms.frmHelpWide
                              f.f_sPass = "TypeS"
                              f.Show()
                              Dim r = {f.GridT1.Rows(94).Cells(2).Value, f.GridT1.Rows(104).Cells(2).Value, f.GridT1.Rows(124).Cells(2).Value}
                              f.Dispose()
                              Return r
                          End Function)
        Assert.Equal(New Object() {"0.602", "0.676", "0.826"}, rows)
    End Sub

    ''' <summary>Turns output 0 of the 1010 at station 1 of the device stand-in on (255) or off (0) in
    ''' fail-safe (coil 48).</summary>
    Friend Shared Sub SetFailSafeOutput0Of1010(b As Byte)
        Using c As New TcpClient("127.0.0.1", 5020)
            c.GetStream().Write(New Byte() {0, 1, 0, 0, 0, 6, 1, 5, 0, 48, b, 0}, 0, 12)
            c.GetStream().Read(New Byte(11) {}, 0, 12)
        End Using
    End Sub

    ''' <summary>Saves the report of window f as the user does: its Save button, a file picked in
    ''' the dialog dlg, the closing message answered. Returns the report's lines.</summary>
    Friend Shared Function SaveReport(f As Form, dlg As FileDialog, save As ToolStripItem) As String()
        Dim sFile = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".txt")
        Dim all = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        Try
            Ui.Run(Sub()
                       Ui.Messages.Clear()
                       ' The dialog's default folder, the desktop, is missing here.
                       dlg.InitialDirectory = IO.Path.GetTempPath()
                       ' Posted, so the file is picked in the dialog the click opens and the messages get answered.
                       f.BeginInvoke(New Action(Sub()
                                                    f.BeginInvoke(New Action(Sub()
                                                                                 GetType(FileDialog).GetField("fileNameComboBox", all).GetValue(dlg).Text = sFile
                                                                                 CType(GetType(FileDialog).GetField("openSaveButton", all).GetValue(dlg), Button).PerformClick()
                                                                             End Sub))
                                                    save.PerformClick()
                                                End Sub))
                   End Sub)
            Assert.True(Ui.WaitFor(Function() Ui.Messages.Any(Function(m) m.Contains(LoadLangString("0512"))), 60000), String.Join("|", Ui.Messages))
            Return IO.File.ReadAllLines(sFile)
        Finally
            IO.File.Delete(sFile)
        End Try
    End Function

    <Fact>
    Public Sub SavedReportLabelsA4OutputModulesStatesD3ToD0()
        Assert.Equal(0, m_Device.Value)
        SetFailSafeOutput0Of1010(255)
        Try
            Dim f = Ui.MainForm()
            Dim com = Ui.Run(Function()
                                 Dim node = SelectNode("Ports", "COM3")
                                 WindowsApplication1.My.MyProject.Forms.frmCOM.txtStation0.Text = "1"
                                 WindowsApplication1.My.MyProject.Forms.frmCOM.txtStation1.Text = "1"
                                 Return node
                             End Function)
            Assert.Equal("(1)1010", Search(com))
            Assert.Contains("CFS(D3:0 D2:0 D1:0 D0:1)", String.Join(vbCrLf, SaveReport(f, f.SaveFileDialog1, f.ToolbarSave)))
        Finally
            SetFailSafeOutput0Of1010(0)
        End Try
    End Sub
End Class
