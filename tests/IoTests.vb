Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

''' <summary>Io part: the I/O module screens open from their tree node's Load and read the module,
''' against a Modbus peer on 127.0.0.1; the rule dialogs edit RuleForm's rules.</summary>
Public Class IoTests

    ''' <summary>A one-client Modbus peer on 127.0.0.1 (RTU frames over TCP, or Modbus TCP) with
    ''' registers and coils in memory: what is written is read back.</summary>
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
            g_iSignalFrom = 0
            g_strErrMessage = "OK"
        End Sub

        Public ReadOnly Property Port As Integer
            Get
                Return CType(m_Listener.LocalEndpoint, IPEndPoint).Port
            End Get
        End Property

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

    ''' <summary>Puts one module under a tree node, as the search leaves it, and returns its peer.</summary>
    Private Shared Function PlayModule(type As String, nodeText As String, rtu As Boolean, di As Integer, dout As Integer) As ModbusPeer
        Ui.MainForm()
        Dim peer As New ModbusPeer(rtu)
        peer.Regs(210) = Convert.ToInt32(Strings.Left(type, 4), 16)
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

    <Fact>
    Public Sub AnalogIoScreenOpensAndReadsFailSafeAndPowerOnSettings()
        Dim peer = PlayModule("1010", "(1)1010", True, 8, 4)
        peer.Coils(48) = True : peer.Coils(50) = True
        peer.Regs(48) = 1000 : peer.Regs(49) = 250 : peer.Regs(64) = 25
        peer.Coils(33) = True
        peer.Regs(32) = 500 : peer.Regs(33) = 7
        Dim f = WindowsApplication1.My.MyProject.Forms.AnalogIoForm
        ' The 1010 polls only on a serial line, so its timer is stopped in the same UI call.
        Dim seen = Ui.Run(Function()
                              gs_CloseActiveForm(f)
                              f.TimerSearch.Enabled = False
                              Return {CStr(f.cmdCommFailSafe0.Tag), CStr(f.cmdCommFailSafe1.Tag), CStr(f.cmdCommFailSafe2.Tag),
                                      f.txtAQ0CFS.Text, f.txtAQ1CFS.Text, f.txtTimeoutCFS.Text,
                                      CStr(f.cmdPowerOnDO0.Tag), CStr(f.cmdPowerOnDO1.Tag), f.txtAQ0POAO.Text, f.txtAQ1POAO.Text}
                          End Function)
        Assert.Equal({"1", "0", "1", "1000", "250", "2" & g_sDecimalSeparator & "5", "0", "1", "500", "7"}, seen)
    End Sub

    <Fact>
    Public Sub WiFiDioScreenOpensReadsItsSerialNumberAndPollsTheInputs()
        Dim peer = PlayModule("1255", "(1)1255", False, 8, 4)
        peer.Regs(211) = AscW("S"c) << 8
        g_sModuleType = "1255S"
        peer.Regs(214) = &H12 : peer.Regs(219) = &HAB
        peer.Regs(176) = 30
        peer.Coils(0) = True : peer.Coils(2) = True
        Dim f = WindowsApplication1.My.MyProject.Forms.DigitalOutputForm4
        Ui.Run(Sub() gs_CloseActiveForm(f))
        Assert.Equal("0012-0000-0000-0000-0000-00AB", Ui.Run(Function() f.lblSerialNumber.Text))
        Assert.True(Ui.Run(Function() f.TimerSearch.Enabled))
        ' TimerSearch_Tick is joined to its timer: the inputs show up by polling.
        Assert.True(Ui.WaitFor(Function() f.txtDI.Text = "0x05", 8000))
        Ui.Run(Sub() f.TimerSearch.Enabled = False)
    End Sub

    <Fact>
    Public Sub RfScreenOpensWithItsGridAndRunState()
        Dim peer = PlayModule("3016U", "(1)3016U", True, 8, 8)
        peer.Regs(211) = AscW("U"c) << 8
        peer.Regs(0) = 1
        Dim f = WindowsApplication1.My.MyProject.Forms.DigitalOutputForm6
        Dim seen = Ui.Run(Function()
                              gs_CloseActiveForm(f)
                              f.TimerSearch.Enabled = False
                              Return {CStr(f.GridMapping.RowCount), CStr(f.cmdRFRun.Tag), CStr(f.cmdRFStop.Tag)}
                          End Function)
        Assert.Equal({"16", "1", "0"}, seen)
    End Sub

    <Fact>
    Public Sub AnalogOutputScreenPollsTheOutputs()
        CoreTests.OpenFromCom3(7, "(7)1038")
        Dim f = Ui.Run(Function() WindowsApplication1.My.MyProject.Forms.AnalogOutputForm)
        ' A value the module takes after the screen opened shows up by polling.
        Ui.Run(Function() modModbusRTU.Modbus06H_RTU(7, 16, "1234"))
        Assert.True(Ui.WaitFor(Function() f.txtAQ0.Text = "1234", 10000))
    End Sub

    <Fact>
    Public Sub WiFiDioScreenShowsTheAnalogInputsInItsGrid()
        CoreTests.OpenFromCom3(18, "(18)1255S")
        Dim f = Ui.Run(Function() WindowsApplication1.My.MyProject.Forms.DigitalOutputForm4)
        ' Register 96 is the second block of the grid (column 2), read after the first.
        Ui.Run(Function() modModbusRTU.Modbus06H_RTU(18, 96, "321"))
        Assert.True(Ui.WaitFor(Function() f.GridAI.RowCount = 4 AndAlso CStr(f.GridAI.Rows(0).Cells(2).Value) = "321", 10000))
    End Sub

    <Fact>
    Public Sub RfScreenKeepsTheChosenOutputOptionThroughPollsAndUpdatesIt()
        CoreTests.OpenFromCom3(28, "(28)3016U")
        Dim f = Ui.Run(Function() WindowsApplication1.My.MyProject.Forms.DigitalOutputForm6)
        Dim ticks = 0
        ' The option the module does not hold now is chosen; polls go by before Update.
        Dim clear = Ui.Run(Function()
                               AddHandler f.TimerSearch.Tick, Sub() ticks += 1
                               f.SSTabRFValue.SelectedTab = f.TabSC
                               Dim o = If(f.optKeepRFValue.Checked, f.optClearRFValue, f.optKeepRFValue)
                               o.PerformClick()
                               Return o Is f.optClearRFValue
                           End Function)
        Assert.True(Ui.WaitFor(Function() ticks >= 2, 15000))
        Ui.Messages.Clear()
        Ui.Run(Sub() f.cmdRFUpdate.BeginInvoke(New Action(AddressOf f.cmdRFUpdate.PerformClick)))
        Assert.True(Ui.WaitFor(Function() Ui.Messages.Count > 0, 10000))
        ' Register 0: the option byte (00 keep, 01 clear), then the run byte.
        Assert.Equal(If(clear, "01", "00"), Strings.Left(Ui.Run(Function() modModbusRTU.Modbus03H_RTU(28, 0, 1)), 2))
    End Sub

    <Fact>
    Public Sub DoScreenWritesTheTimeoutTypedWithADecimalComma()
        CoreTests.OpenFromCom3(0, "(*)1060")
        Dim f = Ui.Run(Function() WindowsApplication1.My.MyProject.Forms.DigitalOutputForm2)
        Ui.Messages.Clear()
        ' On a locale with a decimal comma, 2,5 s is typed, the box is left and Update pressed.
        Ui.Run(Sub()
                   Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
                   g_sDecimalSeparator = ","
                   f.txtTimeoutCFS.Text = "2,5"
                   f.GetType().GetMethod("txtTimeoutCFS_Leave", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {f.txtTimeoutCFS, EventArgs.Empty})
                   f.cmdUpdateCFS.BeginInvoke(New Action(AddressOf f.cmdUpdateCFS.PerformClick))
               End Sub)
        Assert.True(Ui.WaitFor(Function() Ui.Messages.Count > 0, 10000))
        ' Register 64 holds the timeout in tenths: 25.
        Dim written = Ui.Run(Function() modModbusRTU.Modbus03H_RTU(0, 64, 1))
        SettingsTests.Station0(6, 0, 64, 0, 0)
        Assert.Equal("0019", written)
    End Sub

    <Fact>
    Public Sub DiDoScrollBarMovesTheInputGroupWithTheOthers()
        PlayModule("1055", "(1)1055S", True, 8, 8)
        g_sModuleType = "1055S"
        Dim f = WindowsApplication1.My.MyProject.Forms.DiDoMonitorForm
        Dim tops = Ui.Run(Function()
                              gs_CloseActiveForm(f)
                              f.TimerSearch.Enabled = False
                              Dim before = f.grpDI.Top
                              f.VScrollBar1.Value = 10
                              Return {before, f.grpDI.Top}
                          End Function)
        Assert.Equal(tops(0) - 10, tops(1))
    End Sub

    <Fact>
    Public Sub RuleInputDialogStoresTheChosenTimerInTheRule()
        Ui.MainForm()
        Dim r = Ui.Run(Function()
                           Dim rf = WindowsApplication1.My.MyProject.Forms.RuleForm
                           rf.f_iRuleIndex = 5 : rf.f_iInputIndex = 1
                           rf.f_structRule(5).sInput1 = "NOP" : rf.f_structRule(5).iIndex1 = -1
                           Array.Clear(rf.f_arrTimerIndex, 0, rf.f_arrTimerIndex.Length)
                           Array.Clear(rf.f_arrCounterIndex, 0, rf.f_arrCounterIndex.Length)
                           rf.f_arrTimerIndex(3) = True
                           Dim d As New frmRFInput
                           d.Show()
                           ' No counter is in use, so a counter cannot be picked.
                           d.cboInput.Text = "Counter"
                           Dim counterOk = d.cmdOK.Enabled
                           d.cboInput.Text = "Timer"
                           Dim timers = d.cboIndex.Items.Count
                           d.cboIndex.Text = "3"
                           d.cmdOK.PerformClick()
                           Return New Object() {counterOk, timers, rf.f_structRule(5).sInput1, rf.f_structRule(5).iIndex1, rf.Text.EndsWith("*")}
                       End Function)
        Assert.Equal(New Object() {False, 1, "Timer", 3, True}, r)
    End Sub

    <Fact>
    Public Sub ProjectContentsListsEveryRuleWithItsInputs()
        Ui.MainForm()
        Dim rows = Ui.Run(Function()
                              Dim rf = WindowsApplication1.My.MyProject.Forms.RuleForm
                              rf.f_structRule(0).sLogicGate = "AND"
                              rf.f_structRule(0).sInput0 = "RF Input" : rf.f_structRule(0).iIndex0 = 2
                              rf.f_structRule(0).sInput1 = "NOP" : rf.f_structRule(0).iIndex1 = -1
                              Dim d As New frmRFContents
                              d.Show()
                              Dim res = {CStr(d.GridContents.RowCount), CStr(d.GridContents.Rows(0).Cells(2).Value), CStr(d.GridContents.Rows(0).Cells(3).Value)}
                              d.Close()
                              Return res
                          End Function)
        Assert.Equal({"128", "RF Input(2)", "NOP"}, rows)
    End Sub

    <Fact>
    Public Sub RfScreenShowsEachInputInItsBulbAndGridRow()
        CoreTests.OpenFromCom3(28, "(28)3016U")
        Dim f = Ui.Run(Function() WindowsApplication1.My.MyProject.Forms.DigitalOutputForm6)
        ' Inputs 0 and 7 on: the reply byte is 81. Per input: its grid value, then its bulb's Tag.
        Ui.Run(Function() modModbusRTU.Modbus05H_RTU(28, 0, "FF") & modModbusRTU.Modbus05H_RTU(28, 7, "FF"))
        Dim seen = Function() f.txtDI.Text & " " & String.Join(",", Enumerable.Range(0, 8).Select(Function(i) CStr(f.GridMapping.Rows(i).Cells(2).Value) & CStr(f.Controls.Find("picDI" & i, True)(0).Tag)))
        Ui.WaitFor(Function() f.txtDI.Text = "0x81", 10000)
        Assert.Equal("0x81 11,00,00,00,00,00,00,11", Ui.Run(seen))
    End Sub

    <Fact>
    Public Sub RuleGateEditorClosedOnAnMFlagRuleKeepsTheInputsThatReadTheFlag()
        Ui.MainForm()
        Dim rf = Ui.Run(Function()
                            Dim f = WindowsApplication1.My.MyProject.Forms.RuleForm
                            f.f_sProtocol = "" : f.f_iBaudRate = 9600
                            f.Show()
                            Return f
                        End Function)
        ' Without a protocol the upload on opening fails at once and says so.
        Assert.True(Ui.WaitFor(Function() Ui.Messages.Count > 0, 10000))
        Ui.Run(Sub()
                   rf.f_structRule(0).sLogicGate = "M Flag" : rf.f_structRule(0).iMFlagIndex = 2 : rf.f_structRule(0).iLogicIndex = -1
                   rf.f_structRule(1).sLogicGate = "AND"
                   rf.f_structRule(1).sInput0 = "M Flag" : rf.f_structRule(1).iIndex0 = 2
                   rf.f_arrMFlagIndex(2) = True
                   rf.f_iRuleIndex = 0
                   rf.grpRule.Text = ""
                   rf.BeginInvoke(New Action(Sub() rf.GetType().GetMethod("picLogicGate_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(rf, {rf.picLogicGate, EventArgs.Empty})))
               End Sub)
        Assert.True(Ui.WaitFor(Function() Application.OpenForms.OfType(Of frmRFLogicGate)().Any(Function(w) w.Visible)))
        Ui.Run(Sub() Application.OpenForms.OfType(Of frmRFLogicGate)().First().cmdCancel.PerformClick())
        ' The rule is selected again once the editor has closed.
        Assert.True(Ui.WaitFor(Function() rf.grpRule.Text <> ""))
        Assert.Equal(New Object() {"M Flag", 2}, Ui.Run(Function() New Object() {rf.f_structRule(1).sInput0, rf.f_structRule(1).iIndex0}))
    End Sub

    <Fact>
    Public Sub RfScreenKeepsTheCommSafetyStateThroughAFailedSettingsCheck()
        CoreTests.OpenFromCom3(28, "(28)3016U")
        Dim f = Ui.Run(Function() WindowsApplication1.My.MyProject.Forms.DigitalOutputForm6)
        Dim seen As New List(Of String)
        ' Comm safety is off (register 214 is 0). The module is given even parity (register 302)
        ' while the line stays n,8,1, so every 12th poll finds the settings mismatched.
        Ui.Run(Sub()
                   AddHandler f.TimerSearch.Tick, Sub() seen.Add(f.txtCSEnable.Text)
                   modModbusRTU.Modbus06H_RTU(28, 302, "2")
               End Sub)
        Try
            Assert.True(Ui.WaitFor(Function() seen.Count >= 14, 30000))
            Assert.Equal({"Disabled"}, Ui.Run(Function() seen.Distinct().ToArray()))
        Finally
            Ui.Run(Function() modModbusRTU.Modbus06H_RTU(28, 302, "0"))
        End Try
    End Sub

End Class
