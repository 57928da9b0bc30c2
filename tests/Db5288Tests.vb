Imports System.Reflection

''' <summary>The 5288 (DatabaseForm2, WiFi) and 5388 (DatabaseForm3, Ethernet) controller database
''' screens and the historical pen picker frmSetPens: against the device stand-in's 5288 (station
''' 35) and 5388 (station 36) over RTU frames on TCP 127.0.0.1, or against a scratch .mdb. The
''' Import refusal test also takes the 1188's DatabaseForm (station 34).</summary>
Public Class Db5288Tests
    Private Const SNUM As String = "000100020003000400050006"
    Private Const ALL As BindingFlags = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance
    Private Const Port As Integer = 5622
    Private Shared s_Device As Process
    Private Shared s_PreviousCn As Object

    Public Sub New()
        ' The program's start (language table, fonts) comes first, as in the program.
        Ui.MainForm()
    End Sub

    ''' <summary>Opens g_cnControl on a database file (a scratch one when sMdb is Nothing).</summary>
    Private Shared Sub OpenDb(Optional sMdb As String = Nothing)
        Dim sFile = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, If(sMdb, ""))
        If sMdb Is Nothing Then
            sFile = IO.Path.Combine(IO.Path.GetTempPath(), "db5288_" & Guid.NewGuid().ToString("N") & ".mdb")
            IO.File.WriteAllBytes(sFile, New Byte() {})
        End If
        s_PreviousCn = g_cnControl
        g_cnControl = Activator.CreateInstance(GetType(DatabaseForm2).Assembly.GetType("System.Data.OleDb.OleDbConnection"), "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & sFile)
        g_cnControl.Open()
        If sMdb Is Nothing Then
            Sql("Create Table CategoryPrimary (SNum Text, MainID Text, MDesc Text)")
            Sql("Create Table CategorySecondary (SNum Text, MainID Text, SubID Text, SDesc Text)")
            Sql("Create Table TrendHist (SNum Text, Pen Text, sData Text)")
            For i = 1 To 8
                Sql("Insert Into TrendHist Values ('" & SNUM & "','Pen" & i & "','None')")
            Next
        End If
    End Sub

    ''' <summary>Puts back the connection the other screens use.</summary>
    Private Shared Sub CloseDb()
        g_cnControl.Close()
        g_cnControl = s_PreviousCn
    End Sub

    ''' <summary>Starts the device stand-in once and points the program's RTU link at it.</summary>
    Private Shared Sub Connect()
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
            AddHandler AppDomain.CurrentDomain.ProcessExit, Sub() If Not s_Device.HasExited Then s_Device.Kill()
        End If
        ' The controller panel that opens these screens lets querying run again (its Load).
        g_flgStopQuerying = False
        g_isEthernetConnected = True
        g_strClientType = "TCP_RTU"
        If g_TcpClient IsNot Nothing Then g_TcpClient.Close()
        g_TcpClient = New Net.Sockets.TcpClient("127.0.0.1", Port)
        g_strErrMessage = "OK"
    End Sub

    Private Shared Function Sql(s As String) As Object
        Dim cmd As Object = Activator.CreateInstance(GetType(DatabaseForm2).Assembly.GetType("System.Data.OleDb.OleDbCommand"), s, g_cnControl)
        If Not s.StartsWith("Select") Then Return cmd.ExecuteNonQuery()
        Dim rd As Object = cmd.ExecuteReader()
        rd.Read()
        Sql = rd.Item(0)
        rd.Close()
    End Function

    Private Shared Function Member(o As Object, name As String) As Object
        Dim p = o.GetType().GetProperty(name, ALL)
        If p IsNot Nothing Then Return p.GetValue(o)
        Return o.GetType().GetField(name, ALL).GetValue(o)
    End Function

    Private Shared Sub SetMember(o As Object, name As String, value As Object)
        o.GetType().GetField(name, ALL).SetValue(o, value)
    End Sub

    Private Shared Sub CallPrivate(o As Object, name As String, ParamArray args As Object())
        o.GetType().GetMethod(name, ALL).Invoke(o, args)
    End Sub

    Private Shared Function Pen(dlg As frmSetPens, sArray As String, i As Integer) As Control
        Return CType(CType(Member(dlg, sArray), Array).GetValue(i), Control)
    End Function

    <Fact>
    Public Sub WiFiScreenIdentifiesTheControllerShowsSystemAndWiFiInfoAndLogsThem()
        Ui.Run(Sub()
                   Connect()
                   OpenDb("ARController.mdb")
                   Dim f = WindowsApplication1.My.MyProject.Forms.DatabaseForm2
                   Try
                       f.f_sProtocol = "RTU" : f.f_iStation = 35 : f.f_iBaudRate = 9600
                       f.f_sSettings = "--" : f.f_sModuleType = "5288" : f.f_sCOMPortWrite = "--" : f.f_sProtocolWrite = "TCP_RTU"
                       f.f_sDatabaseFile = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ARController.mdb")
                       g_sOpenDBForm = "5288"
                       If Not f.Visible Then f.Show()
                       f.TimerMonitor.Enabled = False
                       Dim sSNum = CStr(Member(f, "m_sSNum"))
                       Assert.Equal(24, sSNum.Length)
                       Assert.Equal(1504, gf_GetRowCount("Select Count(*) From TagName Where SNum='" & sSNum & "'"))

                       SetMember(f, "m_iSystemOption", 1)
                       SetMember(f, "m_flgPollingErr", False)
                       SetMember(f, "m_flgWriteToDB", True)
                       SetMember(f, "m_flgResetWriting", True)
                       Dim iBefore = gf_GetRowCount("Select Count(*) From Main Where mType='2'")
                       CallPrivate(f, "PollingController", "2026-01-02", "03:04:05")
                       SetMember(f, "m_flgWriteToDB", False)
                       Assert.Equal("00-60-E9-2A-15-C7", f.lblMAC.Text)
                       Assert.Equal("Server", f.lblMode.Text)
                       Assert.Equal("0 °C", f.lblInterTemp.Text)
                       Assert.Equal(iBefore + 1, gf_GetRowCount("Select Count(*) From Main Where mType='2'"))
                       Assert.Equal("00-60-E9-2A-15-C7", Sql("Select MAC From Main Where mType='2' And [Time]='03:04:05'"))
                   Finally
                       ' The logged row goes (its samples with it), so a second run can log it again.
                       Sql("Delete From Main Where [Time]='03:04:05'")
                       f.TimerMonitor.Enabled = False
                       f.TimerDisplay.Enabled = False
                       CloseDb()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub ForcingAnOutputFromTheGridWritesTheCoilOfItsCell()
        Ui.Run(Sub()
                   Connect()
                   OpenDb("ARController.mdb")
                   Dim f = WindowsApplication1.My.MyProject.Forms.DatabaseForm2
                   Try
                       f.f_sProtocol = "RTU" : f.f_iStation = 35 : f.f_iBaudRate = 9600
                       f.f_sSettings = "--" : f.f_sModuleType = "5288" : f.f_sCOMPortWrite = "--" : f.f_sProtocolWrite = "TCP_RTU"
                       f.f_sDatabaseFile = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ARController.mdb")
                       g_sOpenDBForm = "5288"
                       If Not f.Visible Then f.Show()
                       f.TimerMonitor.Enabled = False
                       modModbusRTU.Modbus0FH_RTU(35, 1536, 8, "00")
                       f.optOutputForceOn.Checked = True
                       CallPrivate(f, "optOutputForceOn_Click", f, EventArgs.Empty)
                       f.GridDigitalDisplay.Item(4, 0).Value = False
                       Dim dlg = WindowsApplication1.My.MyProject.Forms.frmForceIO
                       AddHandler dlg.Shown, Sub() dlg.BeginInvoke(Sub()
                                                                       dlg.optOn.Checked = True
                                                                       dlg.cmdWrite.PerformClick()
                                                                   End Sub)
                       CallPrivate(f, "GridDigitalDisplay_CellDoubleClick", f.GridDigitalDisplay, New DataGridViewCellEventArgs(3, 0))
                       ' Column 3 of row 0 is the second output (Q1): forced-on coil 1537, bit 1 of the byte read from 1536.
                       Assert.Equal("02", modModbusRTU.Modbus01H_RTU(35, 1536, 8))
                   Finally
                       modModbusRTU.Modbus0FH_RTU(35, 1536, 8, "00")
                       f.TimerMonitor.Enabled = False
                       f.TimerDisplay.Enabled = False
                       CloseDb()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub EthernetScreenIdentifiesTheControllerAndShowsItsEthernetSettings()
        Ui.Run(Sub()
                   Connect()
                   OpenDb("ARController_53.mdb")
                   Dim f = WindowsApplication1.My.MyProject.Forms.DatabaseForm3
                   Try
                       f.UseTcp = False
                       f.f_sProtocol = "RTU" : f.f_iStation = 36 : f.f_iBaudRate = 9600
                       f.f_sSettings = "--" : f.f_sModuleType = "5388" : f.f_sCOMPortWrite = "--" : f.f_sProtocolWrite = "RTU"
                       f.f_sDatabaseFile = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ARController_53.mdb")
                       g_sOpenDBForm = "5388"
                       If Not f.Visible Then f.Show()
                       f.TimerMonitor.Enabled = False
                       Assert.Equal("frmDB5388", f.Name)
                       Assert.Equal(24, CStr(Member(f, "m_sSNum")).Length)
                       SetMember(f, "m_iSystemOption", 1)
                       SetMember(f, "m_flgPollingErr", False)
                       CallPrivate(f, "PollingController", "2026-01-02", "03:04:05")
                       Assert.Equal("Modbus TCP", f.lblProtocol.Text)
                       Assert.Equal("0.0.0.0", f.lblLIPAddress.Text)
                   Finally
                       f.TimerMonitor.Enabled = False
                       f.TimerDisplay.Enabled = False
                       CloseDb()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub ForceDialogOfTheDigitalGridGetsTheCoilOfTheClickedBit()
        Ui.Run(Sub()
                   Connect()
                   OpenDb("ARController_53.mdb")
                   Dim f = WindowsApplication1.My.MyProject.Forms.DatabaseForm3
                   Dim sPos As String = Nothing
                   Dim h As EventHandler = Sub(s, e)
                                               sPos = WindowsApplication1.My.MyProject.Forms.frmForceIO.f_iPos
                                               CType(s, Form).Close()
                                           End Sub
                   Try
                       f.UseTcp = False
                       f.f_sProtocol = "RTU" : f.f_iStation = 36 : f.f_iBaudRate = 9600
                       f.f_sSettings = "--" : f.f_sModuleType = "5388" : f.f_sCOMPortWrite = "--" : f.f_sProtocolWrite = "RTU"
                       f.f_sDatabaseFile = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ARController_53.mdb")
                       g_sOpenDBForm = "5388"
                       If Not f.Visible Then f.Show()
                       f.TimerMonitor.Enabled = False
                       f.TimerDisplay.Enabled = False
                       ' Output force on, coils from 1280: row 1, column 3 is the second bit of the row, Q9.
                       SetMember(f, "m_iDigitalOption", 5)
                       SetMember(f, "m_iDigitalAddr", 1280)
                       f.optOutputForceOn.Checked = True
                       If f.GridDigitalDisplay.ColumnCount < 17 Then f.GridDigitalDisplay.ColumnCount = 17
                       If f.GridDigitalDisplay.RowCount < 2 Then f.GridDigitalDisplay.RowCount = 2
                       AddHandler WindowsApplication1.My.MyProject.Forms.frmForceIO.Shown, h
                       CallPrivate(f, "GridDigitalDisplay_CellDoubleClick", f.GridDigitalDisplay, New DataGridViewCellEventArgs(3, 1))
                       Assert.Equal("1289", sPos)
                   Finally
                       RemoveHandler WindowsApplication1.My.MyProject.Forms.frmForceIO.Shown, h
                       f.TimerMonitor.Enabled = False
                       f.TimerDisplay.Enabled = False
                       CloseDb()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub SetPensSavesTheEightHistoricalPensAndShowsThemOnTheCallingScreen()
        Ui.Run(Sub()
                   OpenDb()
                   Try
                       Dim db = WindowsApplication1.My.MyProject.Forms.DatabaseForm2
                       Dim dlg As New frmSetPens()
                       dlg.f_sFormName = db.Name
                       dlg.f_sSNum = SNUM
                       AddHandler dlg.Shown, Sub() dlg.BeginInvoke(Sub()
                                                                       CType(Pen(dlg, "cboPen", 1), ComboBox).SelectedItem = "AI"
                                                                       Pen(dlg, "txtPen", 1).Text = "3"
                                                                       CType(Pen(dlg, "cboPen", 8), ComboBox).SelectedItem = "AM"
                                                                       Pen(dlg, "txtPen", 8).Text = "12"
                                                                       dlg.cmdOK.PerformClick()
                                                                   End Sub)
                       dlg.ShowDialog()
                       Assert.Equal("frmDB5288", db.Name)
                       Assert.Equal("AI3", Sql("Select sData From TrendHist Where Pen='Pen1'"))
                       Assert.Equal("AM12", Sql("Select sData From TrendHist Where Pen='Pen8'"))
                       Assert.Equal("None", Sql("Select sData From TrendHist Where Pen='Pen2'"))
                       Assert.Equal("AI3", db.lblPen1.Text)
                       Assert.Equal("AM12", db.lblPen8.Text)
                   Finally
                       CloseDb()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub SetPensRefusesAnAnalogInputIndexAbove63()
        Ui.Run(Sub()
                   OpenDb()
                   Try
                       Dim dlg As New frmSetPens()
                       dlg.f_sFormName = "frmDB5388"
                       dlg.f_sSNum = SNUM
                       Dim sItems As String = ""
                       AddHandler dlg.Shown, Sub() dlg.BeginInvoke(Sub()
                                                                       Dim cbo = CType(Pen(dlg, "cboPen", 2), ComboBox)
                                                                       sItems = String.Join(",", cbo.Items.Cast(Of Object)())
                                                                       cbo.SelectedItem = "AI"
                                                                       Pen(dlg, "txtPen", 2).Text = "64"
                                                                       ' The range message box is closed by a timer ticking in its modal loop.
                                                                       Dim t As New Timer With {.Interval = 200}
                                                                       AddHandler t.Tick, Sub()
                                                                                              For Each m As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                                                                                  If m.GetType().Name.Contains("MessageBox") Then m.Close()
                                                                                              Next
                                                                                          End Sub
                                                                       t.Start()
                                                                       dlg.cmdOK.PerformClick()
                                                                       t.Dispose()
                                                                       dlg.Close()
                                                                   End Sub)
                       dlg.ShowDialog()
                       Assert.Equal("None,AI,AQ,AM,RAM", sItems)
                       Assert.Equal("None", Sql("Select sData From TrendHist Where Pen='Pen2'"))
                   Finally
                       CloseDb()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub AddMainCategoryProposesTheFirstFreePrimaryId()
        Ui.Run(Sub()
                   OpenDb()
                   Try
                       For Each id In {"0001", "0002", "0004"}
                           Sql("Insert Into CategoryPrimary Values ('" & SNUM & "','" & id & "','C" & id & "')")
                       Next
                       For Each db As Form In {CType(New DatabaseForm2(), Form), New DatabaseForm3()}
                           SetMember(db, "m_sSNum", SNUM)
                           SetMember(db, "m_sMainTableName", "CategoryPrimary")
                           SetMember(db, "m_objMainKey", Member(db, "MainID"))
                           CallPrivate(db, "btnAdd1_Click", db, EventArgs.Empty)
                           Assert.Equal("0003", CType(Member(db, "MainID"), TextBox).Text)
                           Assert.Equal("Add", Member(db, "m_sMainAction"))
                           Assert.False(CType(Member(db, "grpSubClass"), GroupBox).Enabled)
                           db.Dispose()
                       Next
                   Finally
                       CloseDb()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub CategoriesOfTheControllerLoadIntoTheCategoryLists()
        Ui.Run(Sub()
                   OpenDb()
                   Try
                       Sql("Insert Into CategoryPrimary Values ('" & SNUM & "','0001','Pumps')")
                       Sql("Insert Into CategoryPrimary Values ('OTHER','0002','Fans')")
                       Sql("Insert Into CategorySecondary Values ('" & SNUM & "','0001','0001','Inlet')")
                       Dim db As New DatabaseForm2()
                       SetMember(db, "m_sSNum", SNUM)
                       CallPrivate(db, "InitialMainStruct")
                       CallPrivate(db, "InitialSubStruct")
                       Dim main = CType(Member(db, "m_arrCateMain"), Array)
                       Assert.Equal(1, main.Length)
                       Assert.Equal("Pumps", Member(main.GetValue(0), "sMDesc"))
                       Assert.Equal("Inlet", Member(CType(Member(db, "m_arrCateSub"), Array).GetValue(0), "sDesc"))
                       ' A serial number with no categories leaves the list empty (Nothing).
                       SetMember(db, "m_sSNum", "NONE")
                       CallPrivate(db, "InitialMainStruct")
                       Assert.Null(Member(db, "m_arrCateMain"))
                       db.Dispose()
                   Finally
                       CloseDb()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub TagBoxForcesUpperCaseThroughItsJoinedKeyPressHandler()
        Ui.Run(Sub()
                   For Each db As Form In {CType(New DatabaseForm2(), Form), New DatabaseForm3()}
                       Dim e As New KeyPressEventArgs("q"c)
                       GetType(Control).GetMethod("OnKeyPress", ALL).Invoke(Member(db, "Tags"), New Object() {e})
                       Assert.Equal("Q"c, e.KeyChar)
                       db.Dispose()
                   Next
               End Sub)
    End Sub

    <Fact>
    Public Sub ImportCopiesTheCategoriesOfABackupBeforeTheRealtimeTrendsTabWasOpened()
        Ui.Run(Sub()
                   Connect()
                   For Each sType In {"5288", "5388"}
                       Dim sMdb = If(sType = "5288", "ARController.mdb", "ARController_53.mdb")
                       Dim f As Object = If(sType = "5288", CType(WindowsApplication1.My.MyProject.Forms.DatabaseForm2, Form), WindowsApplication1.My.MyProject.Forms.DatabaseForm3)
                       OpenDb(sMdb)
                       Dim sSNum As String = Nothing
                       ' The screens' controls are Friend: reached through Member, as late binding sees only public members.
                       Dim Ctl = Function(sName As String) Member(f, sName)
                       Try
                           If sType = "5388" Then f.UseTcp = False
                           f.f_sProtocol = "RTU" : f.f_iStation = If(sType = "5288", 35, 36) : f.f_iBaudRate = 9600
                           f.f_sSettings = "--" : f.f_sModuleType = sType : f.f_sCOMPortWrite = "--" : f.f_sProtocolWrite = "RTU"
                           f.f_sDatabaseFile = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, sMdb)
                           g_sOpenDBForm = sType
                           f.Show()
                           sSNum = CStr(Member(f, "m_sSNum"))
                           ' The backup: a copy of this database with one more category of this controller.
                           Dim sBackup = IO.Path.Combine(IO.Path.GetTempPath(), "db" & sType & "_" & Guid.NewGuid().ToString("N") & ".mdb")
                           IO.File.Copy(f.f_sDatabaseFile, sBackup)
                           OpenDb(sBackup)
                           Sql("Insert Into SerialNumber Values ('" & sSNum & "','2')")
                           Sql("Insert Into CategoryPrimary Values ('" & sSNum & "','0002','Imported')")
                           CloseDb()
                           Ctl("SSTabMain").SelectedTab = Ctl("TabController")
                           Ctl("SSTabController").SelectedTab = Ctl("TabTagName")
                           Ctl("SSTabTagName").SelectedTab = Ctl("TabCategory")
                           Db1188Tests.Import(f, Ctl("OpenCategoryFile"), Ctl("btnImport"), sBackup, sSNum)
                           Dim grid As DataGridView = Ctl("GridCategoryMain")
                           Assert.Equal({"0002 Imported"}, grid.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(1).Value) & " " & CStr(r.Cells(2).Value)))
                       Finally
                           Ctl("TimerMonitor").Enabled = False
                           Ctl("TimerDisplay").Enabled = False
                           Sql("Delete From CategoryPrimary Where SNum='" & sSNum & "'")
                           CloseDb()
                       End Try
                   Next
               End Sub)
    End Sub

    <Fact>
    Public Sub DeletingAPrimaryCategoryTakesItsSecondaryCategoriesWithIt()
        Dim f = Ui.Run(Function()
                           Connect()
                           ' A scratch copy of the database the build makes, with its relationships.
                           Dim sFile = IO.Path.Combine(IO.Path.GetTempPath(), "db5288_" & Guid.NewGuid().ToString("N") & ".mdb")
                           IO.File.Copy(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ARControllerTemplate.mdb"), sFile)
                           OpenDb(sFile)
                           ' The serial number the stand-in's 5288 reports (214-219).
                           Dim sSNum As New String("0"c, 24)
                           Sql("Insert Into CategoryPrimary Values ('" & sSNum & "','0001','Pumps')")
                           Sql("Insert Into CategorySecondary Values ('" & sSNum & "','0001','0001','Pump 1')")
                           Sql("Insert Into CategoryPrimary Values ('" & sSNum & "','0002','Mixers')")
                           Sql("Insert Into CategorySecondary Values ('" & sSNum & "','0002','0001','Mixer 1')")
                           Dim db = WindowsApplication1.My.MyProject.Forms.DatabaseForm2
                           db.f_sProtocol = "RTU" : db.f_iStation = 35 : db.f_iBaudRate = 9600
                           db.f_sSettings = "--" : db.f_sModuleType = "5288" : db.f_sCOMPortWrite = "--" : db.f_sProtocolWrite = "TCP_RTU"
                           db.f_sDatabaseFile = sFile
                           g_sOpenDBForm = "5288"
                           db.Show()
                           db.TimerMonitor.Enabled = False
                           db.SSTabMain.SelectedTab = db.TabController
                           db.SSTabController.SelectedTab = db.TabTagName
                           db.SSTabTagName.SelectedTab = db.TabCategory
                           Return db
                       End Function)
        Try
            ' Ordered by description, Mixers (0002) is the current row; the delete is confirmed.
            Assert.Equal("0002", Ui.Run(Function() f.MainID.Text))
            Ui.MsgBoxAnswer = DialogResult.Yes
            Ui.Run(Sub() f.BeginInvoke(New Action(AddressOf CType(Member(f, "btnDel1"), Button).PerformClick)))
            Assert.True(Ui.WaitFor(Function() CInt(Sql("Select Count(*) From CategoryPrimary")) = 1))
            Assert.Equal(0, Ui.Run(Function() CInt(Sql("Select Count(*) From CategorySecondary Where MainID='0002'"))))
            Assert.Equal("Pump 1", Ui.Run(Function() Sql("Select SDesc From CategorySecondary")))
        Finally
            Ui.Run(Sub()
                       f.TimerMonitor.Enabled = False
                       f.TimerDisplay.Enabled = False
                       CloseDb()
                   End Sub)
        End Try
    End Sub

    <Fact>
    Public Sub ImportRefusesTheLiveDatabaseOfEachControllerScreen()
        Ui.Run(Sub()
                   Connect()
                   For Each sType In {"1188", "5288", "5388"}
                       Dim sMdb = If(sType = "5388", "ARController_53.mdb", "ARController.mdb")
                       Dim f As Object = If(sType = "1188", CType(WindowsApplication1.My.MyProject.Forms.DatabaseForm, Form), If(sType = "5288", CType(WindowsApplication1.My.MyProject.Forms.DatabaseForm2, Form), WindowsApplication1.My.MyProject.Forms.DatabaseForm3))
                       OpenDb(sMdb)
                       Dim sSNum As String = Nothing
                       Dim sMessages As New List(Of String)
                       Try
                           If sType = "5388" Then f.UseTcp = False
                           f.f_sProtocol = "RTU" : f.f_iStation = If(sType = "1188", 34, If(sType = "5288", 35, 36)) : f.f_iBaudRate = 9600
                           f.f_sSettings = "--" : f.f_sModuleType = sType
                           If sType <> "1188" Then f.f_sCOMPortWrite = "--" : f.f_sProtocolWrite = "RTU"
                           ' The live file's name as the controller panel gives it.
                           f.f_sDatabaseFile = Application.StartupPath & "\" & sMdb
                           g_sOpenDBForm = sType
                           f.Show()
                           sSNum = CStr(Member(f, "m_sSNum"))
                           Sql("Insert Into CategoryPrimary Values ('" & sSNum & "','0001','Kept')")
                           Member(f, "SSTabMain").SelectedTab = Member(f, "TabController")
                           Member(f, "SSTabController").SelectedTab = Member(f, "TabTagName")
                           Member(f, "SSTabTagName").SelectedTab = Member(f, "TabCategory")
                           ' The messages shown, read by a timer that ticks before Import's answering one.
                           Using t As New Timer With {.Interval = 1}
                               AddHandler t.Tick, Sub() sMessages.AddRange(Application.OpenForms.Cast(Of Form)().Where(Function(m) m.GetType().Name = "MessageBoxForm").Select(Function(m) CStr(m.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(m)).Trim()))
                               t.Start()
                               Db1188Tests.Import(f, Member(f, "OpenCategoryFile"), Member(f, "btnImport"), IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, sMdb), sSNum)
                           End Using
                           Assert.Contains("You can not select the ARController.mdb file.", sMessages)
                           Assert.Equal(1, gf_GetRowCount("Select Count(*) From CategoryPrimary Where SNum='" & sSNum & "'"))
                       Finally
                           Member(f, "TimerMonitor").Enabled = False
                           Member(f, "TimerDisplay").Enabled = False
                           Sql("Delete From CategoryPrimary Where SNum='" & sSNum & "'")
                           CloseDb()
                       End Try
                   Next
               End Sub)
    End Sub
End Class
