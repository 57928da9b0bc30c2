' Handles the main window's lifecycle, its menu and toolbar commands, the polling refresh of the
' selected module's panel, the saved module report and the start or cancel of a serial search.
' frmMain_Load opens the database, loads the texts, builds the control arrays (cmdDO,
' cmdCommFailSafe, txtCounter and others) and shares modOperationMDI's SerialPort1.
' TimerSearch_Tick, ToolbarSave_Click and Search_Serial all index those arrays or use that port,
' so they depend on the load having run. The handlers share global state: g_strErrMessage carries
' the last communication result, g_iCOMPort names the open port, and g_arrCOMModule lists the
' modules found per port. When g_iCOMPort is 99, the tick, save and serial-search handlers return
' at once. Most menu items only forward to the toolbar handlers.
#Region " Imports "

Imports System
Imports Microsoft.VisualBasic
Imports System.Drawing.Printing
Imports System.IO.Ports
Imports System.Threading
Imports System.Net.WebRequestMethods
Imports System.Net.Sockets
Imports System.Text
Imports Microsoft.Win32.SafeHandles

#End Region

Partial Public Class frmMain

    Inherits System.Windows.Forms.Form

#Region "Handles"

    ''' <summary>
    ''' Runs on each TimerSearch tick while one module is selected and refreshes that module's panel
    ''' from g_strErrMessage. The first "OK" tick after any other status reads the module's
    ''' parameters once and sets Status4 to "Polling". While Status4 stays "Polling", later "OK"
    ''' ticks skip those reads. The end of the handler retunes the timer interval to the measured
    ''' run time.
    ''' </summary>
    Private Sub TimerSearch_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerSearch.Tick
        '----------------------------
        ' 畫面的更新
        '----------------------------
        Dim l_iDIDOCurrent As Integer
        Dim sResult As String
        Dim l_iResult As Integer
        Dim l_iResult1 As Integer
        Dim l_iStartTicks As Long
        Dim l_iEndTicks As Long
        Dim l_iTimeSpan As Long
        Dim l_sMsg As String
        Dim l_strDataFormat As String
        Dim l_iRow As Integer
        Dim l_iCol As Integer
        Dim l_iLast1 As Integer, l_iLast2 As Integer
        Dim l_iLast3 As Integer
        Dim l_iLast4 As Integer
        Dim l_flgMismatched As Boolean
        Dim sData As String
        Dim i As Integer
        Dim sBin As String, sBin1 As String, sBin2 As String
        Dim sTemp As String

        If g_iCOMPort = 99 Then Exit Sub

        ' The audio, WTimer and 1188 search timers are stopped, so only this timer drives the
        ' polling from here on.
        TimerSearchAudio.Enabled = False
        TimerSearchWTimer.Enabled = False
        TimerSearch1188.Enabled = False

        ' A disconnect message for the current port stops this timer for good. Only a new search
        ' or selection can restart it.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            TimerSearch.Enabled = False
            Exit Sub
        End If

        ' Ticks count 100 ns units, so dividing by 10000 gives milliseconds.
        l_iStartTicks = CLng(Now.Ticks / 10000)

        If m_flgQueryDIDO = True Then DisplayDIDO()

        '最後一個module未搜尋完, return
        If TimerSearch.Enabled = False Then
            Exit Sub
        End If

        ' The g_str0921 message is consumed once. It is turned back into "OK", and this tick does
        ' nothing more.
        If g_strErrMessage = g_str0921 Then
            g_strErrMessage = "OK"
            Exit Sub
        End If

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Exit Sub
        End If

        ' Each read below waits Delay(m_iBaudRate) first, so the module gets a gap between
        ' requests at the current baud rate.
        If g_strErrMessage = "OK" Then
            If Status4.Text <> "Polling" Then
                Thread.Sleep(Delay(m_iBaudRate))

                ReadModuleCommParameters(m_SelectedNode.Text)

                ' Only the first m_iDO of the 12 output buttons are enabled. Modules without
                ' outputs skip the version and PODO reads entirely.
                If m_iDO > 0 Then
                    '2004/03/17
                    For l_iCol = 0 To m_iDO - 1
                        cmdDO(l_iCol).Enabled = True
                        cmdPowerOnDO(l_iCol).Enabled = True
                        cmdCommFailSafe(l_iCol).Enabled = True
                    Next
                    If m_flgUpdate = True Then
                        Thread.Sleep(Delay(m_iBaudRate))
                        ReadModuleCommParameters(m_SelectedNode.Text)
                    Else
                        Thread.Sleep(Delay(m_iBaudRate))
                        ReadVersion(txtVer)
                    End If

                    Thread.Sleep(Delay(m_iBaudRate))

                    ReadPODO(False)
                End If

                Thread.Sleep(Delay(m_iBaudRate))

                ReadCFS(False)

                If m_sModuleType = "3450" Then
                    Thread.Sleep(Delay(m_iBaudRate))

                    ReadRFSettings(False)
                End If

                If m_sModuleType = "3016" OrElse m_sModuleType = "3016U" Then
                    ' Option "00" selects keep and "01" selects clear. Any other value leaves both
                    ' radio buttons as they were.
                    If m_sRFOutputOptions = "00" Then
                        optKeepRFValue.Checked = True
                    ElseIf m_sRFOutputOptions = "01" Then
                        optClearRFValue.Checked = True
                    End If
                End If
            End If
            Status4.Text = "Polling"

        ElseIf g_strErrMessage = "Mismatched module" Then
            Status4.Text = g_strErrMessage
            If m_flgUpdate = True Then
                txtDI.Text = ""
                txtDO.Text = ""
                txtTimeoutCFS.Text = ""
                If m_sModuleType = "3016" OrElse m_sModuleType = "3016U" Then
                    ClearRFValue()
                ElseIf m_sModuleType = "3450" Then
                    ClearRFSettings()
                End If
                ' The fixed 0 To 11 range matches the 12 entries that frmMain_Load assigns to
                ' cmdPowerOnDO and cmdCommFailSafe.
                For l_iLast1 = 0 To 11
                    cmdPowerOnDO(l_iLast1).Image = Image16.Images(5)
                    cmdCommFailSafe(l_iLast1).Image = Image16.Images(5)
                Next
            End If

        Else
            ' Any other message clears the same fields whether polling was running or not, then
            ' shows "Disconnected".
            If Status4.Text = "Polling" Then
                txtDI.Text = ""
                txtDO.Text = ""
                txtTimeoutCFS.Text = ""
                If m_sModuleType = "3016" OrElse m_sModuleType = "3016U" Then
                    ClearRFValue()
                ElseIf m_sModuleType = "3450" Then
                    ClearRFSettings()
                End If
                For l_iLast1 = LBound(cmdCommFailSafe) To UBound(cmdCommFailSafe)
                    cmdPowerOnDO(l_iLast1).Image = Image16.Images(5)
                    cmdCommFailSafe(l_iLast1).Image = Image16.Images(5)
                Next
            ElseIf Status4.Text <> "Polling" Then
                txtDI.Text = ""
                txtDO.Text = ""
                txtTimeoutCFS.Text = ""
                If m_sModuleType = "3016" OrElse m_sModuleType = "3016U" Then
                    ClearRFValue()
                ElseIf m_sModuleType = "3450" Then
                    ClearRFSettings()
                End If
                For l_iLast1 = LBound(cmdCommFailSafe) To UBound(cmdCommFailSafe)
                    cmdCommFailSafe(l_iLast1).Image = Image16.Images(5)
                    cmdPowerOnDO(l_iLast1).Image = Image16.Images(5)
                Next
            End If
            Status4.Text = "Disconnected"
        End If

        ' From here a failing statement is skipped, so an interval assignment that fails cannot
        ' stop the tick.
        On Error Resume Next
        l_iEndTicks = CLng(Now.Ticks / 10000)
        ' The run time is padded by 50 ms. Example: start 1000 and end 1320 give 370. Against an
        ' interval of 100 the gap is 270, so a 3016 module gets 400 and other modules get 470. If
        ' the next tick again measures 370, the gap to 400 is 30 and the interval stays as it is.
        l_iTimeSpan = l_iEndTicks - l_iStartTicks + 50

        '把執行時間加入Timer的Interval, 若與原先的設定有差異超過50ms才改變Timer的Interval
        If Math.Abs(TimerSearch.Interval - l_iTimeSpan) > 50 Then
            If m_sModuleType = "3016" OrElse m_sModuleType = "3016U" Then
                TimerSearch.Interval = l_iTimeSpan + 30
            Else
                TimerSearch.Interval = l_iTimeSpan + 100
            End If
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Blanks all 16 counter and timer boxes and sets the RF run and stop buttons to image 5, the
    ''' image the other clearing code also uses.
    ''' </summary>
    Private Sub ClearRFValue()
        Dim l_iCount As Integer
        For l_iCount = 0 To 15
            txtCounter(l_iCount).Text = ""
            txtTimer(l_iCount).Text = ""
        Next

        cmdRFRun.Image = Image16.Images(5)
        cmdRFStop.Image = Image16.Images(5)
    End Sub

    ''' <summary>
    ''' m_flgExitTextChanged stays true only while the RF fields are blanked and is reset after.
    ''' This routine also sets Status4 to "Disconnected" with image 3, whatever the caller showed
    ''' there before.
    ''' </summary>
    Private Sub ClearRFSettings()
        m_flgExitTextChanged = True
        txtRFGroup.Text = ""
        txtRFID.Text = ""
        txtRFPower.Text = ""
        txtRFChannel.Text = ""
        cboRFModel.Text = ""
        txtRFDataRate.Text = ""
        Status4.Text = "Disconnected"
        Status4.Image = Image16.Images(3)
        m_flgExitTextChanged = False
    End Sub

