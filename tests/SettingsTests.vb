Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

''' <summary>Settings part: the module settings screens open from their tree node's Load, read the
''' module, poll it and write what their buttons update, against a Modbus peer on 127.0.0.1.</summary>
Public Class SettingsTests
    Implements IDisposable

    ''' <summary>Each test leaves no screen polling behind: the open one is closed, as when the
    ''' user leaves it.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Ui.Run(Sub()
                   If g_frmActiveForm IsNot Nothing AndAlso Not g_frmActiveForm.IsDisposed Then g_frmActiveForm.Close()
               End Sub)
        ' Station 0 of the device stand-in is a 1060 again for the tests that follow.
        If m_flgRetyped Then Station0(6, 0, 210, &H10, &H60)
    End Sub

    Private m_flgRetyped As Boolean

    ''' <summary>Sends one request to station 0 of the device stand-in (the module in setup mode,
    ''' stubs/device/modules.txt) on its Modbus TCP port and returns the reply's function code and data.</summary>
    Friend Shared Function Station0(ParamArray pdu() As Byte) As Byte()
        Using c As New TcpClient("127.0.0.1", 5020)
            Dim req = New Byte() {0, 1, 0, 0, 0, CByte(pdu.Length + 1), 0}.Concat(pdu).ToArray()
            c.GetStream().Write(req, 0, req.Length)
            Dim buf(260) As Byte
            Dim n = c.GetStream().Read(buf, 0, buf.Length)
            Return buf.Skip(7).Take(n - 7).ToArray()
        End Using
    End Function

    ''' <summary>Makes the module in setup mode at station 0 of the device stand-in the given type,
    ''' searches COM3 at station 0 and selects the "(*)" node found, as a user opens the screen to
    ''' change the module's settings. Returns the screen the tree opened.</summary>
    Private Function OpenInSetupMode(type As String) As Form
        ' The device side is up, with COM3 linked beside the tests (CoreTests starts it once).
        Assert.Equal(0, CoreTests.m_Device.Value)
        m_flgRetyped = True
        Station0(6, 0, 210, CByte(Convert.ToInt32(type.Substring(0, 2), 16)), CByte(Convert.ToInt32(type.Substring(2), 16)))
        CoreTests.OpenFromCom3(0, "(*)" & type)
        Return Ui.Run(Function()
                          Ui.Messages.Clear()
                          Return g_frmActiveForm
                      End Function)
    End Function

    ''' <summary>A control of the screen by its name, its tab page brought to the front.</summary>
    Private Shared Function Shown(f As Form, name As String) As Control
        Return Ui.Run(Function()
                          Dim c = f.Controls.Find(name, True)(0)
                          Dim p = c.Parent
                          Do Until p Is Nothing OrElse TypeOf p Is TabPage
                              p = p.Parent
                          Loop
                          If p IsNot Nothing Then CType(p.Parent, TabControl).SelectedTab = CType(p, TabPage)
                          Return c
                      End Function)
    End Function

    ''' <summary>A one-client Modbus peer on 127.0.0.1 with registers and coils in memory: what is
    ''' written is read back. Speaks Modbus TCP (MBAP) or RTU frames over TCP.</summary>
    Private Class ModbusPeer
        Private ReadOnly m_Listener As New TcpListener(IPAddress.Loopback, 0)
        Private ReadOnly m_Rtu As Boolean
        Public ReadOnly Regs As New Dictionary(Of Integer, Integer)
        Public ReadOnly Coils As New Dictionary(Of Integer, Boolean)

        Public Sub New(rtu As Boolean)
            m_Rtu = rtu
            m_Listener.Start()
            Dim t As New Thread(AddressOf Serve)
            t.IsBackground = True
            t.Start()
            g_TcpClient = New TcpClient()
            g_TcpClient.Connect(IPAddress.Loopback, Port)
            g_isEthernetConnected = True
            g_strClientType = If(rtu, "TCP_RTU", "TCP")
            g_isInSearching = False
            g_flgStopQuerying = False
            g_flgCmdPressing = False
            g_flgForcedLeave = False
            g_iSignalFrom = 0
            g_strErrMessage = "OK"
        End Sub

        Public ReadOnly Property Port As Integer
            Get
                Return CType(m_Listener.LocalEndpoint, IPEndPoint).Port
            End Get
        End Property

        Public Sub Text(addr As Integer, s As String)
            For i = 0 To s.Length - 1
                Regs(addr + i) = AscW(s(i))
            Next
        End Sub

        Private Function Reg(a As Integer) As Integer
            SyncLock Regs
                Return If(Regs.ContainsKey(a), Regs(a), 0)
            End SyncLock
        End Function

        Private Sub Serve()
            Try
                Dim s = m_Listener.AcceptTcpClient().GetStream()
                Dim buf(1023) As Byte
                Do
                    Dim n = s.Read(buf, 0, buf.Length)
                    If n <= 0 Then Exit Do
                    Dim head = If(m_Rtu, 0, 6)
                    Dim pdu = Answer(buf.Skip(head + 1).Take(n - head - 1 - If(m_Rtu, 2, 0)).ToArray())
                    Dim rep As New List(Of Byte)
                    If m_Rtu Then
                        rep.Add(buf(0)) : rep.AddRange(pdu)
                        rep.AddRange(Crc(rep.ToArray()))
                    Else
                        rep.AddRange(buf.Take(4)) : rep.Add(0) : rep.Add(CByte(pdu.Length + 1)) : rep.Add(buf(6)) : rep.AddRange(pdu)
                    End If
                    s.Write(rep.ToArray(), 0, rep.Count)
                Loop
            Catch ex As Exception
            End Try
        End Sub

        Private Function Answer(p As Byte()) As Byte()
            Dim fc = p(0), a = p(1) * 256 + p(2), n = p(3) * 256 + p(4)
            Select Case fc
                Case 1
                    Dim bytes((n + 7) \ 8 - 1) As Byte
                    SyncLock Coils
                        For i = 0 To n - 1
                            If Coils.ContainsKey(a + i) AndAlso Coils(a + i) Then bytes(i \ 8) = bytes(i \ 8) Or CByte(1 << (i Mod 8))
                        Next
                    End SyncLock
                    Return {fc, CByte(bytes.Length)}.Concat(bytes).ToArray()
                Case 3
                    Dim r As New List(Of Byte) From {fc, CByte(n * 2)}
                    For i = 0 To n - 1
                        r.Add(CByte(Reg(a + i) >> 8)) : r.Add(CByte(Reg(a + i) And &HFF))
                    Next
                    Return r.ToArray()
                Case 5
                    SyncLock Coils
                        Coils(a) = (p(3) = &HFF)
                    End SyncLock
                Case 6
                    SyncLock Regs
                        Regs(a) = n
                    End SyncLock
                Case 15
                    SyncLock Coils
                        For i = 0 To n - 1
                            Coils(a + i) = (p(6 + i \ 8) >> (i Mod 8) And 1) = 1
                        Next
                    End SyncLock
                Case 16
                    SyncLock Regs
                        For i = 0 To n - 1
                            Regs(a + i) = p(6 + 2 * i) * 256 + p(7 + 2 * i)
                        Next
                    End SyncLock
            End Select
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

    ''' <summary>Puts one module under the selected tree node, as the search leaves it, and returns
    ''' the peer that plays the module.</summary>
    Private Shared Function PlayModule(type As String, nodeText As String, rtu As Boolean, Optional di As Integer = 8, Optional dout As Integer = 4) As ModbusPeer
        Ui.MainForm()
        Dim peer As New ModbusPeer(rtu)
        peer.Regs(210) = Convert.ToInt32(type, 16)
        g_iStation = 1
        ReDim g_arrCOMModule(0)
        g_iModuleIndex = 0
        g_iModInfoIndex = 0
        g_arrCOMModule(0).sIP = "127.0.0.1"
        g_arrCOMModule(0).arrModuleInfo = New ModuleInfoStruct(0) {}
        With g_arrCOMModule(0).arrModuleInfo(0)
            .sServerIP = "127.0.0.1"
            .sPortTx = CStr(peer.Port)
            .iDICh = di
            .iDOCh = dout
            .sVer = ""
        End With
        g_sModuleType = type
        g_sProtocol = "RTU"
        g_sGartatiaKey = ""
        g_flgReloadFrom = False
        g_isTreeProcessing = False
        Ui.Run(Sub()
                   Dim parent As New TreeNode("127.0.0.1")
                   g_SelectedNode = parent.Nodes.Add(nodeText)
               End Sub)
        Return peer
    End Function

    ''' <summary>Clicks a button as a user would, closing its message boxes, until done holds (or
    ''' 10 s pass).</summary>
    Private Shared Sub Click(b As Button, done As Func(Of Boolean))
        Ui.Run(Sub() b.BeginInvoke(New Action(AddressOf b.PerformClick)))
        For i = 1 To 100
            Thread.Sleep(100)
            Ui.Run(Sub()
                       For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.GetType().Name = "MessageBoxForm").ToList()
                           Ui.Messages.Add(f.Text)
                           f.Close()
                       Next
                   End Sub)
            If done() Then Exit For
        Next
    End Sub

    <Fact>
    Public Sub EthernetThermocoupleScreenOpensAndReadsSerialNumberAndAliases()
        Dim peer = PlayModule("1819", "(1)1819", False)
        peer.Regs(214) = &H12 : peer.Regs(219) = &HAB
        peer.Text(1415, "Oven")
        Dim f = WindowsApplication1.My.MyProject.Forms.ModuleSettingsForm11
        Ui.Run(Sub() gs_CloseActiveForm(f))
        Assert.Equal("0012-0000-0000-0000-0000-00AB", Ui.Run(Function() f.lblSerialNumber.Text))
        Assert.Equal("Oven", Ui.Run(Function() f.txtAIAlias0.Text))
        Assert.True(Ui.Run(Function() f.TimerSearch.Enabled))
    End Sub

    <Fact>
    Public Sub EthernetDioScreenOpensAndItsDoButtonWritesTheCoil()
        Dim peer = PlayModule("1955", "(1)1955", False)
        Dim f = WindowsApplication1.My.MyProject.Forms.EthernetSettingsForm2
        Ui.Run(Sub() gs_CloseActiveForm(f))
        Ui.Run(Sub() f.cmdDO2.Tag = "0")
        Click(f.cmdDO2, Function() peer.Coils.ContainsKey(18))
        Assert.True(peer.Coils(16 + 2))
        Assert.Equal("1", Ui.Run(Function() CStr(f.cmdDO2.Tag)))
    End Sub

    <Fact>
    Public Sub EthernetDioMonitorShowsTheInputs()
        Dim peer = PlayModule("1855", "(1)1855", False)
        peer.Coils(0) = True : peer.Coils(2) = True
        Dim f = WindowsApplication1.My.MyProject.Forms.EthernetSettingsForm
        Ui.Run(Sub() gs_CloseActiveForm(f))
        Assert.True(Ui.WaitFor(Function() f.txtDI.Text = "0x05", 8000))
        Assert.Equal("1", Ui.Run(Function() CStr(f.picDI0.Tag)))
    End Sub

    <Fact>
    Public Sub EthernetDiAliasUpdateWritesEightCharactersPerInput()
        Dim peer = PlayModule("1851", "(*)1851", False, 16, 0)
        Dim f = WindowsApplication1.My.MyProject.Forms.ModuleSettingsForm12
        Ui.Run(Sub() gs_CloseActiveForm(f))
        Ui.Messages.Clear()
        Ui.Run(Sub()
                   f.SSTabModule.SelectedTab = f.TabAlias
                   f.txtDI3.Text = "Pump"
               End Sub)
        Click(f.cmdUpdateAlias, Function() Ui.Messages.Count > 0)
        ' Input 3 starts at 1095 + 3 * 10, one character per register, padded with spaces.
        Assert.Equal(AscW("P"c), peer.Regs(1125))
        Assert.Equal(AscW("p"c), peer.Regs(1128))
        Assert.Equal(32, peer.Regs(1132))
    End Sub

    <Fact>
    Public Sub AliasUpdateRefusesCharactersOutsideLettersDigitsAndSpace()
        Dim peer = PlayModule("1851", "(*)1851", False, 16, 0)
        Dim f = WindowsApplication1.My.MyProject.Forms.ModuleSettingsForm12
        Ui.Run(Sub() gs_CloseActiveForm(f))
        Ui.Run(Sub()
                   f.SSTabModule.SelectedTab = f.TabAlias
                   f.txtDI0.Text = "a-b"
               End Sub)
        Ui.Messages.Clear()
        Click(f.cmdUpdateAlias, Function() Ui.Messages.Count > 0)
        Assert.False(peer.Regs.ContainsKey(1095))
    End Sub

    <Fact>
    Public Sub AnalogScreenCommFailSafeUpdateWritesOutputsAnalogValuesAndTimeout()
        Dim peer = PlayModule("1012", "(*)1012", True, 2, 2)
        Dim f = WindowsApplication1.My.MyProject.Forms.ModuleSettingsForm
        Ui.Run(Sub() gs_CloseActiveForm(f))
        Ui.Run(Sub()
                   f.cmdCommFailSafe1.Tag = "1" : f.cmdCommFailSafe0.Tag = "0"
                   f.txtAQ0CFS.Text = "4000" : f.txtAQ1CFS.Text = "12"
                   f.txtTimeoutCFS.Text = "300"
                   f.txtAQ0POAO.Text = "0" : f.txtAQ1POAO.Text = "0"
                   ' The click comes between two polls, after one that answered.
                   f.TimerSearch.Enabled = False
                   g_strErrMessage = "OK"
               End Sub)
        Click(f.cmdUpdateCFS, Function() peer.Regs.ContainsKey(&H21))
        Assert.True(peer.Coils(49))
        Assert.False(peer.Coils(48))
        Assert.Equal(4000, peer.Regs(&H30))
        Assert.Equal(12, peer.Regs(&H31))
        Assert.Equal(300, peer.Regs(176))
    End Sub

    <Fact>
    Public Sub AnalogOutput1026ScreenOpensAndPollsTheOutputs()
        CoreTests.OpenFromCom3(6, "(6)1026")
        Dim f = Ui.Run(Function() WindowsApplication1.My.MyProject.Forms.ModuleSettingsForm4)
        Ui.Run(Function() modModbusRTU.Modbus06H_RTU(6, 16, "1234"))
        Assert.True(Ui.WaitFor(Function() f.txtAQ0.Text = "1234", 10000))
    End Sub

    <Fact>
    Public Sub WiFiDioModuleScreenKeepsPollingTheInputs()
        CoreTests.OpenFromCom3(17, "(17)1251")
        Dim f = Ui.Run(Function() WindowsApplication1.My.MyProject.Forms.ModuleSettingsForm8)
        ' Inputs the module takes after the screen opened show up by polling.
        Ui.Run(Sub()
                   modModbusRTU.Modbus05H_RTU(17, 0, "FF")
                   modModbusRTU.Modbus05H_RTU(17, 2, "FF")
               End Sub)
        Assert.True(Ui.WaitFor(Function() f.txtDI.Text = "0x0005", 10000))
    End Sub

    <Fact>
    Public Sub LogicModuleOpensAndShowsItsStoredPassword()
        Dim peer = PlayModule("1060", "(1)1060N", True, 8, 4)
        peer.Regs(211) = AscW("N"c) << 8
        ' Two characters per register, low byte first: "3132" holds "21".
        peer.Regs(&HF0) = &H3132 : peer.Regs(&HF1) = &H3334
        g_sModuleType = "1060N"
        Dim f = WindowsApplication1.My.MyProject.Forms.ModuleSettingsForm5
        Ui.Run(Sub() gs_CloseActiveForm(f))
        Assert.Equal("2143", Ui.Run(Function() f.txtPassword.Text))
    End Sub

    <Fact>
    Public Sub NarrowHelpListsTheThermistorFromItsRangeAtItsNominalResistance()
        Ui.MainForm()
        Dim rows = Ui.Run(Function()
                              Dim h As New frmHelpNarrow With {.f_sPass = "4.7K"}
                              h.Show()
                              Dim r = h.GridT1.Rows.Cast(Of DataGridViewRow)().Select(Function(x) CStr(x.Cells(2).Value)).ToList()
                              Dim title = h.Text
                              h.Close()
                              r.Insert(0, title)
                              Return r
                          End Function)
        Assert.Equal("4.7K Thermistor Output Table", rows(0))
        ' -10 to 100 °C in whole degrees; 25 °C is row 35.
        Assert.Equal(111, rows.Count - 1)
        Assert.Equal(Format(4700.0, "#,##0.00"), rows(1 + 35))
    End Sub

    <Fact>
    Public Sub ConverterUpdateReachesTheModuleWithItsMac()
        ' The search on COM3 finds the device stand-in's 3289 (station 31); its node opens the screen.
        CoreTests.OpenFromCom3(31, "(31)3289")
        Dim f = Ui.Run(Function() WindowsApplication1.My.MyProject.Forms.ModuleSettingsForm15)
        Assert.True(Ui.WaitFor(Function() f.txtMAC.Text = "02-00-00-00-00-1F", 10000))
        Ui.Run(Sub()
                   f.txtSSID.Text = "Plant7"
                   f.txtOnTime.Text = "100" : f.txtOffTime.Text = "100"
               End Sub)
        Ui.Messages.Clear()
        Click(f.cmdUpdate, Function() Ui.Messages.Any(Function(m) m.Trim() = "OK"))
        Assert.Contains("OK", Ui.Messages.Select(Function(m) m.Trim()))
        ' The screen reads the module again after the update: the SSID written is what it holds.
        Assert.True(Ui.WaitFor(Function() f.txtSSID.Text = "Plant7" AndAlso f.txtMAC.Text = "02-00-00-00-00-1F", 10000))
    End Sub

    <Fact>
    Public Sub ConverterUpdateWritesAnOnTimeAbove255()
        CoreTests.OpenFromCom3(31, "(31)3289")
        Dim f = Ui.Run(Function() WindowsApplication1.My.MyProject.Forms.ModuleSettingsForm15)
        Assert.True(Ui.WaitFor(Function() f.txtMAC.Text = "02-00-00-00-00-1F", 10000))
        Ui.Run(Sub()
                   f.txtSSID.Text = "Plant7"
                   f.txtOnTime.Text = "300" : f.txtOffTime.Text = "1000"
               End Sub)
        Ui.Messages.Clear()
        Click(f.cmdUpdate, Function() Ui.Messages.Any(Function(m) m.Trim() = "OK"))
        ' On and off time take a whole register each (up to 9999): read back as written.
        Assert.True(Ui.WaitFor(Function() f.txtOnTime.Text = "300" AndAlso f.txtOffTime.Text = "1000", 10000))
    End Sub

    <Theory>
    <InlineData("1012")>
    <InlineData("1013")>
    <InlineData("1212")>
    <InlineData("1213")>
    <InlineData("1812")>
    Public Sub AnalogInputOffsetsUpdateWritesTheFourOffsets(type As String)
        Dim f = OpenInSetupMode(type)
        Station0(16, 0, 225, 0, 4, 8, 0, 0, 0, 0, 0, 0, 0, 0)
        Ui.Run(Sub()
                   For i = 0 To 3
                       f.Controls.Find("txtAIOffset" & i, True)(0).Text = {"1.5", "-1", "0", "2"}(i)
                   Next
               End Sub)
        Click(CType(Shown(f, "cmdUpdateMisc"), Button), Function() Ui.Messages.Count > 0)
        ' Hundredths, two's complement: 150, -100, 0, 200 at 225-228.
        Assert.Equal(New Byte() {3, 8, 0, &H96, &HFF, &H9C, 0, 0, 0, &HC8}, Station0(3, 0, 225, 0, 4))
    End Sub

    ''' <summary>A module found by a Modbus ASCII search takes its offsets in ASCII frames, as its
    ''' screen reads them. The device stand-in answers both framings, so its log (tests/run.sh turns
    ''' it on) tells which one came.</summary>
    <Fact>
    Public Sub AnalogInputOffsetsUpdateOnAnAsciiLinkIsSentInAsciiFrames()
        ' The COM panel, once the main window has loaded, shows these boxes: ASCII only.
        Ui.MainForm()
        Ui.Run(Sub()
                   g_flgChkModbus(0) = False : g_flgChkModbus(1) = True
               End Sub)
        Dim f = OpenInSetupMode("1219")
        Click(CType(Shown(f, "cmdUpdateMisc"), Button), Function() Ui.Messages.Count > 0)
        Assert.Equal(g_strUpdateSuccess.Trim(), Ui.Messages(0).Trim())
        Dim sLog = IO.File.ReadAllText(IO.Path.Combine(If(Environment.GetEnvironmentVariable("DEVICE_RUN"), "/tmp/device-standin-3"), "device.log"))
        ' Eight offsets from register 225 (E1h).
        Dim sFrame = ":001000E10008"
        Assert.Contains("serial rx " & String.Concat(sFrame.Select(Function(c) AscW(c).ToString("X2"))), sLog)
    End Sub

    <Fact>
    Public Sub EthernetUpdate1812WithAutoReportOffWritesTheOffPeriod()
        ' Firmware C3.22 shows the auto report; it is off (523 = 0) and the local port is 502.
        Station0(6, 0, 212, &HC3, &H22)
        Station0(6, 2, 0, 1, &HF6)
        Station0(6, 2, 11, 0, 0)
        Try
            Dim f = OpenInSetupMode("1812")
            Assert.False(Ui.Run(Function() CType(f.Controls.Find("chkAuto", True)(0), CheckBox).Checked))
            Click(CType(Shown(f, "cmdUpdateEthernet"), Button), Function() Ui.Messages.Count > 0)
            ' Unchecked writes 3 s as 300 (012C) to 523.
            Assert.Equal(New Byte() {3, 2, 1, &H2C}, Station0(3, 2, 11, 0, 1))
        Finally
            Station0(6, 0, 212, 1, 0)
            Station0(6, 2, 0, 0, 0)
        End Try
    End Sub

    <Fact>
    Public Sub EthernetUpdate1819WithTheIdBoxEmptiedLeavesTheId()
        ' The module's ID is 7 (511) and its local port 502; the user empties the ID box.
        Dim id = Station0(3, 1, &HFF, 0, 1)
        Station0(6, 1, &HFF, 0, 7)
        Station0(6, 2, 0, 1, &HF6)
        Try
            Dim f = OpenInSetupMode("1819")
            Ui.Run(Sub() f.Controls.Find("txtID", True)(0).Text = "")
            Click(CType(Shown(f, "cmdUpdateEthernet"), Button), Function() Ui.Messages.Count > 0)
            ' Refused: no leftover value (the gateway's first octet) is written as the ID.
            Assert.Equal(New Byte() {3, 2, 0, 7}, Station0(3, 1, &HFF, 0, 1))
        Finally
            Station0(6, 1, &HFF, id(2), id(3))
            Station0(6, 2, 0, 0, 0)
        End Try
    End Sub

    <Fact>
    Public Sub WiFiDioPowerOnOutputsUpdateWritesTheCoilsFrom32()
        Dim f = OpenInSetupMode("1260")
        Station0(15, 0, 20, 0, 16, 2, 0, 0)
        Click(CType(Shown(f, "cmdPowerOnDO0"), Button), Function() Ui.Run(Function() CStr(f.Controls.Find("cmdPowerOnDO0", True)(0).Tag) = "1"))
        Click(CType(Shown(f, "cmdPowerOnDO2"), Button), Function() Ui.Run(Function() CStr(f.Controls.Find("cmdPowerOnDO2", True)(0).Tag) = "1"))
        ' The one Update of the settings tab writes the fail-safe outputs, then the power-on ones.
        Click(CType(Shown(f, "cmdUpdateCFS"), Button), Function() Ui.Messages.Count > 0)
        ' DO0 and DO2 on power-up: coils 32 and 34; coils 20-23 stay off.
        Assert.Equal(New Byte() {1, 1, 5}, Station0(1, 0, 32, 0, 4))
        Assert.Equal(New Byte() {1, 1, 0}, Station0(1, 0, 20, 0, 4))
    End Sub

    <Theory>
    <InlineData("1812")>
    <InlineData("1819")>
    <InlineData("1260")>
    Public Sub ChoosingIpAddressOpensTheAddressBoxes(type As String)
        Dim f = OpenInSetupMode(type)
        ' A WiFi module's address is set in Remote mode (AP mode keeps its own).
        Ui.Run(Sub() Array.ForEach(f.Controls.Find("cboMode", True), Sub(c) c.Text = "Remote"))
        Dim opt = CType(Shown(f, "optUseIP"), RadioButton)
        Ui.Run(Sub() opt.PerformClick())
        Assert.True(Ui.Run(Function() f.Controls.Find("txtIP1", True)(0).Enabled AndAlso f.Controls.Find("txtGway4", True)(0).Enabled))
    End Sub

    <Fact>
    Public Sub Leaving1026ForAnotherNodeStopsItsPolling()
        Dim f = CType(OpenInSetupMode("1026"), ModuleSettingsForm4)
        Assert.True(Ui.Run(Function() f.TimerSearch.Enabled))
        ' The COM3 node shows frmCOM; the tree disposes the screen it leaves.
        Ui.Run(Sub()
                   Dim tree = WindowsApplication1.My.MyProject.Forms.frmTree.TreeView1
                   tree.SelectedNode = tree.Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = "Ports").Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = "COM3")
               End Sub)
        Assert.False(Ui.Run(Function() f.TimerSearch.Enabled))
    End Sub

    <Fact>
    Public Sub DirectionButton1026WritesItsCoilAndThePollShowsIt()
        Dim f = OpenInSetupMode("1026")
        Station0(15, 0, 112, 0, 3, 1, 0)
        Dim b = CType(Shown(f, "cmdDO1"), Button)
        ' The poll reads the three directions (coils 112-114): all CW.
        Assert.True(Ui.WaitFor(Function() CStr(b.Tag) = "0", 10000))
        Click(b, Function() Ui.Run(Function() b.Text = "CCW"))
        ' Output 1's direction is coil 113; outputs 0 and 2 stay CW.
        Assert.Equal(New Byte() {1, 1, 2}, Station0(1, 0, 112, 0, 3))
    End Sub

    <Theory>
    <InlineData("(24)1855S", "Modbus RTU Over TCP/IP")>
    <InlineData("(25)1869", "Modbus RTU Over UDP/IP")>
    <InlineData("(27)1955", "Modbus RTU Over TCP/IP")>
    Public Sub EthernetScreensReadTheModuleOverRtuFrames(node As String, connection As String)
        ' The search on the IP node, RTU frames over TCP or UDP on 5021, finds the module at its station.
        Dim station = CInt(node.Substring(1, 2))
        Assert.Equal(node, CoreTests.SearchEthernet(connection, "5021", station, station))
        Ui.Run(Sub() g_SelectedNode.TreeView.SelectedNode = g_SelectedNode.Nodes(0))
        ' Registers 214-219 of the stand-in hold zeros; the screen polls on.
        Assert.True(Ui.WaitFor(Function() g_frmActiveForm.Controls.Find("lblSerialNumber", True).Any(Function(c) c.Text = "0000-0000-0000-0000-0000-0000"), 10000))
        Thread.Sleep(3000)
        Assert.Equal("Polling", Ui.Run(Function() WindowsApplication1.My.MyProject.Forms.frmMainMDI.Status4.Text))
    End Sub

    <Fact>
    Public Sub Thermocouple1819ScreenIsDrawnWhileItPollsTheSerialLine()
        CoreTests.OpenFromCom3(22, "(22)1819")
        Dim f = Ui.Run(Function() CType(g_frmActiveForm, ModuleSettingsForm11))
        ' A serial poll takes longer than the designer's 100 ms: the interval follows it, so the
        ' message loop has time to paint the screen between ticks.
        Dim painted As Boolean
        Ui.Run(Sub()
                   AddHandler f.grpARModules.Paint, Sub() painted = True
                   f.grpARModules.Invalidate()
               End Sub)
        Assert.True(Ui.WaitFor(Function() painted, 5000), "not painted; interval " & Ui.Run(Function() f.TimerSearch.Interval))
    End Sub

    <Fact>
    Public Sub Screens1851And1951ShowTheirStationInHexAndDecimal()
        ' The search on COM3 from 23 to 26 finds (23)1851 to (26)1951 and opens the first node.
        Dim com = CoreTests.OpenFromCom3(23, "(23)1851,(24)1855S,(25)1869,(26)1951", 26)
        Dim station = Function() Ui.Run(Function() {"txtHex1188", "txtDec1188"}.Select(Function(n) g_frmActiveForm.Controls.Find(n, True)(0).Text).ToArray())
        Assert.Equal({"17", "23"}, station())
        Ui.Run(Sub() com.TreeView.SelectedNode = com.Nodes(3))
        Assert.Equal({"1A", "26"}, station())
    End Sub

    <Fact>
    Public Sub EthernetDirectionButton1026WritesItsCoil()
        ' Over Ethernet (RTU frames over TCP) the serial port is closed; the button still writes.
        Dim peer = PlayModule("1026", "(1)1026", True)
        Dim f = WindowsApplication1.My.MyProject.Forms.ModuleSettingsForm4
        Ui.Run(Sub() gs_CloseActiveForm(f))
        Dim b = CType(Shown(f, "cmdDO1"), Button)
        Ui.Run(Sub() b.Tag = "0")
        Click(b, Function() peer.Coils.ContainsKey(113))
        Assert.True(peer.Coils.ContainsKey(113) AndAlso peer.Coils(113))
    End Sub

    <Fact>
    Public Sub WiFiDioDhcpAddressesKeepBeingReadBackInRemoteMode()
        ' Remote mode (400 = 1) with DHCP (514 = 0): the poll reads the addresses the module got.
        Dim peer = PlayModule("1251", "(1)1251", False)
        peer.Regs(400) = 1
        Dim f = WindowsApplication1.My.MyProject.Forms.ModuleSettingsForm8
        Ui.Run(Sub() gs_CloseActiveForm(f))
        ' The module gets a new address, then a new mask, then another address: each shows up.
        SyncLock peer.Regs
            peer.Regs(499) = 10
        End SyncLock
        Assert.True(Ui.WaitFor(Function() f.txtIP1.Text = "10", 10000))
        SyncLock peer.Regs
            peer.Regs(503) = 255
        End SyncLock
        Assert.True(Ui.WaitFor(Function() f.txtMask1.Text = "255", 10000))
        SyncLock peer.Regs
            peer.Regs(499) = 11
        End SyncLock
        Assert.True(Ui.WaitFor(Function() f.txtIP1.Text = "11", 10000))
    End Sub

    <Fact>
    Public Sub WiFiDioSerialNumberDoubleClickWithAnEmptyLabelThrowsNothing()
        Dim peer = PlayModule("1251", "(1)1251", False)
        Dim f = WindowsApplication1.My.MyProject.Forms.ModuleSettingsForm8
        Ui.Run(Sub() gs_CloseActiveForm(f))
        ' A serial-number read that gets no reply leaves the label empty.
        Ui.Run(Sub()
                   f.lblSerialNumber.Text = ""
                   GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.lblSerialNumber, {EventArgs.Empty})
               End Sub)
        Assert.True(Ui.Run(Function() f.Visible))
    End Sub

    <Fact>
    Public Sub WiFiUpdate1213WithTheIdBoxEmptiedLeavesTheId()
        ' The module's ID is 7 (511), its ports 502 (512, 513) and its SSID "A" (402); the user
        ' empties the ID box once the screen polls.
        Dim id = Station0(3, 1, &HFF, 0, 1)
        Station0(6, 1, &HFF, 0, 7)
        Station0(6, 2, 0, 1, &HF6)
        Station0(6, 2, 1, 1, &HF6)
        Station0(6, 1, &H92, 0, &H41)
        Try
            Dim f = OpenInSetupMode("1213")
            Assert.True(Ui.WaitFor(Function() WindowsApplication1.My.MyProject.Forms.frmMainMDI.Status4.Text = "Polling", 10000))
            Ui.Run(Sub() f.Controls.Find("txtID", True)(0).Text = "")
            Click(CType(Shown(f, "cmdUpdateWiFi"), Button), Function() Ui.Messages.Count > 0)
            ' Refused: no leftover value (the gateway's first octet) is written as the ID.
            Assert.Equal(New Byte() {3, 2, 0, 7}, Station0(3, 1, &HFF, 0, 1))
        Finally
            Station0(6, 1, &HFF, id(2), id(3))
            Station0(6, 2, 0, 0, 0)
            Station0(6, 2, 1, 0, 0)
            Station0(6, 1, &H92, 0, 0)
        End Try
    End Sub

End Class
