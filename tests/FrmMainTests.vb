Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports System.Threading

''' <summary>frmMain part: the earlier main window's audio and search-setting handlers, and its
''' small forms (time switch and its pulse dialog, 1060N flags, motor settings), each through its
''' own code against a Modbus RTU peer on 127.0.0.1.</summary>
Public Class FrmMainTests

    Private Const ALL As BindingFlags = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance

    ''' <summary>One-client RTU-over-TCP peer with registers and coils in memory.</summary>
    Private Class Peer
        Private ReadOnly m_Listener As New TcpListener(IPAddress.Loopback, 0)
        Public ReadOnly Regs As New Dictionary(Of Integer, Integer)
        Public ReadOnly Coils As New Dictionary(Of Integer, Boolean)

        Public Sub New()
            ' The program's English texts, as frmMainMDI's Load loads them (modLangEng).
            If g_arrLang Is Nothing Then
                ReDim g_arrLang(g_arrLangEng.Length \ 2 - 1)
                For i = 0 To UBound(g_arrLang)
                    g_arrLang(i).sIndex = g_arrLangEng(2 * i) : g_arrLang(i).sLang = g_arrLangEng(2 * i + 1)
                Next
            End If
            ReDim g_arrCOMModule(0)
            g_arrCOMModule(0).sIP = "127.0.0.1"
            g_arrCOMModule(0).arrModuleInfo = New ModuleInfoStruct(0) {}
            g_iModuleIndex = 0 : g_iModInfoIndex = 0
            m_Listener.Start()
            Dim t As New Thread(AddressOf Serve) With {.IsBackground = True}
            t.Start()
            g_TcpClient = New TcpClient()
            g_TcpClient.Connect(IPAddress.Loopback, CType(m_Listener.LocalEndpoint, IPEndPoint).Port)
            g_isEthernetConnected = True
            g_strClientType = "TCP_RTU"
            g_isInSearching = False : g_flgStopQuerying = False : g_flgCmdPressing = False
            g_strErrMessage = "OK" : g_sGartatiaKey = "" : g_sDecimalSeparator = "."
            g_iStation = 1 : g_sProtocol = "RTU" : g_iBaudRate = 9600
        End Sub

        Private Sub Serve()
            Try
                Dim s = m_Listener.AcceptTcpClient().GetStream()
                Dim buf(1023) As Byte
                Do
                    Dim n = s.Read(buf, 0, buf.Length)
                    If n <= 0 Then Exit Do
                    Dim rep As New List(Of Byte) From {buf(0)}
                    rep.AddRange(Answer(buf.Skip(1).Take(n - 3).ToArray()))
                    rep.AddRange(Crc(rep.ToArray()))
                    s.Write(rep.ToArray(), 0, rep.Count)
                Loop
            Catch ex As Exception
            End Try
        End Sub

        Private Function Answer(p As Byte()) As Byte()
            Dim fc = p(0), a = p(1) * 256 + p(2), n = p(3) * 256 + p(4)
            SyncLock Regs
                Select Case fc
                    Case 1
                        Dim bytes((n + 7) \ 8 - 1) As Byte
                        For i = 0 To n - 1
                            If Coils.ContainsKey(a + i) AndAlso Coils(a + i) Then bytes(i \ 8) = bytes(i \ 8) Or CByte(1 << (i Mod 8))
                        Next
                        Return {fc, CByte(bytes.Length)}.Concat(bytes).ToArray()
                    Case 3
                        Dim r As New List(Of Byte) From {fc, CByte(n * 2)}
                        For i = 0 To n - 1
                            Dim v = If(Regs.ContainsKey(a + i), Regs(a + i), 0)
                            r.Add(CByte(v >> 8)) : r.Add(CByte(v And &HFF))
                        Next
                        Return r.ToArray()
                    Case 5 : Coils(a) = (p(3) = &HFF)
                    Case 6 : Regs(a) = n
                    Case 16
                        For i = 0 To n - 1
                            Regs(a + i) = p(6 + 2 * i) * 256 + p(7 + 2 * i)
                        Next
                End Select
            End SyncLock
            Return p.Take(5).ToArray()
        End Function

        Private Shared Function Crc(b As Byte()) As Byte()
            Dim c As Integer = &HFFFF
            For Each x In b
                c = c Xor x
                For i = 1 To 8
                    c = If((c And 1) = 1, (c >> 1) Xor &HA001, c >> 1)
                Next
            Next
            Return {CByte(c And &HFF), CByte(c >> 8)}
        End Function
    End Class

    Private Shared Function Invoke(o As Object, name As String, ParamArray args As Object()) As Object
        Return o.GetType().GetMethod(name, ALL).Invoke(o, args)
    End Function

    Private Shared Sub SetField(o As Object, name As String, value As Object)
        o.GetType().GetField(name, ALL).SetValue(o, value)
    End Sub

    ''' <summary>frmMain with the module it talks to (station 1, RTU), without its Load.</summary>
    Private Shared Function AudioMain() As frmMain
        Dim f As New frmMain()
        SetField(f, "m_sProtocol", "RTU")
        SetField(f, "m_iStation", 1)
        SetField(f, "m_iBaudRate", 9600)
        Return f
    End Function

    <Fact>
    Public Sub AudioFailSafeAndPowerOnPlayModesAreReadFromTheirRegisters()
        Dim peer As New Peer()
        peer.Regs(65) = &H10B : peer.Regs(64) = 25 : peer.Regs(66) = &H200
        Ui.Run(Sub()
                   Dim f = AudioMain()
                   Assert.True(CBool(Invoke(f, "ReadCFSAudio", False)))
                   Assert.Equal("Direct", f.cboPlayModeCFS.Text)
                   Assert.Equal("12", f.txtSectionCFS.Text)
                   Assert.Equal("2.5", f.txtTimeoutAudio.Text)
                   Assert.True(CBool(Invoke(f, "ReadPOAP", False)))
                   Assert.Equal("Cycle", f.cboPlayModePOAO.Text)
                   Assert.Equal("1", f.txtSectionPOAO.Text)
                   f.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub StationBoxesClampAndShowHexAndAudioTimeoutIsCapped()
        Ui.Run(Sub()
                   Dim f As New frmMain()
                   f.txtStation0.Text = "300"
                   Invoke(f, "txtStation0_LostFocus", f.txtStation0, EventArgs.Empty)
                   Assert.Equal("255", f.txtStation0.Text)
                   Assert.Equal("(Hex : FF)", f.lblHex0.Text)
                   f.txtStation1.Text = "26"
                   Assert.Equal("(Hex : 1A)", f.lblHex1.Text)
                   f.txtTimeoutAudio.Text = "7000"
                   Assert.Equal("6553.5", f.txtTimeoutAudio.Text)
                   f.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub Flags1060NOpenWithTheModuleCoilsAndAClickSwitchesOne()
        Dim peer As New Peer()
        peer.Coils(205) = True : peer.Coils(290) = True
        Ui.Run(Sub()
                   Dim f As New frm1060NFlag()
                   f.Show()
                   Assert.Equal("1", CStr(f.bb5.Tag))
                   Assert.Equal("0", CStr(f.bb4.Tag))
                   Assert.Equal("1", CStr(f.FlagButton90.Tag))
                   f.bb4.PerformClick()
                   Assert.True(peer.Coils(204))
                   Assert.Equal("1", CStr(f.bb4.Tag))
                   f.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub MotorSettingsReadEachChannelBackFromTheModule()
        Dim peer As New Peer()
        peer.Regs(1) = 1 : peer.Regs(15) = 1 : peer.Regs(7) = 500
        peer.Regs(689) = 1 : peer.Regs(690) = 100 : peer.Regs(691) = 200
        Ui.Run(Sub()
                   WindowsApplication1.My.MyProject.Forms.ModuleSettingsForm14.f_iMotorSettings = 1
                   Dim f As New frmMotorSettings()
                   f.Show()
                   Assert.True(f.optTableMode1.Checked)
                   Assert.True(f.optRepeat1.Checked)
                   Assert.Equal("500", f.txtButtonMode1.Text)
                   Assert.Equal("1 : Reverse Driver", CStr(f.Grid1.Rows(0).Cells(1).Value))
                   Assert.Equal("100", CStr(f.Grid1.Rows(0).Cells(2).Value))
                   Assert.Equal("200", CStr(f.Grid1.Rows(0).Cells(3).Value))
                   f.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub TimeSwitchOpensWithTheModuleSchedulesAndAFileRoundTrips()
        Dim peer As New Peer()
        ' Slot 1 of output 1: timer, on 12:30 Sun+Sat, off 18:00 Fri.
        peer.Regs(384) = 0 : peer.Regs(385) = &HC1E : peer.Regs(386) = &H41 : peer.Regs(387) = &H1200 : peer.Regs(388) = 2
        Dim sFile = IO.Path.GetTempFileName()
        Ui.Run(Sub()
                   Dim f = WindowsApplication1.My.MyProject.Forms.frmWTimer
                   f.f_sProtocol = "RTU" : f.f_iStation = 1
                   g_flgRedo = True
                   f.Show()
                   Dim g = f.GridAdvTimer1
                   Assert.Equal("12:30", CStr(g.Rows(0).Cells(1).Value))
                   Assert.True(CBool(g.Rows(0).Cells(2).Value))
                   Assert.True(CBool(g.Rows(0).Cells(8).Value))
                   Assert.Equal("18:00", CStr(g.Rows(0).Cells(9).Value))
                   Assert.True(CBool(g.Rows(0).Cells(15).Value))
                   Assert.False(g_flgRedo)

                   SetField(f, "m_sTmrFName", sFile)
                   f.SaveAdvanced()
                   g.Rows(0).Cells(1).Value = ""
                   Dim lines = Split(IO.File.ReadAllText(sFile), vbCrLf).Select(Function(s) Trim(s)).ToArray()
                   Dim fld = f.GetType().GetField("arrFileRows", ALL)
                   fld.SetValue(f, Array.CreateInstance(fld.FieldType.GetElementType(), 56))
                   Assert.True(CBool(Invoke(f, "LoadFromFileAdvanced", New Object() {lines})))
                   Assert.Equal("12:30", CStr(g.Rows(0).Cells(1).Value))
                   Assert.True(CBool(g.Rows(0).Cells(8).Value))
                   ' A mode line other than Timer or Pulse is a corrupted file.
                   lines(14) = "Bogus"
                   Assert.False(CBool(Invoke(f, "LoadFromFileAdvanced", New Object() {lines})))
                   f.Dispose()
               End Sub)
        IO.File.Delete(sFile)
    End Sub

    <Fact>
    Public Sub PulseRowDialogHandsTheStartTimeAndDaysBack()
        Ui.Run(Sub()
                   Dim w = WindowsApplication1.My.MyProject.Forms.frmWTimer
                   w.opt24hr.Checked = True
                   w.f_sHourOn = "" : w.f_chkMonOn = True : w.f_flgCancel = True
                   Dim d As New frmSettingAdvPulse()
                   d.Show()
                   d.txtHourOn.Text = "07"
                   d.txtMinOn.Text = "30"
                   d.cmdOK.PerformClick()
                   Assert.False(w.f_flgCancel)
                   Assert.Equal("07", w.f_sHourOn)
                   Assert.Equal("30", w.f_sMinOn)
                   Assert.True(w.f_chkMonOn)
                   d.Dispose()
               End Sub)
    End Sub
    <Fact>
    Public Sub OldMainWindowLoadsItsDatabaseTextsSearchDefaultsAndPortTree()
        Dim peer As New Peer()
        g_arrCOMModule = Nothing
        Ui.Messages.Clear()
        Ui.Run(Sub()
                   Dim f As New frmMain()
                   f.Show()
                   Assert.Empty(Ui.Messages)
                   Assert.Equal("It is not a numeric number.", LoadLangString("9033"))
                   Assert.NotNull(frmMain.SerialPort1)
                   Assert.True(f.chkBaudRate3.Checked AndAlso f.chkBaudRate9.Checked AndAlso f.radSettings0.Checked)
                   Assert.Equal("PC", f.TreeView1.Nodes(0).Text)
                   Assert.Equal("Ethernet", f.TreeView1.Nodes(1).Text)
                   f.Dispose()
               End Sub)
    End Sub

    ''' <summary>Sets registers of a module of the device stand-in (Modbus TCP, 10H), as the module
    ''' holds them.</summary>
    Private Shared Sub DeviceHolds(iStation As Integer, iAddr As Integer, ParamArray values As Integer())
        Dim pdu As New List(Of Byte) From {16, CByte(iAddr >> 8), CByte(iAddr And 255), 0, CByte(values.Length), CByte(2 * values.Length)}
        For Each v In values : pdu.Add(CByte(v >> 8)) : pdu.Add(CByte(v And 255)) : Next
        Dim frame = New Byte() {0, 1, 0, 0, 0, CByte(pdu.Count + 1), CByte(iStation)}.Concat(pdu).ToArray()
        Using c As New TcpClient("127.0.0.1", 5020)
            c.GetStream().Write(frame, 0, frame.Length)
            c.GetStream().Read(New Byte(11) {}, 0, 12)
        End Using
    End Sub

    ''' <summary>Searches COM3 over the stations in frmTree and selects its (33)4848 node, as a user
    ''' does: frmTree opens frmMain (Case "4848"). Returns frmMain once it shows that 4848.</summary>
    Private Shared Function OpenFromTreeAs4848(iFrom As Integer, iTo As Integer) As frmMain
        Dim mdi = Ui.MainForm()
        Dim com = Ui.Run(Function()
                             Dim node = WindowsApplication1.My.MyProject.Forms.frmTree.TreeView1.Nodes(0).Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = "COM3")
                             node.TreeView.SelectedNode = node
                             WindowsApplication1.My.MyProject.Forms.frmCOM.txtStation0.Text = CStr(iFrom)
                             WindowsApplication1.My.MyProject.Forms.frmCOM.txtStation1.Text = CStr(iTo)
                             WindowsApplication1.My.MyProject.Forms.frmCOM.chkBaudRate9.Checked = False
                             Ui.Messages.Clear()
                             mdi.BeginInvoke(New Action(Sub() mdi.ToolbarSearch.PerformClick()))
                             Return node
                         End Function)
        ' The search has ended once its message is answered and it has cleared g_isInSearching.
        Assert.True(Ui.WaitFor(Function() Ui.Messages.Any(Function(m) m.Contains(LoadLangString("0901"))) AndAlso Not g_isInSearching, 120000), String.Join("|", Ui.Messages))
        Ui.Run(Sub() com.TreeView.SelectedNode = com.Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = "(33)4848"))
        Dim f = Ui.Run(Function() WindowsApplication1.My.MyProject.Forms.frmMain)
        Assert.True(Ui.WaitFor(Function() f.TreeView1.SelectedNode IsNot Nothing AndAlso f.TreeView1.SelectedNode.Text = "(33)4848"))
        Return f
    End Function

    <Fact>
    Public Sub TreeOpens4848InOldMainWindowOnItsTimeSwitchPageAndPollsIt()
        ' The 4848's next switching: circuit 1 at 12:30, circuit 2 at 18:00, 24-hour format.
        DeviceHolds(33, 259, 1)
        DeviceHolds(33, 281, 1)
        DeviceHolds(33, 200, &HC1E, 0, &H1200)
        Dim f = OpenFromTreeAs4848(33, 33)
        Assert.True(Ui.WaitFor(Function() f.txtNextOpTime1.Text = "12:30" AndAlso f.txtNextOpTime2.Text = "18:00"), Ui.Run(Function() f.txtNextOpTime1.Text & " " & f.Status4.Text))
        Assert.True(Ui.Run(Function() f.SSTabModule.SelectedTab Is f.TabTimeSwitch AndAlso f.Status4.Text = "Polling"))
        ' Polling: a switching time the module moves shows up.
        DeviceHolds(33, 202, &H1300)
        Assert.True(Ui.WaitFor(Function() f.txtNextOpTime2.Text = "19:00"))
        ' The shared module list stays frmTree's.
        Assert.Equal("4848", g_arrCOMModule(g_iModuleIndex).arrModuleInfo(0).sModuleType)
    End Sub

    ''' <summary>Selects a module node of frmMain's own tree, as a click there does.</summary>
    Private Shared Sub SelectInOldMainWindow(f As frmMain, sText As String)
        Ui.Run(Sub() f.TreeView1.SelectedNode = f.TreeView1.Nodes(0).Nodes(0).Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = sText))
    End Sub

    <Fact>
    Public Sub AudioPlayModesOfTheOldMainWindowListStopDirectCycle()
        ' The 3030 at station 29: fail-safe Direct (section 2), power-on Cycle (section 1).
        DeviceHolds(29, 65, &H101, &H200)
        Dim f = OpenFromTreeAs4848(29, 33)
        SelectInOldMainWindow(f, "(29)3030")
        Assert.Equal({"Stop", "Direct", "Cycle"}, Ui.Run(Function() f.cboPlayModeCFS.Items.Cast(Of String)().ToArray()))
        Assert.Equal({"Stop", "Direct", "Cycle"}, Ui.Run(Function() f.cboPlayModePOAO.Items.Cast(Of String)().ToArray()))
        Assert.Equal("Direct", Ui.Run(Function() CStr(f.cboPlayModeCFS.SelectedItem)))
        Assert.Equal("Cycle", Ui.Run(Function() CStr(f.cboPlayModePOAO.SelectedItem)))
    End Sub

    <Fact>
    Public Sub WiFiSettingsOfTheOldMainWindowOpenWritableForAControllerInUpdateMode()
        ' A 5288 at the configuration address (station 0), which the search lists "(*)5288".
        DeviceHolds(0, 210, &H5288)
        Try
            Dim f = OpenFromTreeAs4848(0, 33)
            SelectInOldMainWindow(f, "(*)5288")
            Ui.Run(Sub() f.BeginInvoke(New Action(Sub() f.cmdWiFiSettings.PerformClick())))
            Assert.True(Ui.WaitFor(Function() Application.OpenForms.OfType(Of frmWiFi)().Any(Function(w) w.Visible)), String.Join("|", Ui.Messages))
            Dim wifi = Ui.Run(Function() Application.OpenForms.OfType(Of frmWiFi)().First())
            Assert.True(Ui.Run(Function() wifi.cmdOK.Enabled))
            Ui.Run(Sub() wifi.Close())
        Finally
            DeviceHolds(0, 210, &H1060)
        End Try
    End Sub

    <Fact>
    Public Sub AnalogInfoOpenedFromTheOldMainWindowHandsBackToItWhenClosed()
        Dim f = OpenFromTreeAs4848(1, 33)
        SelectInOldMainWindow(f, "(1)1010")
        Ui.Run(Sub()
                   f.SSTabModule.SelectedTab = f.TabCFS
                   f.cmdAnaloInfo.PerformClick()
               End Sub)
        Assert.True(Ui.WaitFor(Function() Application.OpenForms.OfType(Of frmAnalogInfo)().Any(Function(w) w.Visible)), String.Join("|", Ui.Messages))
        Assert.False(Ui.Run(Function() f.TreeView1.Enabled))
        Ui.Run(Sub() Application.OpenForms.OfType(Of frmAnalogInfo)().First().Close())
        Assert.True(Ui.Run(Function() f.TreeView1.Enabled AndAlso f.SSTabModule.Enabled AndAlso f.MenuItemRefresh.Enabled AndAlso f.TimerSearch.Enabled))
        Assert.False(Ui.Run(Function() WindowsApplication1.My.MyProject.Forms.AnalogIoForm.TimerSearch.Enabled))
    End Sub

    ''' <summary>Opens frmWiFi with a screen's WiFi button, as a click there does.</summary>
    Private Shared Function OpenWiFi(f As Form, cmd As Button) As frmWiFi
        Ui.Run(Sub() f.BeginInvoke(New Action(Sub() cmd.PerformClick())))
        Assert.True(Ui.WaitFor(Function() Application.OpenForms.OfType(Of frmWiFi)().Any(Function(w) w.Visible)), String.Join("|", Ui.Messages))
        Return Ui.Run(Function() Application.OpenForms.OfType(Of frmWiFi)().First())
    End Function

    ''' <summary>Types an SSID and clicks OK (posted, so its message boxes get answered).</summary>
    Private Shared Sub WiFiOK(wifi As frmWiFi, sSSID As String)
        Ui.Messages.Clear()
        Ui.Run(Sub()
                   wifi.txtSSID.Text = sSSID
                   wifi.BeginInvoke(New Action(Sub() wifi.cmdOK.PerformClick()))
               End Sub)
    End Sub

    <Fact>
    Public Sub WiFiSettingsOfTheOldMainWindowWriteToTheControllerInSetupModeOnly()
        ' A 5288 at the configuration address (station 0); the 4848 at 33 that frmTree opened
        ' reads 0001 at its 223 (its data bits).
        DeviceHolds(0, 210, &H5288)
        Try
            Dim f = OpenFromTreeAs4848(0, 33)
            SelectInOldMainWindow(f, "(*)5288")
            Dim wifi = OpenWiFi(f, f.cmdWiFiSettings)
            DeviceHolds(0, 223, 1)
            WiFiOK(wifi, "R")
            Assert.True(Ui.WaitFor(Function() Ui.Messages.Any(Function(m) m.Contains(LoadLangString("0922")))), String.Join("|", Ui.Messages))
            DeviceHolds(0, 223, 0)
            WiFiOK(wifi, "S")
            Assert.True(Ui.WaitFor(Function() Not wifi.Visible), String.Join("|", Ui.Messages))
            Assert.Equal(New Byte() {3, 2, 0, AscW("S")}, SettingsTests.Station0(3, &H23, &HCA, 0, 1))
        Finally
            DeviceHolds(0, 210, &H1060)
            DeviceHolds(0, 223, 0)
        End Try
    End Sub

    <Fact>
    Public Sub WiFiSettingsOfThe5288PanelAcceptOkInServerModeWithThePortsTheModuleHolds()
        DeviceHolds(0, 210, &H5288)
        Try
            CoreTests.OpenFromCom3(0, "(*)5288")
            Dim f = Ui.Run(Function() WindowsApplication1.My.MyProject.Forms.ControllerCalibrationForm)
            Dim wifi = OpenWiFi(f, f.cmdWiFiSettings)
            Assert.Equal("Server", Ui.Run(Function() wifi.cboMode.Text))
            WiFiOK(wifi, "S")
            Assert.True(Ui.WaitFor(Function() Not wifi.Visible), String.Join("|", Ui.Messages))
            Assert.Equal(New Byte() {3, 2, 0, AscW("S")}, SettingsTests.Station0(3, &H23, &HCA, 0, 1))
        Finally
            DeviceHolds(0, 210, &H1060)
        End Try
    End Sub

    <Fact>
    Public Sub Leaving4848ForAnotherNodeStopsItsPolling()
        Dim f = OpenFromTreeAs4848(33, 33)
        Assert.True(Ui.WaitFor(Function() f.TimerSearchWTimer.Enabled))
        ' The COM3 node shows frmCOM; the tree disposes the screen it leaves.
        Ui.Run(Sub()
                   Dim tree = WindowsApplication1.My.MyProject.Forms.frmTree.TreeView1
                   tree.SelectedNode = tree.Nodes(0).Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = "COM3")
               End Sub)
        Assert.True(Ui.Run(Function() f.IsDisposed))
        Assert.False(Ui.Run(Function() f.TimerSearchWTimer.Enabled OrElse f.TimerDisplay.Enabled))
    End Sub

    <Fact>
    Public Sub ControllerPanelOfTheOldMainWindowShowsItsStationInHexAndDecimal()
        Dim f = OpenFromTreeAs4848(33, 35)
        SelectInOldMainWindow(f, "(35)5288")
        Assert.True(Ui.WaitFor(Function() f.txtDec1188.Text <> ""), Ui.Run(Function() f.txtHex1188.Text))
        Assert.Equal({"23", "35"}, Ui.Run(Function() {f.txtHex1188.Text, f.txtDec1188.Text}))
    End Sub

    ''' <summary>Under the 4848 screen opened for stations 32-33, loseIt stops the device and makes the
    ''' screen find its port lost, then lost tells when it has: the main tree's COM3 has no module
    ''' node left, and with the device back a new search lists each module once.</summary>
    Private Shared Sub LostPortTakesCom3sNodesAndANewSearchListsThemOnce(loseIt As Action(Of frmMain), lost As Func(Of frmMain, Boolean))
        Dim f = OpenFromTreeAs4848(32, 33)
        Dim com = Ui.Run(Function() WindowsApplication1.My.MyProject.Forms.frmTree.TreeView1.Nodes(0).Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = "COM3"))
        Ui.Messages.Clear()
        Try
            loseIt(f)
            Assert.True(Ui.WaitFor(Function() lost(f), 10000), String.Join("|", Ui.Messages))
            Assert.Equal(0, Ui.Run(Function() com.Nodes.Count))
        Finally
            CoreTests.Device("")
        End Try
        OpenFromTreeAs4848(32, 33)
        Assert.Equal("(32)3450,(33)4848", Ui.Run(Function() String.Join(",", com.Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text))))
    End Sub

    <Fact>
    Public Sub LostPortOn4848TakesThePortsNodesFromTheMainTreeAndANewSearchListsThemOnce()
        ' Stopped on the UI thread, so between two polls of the screen.
        LostPortTakesCom3sNodesAndANewSearchListsThemOnce(Sub(f) Ui.Run(Sub() CoreTests.Device("stop")), Function(f) Ui.Messages.Any())
    End Sub

    <Fact>
    Public Sub DatabaseOpenedFromTheOldMainWindowsControllerPanelHandsBackToItWhenClosed()
        Dim f = OpenFromTreeAs4848(33, 35)
        SelectInOldMainWindow(f, "(35)5288")
        Ui.Run(Sub() f.BeginInvoke(New Action(Sub() f.cmdDBController.PerformClick())))
        Assert.True(Ui.WaitFor(Function() Application.OpenForms.OfType(Of DatabaseForm3)().Any(Function(w) w.Visible)), String.Join("|", Ui.Messages))
        Assert.False(Ui.Run(Function() f.TreeView1.Enabled OrElse f.TimerSearch1188.Enabled))
        Ui.Run(Sub() Application.OpenForms.OfType(Of DatabaseForm3)().First().Close())
        Assert.True(Ui.Run(Function() f.TreeView1.Enabled AndAlso f.TimerSearch1188.Enabled AndAlso f.cmdDBController.Enabled))
    End Sub

    <Fact>
    Public Sub LostPortFoundInTheOldMainWindowsOwnTreeTakesThePortsNodesFromTheMainTreeToo()
        LostPortTakesCom3sNodesAndANewSearchListsThemOnce(
            Sub(f)
                ' frmMain's own COM3 closes the port; with the device gone, its (32)3450 cannot open it.
                Ui.Run(Sub() f.TreeView1.SelectedNode = f.TreeView1.Nodes(0).Nodes(0))
                CoreTests.Device("stop")
                ' Its (32)3450, posted, so the message box gets answered.
                Ui.Run(Sub() f.BeginInvoke(New Action(Sub() f.TreeView1.SelectedNode = f.TreeView1.Nodes(0).Nodes(0).Nodes(0))))
            End Sub,
            Function(f) f.TreeView1.Nodes(0).Nodes(0).Nodes.Count = 0)
    End Sub

    <Fact>
    Public Sub ClockUpdateOfTheOldMainWindowWithItsTimeLeftEmptyAsksForAValidTime()
        Dim f = OpenFromTreeAs4848(33, 35)
        SelectInOldMainWindow(f, "(35)5288")
        Assert.True(Ui.WaitFor(Function() f.txtDec1188.Text <> ""))
        Ui.Messages.Clear()
        ' A date picked from the lists (which enables Update) after a timeout has cleared the boxes.
        Ui.Run(Sub()
                   f.TimerSearch1188.Enabled = False
                   f.cboControllerRTCYear.Text = "2025" : f.cboControllerRTCMonth.Text = "6" : f.cboControllerRTCDay.Text = "15"
                   f.txtControllerRTCHour.Text = "" : f.txtControllerRTCMin.Text = "" : f.txtControllerRTCSec.Text = ""
                   f.cmdControllerUpdateRTC.Enabled = True
                   f.BeginInvoke(New Action(Sub() f.cmdControllerUpdateRTC.PerformClick()))
               End Sub)
        Assert.True(Ui.WaitFor(Function() Ui.Messages.Any()))
        Assert.Contains(LoadLangString("9014"), Ui.Messages(0))
    End Sub

    <Fact>
    Public Sub TimeSwitchWritesOutput2sSlotWithNoStartDayBackAsOutput1Does()
        Dim peer As New Peer()
        ' Slot 1 of output 2: timer, on 12:30 with no start day (FF00), off 18:00 Fri.
        peer.Regs(544) = 0 : peer.Regs(545) = &HC1E : peer.Regs(546) = &HFF00 : peer.Regs(547) = &H1200 : peer.Regs(548) = 2
        Ui.Run(Sub()
                   Dim f = WindowsApplication1.My.MyProject.Forms.frmWTimer
                   f.f_sProtocol = "RTU" : f.f_iStation = 1
                   g_flgRedo = True
                   f.Show()
                   Assert.True(CBool(Invoke(f, "UpdateAdvance")))
                   f.Dispose()
               End Sub)
        Assert.Equal(&HFF00, peer.Regs(386))
        Assert.Equal(&HFF00, peer.Regs(546))
    End Sub

    <Fact>
    Public Sub TimeSwitchReadAgainShowsADayClearedOnTheModule()
        Dim peer As New Peer()
        ' Slot 1 of output 1: timer, on 12:30 Sun+Sat, off 18:00 Fri.
        peer.Regs(384) = 0 : peer.Regs(385) = &HC1E : peer.Regs(386) = &H41 : peer.Regs(387) = &H1200 : peer.Regs(388) = 2
        Ui.Run(Sub()
                   Dim f = WindowsApplication1.My.MyProject.Forms.frmWTimer
                   f.f_sProtocol = "RTU" : f.f_iStation = 1
                   g_flgRedo = True
                   f.Show()
                   Assert.True(CBool(f.GridAdvTimer1.Rows(0).Cells(8).Value))
                   ' Saturday is cleared on the module, then the schedule is read again.
                   peer.Regs(386) = &H40
                   Invoke(f, "ReadAdvance", f.GridAdvTimer1, f.txtTimer1, f.txtCycle1, "Timer", 384)
                   Assert.True(CBool(f.GridAdvTimer1.Rows(0).Cells(2).Value))
                   Assert.False(CBool(f.GridAdvTimer1.Rows(0).Cells(8).Value))
                   f.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub MotorSettingsRefuseATableValueTooLargeForAnInteger()
        Dim peer As New Peer()
        Dim f As frmMotorSettings = Ui.Run(Function()
                                               WindowsApplication1.My.MyProject.Forms.ModuleSettingsForm14.f_iMotorSettings = 1
                                               g_flgUpdate = True
                                               Dim m As New frmMotorSettings()
                                               m.Show()
                                               m.txtButtonMode1.Text = "500"
                                               m.Grid1.Rows(0).Cells(2).Value = "99999999999"
                                               Ui.Messages.Clear()
                                               ' Posted, so its message box gets answered.
                                               m.BeginInvoke(New Action(Sub() m.cmdUpdateCh1.PerformClick()))
                                               Return m
                                           End Function)
        Assert.True(Ui.WaitFor(Function() Ui.Messages.Count > 0))
        Assert.Contains("0 ~ 65535", Ui.Messages(0))
        Assert.False(peer.Regs.ContainsKey(7))
        Ui.Run(Sub() f.Dispose())
    End Sub

    <Fact>
    Public Sub AnEmptyStationBoxOfTheOldMainWindowGivesStationOne()
        Ui.Run(Sub()
                   Dim f As New frmMain()
                   f.txtStation0.Text = ""
                   Invoke(f, "txtStation0_LostFocus", f.txtStation0, EventArgs.Empty)
                   Assert.Equal("1", f.txtStation0.Text)
                   Assert.Equal("(Hex : 01)", f.lblHex0.Text)
                   f.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub AnalogInfoAuxButtonClickedOnShowsTheImageTheNextReadShows()
        Dim peer As New Peer()
        Ui.Run(Sub()
                   Dim f As New frmAnalogInfo()
                   f.f_sProtocol = "RTU" : f.f_iStation = 1 : f.f_iBaudRate = 9600
                   ' The resx holds blank placeholders: the on (4) and off (5) images are painted apart.
                   For Each i In {4, 5}
                       Dim b As New Drawing.Bitmap(16, 16)
                       Using g = Drawing.Graphics.FromImage(b) : g.Clear(If(i = 4, Drawing.Color.Red, Drawing.Color.Blue)) : End Using
                       f.Image16.Images(i) = b
                   Next
                   Invoke(f, "SetDigital")
                   f.SSTabMain.SelectedTab = f.TabController
                   f.SSTabController.SelectedTab = f.TabDigital
                   Invoke(f, "DisplayAuxMem4097")
                   Invoke(f, "btn_Click", 5)
                   Assert.True(peer.Coils(4101))
                   Dim clicked = CType(f.btn5.Image, Drawing.Bitmap).GetPixel(8, 8)
                   Invoke(f, "DisplayAuxMem4097")
                   Assert.Equal("1", CStr(f.btn5.Tag))
                   Assert.Equal(CType(f.btn5.Image, Drawing.Bitmap).GetPixel(8, 8), clicked)
                   ' The same for an auxiliary K button.
                   Invoke(f, "DisplayAuxKMem6145")
                   Invoke(f, "bb_Click", 5)
                   Assert.True(peer.Coils(6149))
                   clicked = CType(f.bb5.Image, Drawing.Bitmap).GetPixel(8, 8)
                   Invoke(f, "DisplayAuxKMem6145")
                   Assert.Equal("1", CStr(f.bb5.Tag))
                   Assert.Equal(CType(f.bb5.Image, Drawing.Bitmap).GetPixel(8, 8), clicked)
                   f.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub SavedReportOfTheOldMainWindowLabelsA4OutputModulesStatesD3ToD0()
        CoreTests.SetFailSafeOutput0Of1010(255)
        Try
            Dim f = OpenFromTreeAs4848(1, 33)
            Ui.Run(Sub() f.TreeView1.SelectedNode = f.TreeView1.Nodes(0).Nodes(0))
            Dim sLine = CoreTests.SaveReport(f, f.SaveFileDialog1, f.ToolbarSave).First(Function(l) l.Contains("(1)1010"))
            Assert.Contains("CFS(D3:0 D2:0 D1:0 D0:1)   PODO(D3:0 D2:0 D1:0 D0:0)", sLine)
        Finally
            CoreTests.SetFailSafeOutput0Of1010(0)
        End Try
    End Sub
End Class
