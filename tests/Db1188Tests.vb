Imports System.Reflection
Imports System.Net.Sockets

''' <summary>
''' The 1188 controller screens: DatabaseForm (frmDB1188) and the dialogs it opens, against the
''' device stand-in's 1188 controller (station 34) reached with RTU frames over TCP on 127.0.0.1.
''' </summary>
Public Class Db1188Tests
    Private Const Station As Integer = 34
    Private Const Port As Integer = 5621
    Private Shared s_Device As Process
    Private Shared s_cnControl As Object
    Private Shared s_TcpClient As TcpClient

    ''' <summary>Starts the device stand-in once and points the program's RTU link at it.</summary>
    Private Shared Sub Connect()
        ' The program starts as it does for a user (language strings, databases).
        Ui.MainForm()
        If s_Device Is Nothing Then
            Dim dir As String = IO.Path.GetFullPath(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "stubs", "device"))
            Dim psi As New ProcessStartInfo("mono", """" & IO.Path.Combine(dir, "bin", "Debug", "net48", "DeviceStandIn.exe") & """ --modules """ & IO.Path.Combine(dir, "modules.txt") & """ --tcp 0 --udp 0 --rtu-udp 0 --rtu-tcp " & Port)
            psi.UseShellExecute = False
            psi.RedirectStandardOutput = True
            s_Device = Process.Start(psi)
            Do
                Dim sLine As String = s_Device.StandardOutput.ReadLine()
                If sLine Is Nothing OrElse sLine = "ready" Then Exit Do
            Loop
            AddHandler AppDomain.CurrentDomain.DomainUnload, Sub() If Not s_Device.HasExited Then s_Device.Kill()
            AddHandler AppDomain.CurrentDomain.ProcessExit, Sub() If Not s_Device.HasExited Then s_Device.Kill()
        End If
        Ui.Run(Sub()
                   g_isEthernetConnected = True
                   g_strClientType = "TCP_RTU"
                   ' This class's own link to its own stand-in, whatever another test left in g_TcpClient.
                   If s_TcpClient Is Nothing OrElse Not s_TcpClient.Connected Then s_TcpClient = New TcpClient("127.0.0.1", Port)
                   g_TcpClient = s_TcpClient
                   ' As after a search: querying allowed, no pending stop.
                   g_flgStopQuerying = False
                   g_flgForcedLeave = False
                   g_strErrMessage = "OK"
                   g_iLimitPolling = 3
                   ' ARController.mdb on the program's own OleDb (the Jet stand-in compiled into it), as
                   ' cmdDBController opens it for a 1188; start-up leaves g_cnControl on another file.
                   If s_cnControl Is Nothing Then s_cnControl = Activator.CreateInstance(GetType(frmMainMDI).Assembly.GetType("System.Data.OleDb.OleDbConnection"), "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ARController.mdb"))
                   g_cnControl = s_cnControl
                   If g_cnControl.State <> ConnectionState.Open Then g_cnControl.Open()
               End Sub)
    End Sub

    Private Shared Function Count(ByVal sTable As String, ByVal sSNum As String) As Integer
        Return gf_GetRowCount("Select Count(*) From " & sTable & " Where SNum='" & sSNum & "'")
    End Function

    Private Shared Function Member(ByVal obj As Object, ByVal sName As String) As Object
        Dim f As FieldInfo = obj.GetType().GetField(sName, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance)
        Return f.GetValue(obj)
    End Function

    Private Shared Sub SetMember(ByVal obj As Object, ByVal sName As String, ByVal value As Object)
        obj.GetType().GetField(sName, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).SetValue(obj, value)
    End Sub

    Private Shared Function CallMember(ByVal obj As Object, ByVal sName As String, ByVal ParamArray args() As Object) As Object
        Return obj.GetType().GetMethod(sName, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).Invoke(obj, args)
    End Function

    ''' <summary>Opens the 1188 database screen as cmdDBController does; its Load reads the serial number.</summary>
    Private Shared Function OpenDatabaseForm() As DatabaseForm
        Connect()
        Return Ui.Run(Function()
                          Dim f As DatabaseForm = WindowsApplication1.My.MyProject.Forms.DatabaseForm
                          If Not f.Visible Then
                              f.f_sProtocol = "RTU"
                              f.f_iStation = Station
                              f.f_sDatabaseFile = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ARController.mdb")
                              g_sOpenDBForm = "1188"
                              f.Show()
                          End If
                          Return f
                      End Function)
    End Function

    <Fact>
    Public Sub ControllerPanelShowsTheClockTheControllerKeeps()
        Connect()
        Dim sClock As String = Ui.Run(Function()
                                          g_sModuleType = "1188" : g_iStation = Station : g_sProtocol = "RTU"
                                          ' The 1188 clock write (0xDC at 301: Y, M, D, h, m, s), as cmdSyncRTC sends it.
                                          modModbusRTU.ModbusDCH_RTU(Station, "301", 6, "07E9000C000E0014001E0009")
                                          Dim f As ControllerRtcForm = WindowsApplication1.My.MyProject.Forms.ControllerRtcForm
                                          ' The clock part of the panel poll (DisplayController) and of Restore.
                                          CallMember(f, "ReadRTC1188", False)
                                          Return f.cboYear.Text & "-" & f.cboMonth.Text & "-" & f.cboDay.Text & " " & f.txtHour.Text & ":" & f.txtMin.Text & ":" & f.txtSec.Text
                                      End Function)
        Assert.Equal("2025-12-14 20:30:09", sClock)
    End Sub

    <Fact>
    Public Sub CalibrationPanelShowsThe5288ClockWithItsWeekday()
        Connect()
        Dim sClock As String = Ui.Run(Function()
                                          g_sModuleType = "5288" : g_iStation = 35 : g_sProtocol = "RTU"
                                          ' The 5188-family clock write: weekday first, 7 words (DCH5188).
                                          modModbusRTU.ModbusDCH5188_RTU(35, "301", 7, "000107E9000C000F0008000A0000")
                                          Dim f As ControllerCalibrationForm = WindowsApplication1.My.MyProject.Forms.ControllerCalibrationForm
                                          CallMember(f, "ReadRTC1188", False)
                                          Return f.txtWeekday.Text & " " & f.cboYear.Text & "-" & f.cboMonth.Text & "-" & f.cboDay.Text & " " & f.txtHour.Text & ":" & f.txtMin.Text
                                      End Function)
        Assert.Equal("Monday 2025-12-15 08:10", sClock)
    End Sub

    <Fact>
    Public Sub LoadSeedsTagsAndPensOfTheControllerSerialNumber()
        Dim f As DatabaseForm = OpenDatabaseForm()
        Dim sSNum As String = Ui.Run(Function() CStr(Member(f, "m_sSNum")))
        ' 214..219 read as six 4-digit words.
        Assert.Equal(24, sSNum.Length)
        Assert.Equal(1504, Ui.Run(Function() Count("TagName", sSNum)))
        Assert.Equal(8, Ui.Run(Function() Count("TrendHist", sSNum)))
        Assert.Equal(8, Ui.Run(Function() Count("TrendRealTime", sSNum)))
    End Sub

    <Fact>
    Public Sub F2OnThePrimaryCategoryGridProposesTheNextFreeMainID()
        Dim f As DatabaseForm = OpenDatabaseForm()
        Dim sMainID As String = Ui.Run(Function()
                                           ' The primary-category page is in front, as when the user works there.
                                           f.SSTabMain.SelectedTab = f.TabController
                                           f.SSTabController.SelectedTab = f.TabTagName
                                           f.SSTabTagName.SelectedTab = f.TabCategory
                                           SetMember(f, "m_iGridSelected", 1)
                                           CallMember(f, "frmDB1188_KeyDown", f, New KeyEventArgs(Keys.F2))
                                           Dim s As String = f.MainID.Text
                                           CallMember(f, "btnRollBack1_Click", f, EventArgs.Empty)
                                           Return s
                                       End Function)
        Assert.Equal("0001", sMainID)
    End Sub

    <Fact>
    Public Sub ByCategoryListsOnlyTheTagsOfTheChosenCategory()
        Dim f As DatabaseForm = OpenDatabaseForm()
        Dim rows As List(Of String) = Ui.Run(Function()
                                                 f.f_arrTagDI(5).Tags = "I5" : f.f_arrTagDI(5).Category = "00010002" : f.f_arrTagDI(5).Index = 6
                                                 f.f_arrTagDI(6).Tags = "I6" : f.f_arrTagDI(6).Category = "00010003" : f.f_arrTagDI(6).Index = 7
                                                 SetMember(f, "m_sCateAllTagsMainID", "0001")
                                                 SetMember(f, "m_sCateAllTagsSubID", "0002")
                                                 CallMember(f, "RefreshGridAllTags")
                                                 Return f.GridTagDI.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(0).Value)).ToList()
                                             End Function)
        Assert.Equal(New List(Of String) From {"I5"}, rows)
    End Sub

    <Fact>
    Public Sub RealTimePenReadsItsAnalogRegisterFromTheController()
        Dim f As DatabaseForm = OpenDatabaseForm()
        Dim sValue As String = Ui.Run(Function()
                                          modModbusRTU.Modbus06H_RTU(Station, 503, "1234")
                                          CType(Member(f, "m_sPenName"), String())(0) = "AI"
                                          CType(Member(f, "m_iPenIndex"), String())(0) = "3"
                                          CType(Member(f, "arrSwitch"), Boolean())(1) = True
                                          CType(Member(f, "lblValRight"), Label())(1) = New Label
                                          SetMember(f, "m_flgMainSwitchOnOff", True)
                                          SetMember(f, "m_flgPollingErr", False)
                                          CallMember(f, "GetRealTrendValue")
                                          SetMember(f, "m_flgMainSwitchOnOff", False)
                                          Return CType(Member(f, "lblValRight"), Label())(1).Text
                                      End Function)
        Assert.Equal("1234", sValue)
    End Sub

    <Fact>
    Public Sub ForceIOWritesTheCoilOfTheControllerThatOpenedIt()
        OpenDatabaseForm()
        Dim sCoils As String = Ui.Run(Function()
                                          Dim dlg As New frmForceIO
                                          dlg.f_iPos = "261"
                                          dlg.optOn.Checked = True
                                          CallMember(dlg, "cmdWrite_Click", dlg.cmdWrite, EventArgs.Empty)
                                          Return modModbusRTU.Modbus01H_RTU(Station, 256, 8)
                                      End Function)
        ' Coil 261 (Q5) is bit 5 of the byte read from 256.
        Assert.Equal("20", sCoils)
    End Sub

    <Fact>
    Public Sub ForceOnFromTheDigitalGridWritesTheCoilOfTheClickedTag()
        Dim f As DatabaseForm = OpenDatabaseForm()
        Dim sCoils As String = Ui.Run(Function()
                                          modModbusRTU.Modbus05H_RTU(Station, 1537, "00")
                                          modModbusRTU.Modbus05H_RTU(Station, 1538, "00")
                                          Dim g As DataGridView = f.GridDigitalDisplay
                                          If g.ColumnCount < 5 Then g.ColumnCount = 17
                                          If g.RowCount = 0 Then g.RowCount = 1
                                          ' Output force on starts at coil 1536; column 3 of row 0 is the tag cell of its second bit.
                                          SetMember(f, "m_iDigitalOption", 5)
                                          SetMember(f, "m_iDigitalAddr", 1536)
                                          ' The user picks On and writes in the dialog the double click opens.
                                          Dim dlg As frmForceIO = WindowsApplication1.My.MyProject.Forms.frmForceIO
                                          AddHandler dlg.Shown, Sub() dlg.BeginInvoke(New Action(Sub()
                                                                                                 dlg.optOn.Checked = True
                                                                                                 CallMember(dlg, "cmdWrite_Click", dlg.cmdWrite, EventArgs.Empty)
                                                                                             End Sub))
                                          CallMember(f, "GridDigitalDisplay_CellDoubleClick", g, New DataGridViewCellEventArgs(3, 0))
                                          Return modModbusRTU.Modbus01H_RTU(Station, 1536, 8)
                                      End Function)
        ' Coil 1537 is bit 1 of the byte read from 1536.
        Assert.Equal("02", sCoils)
    End Sub

    <Fact>
    Public Sub LoggingWritesOnePollOfTheControllerPerInterval()
        Dim f As DatabaseForm = OpenDatabaseForm()
        Dim rows As Integer() = Ui.Run(Function()
                                          Dim sSNum As String = CStr(Member(f, "m_sSNum"))
                                          Dim iBefore As Integer = Count("Main", sSNum)
                                          g_flgARControllerFound = True
                                          CallMember(f, "cmdDBWrite_Click", f.cmdDBWrite, EventArgs.Empty)
                                          CallMember(f, "TimerMonitor_Tick", f.TimerMonitor, EventArgs.Empty)
                                          ' Within the interval: no second row.
                                          CallMember(f, "TimerMonitor_Tick", f.TimerMonitor, EventArgs.Empty)
                                          CallMember(f, "cmdDBStop_Click", f.cmdDBStop, EventArgs.Empty)
                                          Return New Integer() {Count("Main", sSNum) - iBefore, Count("DigitalInput_1", sSNum), Count("AnalogFlag_8", sSNum)}
                                      End Function)
        Assert.Equal(1, rows(0))
        Assert.True(rows(1) > 0 AndAlso rows(2) > 0)
    End Sub

    <Fact>
    Public Sub ClosingTheScreenHandsBackToTheControllerPanel()
        Dim f As DatabaseForm = OpenDatabaseForm()
        Dim sState As String = Ui.Run(Function()
                                          g_flgFormDBControllerIsOpen = True
                                          WindowsApplication1.My.MyProject.Forms.ControllerRtcForm.cmdDBController.Enabled = False
                                          f.Close()
                                          Dim panel As ControllerRtcForm = WindowsApplication1.My.MyProject.Forms.ControllerRtcForm
                                          Dim s As String = f.IsDisposed & " " & g_flgFormDBControllerIsOpen & " " & panel.cmdDBController.Enabled & " " & panel.TimerSearch.Enabled
                                          ' No controller was searched here, so the panel's poll stays off.
                                          panel.TimerSearch.Enabled = False
                                          Return s
                                      End Function)
        Assert.Equal("True False True True", sState)
    End Sub

    <Fact>
    Public Sub SerialSettingsPickerWritesBackToTheMonitorForm()
        Dim sSettings As String = Ui.Run(Function()
                                             Dim dlg As New frmSettings
                                             dlg.f_sFormName = "frmDBMonitor"
                                             WindowsApplication1.My.MyProject.Forms.frmDBMonitor.f_sPreSettings = "19200,e,8,1"
                                             CallMember(dlg, "frmSettings_Load", dlg, EventArgs.Empty)
                                             CallMember(dlg, "cmdOK_Click", dlg.cmdOK, EventArgs.Empty)
                                             Return WindowsApplication1.My.MyProject.Forms.frmDBMonitor.cboSettings.Text
                                         End Function)
        Assert.Equal("19200,e,8,1", sSettings)
    End Sub

    <Fact>
    Public Sub ByCategoryShowsTheValueOfEachDigitalTag()
        Dim f As DatabaseForm = OpenDatabaseForm()
        Dim sValue As String = Ui.Run(Function()
                                          ' I2 on: bit 2 of the first word, the third point of a poll.
                                          modModbusRTU.Modbus05H_RTU(Station, 2, "FF")
                                          f.SSTabMain.SelectedTab = f.TabController
                                          f.SSTabController.SelectedTab = f.TabCateAllTags
                                          f.f_arrTagDI(2).Tags = "I2" : f.f_arrTagDI(2).Category = "00010002" : f.f_arrTagDI(2).Index = 3
                                          SetMember(f, "m_sCateAllTagsMainID", "0001")
                                          SetMember(f, "m_sCateAllTagsSubID", "0002")
                                          CallMember(f, "RefreshGridAllTags")
                                          CallMember(f, "TimerMonitor_Tick", f.TimerMonitor, EventArgs.Empty)
                                          Return CStr(f.GridTagDI.Rows(0).Cells(1).Value)
                                      End Function)
        Assert.Equal("1", sValue)
    End Sub

    <Fact>
    Public Sub ImportCopiesTheCategoriesOfABackupBeforeTheRealtimeTrendsTabWasOpened()
        Dim f As DatabaseForm = OpenDatabaseForm()
        Dim rows As List(Of String) = Ui.Run(Function()
                                                 Dim sSNum As String = CStr(Member(f, "m_sSNum"))
                                                 Dim tCmd As Type = GetType(frmMainMDI).Assembly.GetType("System.Data.OleDb.OleDbCommand")
                                                 ' The backup: a copy of this database with one more category of this controller.
                                                 Activator.CreateInstance(tCmd, "Insert Into CategoryPrimary Values ('" & sSNum & "','0002','Imported')", g_cnControl).ExecuteNonQuery()
                                                 Dim sBackup As String = IO.Path.Combine(IO.Path.GetTempPath(), "db1188_" & Guid.NewGuid().ToString("N") & ".mdb")
                                                 IO.File.Copy(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ARController.mdb"), sBackup)
                                                 Activator.CreateInstance(tCmd, "Delete From CategoryPrimary Where SNum='" & sSNum & "'", g_cnControl).ExecuteNonQuery()
                                                 f.SSTabMain.SelectedTab = f.TabController
                                                 f.SSTabController.SelectedTab = f.TabTagName
                                                 f.SSTabTagName.SelectedTab = f.TabCategory
                                                 Try
                                                     Import(f, f.OpenCategoryFile, f.btnImport, sBackup, sSNum)
                                                     Return f.GridCategoryMain.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(1).Value) & " " & CStr(r.Cells(2).Value)).ToList()
                                                 Finally
                                                     Activator.CreateInstance(tCmd, "Delete From CategoryPrimary Where SNum='" & sSNum & "'", g_cnControl).ExecuteNonQuery()
                                                 End Try
                                             End Function)
        Assert.Equal(New List(Of String) From {"0002 Imported"}, rows)
    End Sub
    ''' <summary>Import on a controller database screen as the user does it: the backup picked in
    ''' the file dialog, then the serial and OK in frmCategoryFile, and Yes to its question
    ''' ("cannot be recovered, continue?"), answered by a timer ticking in the modal loops.</summary>
    Friend Shared Sub Import(f As Form, dlgFile As FileDialog, btnImport As Button, sBackup As String, sSNum As String)
        f.BeginInvoke(Sub()
                          GetType(FileDialog).GetField("fileNameComboBox", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dlgFile).Text = sBackup
                          CType(GetType(FileDialog).GetField("openSaveButton", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dlgFile), Button).PerformClick()
                      End Sub)
        Dim dlg As frmCategoryFile = WindowsApplication1.My.MyProject.Forms.frmCategoryFile
        AddHandler dlg.Shown, Sub() dlg.BeginInvoke(Sub()
                                                        dlg.cboSNum.Text = sSNum
                                                        dlg.cmdOK.PerformClick()
                                                    End Sub)
        Using t As New Timer With {.Interval = 200}
            AddHandler t.Tick, Sub()
                                   For Each m As Form In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.GetType().Name = "MessageBoxForm").ToList()
                                       m.DialogResult = DialogResult.Yes
                                   Next
                               End Sub
            t.Start()
            btnImport.PerformClick()
        End Using
    End Sub

    <Fact>
    Public Sub ImportFromABackupWithNoSerialOfThisTypeGivesTheScreenBack()
        Dim f As DatabaseForm = OpenDatabaseForm()
        Dim sState As String = Ui.Run(Function()
                                          ' The empty template as the backup: no serial number of any type.
                                          Dim sBackup As String = IO.Path.Combine(IO.Path.GetTempPath(), "db1188_" & Guid.NewGuid().ToString("N") & ".mdb")
                                          IO.File.Copy(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ARControllerTemplate.mdb"), sBackup)
                                          f.SSTabMain.SelectedTab = f.TabController
                                          f.SSTabController.SelectedTab = f.TabTagName
                                          f.SSTabTagName.SelectedTab = f.TabCategory
                                          Dim sMessage As String = ""
                                          ' frmCategoryFile's message, read and answered by a timer ticking in the modal loops.
                                          Using t As New Timer With {.Interval = 200}
                                              AddHandler t.Tick, Sub()
                                                                     For Each m As Form In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.GetType().Name = "MessageBoxForm").ToList()
                                                                         sMessage = CStr(m.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(m))
                                                                         m.Close()
                                                                     Next
                                                                 End Sub
                                              t.Start()
                                              PickFile(f, f.OpenCategoryFile, sBackup)
                                              f.btnImport.PerformClick()
                                          End Using
                                          Return sMessage.Trim() & "|" & WindowsApplication1.My.MyProject.Forms.frmCategoryFile.Visible & " " & f.Enabled & " " & f.TimerMonitor.Enabled
                                      End Function)
        Assert.Matches("^The contents of file \S*db1188_\w+\.mdb are empty\.\|False True True$", sState)
    End Sub

    <Fact>
    Public Sub ImportThatFailsLetsGoOfTheBackup()
        Dim f As DatabaseForm = OpenDatabaseForm()
        Dim sError As String = Ui.Run(Function()
                                          Dim sSNum As String = CStr(Member(f, "m_sSNum"))
                                          Dim tCn As Type = GetType(frmMainMDI).Assembly.GetType("System.Data.OleDb.OleDbConnection")
                                          Dim tCmd As Type = GetType(frmMainMDI).Assembly.GetType("System.Data.OleDb.OleDbCommand")
                                          ' The backup: a copy of this database with a secondary category of this
                                          ' controller whose primary is missing, so its insert here is refused.
                                          Dim sBackup As String = IO.Path.Combine(IO.Path.GetTempPath(), "db1188_" & Guid.NewGuid().ToString("N") & ".mdb")
                                          IO.File.Copy(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ARController.mdb"), sBackup)
                                          Dim cn As Object = Activator.CreateInstance(tCn, "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & sBackup)
                                          cn.Open()
                                          Activator.CreateInstance(tCmd, "Pragma foreign_keys=Off", cn).ExecuteNonQuery()
                                          Activator.CreateInstance(tCmd, "Insert Into CategorySecondary Values ('" & sSNum & "','0009','0001','No primary')", cn).ExecuteNonQuery()
                                          f.SSTabMain.SelectedTab = f.TabController
                                          f.SSTabController.SelectedTab = f.TabTagName
                                          f.SSTabTagName.SelectedTab = f.TabCategory
                                          ' The insert's error is answered and the dialog closes.
                                          Import(f, f.OpenCategoryFile, f.btnImport, sBackup, sSNum)
                                          ' Another user of the backup file writes to it.
                                          Try
                                              Activator.CreateInstance(tCmd, "Delete From CategorySecondary", cn).ExecuteNonQuery()
                                              Return ""
                                          Catch ex As Exception
                                              Return ex.Message
                                          Finally
                                              cn.Close()
                                          End Try
                                      End Function)
        Assert.Equal("", sError)
    End Sub

    <Fact>
    Public Sub OpeningTheLiveDatabaseAfterABackupBringsBackItsTabsAndPolling()
        Dim f As DatabaseForm = OpenDatabaseForm()
        Dim states As List(Of String) = Ui.Run(Function()
                                                   Dim sLive As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ARController.mdb")
                                                   Dim sBackup As String = IO.Path.Combine(IO.Path.GetTempPath(), "db1188_" & Guid.NewGuid().ToString("N") & ".mdb")
                                                   IO.File.Copy(sLive, sBackup)
                                                   Dim l As New List(Of String)
                                                   For Each sFile As String In {sBackup, sLive}
                                                       PickFile(f, f.OpenDatabaseFile, sFile)
                                                       CallMember(f, "cmdOpenDB_Click", f, EventArgs.Empty)
                                                       l.Add(f.SSTabMain.TabPages.Contains(f.TabController) & " " & f.SSTabMain.TabPages.Contains(f.TabRTTrend) & " " & f.TimerMonitor.Enabled & " " & f.TimerDisplay.Enabled)
                                                   Next
                                                   Return l
                                               End Function)
        Assert.Equal(New List(Of String) From {"False False False False", "True True True True"}, states)
    End Sub

    ''' <summary>Picks sFile in the file dialog that the next click opens, as the user picks it there.</summary>
    Private Shared Sub PickFile(f As Form, dlgFile As FileDialog, sFile As String)
        f.BeginInvoke(Sub()
                          GetType(FileDialog).GetField("fileNameComboBox", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dlgFile).Text = sFile
                          CType(GetType(FileDialog).GetField("openSaveButton", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dlgFile), Button).PerformClick()
                      End Sub)
    End Sub

    <Fact>
    Public Sub PenSetToNoneIsStoredAsNone()
        Dim f As DatabaseForm = OpenDatabaseForm()
        Dim counts As String = Ui.Run(Function()
                                          Dim sSNum As String = CStr(Member(f, "m_sSNum"))
                                          Dim sCount As String = ""
                                          For Each sPen As String In {"AI3", "None"}
                                              Dim p As New frmSetRealTimePens()
                                              p.f_sFormName = f.Name : p.f_sSNum = sSNum : p.f_iPen = 2 : p.f_sData = "None"
                                              p.f_iMax = 100 : p.f_iHigh = 80 : p.f_iLow = 20
                                              p.Show()
                                              p.cboPen.Text = If(sPen = "None", "None", "AI")
                                              If sPen <> "None" Then p.txtPen.Text = "3"
                                              p.cmdOK.PerformClick()
                                              sCount &= gf_GetRowCount("Select Count(*) From TrendRealTime Where SNum='" & sSNum & "' And Pen='Pen2' And sData='" & sPen & "'")
                                          Next
                                          Return sCount
                                      End Function)
        ' The screen's reload and the seeded rows take "None" for an unused pen.
        Assert.Equal("11", counts)
    End Sub
End Class