#Region "Load and closing"

    ''' <summary>
    ''' Opens this window's database (module catalogue and texts), sets the texts, the serial port
    ''' object and the control arrays, lays the panels out, applies the search defaults and fills
    ''' the tree with the PC's COM ports and Ethernet adapters.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim iDefaultLCID As Integer
        Dim strCnt As String

        ' The file holds table Main (module catalogue, read by IsModuleTypeFounded) and table
        ' MultiLanguage (read by HandleLanguage). A failure is shown and loading continues with
        ' the texts already loaded.
        Try
            strCnt = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\" & "ARModule.mdb"
            f_Connection = New OleDb.OleDbConnection(strCnt)
            f_Connection.Open()
            m_CnLanguage = New OleDb.OleDbConnection(strCnt)
            m_CnLanguage.Open()
            HandleLanguage()
        Catch ex As Exception
            MsgBox(ex.Message & Space(6), MsgBoxStyle.Critical, "DRADETO")
        End Try

        ' These lookups run after HandleLanguage, including when the database failed to open, so
        ' they return whatever texts were already loaded.
        g_strCmdRestore = LoadLangString("0500")
        g_strCmdUpdate = LoadLangString("0501")
        g_strCmdOK = LoadLangString("0502")
        g_strCmdCancel = LoadLangString("0503")
        g_strCmdWrite = LoadLangString("0504")
        g_strCmdExit = LoadLangString("0505")
        g_strCmdSync = LoadLangString("0506")
        g_strIsDisconnected = LoadLangString("0920")
        g_strUpdateSuccess = LoadLangString("9000")
        g_strTimeout = LoadLangString("9001")
        g_strStation = LoadLangString("0910")
        g_strSettings = LoadLangString("0911")

        ' One port object serves the program: the Modbus modules talk through modOperationMDI's
        ' SerialPort1, so this window opens and sets that same object.
        If modOperationMDI.SerialPort1 Is Nothing Then modOperationMDI.SerialPort1 = New ClassSerialPort("SerialPort1")
        ' The form's SerialPort1 and the module's SerialPort1 refer to one object, so opening,
        ' closing or reconfiguring the port through either one affects both.
        SerialPort1 = modOperationMDI.SerialPort1

        ' The control arrays index the same-named controls, so code can loop over channels.
        radSettings(0) = radSettings0 : radSettings(1) = radSettings1 : radSettings(2) = radSettings2
        radSettings(3) = radSettings3 : radSettings(4) = radSettings4 : radSettings(5) = radSettings5
        chkBaudRate(0) = chkBaudRate0 : chkBaudRate(1) = chkBaudRate1 : chkBaudRate(2) = chkBaudRate2 : chkBaudRate(3) = chkBaudRate3
        chkBaudRate(4) = chkBaudRate4 : chkBaudRate(5) = chkBaudRate5 : chkBaudRate(6) = chkBaudRate6 : chkBaudRate(7) = chkBaudRate7
        chkBaudRate(8) = chkBaudRate8 : chkBaudRate(9) = chkBaudRate9 : chkBaudRate(10) = chkBaudRate10 : chkBaudRate(11) = chkBaudRate11
        chkBaudRate(12) = chkBaudRate12 : chkBaudRate(13) = chkBaudRate13 : chkBaudRate(14) = chkBaudRate14 : chkBaudRate(15) = chkBaudRate15
        cmdDO(0) = cmdDO0 : cmdDO(1) = cmdDO1 : cmdDO(2) = cmdDO2 : cmdDO(3) = cmdDO3 : cmdDO(4) = cmdDO4 : cmdDO(5) = cmdDO5
        cmdDO(6) = cmdDO6 : cmdDO(7) = cmdDO7 : cmdDO(8) = cmdDO8 : cmdDO(9) = cmdDO9 : cmdDO(10) = cmdDO10 : cmdDO(11) = cmdDO11
        cmdCommFailSafe(0) = cmdCommFailSafe0 : cmdCommFailSafe(1) = cmdCommFailSafe1 : cmdCommFailSafe(2) = cmdCommFailSafe2
        cmdCommFailSafe(3) = cmdCommFailSafe3 : cmdCommFailSafe(4) = cmdCommFailSafe4 : cmdCommFailSafe(5) = cmdCommFailSafe5
        cmdCommFailSafe(6) = cmdCommFailSafe6 : cmdCommFailSafe(7) = cmdCommFailSafe7 : cmdCommFailSafe(8) = cmdCommFailSafe8
        cmdCommFailSafe(9) = cmdCommFailSafe9 : cmdCommFailSafe(10) = cmdCommFailSafe10 : cmdCommFailSafe(11) = cmdCommFailSafe11
        cmdPowerOnDO(0) = cmdPowerOnDO0 : cmdPowerOnDO(1) = cmdPowerOnDO1 : cmdPowerOnDO(2) = cmdPowerOnDO2
        cmdPowerOnDO(3) = cmdPowerOnDO3 : cmdPowerOnDO(4) = cmdPowerOnDO4 : cmdPowerOnDO(5) = cmdPowerOnDO5
        cmdPowerOnDO(6) = cmdPowerOnDO6 : cmdPowerOnDO(7) = cmdPowerOnDO7 : cmdPowerOnDO(8) = cmdPowerOnDO8
        cmdPowerOnDO(9) = cmdPowerOnDO9 : cmdPowerOnDO(10) = cmdPowerOnDO10 : cmdPowerOnDO(11) = cmdPowerOnDO11
        cmdDI(0) = cmdDI0 : cmdDI(1) = cmdDI1 : cmdDI(2) = cmdDI2 : cmdDI(3) = cmdDI3 : cmdDI(4) = cmdDI4 : cmdDI(5) = cmdDI5 : cmdDI(6) = cmdDI6 : cmdDI(7) = cmdDI7
        cmdDI(8) = cmdDI8 : cmdDI(9) = cmdDI9 : cmdDI(10) = cmdDI10 : cmdDI(11) = cmdDI11 : cmdDI(12) = cmdDI12 : cmdDI(13) = cmdDI13 : cmdDI(14) = cmdDI14 : cmdDI(15) = cmdDI15
        txtCounter(0) = txtCounter0 : txtCounter(1) = txtCounter1 : txtCounter(2) = txtCounter2 : txtCounter(3) = txtCounter3
        txtCounter(4) = txtCounter4 : txtCounter(5) = txtCounter5 : txtCounter(6) = txtCounter6 : txtCounter(7) = txtCounter7
        txtCounter(8) = txtCounter8 : txtCounter(9) = txtCounter9 : txtCounter(10) = txtCounter10 : txtCounter(11) = txtCounter11
        txtCounter(12) = txtCounter12 : txtCounter(13) = txtCounter13 : txtCounter(14) = txtCounter14 : txtCounter(15) = txtCounter15
        txtTimer(0) = txtTimer0 : txtTimer(1) = txtTimer1 : txtTimer(2) = txtTimer2 : txtTimer(3) = txtTimer3
        txtTimer(4) = txtTimer4 : txtTimer(5) = txtTimer5 : txtTimer(6) = txtTimer6 : txtTimer(7) = txtTimer7
        txtTimer(8) = txtTimer8 : txtTimer(9) = txtTimer9 : txtTimer(10) = txtTimer10 : txtTimer(11) = txtTimer11
        txtTimer(12) = txtTimer12 : txtTimer(13) = txtTimer13 : txtTimer(14) = txtTimer14 : txtTimer(15) = txtTimer15

        SetMisc()
        SetGrpEthernet()
        SetGrpARController()
        SetWTimer()
        SetGrpDO()
        SetGrpDI()
        SetGrpAO()
        SetGrpAI()
        SetGrpAudio()
        SetSSTabRFValue()

        ' Search defaults: Modbus RTU, stations 0 to 10, n,8,1, 9600 and 115200 baud.
        chkModbus0.Checked = True
        txtStation0.Text = "0"
        txtStation1.Text = "10"
        radSettings(0).Checked = True
        chkBaudRate(3).Checked = True
        chkBaudRate(9).Checked = True

        'Set Decimal Separator
        iDefaultLCID = GetSystemDefaultLCID()
        Try
            SetLocaleInfo(iDefaultLCID, LOCALE_SYSTEM_DEFAULT, "English (United States)")
            g_sDecimalSeparator = System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        Me.Text = "Utility"
        Status4.Text = ""
        g_flgCmdPressing = False
        ' g_iSignalFrom is also set by the save and cancel paths (eSave, eSearchCancel), so it
        ' records which action ran last.
        g_iSignalFrom = 5
        g_isInSearching = False
        g_flgEthernetEnabled = True

        ' The tree fills the client height left below the menu and tool strips, above the status
        ' strip.
        TreeView1.Height = Me.ClientSize.Height - TreeView1.Top - StatusStrip1.Height - 4
        ' The panels share the place right of the tree; ReArrangePictureBox shows one at a time.
        For Each objPanel As Panel In New Panel() {picRoot, picCOM, picEthernet, picModule, picNone, picMonitorAll}
            objPanel.SetBounds(TreeView1.Right + 4, TreeView1.Top, Me.ClientSize.Width - TreeView1.Right - 8, TreeView1.Height)
        Next
        ReArrangePictureBox(picRoot)

        ' RefreshTreeView reads this flag to leave the start-up selection alone. It rebuilds the
        ' shared port list g_arrCOMModule; opened from frmTree's time-switch node the list already
        ' holds frmTree's ports and modules, so it is left to frmTree, whose time-switch case puts
        ' that module's port in this tree (Refresh fills it with this window's own search).
        m_flgJustLoaded = True
        If g_arrCOMModule Is Nothing Then RefreshTreeView()
    End Sub

    ''' <summary>
    ''' Answering No cancels the close. On Yes, this window's timers stop and the connections it
    ''' opened close, as Exit on the File menu does.
    ''' </summary>
    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Uses the same confirmation text as Exit on the File menu.
        If MsgBox(LoadLangString("0900") & Space(6), MsgBoxStyle.YesNo + MsgBoxStyle.Question, "DRADETO") = MsgBoxResult.No Then
            e.Cancel = True
            Exit Sub
        End If

        ' The timers are stopped before anything is closed, so no later tick polls through a port
        ' or socket that is being closed.
        g_isInSearching = False
        TimerDisplay.Enabled = False
        TimerSearch.Enabled = False
        TimerSearchAudio.Enabled = False
        TimerSearchWTimer.Enabled = False
        TimerSearch1188.Enabled = False
        TimerInsertMonitor.Enabled = False

        ' Errors are ignored so every close is attempted.
        On Error Resume Next

        ' Both UDP clients are closed only when m_isUdpOpen says they were opened.
        If m_isUdpOpen Then g_UdpSendClient.Close()
        If m_isUdpOpen Then g_UdpReceClient.Close()

        If SerialPort1.IsOpen Then
            SerialPort1.Close()
        End If

        ' Both database connections opened in frmMain_Load are closed here.
        f_Connection.Close()
        m_CnLanguage.Close()
    End Sub

#End Region

#Region "MenuItem"

    Private Sub MenuItemSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemSave.Click
        ToolbarSave_Click(sender, e)
    End Sub

    ''' <summary>
    ''' After confirmation, clears the polling flags, stops the display and search timers, and
    ''' closes the TCP, UDP, serial and database connections. End then stops the whole program.
    ''' </summary>
    Private Sub MenuItemExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemExit.Click
        If MsgBox(LoadLangString("0900") & Space(6), MsgBoxStyle.YesNo + MsgBoxStyle.Question, "DRADETO") = MsgBoxResult.No Then
            Exit Sub
        End If

        g_flgPollingAll = False
        g_flgEnd = True

        g_isInSearching = False
        TimerDisplay.Enabled = False
        TimerSearch.Enabled = False

        On Error Resume Next

        ' The TCP client is closed only when one exists and reports that it is connected.
        If g_TcpClient IsNot Nothing Then
            If g_TcpClient.Connected Then g_TcpClient.Close()
        End If

        If m_isUdpOpen Then g_UdpSendClient.Close()
        If m_isUdpOpen Then g_UdpReceClient.Close()

        If SerialPort1.IsOpen Then
            SerialPort1.Close()
        End If

        'Close database file before terminating the program.
        f_Connection.Close()

        End
    End Sub

    Private Sub MenuItemSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemSearch.Click
        ToolbarSearch_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Stop forwards to the same toolbar handler as Search. Search_Serial toggles on
    ''' g_isInSearching, so this call cancels a running search.
    ''' </summary>
    Private Sub MenuItemSearchStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemSearchStop.Click
        ToolbarSearch_Click(sender, e)
    End Sub

    Private Sub MenuItemRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemRefresh.Click
        ToolbarRefresh_Click(sender, e)
    End Sub

    Private Sub MenuItemContents_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemContents.Click
        ToolbarContents_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Opens the Chinese help file from the program folder. Any failure to start it shows the
    ''' "9002" text followed by the file name.
    ''' </summary>
    Private Sub MenuItemContents_CHT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemContents_CHT.Click

        Dim s As String
        Try
            Process.Start(Application.StartupPath & "\Help_CHT.chm")
        Catch ex1 As Exception
            s = Space(6)
            MsgBox(LoadLangString("9002") & " Help_CHT.chm" & s, MsgBoxStyle.Exclamation, "DRADETO")
        End Try
    End Sub

    Private Sub MenuItemAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemAbout.Click
        ToolbarAbout_Click(sender, e)
    End Sub

#End Region

#Region "Tool Bar"

    ''' <summary>
    ''' Writes a text report of the tree. The root title comes first, then each COM node indented 3
    ''' spaces, then each module indented 6 spaces. A module line holds its protocol, baud rate and
    ''' settings, and for modules with outputs it adds the CFS timeout and the CFS and PODO bit
    ''' states read live over Modbus. The port that was open before is reopened at the end.
    ''' </summary>
    Private Sub ToolbarSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolbarSave.Click
        Dim l_iResult As Integer
        Dim l_strResult As String, l_iAddress As Integer
        Dim iBaudrate As Integer, old_iBaudrate As Integer
        Dim strReadData As String, strTitle As String
        Dim strPhysicalAddr As String
        Dim strProtocol As String, strFormatString As String
        Dim l_iCount As Integer, l_iCount1 As Integer, l_iCOMIdx As Integer
        Dim l_iComPort As Integer, l_iRow As Integer
        Dim l_iInStr As Integer, l_iDO As Integer
        Dim l_sModuleType As String
        Dim oTreeNode As TreeNode, oChildNode As TreeNode, oParentNode As TreeNode
        Dim strTitleSettings As String
        Dim strCurrSettings As String, strSettings As String, old_strSettings As String
        Dim sBin1 As String, sBin2 As String

        If g_iCOMPort = 99 Then Exit Sub

        With Me.SaveFileDialog1
            .Title = LoadLangString("9015")
            .AddExtension = True
            .Filter = "Automation files (*.txt)|*.txt"
            .CreatePrompt = False
            .OverwritePrompt = True

            If .ShowDialog() = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If
        End With

        ' From here a failing statement is skipped and the report goes on. For example, a port
        ' that fails to open still gets its module lines. A failed write stops the report with a
        ' message.
        On Error Resume Next

        old_strSettings = ""
        strReadData = ""
        g_iSignalFrom = eSignalFrom.eSave

        ' The current port number is kept so the port can be reopened after the report has
        ' switched between ports.
        l_iResult = g_iCOMPort

        oParentNode = TreeView1.Nodes(0)
        strTitle = oParentNode.Text & vbNewLine

        ' The first write passes flgAppend False, so it creates the file or replaces its contents.
        ' Every later write appends.
        If AppendReport(SaveFileDialog1.FileName, strTitle, False) = False Then GoTo SaveFailed

        Me.Cursor = Windows.Forms.Cursors.WaitCursor

        For l_iCount = 0 To oParentNode.Nodes.Count - 1
            oTreeNode = oParentNode.Nodes(l_iCount)
            l_strResult = oTreeNode.Text
            ' The port number is the node text after its first 3 characters, so "COM12" gives 12.
            l_iComPort = CInt(Strings.Right(l_strResult, Len(l_strResult) - 3))

            strTitle = Space(3) & oTreeNode.Text & vbNewLine
            If AppendReport(SaveFileDialog1.FileName, strTitle, True) = False Then GoTo SaveFailed

            If oTreeNode.Nodes.Count > 0 Then
                ' Exit For leaves l_iCount1 on the g_arrCOMModule entry for this port.
                For l_iCount1 = LBound(g_arrCOMModule) To UBound(g_arrCOMModule)
                    If g_arrCOMModule(l_iCount1).iComPort = l_iComPort Then Exit For
                Next
                l_iCOMIdx = l_iCount1
                If SerialPort1.IsOpen Then SerialPort1.Close()
                SerialPort1.PortName = "COM" & l_iComPort
                SerialPort1.Open()

                g_flgStopQuerying = False
                For l_iCount1 = 0 To oTreeNode.Nodes.Count - 1
                    oChildNode = oTreeNode.Nodes(l_iCount1)

                    ' The child whose text is the "0036" string is a placeholder, not a module. It
                    ' writes no line.
                    If oChildNode.Text = LoadLangString("0036") Then
                        Continue For
                    End If

                    l_strResult = oChildNode.Text
                    l_iInStr = InStr(l_strResult, ")")
                    ' The Modbus address is the text between the first character and the first
                    ' ")". For "(12)..." InStr gives 4, and Mid(text, 2, 2) gives "12".
                    l_iAddress = Val(Mid(l_strResult, 2, l_iInStr - 2))
                    ' Pads the node text to 14 columns so the settings start in the same column on
                    ' each line.
                    l_strResult = l_strResult & Space(14 - Len(l_strResult))

                    strTitle = Space(6) & l_strResult

                    ' The module entry is indexed by the port found above and the child's
                    ' position, so each port's module list must be in the same order as its
                    ' children, including skipped placeholder children.
                    l_sModuleType = g_arrCOMModule(l_iCOMIdx).arrModuleInfo(l_iCount1).sModuleType
                    If Not IsModuleTypeFounded(l_sModuleType) Then
                        strTitle = strTitle & Space(3) & "The module is not supported"
                        GoTo Skip
                    End If

                    strProtocol = g_arrCOMModule(l_iCOMIdx).arrModuleInfo(l_iCount1).sProtocol
                    iBaudrate = g_arrCOMModule(l_iCOMIdx).arrModuleInfo(l_iCount1).iBaudRate
                    strSettings = g_arrCOMModule(l_iCOMIdx).arrModuleInfo(l_iCount1).sSettings

                    ' The port is reconfigured only when the baud rate or settings change from the
                    ' previous module. old_iBaudrate starts at 0, so the first module always sets
                    ' it. Settings such as "n,8,1" give parity "n" (character 1), data bits 8
                    ' (character 3) and stop bits 1 (character 5).
                    If iBaudrate <> old_iBaudrate OrElse strSettings <> old_strSettings Then SetSerialPort(iBaudrate, Mid(strSettings, 1, 1), CInt(Mid(strSettings, 3, 1)), CInt(Mid(strSettings, 5, 1)))

                    old_iBaudrate = iBaudrate
                    old_strSettings = strSettings

                    strTitleSettings = strProtocol & "," & iBaudrate & "," & strSettings
                    strTitle = strTitle & strTitleSettings

                    If m_iDO > 0 Then
                        Thread.Sleep(1)
                        ' Pads protocol, baud and settings to 21 columns before the timeout.
                        strTitle = strTitle & Space(21 - Len(strTitleSettings))

                        If strProtocol = "RTU" Then
                            ' Reads one holding register at address 64, the CFS timeout, with
                            ' function 03. A failed read or an empty answer ends the line with
                            ' "The module is disconnected".
                            strReadData = Modbus03H_RTU(l_iAddress, 64, 1, False)
                        ElseIf strProtocol = "ASCII" Then
                            strReadData = Modbus03H_ASCII(l_iAddress, 64, 1, False)
                        End If

                        If g_strErrMessage = "OK" AndAlso strReadData <> "" Then
                            Thread.Sleep(Delay(m_iBaudRate) * 5)
                        Else
                            strTitle = strTitle & "The module is disconnected"
                            GoTo Skip
                        End If

                        ' The hex register holds the timeout in tenths of a second. For example,
                        ' "0019" gives 25, then 25 \ 10 = 2 plus the last digit 5, so "2.5" is
                        ' written with the system separator. A value of 5 gives "0.5".
                        strReadData = CStr(CInt("&H" & strReadData))
                        l_iDO = CInt(strReadData)
                        l_iDO = l_iDO \ 10
                        strReadData = CStr(l_iDO) & g_sDecimalSeparator & Strings.Right(strReadData, 1)

                        strTitle = strTitle & "CFS(Timeout):" & strReadData & " sec"
                        ' Pads the timeout text, including " sec", to 13 columns.
                        strTitle = strTitle & Space(13 - Len(strReadData & " sec"))

                        Thread.Sleep(1)

                        ' CFS state
                        If strProtocol = "RTU" Then
                            ' Reads m_iDO coils starting at 48 (the CFS states) with function 01,
                            ' in RTU or ASCII framing to match the module's protocol.
                            strReadData = Modbus01H_RTU(l_iAddress, 48, m_iDO, False)
                        ElseIf strProtocol = "ASCII" Then
                            strReadData = Modbus01H_ASCII(l_iAddress, 48, m_iDO, False)
                        End If

                        If g_strErrMessage = "OK" AndAlso strReadData <> "" Then
                            Thread.Sleep(Delay(m_iBaudRate) * 5)
                        Else
                            strTitle = strTitle & "The module is disconnected"
                            GoTo Skip
                        End If

                        l_strResult = strReadData
                        strReadData = l_strResult
                        ' Up to 8 outputs are read as one byte, of which the m_iDO lowest bits are
                        ' kept, highest first. Otherwise the first byte is kept whole and only 4
                        ' characters of the reversed second byte are added, and the joined string
                        ' is reversed so the highest-numbered output comes first.
                        If m_iDO <= 8 Then
                            ' Example: with m_iDO 4, if HexToBin gives "00000101", the last 4
                            ' characters "0101" are kept.
                            strReadData = Strings.Right(HexToBin(strReadData), m_iDO)
                        Else
                            sBin1 = Mid(strReadData, 1, 2)
                            sBin2 = Mid(strReadData, 3, 2)

                            sBin1 = HexToBin(sBin1)
                            sBin1 = Reverse(sBin1)

                            sBin2 = HexToBin(sBin2)
                            sBin2 = Reverse(sBin2)
                            sBin2 = Strings.Left(sBin2, 4)

                            strReadData = sBin1 & sBin2
                            strReadData = Reverse(strReadData)
                        End If

                        strFormatString = "CFS("
                        For l_iRow = 1 To Len(strReadData)
                            ' Labels count down from m_iDO - 1, so "0101" with m_iDO 4 becomes
                            ' "CFS(D3:0 D2:1 D1:0 D0:1)".
                            strFormatString = strFormatString & "D" & m_iDO - l_iRow & ":" & Mid(strReadData, l_iRow, 1)
                            If l_iRow < Len(strReadData) Then
                                strFormatString = strFormatString & " "
                            Else
                                strFormatString = strFormatString & ")"
                            End If
                        Next
                        strTitle = strTitle & strFormatString

                        '---- PODO ----
                        Thread.Sleep(1)

                        ' The power-on output states are read the same way, but from coil 32. They
                        ' are decoded and labelled like the CFS bits above.
                        If strProtocol = "RTU" Then
                            strReadData = Modbus01H_RTU(l_iAddress, 32, m_iDO, False)
                        ElseIf strProtocol = "ASCII" Then
                            strReadData = Modbus01H_ASCII(l_iAddress, 32, m_iDO, False)
                        End If

                        If g_strErrMessage = "OK" AndAlso strReadData <> "" Then
                            Thread.Sleep(Delay(m_iBaudRate) * 5)
                        Else
                            strTitle = strTitle & "The module is disconnected"
                            GoTo Skip
                        End If

                        If m_iDO <= 8 Then
                            strReadData = Strings.Right(HexToBin(strReadData), m_iDO)
                        Else
                            sBin1 = Mid(strReadData, 1, 2)
                            sBin2 = Mid(strReadData, 3, 2)

                            sBin1 = HexToBin(sBin1)
                            sBin1 = Reverse(sBin1)

                            sBin2 = HexToBin(sBin2)
                            sBin2 = Reverse(sBin2)
                            sBin2 = Strings.Left(sBin2, 4)

                            strReadData = sBin1 & sBin2
                            strReadData = Reverse(strReadData)
                        End If

                        strFormatString = "PODO("
                        For l_iRow = 1 To Len(strReadData)
                            strFormatString = strFormatString & "D" & m_iDO - l_iRow & ":" & Mid(strReadData, l_iRow, 1)
                            If l_iRow < Len(strReadData) Then
                                strFormatString = strFormatString & " "
                            Else
                                strFormatString = strFormatString & ")"
                            End If
                        Next
                        strTitle = strTitle & Space(3) & strFormatString
                    ElseIf m_iDO = 0 Then
                    End If
Skip:
                    ' Every module line ends here, whether it is complete, unsupported or
                    ' disconnected, and is appended before the next child.
                    strTitle = strTitle & vbNewLine
                    If AppendReport(SaveFileDialog1.FileName, strTitle, True) = False Then GoTo SaveFailed
                Next
            End If
        Next
        ' The success message is shown only when the loop finishes. A failed write jumps past it
        ' to SaveFailed.
        Me.Cursor = Cursors.Default
        MsgBox(LoadLangString("0512") & Space(10), MsgBoxStyle.Information, "DRADETO")
' Reached after success and after a failed write. The port is closed, and the saved port is
' reopened only when its number is above 0.
SaveFailed:
        Me.Cursor = Cursors.Default

        SerialPort1.Close()
        If l_iResult > 0 Then
            g_iCOMPort = l_iResult
            SerialPort1.PortName = "COM" & g_iCOMPort
            SerialPort1.Open()
        End If
    End Sub

    ''' <summary>
    ''' Writes sText to sFile in the system's default ANSI encoding. It appends when flgAppend is
    ''' True and overwrites otherwise. Any exception is shown as a message and turns into False,
    ''' which ToolbarSave_Click uses to stop the report.
    ''' </summary>
    Private Function AppendReport(ByVal sFile As String, ByVal sText As String, ByVal flgAppend As Boolean) As Boolean
        Try
            My.Computer.FileSystem.WriteAllText(sFile, sText, flgAppend, System.Text.Encoding.Default)
            Return True
        Catch ex As Exception
            MsgBox(ex.Message & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Return False
        End Try
    End Function

    Private Sub ToolbarSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolbarSearch.Click
        ' g_iLimitPolling stays eInit while the search runs and becomes eEXIT when it returns,
        ' including on the failed Ethernet check.
        g_iLimitPolling = eLimitPolling.eInit
        If g_isEthernetConnected Then
            ' Values below the minimums, including blank or non-numeric text that Val reads as 0,
            ' are raised. For example, a connect timeout of "300" becomes "500".
            If Val(txtTimeoutConnect.Text) < 500 Then txtTimeoutConnect.Text = CStr(500)
            If Val(txtTimeoutEthernet.Text) < 200 Then txtTimeoutEthernet.Text = CStr(200)
            If Val(txtDelayEthernet.Text) < 10 Then txtDelayEthernet.Text = CStr(10)

            If IsEthernet(m_sServerIP, True) = False Then
                g_iLimitPolling = eLimitPolling.eEXIT
                MsgBox(LoadLangString("1200") & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
                Exit Sub
            End If

            ' m_flgFromSearch is true only for the duration of Search_Ethernet. m_iCtrlType is
            ' reset to -1 before each Ethernet search.
            m_flgFromSearch = True

            m_iCtrlType = -1
            Search_Ethernet()

            m_flgFromSearch = False
        Else
            Search_Serial()
        End If
        g_iLimitPolling = eLimitPolling.eEXIT
    End Sub

    ''' <summary>
    ''' Toggles on g_isInSearching. When idle, it checks the inputs, opens the port at 9600 n,8,1
    ''' and starts the search through PreSearchModules. When a search is running, it cancels that
    ''' search and restores the screen.
    ''' </summary>
    Private Sub Search_Serial()
        Dim l_iResult As Integer, l_iCount As Integer
        Dim l_iRow As Integer, iCount As Integer
        Dim strMsg As String, strSubKey As String
        Dim l_strModuleType As String
        Dim l_iCOMPort As Integer

        If g_iCOMPort = 99 Then Exit Sub

        On Error Resume Next

        If Not g_isInSearching Then  'Search
            ' Timeout and delay must both be non-blank. The empty box gets the focus and the
            ' "9032" message is shown.
            If Trim$(txtTimeout.Text) = "" Then
                txtTimeout.Focus()
                MsgBox(LoadLangString("9032") & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
                Exit Sub
            End If

            If Trim$(txtDelay.Text) = "" Then
                txtDelay.Focus()
                MsgBox(LoadLangString("9032") & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
                Exit Sub
            End If

            ' Runs the station boxes' LostFocus handlers, so their checks apply to the typed range
            ' before the search uses it.
            txtStation0_LostFocus(ToolbarSearch, New System.EventArgs())
            txtStation1_LostFocus(ToolbarSearch, New System.EventArgs())


            g_flgStopQuerying = False
            m_flgQueryDIDO = False

            If SerialPort1.IsOpen Then SerialPort1.Close()


            ' A non-zero result means the port did not open. lblMessage then holds the text that
            ' is shown to the user.
            l_iResult = Open_Comm(9600, "n", 8, 1, picCOM, False)

            If l_iResult <> 0 Then
                ' Error number 57 also removes the module nodes under the selected node before the
                ' search commands are disabled.
                If g_iErrNumber = 57 Then RemoveModuleNodes(m_SelectedNode)

                ToolbarSearch.Enabled = False
                MenuItemSearch.Enabled = False

                TreeView1.Focus()
                m_iPreCOMPort = g_iCOMPort

                ' Passing 0 to LockWindowUpdate releases any window whose drawing was locked, so
                ' the message box and the tree can repaint.
                LockWindowUpdate(0&)
                MsgBox(lblMessage.Text & Space(6), MsgBoxStyle.Exclamation, "DRADETO")

                Exit Sub
            End If

            ' The search flags are set and the tree is disabled before PreSearchModules, so the
            ' tree cannot change during the search.
            g_flgRedo = True
            g_isInSearching = True
            TreeView1.Enabled = False

            '----------------------------
            ' 畫面的更新
            '----------------------------
            TimerDisplay.Enabled = True

            ' When PreSearchModules fails, the search state is undone and the tree is enabled
            ' again. The port stays open on this path.
            If Not PreSearchModules() Then
                g_isInSearching = False
                TreeView1.Enabled = True
                TreeView1.Focus()
                Exit Sub
            End If
        Else    'Cancel search
            ' g_flgForcedLeave and eSearchCancel record the cancel. The display timer stops and
            ' EnableScreen restores the controls.
            g_isInSearching = False
            TreeView1.Enabled = True
            g_flgForcedLeave = True
            g_iSignalFrom = eSignalFrom.eSearchCancel

            TimerDisplay.Enabled = False
            EnableScreen()

            ToolbarSearchStop.Enabled = False
            MenuItemSearchStop.Enabled = False
        End If

        ' A search that started and a cancelled search both end here with the port closed.
        If SerialPort1.IsOpen Then SerialPort1.Close()
    End Sub
#End Region

End Class
