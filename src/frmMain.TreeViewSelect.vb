' Handles a selection in the device tree. It decides which serial, TCP or UDP link is open for the
' chosen node, rebuilds the panels and tabs for it, reads the node's parameters and restarts the
' matching polling timer. If the database controller or database monitor is open, or unsent
' monitor rows remain, the user must first confirm leaving; answering No puts the selection back.
' After that, a busy flag blocks re-entry and every polling timer is stopped. The code then
' branches on the node text: PC or Ethernet root, a COM port, an Ethernet IP, the "monitor all"
' child, or a module leaf. All exits after the busy flag is set pass through OjbactPerminadEnd,
' except the monitor-all branch, which does its own cleanup before Exit Sub.
Imports System.Threading

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "TreeView1_AfterSelect"
    ''' <summary>
    ''' Runs after every tree selection, including selections the code makes itself when it sets
    ''' TreeView1.SelectedNode back to m_SelectedNode. Those nested calls are absorbed by the
    ''' m_iAskingForDBTransfer checks or by the busy guards further down. Shared state with the rest
    ''' of frmMain flows through the m_ and g_ fields, and the module records live in
    ''' g_arrCOMModule.
    ''' </summary>
    Private Sub TreeView1_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        Dim strErrMessage, strBuffer, strName, strModuleType, strProtocol As String
        Dim iCH, iStation, iComNum, iBaudRate As Integer
        Dim strMsg, strWho As String
        Dim iPort, iFind, iCount, iAICh, iAOCh, iDICh, iDOCh As Integer
        Dim iH, iM, [iS] As String

        ' Any runtime error in the body is skipped and execution continues with the next
        ' statement. For example, if a node has no Parent, reading Parent.Parent fails and the
        ' line simply has no effect. Results that depend on a skipped line can therefore keep
        ' their previous values.
        On Error Resume Next
        ' The controller polling timer is set to a 100 ms interval on every selection, whether or
        ' not that timer is started again below.
        TimerSearch1188.Interval = 100

        'Check if DB Controller is open 
        If (f_flgFormDBControllerIsOpen = True) Then
            ' Answering No below sets this counter to 1 and then reselects m_SelectedNode, which
            ' raises AfterSelect again. This check consumes that nested event so the user is not
            ' asked twice and the revert changes nothing else.
            If m_iAskingForDBTransfer > 0 Then
                m_iAskingForDBTransfer = 0
                Exit Sub
            End If

            ' The message depends on the database form's write button. A disabled button selects
            ' text 9007; an enabled one selects text 9008. Text 9009 is appended as the question.
            If DatabaseForm.cmdDBWrite.Enabled = False Then
                strBuffer = LoadLangString("9007") & Space(6) & vbNewLine   'No data in database need to be transferred.
            Else
                strBuffer = LoadLangString("9008") & Space(6) & vbNewLine   '"There is/are some data in database that need to be transferred."
            End If

            ' iPort is reused here only to hold the Yes/No answer of the message box.
            iPort = MsgBox(strBuffer & LoadLangString("9009"), vbInformation + vbYesNo, "Utility")

            ' On No, the new selection is undone by reselecting the last handled node, and the
            ' handler stops before any state changes.
            If iPort = vbNo Then
                m_iAskingForDBTransfer = 1
                TreeView1.SelectedNode = m_SelectedNode
                Exit Sub
            Else
                ' On Yes, the controller form is closed down. Refresh, the controller clock
                ' controls and the DB button are enabled again, and the display and controller
                ' polling timers restart.
                m_iAskingForDBTransfer = 0
                f_flgFormDBControllerIsOpen = False
                MenuItemRefresh.Enabled = True
                ToolbarRefresh.Enabled = True
                cboControllerRTCYear.Enabled = True
                cboControllerRTCMonth.Enabled = True
                cboControllerRTCDay.Enabled = True
                txtControllerRTCHour.Enabled = True
                txtControllerRTCMin.Enabled = True
                txtControllerRTCSec.Enabled = True
                cmdControllerSyncRTC.Enabled = True
                cmdDBController.Enabled = True
                ' The thread waits for the interval Delay returns for the current baud rate before
                ' the polling timers are switched back on.
                Thread.Sleep(Delay(m_iBaudRate))
                TimerSearch1188.Enabled = True
                TimerDisplay.Enabled = True
                ' Which database form is disposed follows m_sOpenDBForm: "5288" or "5388" disposes
                ' DatabaseForm3, and "1188" disposes DatabaseForm. Any other value disposes
                ' neither.
                If m_sOpenDBForm = "5288" Or m_sOpenDBForm = "5388" Then
                    DatabaseForm3.Dispose()
                ElseIf m_sOpenDBForm = "1188" Then
                    DatabaseForm.Dispose()
                End If
            End If
        End If


        '   Check if Database Monitor is open or
        '   check if there is ever setting up the database monitor.
        If (f_flgFormDBMonitorIsOpen = True) Then
            ' This is the same re-entry guard as above, here for the database monitor prompt that
            ' reselects m_SelectedNode on No.
            If m_iAskingForDBTransfer > 0 Then
                m_iAskingForDBTransfer = 0
                Exit Sub
            End If

            'Ask to complete data entry in database before exiting.
            strBuffer = LoadLangString("9008") & Space(6) & vbNewLine   ' "There is/are some data in database that need to be transferred."
            ' The message starts as text 9008. It is switched to text 9007 only when
            ' m_flgWriteToDB is set and at least one GridMonitorAll row has a true first cell.
            ' With zero rows, the loop body never runs and 9008 stays.
            If m_flgWriteToDB = True Then
                For iCH = 0 To GridMonitorAll.RowCount - 1
                    If CBool(GridMonitorAll.Rows.Item(iCH).Cells(0).Value) Then
                        strBuffer = LoadLangString("9007") & Space(6) & vbNewLine   'No data in database need to be transferred.
                        Exit For
                    End If
                Next iCH
            End If

            iPort = MsgBox(strBuffer & LoadLangString("9009"), vbInformation + vbYesNo, "Utility")

            ' No keeps the monitor open and reverts the selection in the same way as the
            ' controller prompt.
            If iPort = vbNo Then
                m_iAskingForDBTransfer = 1
                TreeView1.SelectedNode = m_SelectedNode
                Exit Sub
            Else
                m_iAskingForDBTransfer = 0

                ' Yes clears the write flag. The monitor form itself is disposed and its open flag
                ' cleared only in the monitor-all branch further down.
                m_flgWriteToDB = False
            End If
        Else
            ' With the monitor closed but m_flgWriteToDB still set, any GridMonitorAll row with a
            ' true first cell counts as pending data. iPort = 1 marks that such a row was found.
            If m_flgWriteToDB = True Then
                For iCH = 0 To GridMonitorAll.RowCount - 1
                    If CBool(GridMonitorAll.Rows.Item(iCH).Cells(0).Value) Then
                        iPort = 1
                        Exit For
                    End If
                Next iCH

                ' Pending rows trigger a third prompt, with text 9011. No reverts the selection,
                ' and Yes drops the write flag so later selections are not asked again.
                If iPort = 1 Then 'If data exist in database, clicking on other nodes is not acceptable.
                    If m_iAskingForDBTransfer > 0 Then
                        m_iAskingForDBTransfer = 0
                        Exit Sub
                    End If

                    'Ask to complete data entry in database before exiting.
                    iPort = MsgBox(LoadLangString("9011") & Space(6) & vbNewLine & LoadLangString("9009"), vbInformation + vbYesNo, "Utility")

                    If iPort = vbNo Then
                        m_iAskingForDBTransfer = 1
                        TreeView1.SelectedNode = m_SelectedNode
                        Exit Sub
                    Else
                        m_flgWriteToDB = False
                        m_iAskingForDBTransfer = 0
                    End If
                End If
            End If
        End If

        ' While module nodes are being removed, selection events are ignored completely. This
        ' return happens before the busy flag is set, so no cleanup is needed.
        If g_flgRemoveModuleNodes Then Exit Sub

        ' During a search, the click is undone by reselecting the last handled node. The nested
        ' AfterSelect that this raises also ends here, because the search flag is still set.
        If g_isInSearching Then
            'Do not handle node while Searching is processing.
            TreeView1.SelectedNode = m_SelectedNode
            Exit Sub
        End If

        ' This guard blocks re-entry while an earlier selection is still being handled. Any
        ' selection that arrives meanwhile is reverted in the same way.
        If g_isTreeProcessing Then
            'Do not handle node while Treeview is processing.
            TreeView1.SelectedNode = m_SelectedNode
            Exit Sub
        End If

        ' From here on, every path must clear g_isTreeProcessing again. Most paths do this at
        ' OjbactPerminadEnd, and the monitor-all branch does it before its Exit Sub.
        g_isTreeProcessing = True 'True
        ' m_SelectedNode is updated only after all guards pass. The reverts above and elsewhere
        ' therefore always return to the last node that was fully handled.
        m_SelectedNode = e.Node

        MenuItemSave.Enabled = False
        ToolbarSave.Enabled = False

        ' Redrawing of the form is frozen while panels are swapped. LockWindowUpdate(0) releases
        ' it at the end and before each message box, so that the dialog can paint.
        LockWindowUpdate(Me.Handle.ToInt64)
        Me.Cursor = Cursors.WaitCursor
        Status1.Text = ""
        Status2.Text = ""
        Status3.Text = ""
        Status4.Text = ""

        'Following lines are for Polling All.
        TimerDisplay.Enabled = False
        ' Every polling timer is stopped before the new node is set up. The module paths restart
        ' at most one of them at the end, chosen by the model code.
        TimerSearch.Enabled = False 'When click on the nodes, General Modules have to be cancelled. 
        TimerSearchAudio.Enabled = False    'When clicking nodes, Audio have to be cancelled.
        TimerSearchWTimer.Enabled = False
        TimerSearch1188.Enabled = False
        m_flgQueryDIDO = False

        ' If the previous selection was a module, a Modbus function 03 request is sent to it.
        ' m_iStation and m_sProtocol still hold the previous module's values here, because they
        ' are overwritten only in the module branch below. The reply goes into m_sModule, and the
        ' thread then sleeps for g_iDelay.
        If m_flgFromModule = True Then
            If m_sProtocol = "RTU" Then
                m_sModule = Modbus03H_RTU(m_iStation, 210, 2, False)
            ElseIf m_sProtocol = "ASCII" Then
                m_sModule = Modbus03H_ASCII(m_iStation, 210, 2, False)
            End If
            Thread.Sleep(g_iDelay)

        End If

        ' Querying is flagged to stop for any node whose grandparent is not "Ethernet". The IP,
        ' monitor-all and module branches clear the flag again once the new link is set.
        If m_SelectedNode.Parent.Parent.Text <> "Ethernet" Then g_flgStopQuerying = True

        g_iSignalFrom = 5

        g_flgPollingAll = False

        g_flgCmdPressing = False

        ' The shared error text is reset so that the check near the end reflects only the reads
        ' made during this selection.
        g_strErrMessage = "OK" 'Clear this variable.


        '--------------------------------------------------------
        'User click on PC icon, No need to check Serial Port setting.
        'It could have to set the last time Serial Port setting.
        '--------------------------------------------------------
        g_isEthernetConnected = False
        ' For the PC and Ethernet roots, every TCP, UDP and serial link is closed. Only the
        ' Ethernet root marks the session as Ethernet, after the general reset just above.
        If (m_SelectedNode.Text = "PC") Or (m_SelectedNode.Text = "Ethernet") Then
            If g_TcpClient IsNot Nothing Then
                If g_TcpClient.Connected = True Then
                    g_TcpClient.Close()
                End If
            End If
            ' Both UDP clients are closed under the single m_isUdpOpen flag, so the send and
            ' receive clients are treated as one unit.
            If m_isUdpOpen = True Then
                g_UdpSendClient.Close()
            End If
            If m_isUdpOpen = True Then
                g_UdpReceClient.Close()
            End If
            If SerialPort1.IsOpen = True Then
                SerialPort1.Close()
            End If
            If m_SelectedNode.Text = "Ethernet" Then
                g_isEthernetConnected = True
            End If

            m_flgFromModule = False
            MenuItemSave.Enabled = True
            ToolbarSave.Enabled = True
            ' Image 1 of Image16 is the status icon this code uses for the idle state, and it is
            ' set again wherever nothing is being polled.
            Status4.Image = Image16.Images(1)
            ToolbarSearch.Enabled = False
            MenuItemSearch.Enabled = False
            ReArrangePictureBox(picRoot)
            ' 99 is the port number kept for the PC root. The controller section near the end
            ' tests for 99 to fill the clock and link grid from the PC instead of a device.
            ' m_iPreCOMPort follows it, so the next serial selection sees a port change.
            g_iCOMPort = 99
            m_iPreCOMPort = g_iCOMPort
            ' -1 means that no g_arrCOMModule entry is selected.
            g_iModuleIndex = -1

        ElseIf (Microsoft.VisualBasic.Left(m_SelectedNode.Text, 3) = "COM") Then
            m_flgFromModule = False
            MenuItemSave.Enabled = True 'Save just for RTC Time Switch.
            ToolbarSave.Enabled = True

            ' The port number is the node text without its first three characters. "COM3" gives
            ' "3", which VB converts implicitly to the Integer 3.
            g_iCOMPort = Microsoft.VisualBasic.Right(m_SelectedNode.Text, Len(m_SelectedNode.Text) - 3) ' Default value of Parent.tag = COM_

            'Main Setting' gArrCOMModule.iComPort and its selection.
            For g_iModuleIndex = LBound(g_arrCOMModule) To UBound(g_arrCOMModule)
                ' This is a linear search for the entry with the same port. If nothing matches,
                ' the For loop leaves g_iModuleIndex at UBound + 1.
                If g_iCOMPort = g_arrCOMModule(g_iModuleIndex).iComPort Then Exit For
            Next g_iModuleIndex

            ReArrangePictureBox(picCOM)

            If g_TcpClient IsNot Nothing Then
                If g_TcpClient.Connected = True Then
                    g_TcpClient.Close()
                End If
            End If
            If m_isUdpOpen = True Then
                g_UdpSendClient.Close()
            End If
            If m_isUdpOpen = True Then
                g_UdpReceClient.Close()
            End If


            If SerialPort1.IsOpen = True Then
                SerialPort1.Close()
            End If
            ' The port is opened at 9600 baud with settings n, 8, 1 to test that it can be opened.
            ' A nonzero return means failure; on success the port is closed again at once, so a
            ' COM node never keeps the port open.
            iCount = Open_Comm(9600, "n", 8, 1, picCOM, False)
            If iCount <> 0 Then
                ' When Open_Comm leaves error number 57, the children of the selected node are
                ' removed through RemoveModuleNodes.
                If g_iErrNumber = 57 Then RemoveModuleNodes(m_SelectedNode)

                ToolbarSearch.Enabled = False
                MenuItemSearch.Enabled = False
                TreeView1.Focus()
                m_iPreCOMPort = g_iCOMPort
                ' The redraw lock must be released before the modal box is shown. The box displays
                ' whatever text lblMessage holds at this point.
                LockWindowUpdate(0)
                MsgBox(lblMessage.Text & Space(6), vbExclamation, "Utility")

            Else
                ToolbarSearch.Enabled = True
                MenuItemSearch.Enabled = True
                SerialPort1.Close()
                'Main Setting' gArrCOMModule.iComPort and its selection.
                m_iPreCOMPort = g_iCOMPort
                Status4.Text = ""
                Status4.Image = Image16.Images(1)
            End If
        ElseIf IsEthernet(m_SelectedNode.Text, False) Then
            m_flgFromModule = False
            g_flgStopQuerying = False

            g_isEthernetConnected = True
            ToolbarSearch.Enabled = True
            Status4.Image = Image16.Images(1)

            g_sIP = m_SelectedNode.Text
            For g_iModuleIndex = LBound(g_arrCOMModule) To UBound(g_arrCOMModule)
                If g_sIP = g_arrCOMModule(g_iModuleIndex).sIP Then Exit For
            Next g_iModuleIndex

            ReArrangePictureBox(picEthernet)
            If g_TcpClient IsNot Nothing Then
                If g_TcpClient.Connected = True Then
                    g_TcpClient.Close()
                End If
            End If
            If m_isUdpOpen = True Then
                g_UdpSendClient.Close()
            End If
            If m_isUdpOpen = True Then
                g_UdpReceClient.Close()
            End If
            If SerialPort1.IsOpen = True Then
                SerialPort1.Close()
            End If
            '------------------------
            'Link setting to their right place.
            cboConnection.Text = g_arrCOMModule(g_iModuleIndex).sConnection
            m_sServerIP = g_arrCOMModule(g_iModuleIndex).sServerIP
            DivideServerIP()
            txtPortTx.Text = g_arrCOMModule(g_iModuleIndex).iPortTx
            txtPortRx.Text = g_arrCOMModule(g_iModuleIndex).iPortRx
            ' The connection text selects the client type used later by the module branch, and how
            ' many failed exchanges count as disconnected: 3 for TCP, 5 for UDP. A text matching
            ' neither string leaves g_strClientType and the limit unchanged.
            If cboConnection.Text = "Modbus RTU Over TCP/IP" Then
                lblTx.Text = "Tx/Rx"
                txtPortRx.Enabled = False
                txtTimeoutConnect.Enabled = True
                g_strClientType = "TCP_RTU"
                ' These assignments expect TCP to be item 0 and UDP item 1 of cboConnection.
                cboConnection.SelectedIndex = 0
                m_iDisconnectedLimit = 3 'Ethernet
            ElseIf cboConnection.Text = "Modbus RTU Over UDP/IP" Then
                lblTx.Text = "Tx"
                txtPortRx.Enabled = True
                txtTimeoutConnect.Enabled = False
                g_strClientType = "UDP_RTU"
                cboConnection.SelectedIndex = 1
                m_iDisconnectedLimit = 5 'UDP need to have larger number due to some unconnecting issues.
            End If

        ElseIf (m_SelectedNode.Text = LoadLangString("0036")) Then

            '---------------------------------------
            'g_arrCOMModule is always linked to the Serial Port Setting

            '--------------------------------------------------------
            strName = m_SelectedNode.Parent.Text
            ' This child sits under a COM node, so the port is parsed from the parent's text in
            ' the same way as for a COM node.
            g_iCOMPort = Microsoft.VisualBasic.Right(strName, Len(strName) - 3) ' Default value of Parent.tag = COM_

            'Main Setting' gArrCOMModule.iComPort and its selection.
            For g_iModuleIndex = LBound(g_arrCOMModule) To UBound(g_arrCOMModule)
                If g_iCOMPort = g_arrCOMModule(g_iModuleIndex).iComPort Then Exit For
            Next g_iModuleIndex

            ReArrangePictureBox(picMonitorAll)

            ' If the port is the same as the previous selection, the link is reused. An open port
            ' is only reconfigured, and a closed one is opened with the last module's baud rate
            ' and settings.
            If m_iPreCOMPort = g_iCOMPort Then
                If SerialPort1.IsOpen = True Then 'Serial port has already opened, reset it with new setting.
                    ' m_sSettings is read at positions 1, 3 and 5. For "n,8,1" this yields parity
                    ' "n", data bits "8" and stop bits "1". The value comes from the last module
                    ' selected.
                    SetSerialPort(m_iBaudRate, Mid(m_sSettings, 1, 1), Mid(m_sSettings, 3, 1), Mid(m_sSettings, 5, 1))

                ElseIf SerialPort1.IsOpen = False Then 'Seriqal port is off, just reset it with new setting.
                    iCount = Open_Comm(m_iBaudRate, Mid(m_sSettings, 1, 1), Mid(m_sSettings, 3, 1), Mid(m_sSettings, 5, 1), picModule, True)
                    If iCount <> 0 Then 'Can't open the COM port
                        If g_iErrNumber = 57 Then RemoveModuleNodes(m_SelectedNode)

                        m_flgFromModule = False
                        ToolbarSearch.Enabled = False
                        MenuItemSearch.Enabled = False
                        m_iPreCOMPort = g_iCOMPort
                        ' A failed open skips the monitoring and goes to the common exit, which
                        ' releases the redraw lock and the busy flag.
                        GoTo OjbactPerminadEnd
                    End If
                End If
            Else
                ' For a different port, every link is closed first and the new port is opened at
                ' the default 9600 baud with n, 8, 1.
                If g_TcpClient IsNot Nothing Then
                    If g_TcpClient.Connected = True Then
                        g_TcpClient.Close()
                    End If
                End If
                If m_isUdpOpen = True Then
                    g_UdpSendClient.Close()
                End If
                If m_isUdpOpen = True Then
                    g_UdpReceClient.Close()
                End If
                If SerialPort1.IsOpen = True Then 'Serial port has already opened.
                    SerialPort1.Close()
                End If

                iCount = Open_Comm(9600, "n", 8, 1, picMonitorAll, False)
                If iCount <> 0 Then
                    If g_iErrNumber = 57 Then RemoveModuleNodes(m_SelectedNode)
                    m_flgFromModule = False
                    ToolbarSearch.Enabled = False
                    MenuItemSearch.Enabled = False
                    m_iPreCOMPort = g_iCOMPort
                    LockWindowUpdate(0)
                    MsgBox(lblMessage.Text & Space(6), vbExclamation, "Utility")
                    GoTo OjbactPerminadEnd
                End If
            End If


            ' m_flgFromModule marks a device link as active. The next selection then sends the
            ' Modbus read at the top before anything else changes.
            m_flgFromModule = True
            m_iPreCOMPort = g_iCOMPort

            '------------------------------------------------------------
            ToolbarSearch.Enabled = False
            MenuItemSearch.Enabled = False
            g_flgStopQuerying = False 'Initial Query

            ReArrangePictureBox(picMonitorAll)
            ' The cursor, redraw lock and busy flag are all released here, before
            ' MonitorAllModules. This branch ends with Exit Sub and never reaches
            ' OjbactPerminadEnd.
            Me.Cursor = Cursors.Default
            LockWindowUpdate(0)

            '-----------------------------------------------
            'Polling All.
            g_flgPollingAll = True
            g_isTreeProcessing = False 'False
            Status4.Text = "Polling"
            TimerDisplay.Enabled = True
            lblMsgDB.Visible = False

            ' After MonitorAllModules returns, the database monitor is disposed and its open flag
            ' cleared. Refresh is enabled, and the title and fifth status panel are reset.
            MonitorAllModules()

            frmDBMonitor.Dispose()
            f_flgFormDBMonitorIsOpen = False
            MenuItemRefresh.Enabled = True
            ToolbarRefresh.Enabled = True
            Status5.Text = ""
            Me.Text = "Utility"
            TimerInsertMonitor.Enabled = False

            ' The polling timer to restart is picked from the model code that follows ")" in
            ' m_SelectedNode.Text. Controller models use TimerSearch1188, 3030 uses the audio
            ' timer, 4848 uses TimerSearchWTimer, and anything else uses TimerSearch. PC and COM
            ' texts start no timer.
            If (m_SelectedNode.Text = "PC") Or (Microsoft.VisualBasic.Left(m_SelectedNode.Text, 3) = "COM") Then
            Else
                Status4.Image = Image16.Images(0)
                If InStr(m_SelectedNode.Text, ")1188") > 0 Or InStr(m_SelectedNode.Text, ")1189") > 0 Then
                    TimerSearch1188.Enabled = True
                ElseIf InStr(m_SelectedNode.Text, ")2188") > 0 Or InStr(m_SelectedNode.Text, ")2189") > 0 Then
                    TimerSearch1188.Enabled = True
                ElseIf InStr(m_SelectedNode.Text, ")5188") > 0 Or InStr(m_SelectedNode.Text, ")5189") > 0 Or
                       InStr(m_SelectedNode.Text, ")5190") > 0 Or InStr(m_SelectedNode.Text, ")5191") > 0 Then
                    TimerSearch1188.Enabled = True
                ElseIf InStr(m_SelectedNode.Text, ")5288") > 0 Or InStr(m_SelectedNode.Text, ")5289") > 0 Or
                       InStr(m_SelectedNode.Text, ")5290") > 0 Then
                    TimerSearch1188.Enabled = True
                ElseIf InStr(m_SelectedNode.Text, ")6188") > 0 Or InStr(m_SelectedNode.Text, ")6189") > 0 Then
                    TimerSearch1188.Enabled = True
                ElseIf InStr(m_SelectedNode.Text, ")" & Model1188Label.Text) > 0 Then
                    TimerSearch1188.Enabled = True
                ElseIf InStr(m_SelectedNode.Text, ")3030") > 0 Then
                    TimerSearchAudio.Enabled = True
                Else
                    'General Modules
                    If InStr(m_SelectedNode.Text, ")4848") > 0 Then
                        TimerSearchWTimer.Enabled = True 'Enable GeneralModule Query.
                    Else
                        TimerSearch.Enabled = True 'Enable GeneralModule Query.
                    End If
                End If
            End If
            Exit Sub

        Else 'Double click on children.
            ' This branch handles a module leaf. Its parent is either an IP node under "Ethernet"
            ' or a COM node.
            m_flgFromModule = True
            TimerDisplay.Enabled = True

            'Get ComPort index infor for gArrCOMModule
            strName = m_SelectedNode.Parent.Text
            If m_SelectedNode.Parent.Parent.Text = "Ethernet" Then
                g_isEthernetConnected = True
                g_sIP = m_SelectedNode.Parent.Text
                ' 1000 marks an Ethernet module. The serial block below accepts only ports above 0
                ' and below 1000, so this value skips it.
                g_iCOMPort = 1000
                For g_iModuleIndex = LBound(g_arrCOMModule) To UBound(g_arrCOMModule)
                    If g_sIP = g_arrCOMModule(g_iModuleIndex).sIP Then Exit For
                Next g_iModuleIndex

            Else
                g_iCOMPort = Microsoft.VisualBasic.Right(strName, Len(strName) - 3) ' Default value of Parent.tag = COM_
                For g_iModuleIndex = LBound(g_arrCOMModule) To UBound(g_arrCOMModule)
                    If g_iCOMPort = g_arrCOMModule(g_iModuleIndex).iComPort Then Exit For
                Next g_iModuleIndex
            End If


            '-----------------------
            ReArrangePictureBox(picModule)

            ' The node's position among its siblings is used directly as the index into
            ' arrModuleInfo. The child order in the tree must therefore match the order of that
            ' array.
            iComNum = m_SelectedNode.Index
            f_iModInfoIndex = iComNum
            strModuleType = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(f_iModInfoIndex).sModuleType
            iStation = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(f_iModInfoIndex).iStation
            strProtocol = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(f_iModInfoIndex).sProtocol
            iBaudRate = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(f_iModInfoIndex).iBaudRate
            m_sSettings = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(f_iModInfoIndex).sSettings
            m_iWaitTime = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(f_iModInfoIndex).iWaitTime

            ' The record's values are copied into form fields that other methods read. m_iStation
            ' and m_sProtocol are also the ones the next selection uses for its Modbus read at the
            ' top.
            m_sModuleType = strModuleType
            m_iStation = iStation
            m_sProtocol = strProtocol
            m_iBaudRate = iBaudRate

            txtSection.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(f_iModInfoIndex).sSection

            ' Model-specific controls are hidden first, so that buttons from a previously selected
            ' model do not stay visible.
            SetGrpARModules(False)
            cmdAnaloInfo.Visible = False
            cmdAnaloInfo2.Visible = False 'hide 1011 button 

            ' The baud list is rebuilt for each model. Model 3450 gets 300 to 115200, models 3016
            ' and 3016U get 1200 to 115200, and all others get 1200 to 230400. Models 1010 and
            ' 1011 additionally get 460800 and 921600.
            cboBaudRate.Items.Clear()
            If m_sModuleType = "3450" Then
                SetGrpARModules(True)
                cboBaudRate.Items.Add("300")
                cboBaudRate.Items.Add("600")
                cboBaudRate.Items.Add("1200")
                cboBaudRate.Items.Add("2400")
                cboBaudRate.Items.Add("4800")
                cboBaudRate.Items.Add("9600")
                cboBaudRate.Items.Add("14400")
                cboBaudRate.Items.Add("19200")
                cboBaudRate.Items.Add("28800")
                cboBaudRate.Items.Add("38400")
                cboBaudRate.Items.Add("57600")
                cboBaudRate.Items.Add("115200")

            ElseIf m_sModuleType = "3016" Or m_sModuleType = "3016U" Then
                cboBaudRate.Items.Add("1200")
                cboBaudRate.Items.Add("2400")
                cboBaudRate.Items.Add("4800")
                cboBaudRate.Items.Add("9600")
                cboBaudRate.Items.Add("14400")
                cboBaudRate.Items.Add("19200")
                cboBaudRate.Items.Add("28800")
                cboBaudRate.Items.Add("38400")
                cboBaudRate.Items.Add("57600")
                cboBaudRate.Items.Add("115200")

            Else
                cboBaudRate.Items.Add("1200")
                cboBaudRate.Items.Add("2400")
                cboBaudRate.Items.Add("4800")
                cboBaudRate.Items.Add("9600")
                cboBaudRate.Items.Add("14400")
                cboBaudRate.Items.Add("19200")
                cboBaudRate.Items.Add("28800")
                cboBaudRate.Items.Add("38400")
                cboBaudRate.Items.Add("57600")
                cboBaudRate.Items.Add("115200")
                cboBaudRate.Items.Add("230400")
                If m_sModuleType = "1010" Or m_sModuleType = "1011" Then 'Analog module.
                    cboBaudRate.Items.Add("460800")
                    cboBaudRate.Items.Add("921600")

                    cmdAnaloInfo.Visible = True
                    ' The three analog info buttons are given the same bounds, so they sit on top
                    ' of one another at that spot.
                    cmdAnaloInfo.SetBounds(115, 222, 31, 31)
                    ToolTip1.SetToolTip(cmdAnaloInfo, g_strToopTipMoreInfo)

                    cmdAnaloInfo2.Visible = True
                    cmdAnaloInfo2.SetBounds(115, 222, 31, 31)
                    ToolTip1.SetToolTip(cmdAnaloInfo2, g_strToopTipMoreInfo)
                    cmdAnaloInfo3.Visible = True
                    cmdAnaloInfo3.SetBounds(115, 222, 31, 31)
                    ToolTip1.SetToolTip(cmdAnaloInfo3, g_strToopTipMoreInfo)

                End If
            End If


            If g_isEthernetConnected = True Then
                ' strErrMessage here holds the entry's server IP. It is passed as the second
                ' argument to the connect call, together with the parent node's text, which is the
                ' IP.
                strErrMessage = g_arrCOMModule(g_iModuleIndex).sServerIP

                If g_TcpClient IsNot Nothing Then
                    If g_TcpClient.Connected = True Then
                        g_TcpClient.Close()
                    End If
                End If
                If m_isUdpOpen = True Then
                    g_UdpSendClient.Close()
                End If
                If m_isUdpOpen = True Then
                    g_UdpReceClient.Close()
                End If
                strMsg = ""
                ' g_strClientType was set when the IP node was selected. If it matches neither
                ' value, strMsg stays empty and is treated as a failure.
                If g_strClientType = "TCP_RTU" Then
                    strMsg = ConnectTcpClient(m_SelectedNode.Parent.Text, strErrMessage, False)
                ElseIf g_strClientType = "UDP_RTU" Then
                    strMsg = ConnectUdpClient(m_SelectedNode.Parent.Text, strErrMessage)
                End If

                ' Any result other than "OK" unlocks redraw and enables the toolbar and tree. A
                ' message appears only when m_flgFromSearch is set. Panel setup and the reads
                ' below still run after a failed connect.
                If strMsg = "OK" Then
                Else
                    LockWindowUpdate(0)
                    ToolStrip1.Enabled = True
                    ToolbarSearch.Enabled = True
                    TreeView1.Enabled = True
                    If m_flgFromSearch Then
                        MsgBox(lblMessage.Text & Space(6), vbExclamation, "Utility")
                    End If
                End If
            ElseIf g_isEthernetConnected = False Then
                If g_iCOMPort > 0 And g_iCOMPort < 1000 Then
                    ' The same reuse rule applies as in the monitor-all branch. The same port is
                    ' reconfigured or reopened with this module's baud rate and settings, and a
                    ' new port is closed and opened fresh. Only the new-port failure shows a
                    ' message box.
                    If m_iPreCOMPort = g_iCOMPort Then
                        If SerialPort1.IsOpen = True Then
                            SetSerialPort(m_iBaudRate, Mid(m_sSettings, 1, 1), Mid(m_sSettings, 3, 1), Mid(m_sSettings, 5, 1))
                        ElseIf SerialPort1.IsOpen = False Then
                            iCount = Open_Comm(m_iBaudRate, Mid(m_sSettings, 1, 1), Mid(m_sSettings, 3, 1), Mid(m_sSettings, 5, 1), picModule, True)
                            If iCount <> 0 Then 'Can't open the COM port
                                If g_iErrNumber = 57 Then RemoveModuleNodes(m_SelectedNode)
                                ToolbarSearch.Enabled = False
                                MenuItemSearch.Enabled = False
                                m_iPreCOMPort = g_iCOMPort
                                GoTo OjbactPerminadEnd
                            End If
                        End If
                    Else
                        If SerialPort1.IsOpen = True Then
                            SerialPort1.Close()
                        End If

                        iCount = Open_Comm(m_iBaudRate, Mid(m_sSettings, 1, 1), Mid(m_sSettings, 3, 1), Mid(m_sSettings, 5, 1), picModule, False)
                        If iCount <> 0 Then 'Can't open the COM port
                            If g_iErrNumber = 57 Then RemoveModuleNodes(m_SelectedNode)
                            ToolbarSearch.Enabled = False
                            MenuItemSearch.Enabled = False

                            m_iPreCOMPort = g_iCOMPort
                            LockWindowUpdate(0)
                            MsgBox(lblMessage.Text & Space(6), vbExclamation, "Utility")
                            GoTo OjbactPerminadEnd
                        End If
                    End If
                End If
            End If


            ' The current port is remembered so that the next selection can tell whether it may
            ' reuse the open serial port.
            m_iPreCOMPort = g_iCOMPort

            g_flgCmdPressing = False

            ToolbarSearch.Enabled = False
            MenuItemSearch.Enabled = False

            ' Node text is either "(*)" followed by the model or "(n)" followed by the model. For
            ' "(*)1188", Mid from position 4 gives "1188" and edit mode is on. For "(3)2401U", ")"
            ' is found at 3 and Mid from 4 gives "2401U", with edit mode off.
            If Mid(m_SelectedNode.Text, 2, 1) = "*" Then
                strWho = Mid(m_SelectedNode.Text, 4, Len(m_SelectedNode.Text) - 3)
                m_flgUpdate = True
            Else
                iFind = InStr(m_SelectedNode.Text, ")")
                strWho = Mid(m_SelectedNode.Text, iFind + 1, Len(m_SelectedNode.Text) - iFind)
                m_flgUpdate = False
            End If


            ' Every panel and tab is hidden first. The model checks below then show only the pages
            ' that the model uses, at fixed tab positions.
            SetPanelsVisibleFalse()

            HideTabPage(SSTabModule, TabMapping)
            HideTabPage(SSTabModule, TabCFS)
            HideTabPage(SSTabModule, TabPODO)
            HideTabPage(SSTabModule, TabAQType)
            HideTabPage(SSTabModule, TabIDCode)
            HideTabPage(SSTabModule, TabCFSAudio)
            HideTabPage(SSTabModule, TabPOAO)
            HideTabPage(SSTabModule, TabDongle)
            HideTabPage(SSTabModule, TabTimeSwitch)
            HideTabPage(SSTabModule, TabController)
            HideTabPage(SSTabModule, TabRFSettings)

            ' Controller models are matched by ")" followed by the code anywhere in the text, or
            ' by ")" followed by whatever Model1188Label holds.
            If (InStr(m_SelectedNode.Text, ")1188") > 0) Or
                (InStr(m_SelectedNode.Text, ")1189") > 0) Or
                (InStr(m_SelectedNode.Text, ")2188") > 0) Or
                (InStr(m_SelectedNode.Text, ")2189") > 0) Or
                (InStr(m_SelectedNode.Text, ")5188") > 0) Or
                (InStr(m_SelectedNode.Text, ")5189") > 0) Or
                (InStr(m_SelectedNode.Text, ")5190") > 0) Or
                (InStr(m_SelectedNode.Text, ")5191") > 0) Or
                (InStr(m_SelectedNode.Text, ")5288") > 0) Or
                (InStr(m_SelectedNode.Text, ")5289") > 0) Or
                (InStr(m_SelectedNode.Text, ")5290") > 0) Or
                (InStr(m_SelectedNode.Text, ")6188") > 0) Or
                (InStr(m_SelectedNode.Text, ")6189") > 0) Or
                (InStr(m_SelectedNode.Text, ")" & Model1188Label.Text) > 0) Then
                ShowTabPage(SSTabModule, TabController, 0)

                m_flgQueryDIDO = True
                m_flgControllerRTCTextChanged = False
                m_i1188FocusOnWho = 0

                cmdControllerRestoreRTC.Enabled = False
                cmdControllerUpdateRTC.Enabled = False
                cmdDBController.Enabled = True
                SetPanelsVisibleTrue(grpARController)
                SetPanelsVisibleTrue(GridControllerCOM)

                ' The group caption takes the last four characters of the node text. "(2)5288"
                ' gives " 5288 Modbus ".
                grpARController.Text = " " & Microsoft.VisualBasic.Right(m_SelectedNode.Text, 4) & " Modbus "

                ' For 5288 to 5290 the WiFi button is shown and the DB button moves right to make
                ' room. The WiFi button is enabled only over TCP, or on a serial link in edit
                ' mode; otherwise it is shown disabled.
                If InStr(m_SelectedNode.Text, ")5288") > 0 Or InStr(m_SelectedNode.Text, ")5289") > 0 Or
                       InStr(m_SelectedNode.Text, ")5290") > 0 Then
                    If g_isEthernetConnected Then
                        If g_strClientType = "TCP_RTU" Then
                            cmdDBController.SetBounds(145, 225, 31, 31)
                            cmdWiFiSettings.SetBounds(85, 225, 31, 31)
                            ToolTip1.SetToolTip(cmdWiFiSettings, LoadLangString("0511"))
                            cmdWiFiSettings.Enabled = True
                            cmdWiFiSettings.Visible = True
                        Else
                            cmdDBController.SetBounds(145, 225, 31, 31)
                            cmdWiFiSettings.SetBounds(85, 225, 31, 31)
                            ToolTip1.SetToolTip(cmdWiFiSettings, LoadLangString("0511"))
                            cmdWiFiSettings.Enabled = False
                            cmdWiFiSettings.Visible = True
                        End If


                    Else
                        If m_flgUpdate = True Then
                            cmdDBController.SetBounds(145, 225, 31, 31)
                            cmdWiFiSettings.SetBounds(85, 225, 31, 31)
                            ToolTip1.SetToolTip(cmdWiFiSettings, LoadLangString("0511"))
                            cmdWiFiSettings.Enabled = True
                            cmdWiFiSettings.Visible = True
                        Else
                            cmdDBController.SetBounds(145, 225, 31, 31)
                            cmdWiFiSettings.SetBounds(85, 225, 31, 31)
                            ToolTip1.SetToolTip(cmdWiFiSettings, LoadLangString("0511"))
                            cmdWiFiSettings.Enabled = False
                            cmdWiFiSettings.Visible = True
                        End If

                    End If
                Else
                    ' Other controller models show no WiFi button, and the DB button takes its
                    ' left position.
                    cmdDBController.SetBounds(115, 225, 31, 31)
                    cmdWiFiSettings.Visible = False
                End If
            ElseIf InStr(m_SelectedNode.Text, ")3030") > 0 Then
                ShowTabPage(SSTabModule, TabCFSAudio, 0)
                ShowTabPage(SSTabModule, TabPOAO, 1)
                SetPanelsVisibleTrue(grpARModules)
                SetPanelsVisibleTrue(grpAudio)


                m_flgQueryDIDO = True
                ' The audio edit controls follow edit mode, so a node without "*" is read-only.
                cboPlayModeCFS.Enabled = m_flgUpdate
                txtSectionCFS.Enabled = m_flgUpdate
                txtTimeoutAudio.Enabled = m_flgUpdate
                cmdUpdateCFSAudio.Enabled = m_flgUpdate
                cboPlayModePOAO.Enabled = m_flgUpdate
                txtSectionPOAO.Enabled = m_flgUpdate
                cmdUpdatePOAO.Enabled = m_flgUpdate
                cmdAudioSettings.Enabled = m_flgUpdate
                grpARModules.Visible = True
                grpTimeSwitch.Visible = False
                cboProtocol.Items.Clear()
                cboProtocol.Items.Add("Modbus-RTU")
                cboProtocol.Items.Add("Modbus-ASCII")
            ElseIf InStr(m_SelectedNode.Text, ")3450") > 0 Then
                ShowTabPage(SSTabModule, TabRFSettings, 0)
                SetPanelsVisibleTrue(grpARModules)
                m_flgQueryDIDO = True
            ElseIf InStr(m_SelectedNode.Text, ")4848") > 0 Then
                ShowTabPage(SSTabModule, TabTimeSwitch, 0)
                m_flgQueryDIDO = True
                m_flgRTCTextChanged = False
                m_iFocusOnWho = 0
                cmdRestoreRTC.Enabled = False
                cmdUpdateRTC.Enabled = False
                cmdWTimer.Enabled = True
                SetPanelsVisibleTrue(grpTimeSwitch)
            Else
                ' strWho must be a known model for the general-module layout. Otherwise "not
                ' supported" is shown and the rest of the setup and reads is skipped through the
                ' common exit.
                If IsModuleTypeFounded(strWho) = False Then

                    ReArrangePictureBox(picNone)
                    lblMessage.Text = "Utility does not support the selected module."
                    Status4.Image = Image16.Images(1)
                    Status4.Text = ""
                    GoTo OjbactPerminadEnd
                End If
                m_flgQueryDIDO = True

                ' The channel counts from the module record drive which groups and LED buttons are
                ' shown. The DO, AI and AO counts are also kept in form fields for other methods.
                iDICh = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(f_iModInfoIndex).iDICh
                iDOCh = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(f_iModInfoIndex).iDOCh
                iAICh = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(f_iModInfoIndex).iAICh
                iAOCh = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(f_iModInfoIndex).iAOCh
                m_iDO = iDOCh
                m_iAI = iAICh
                m_iAO = iAOCh


                SetPanelsVisibleTrue(grpARModules)
                If iDICh > 0 Then SetPanelsVisibleTrue(grpDI)

                grpAI.Visible = IIf(iAICh > 0, True, False)
                grpAO.Visible = IIf(iAOCh > 0, True, False)

                cboProtocol.Items.Clear()
                cboProtocol.Items.Add("Modbus-RTU")
                cboProtocol.Items.Add("Modbus-ASCII")

                ' In edit mode only model 2401U gets the dongle tab and a third protocol option.
                ' Outside edit mode the mapping tab is shown instead.
                If m_flgUpdate Then
                    If m_sModuleType = "2401U" Then
                        ShowTabPage(SSTabModule, TabDongle, 0)
                        cboProtocol.Items.Add("Modbus-Free")
                    End If
                Else
                    ShowTabPage(SSTabModule, TabMapping, 0)
                End If

                If m_sModuleType <> "2401U" Then
                    ShowTabPage(SSTabModule, TabCFS, 1)
                End If


                ' Modules without DO hide every fail-safe button. Model 1011 still gets the
                ' power-on and output-type tabs, with its power-on DO buttons hidden; other no-DO
                ' modules drop the power-on tab.
                If iDOCh = 0 Then
                    If m_sModuleType = "1011" Then
                        ShowTabPage(SSTabModule, TabPODO, 2)
                        ShowTabPage(SSTabModule, TabAQType, 3)
                        For iCount = 0 To 11
                            cmdPowerOnDO(iCount).Visible = False
                        Next iCount
                    Else
                        HideTabPage(SSTabModule, TabPODO)
                    End If

                    For iCount = 0 To 11
                        cmdCommFailSafe(iCount).Visible = False
                    Next iCount
                Else 'DO > 0, must have CFS
                    SetPanelsVisibleTrue(grpDO)
                    ShowTabPage(SSTabModule, TabPODO, 2)

                End If

                If m_sModuleType = "3016" Or m_sModuleType = "3016U" Then
                    ShowTabPage(SSTabModule, TabIDCode, 3)
                    txtIDCode1.ReadOnly = True

                    ' The control mode tab and the more-info buttons appear only when
                    ' g_sGartatiaKey holds that exact text. In that case the RF buttons and labels
                    ' move 20 px left, from 439 to 419, to make room for the more-info buttons at
                    ' 459.
                    If g_sGartatiaKey = "GartatiaKey" Then
                        ShowTabPage(SSTabRFValue, TabControlMode, 3)

                        cmdRFSettings1.SetBounds(419, 45, 31, 31)
                        SetPos(lblRFSettings11, 416, 13, 8)
                        SetPos(lblRFSettings12, 416, 26, 8)
                        cmdRFSettings2.SetBounds(419, 45, 31, 31)
                        SetPos(lblRFSettings21, 416, 13, 8)
                        SetPos(lblRFSettings22, 416, 26, 8)
                        cmdRFSettings3.SetBounds(419, 45, 31, 31)
                        SetPos(lblRFSettings31, 416, 13, 8)
                        SetPos(lblRFSettings32, 416, 26, 8)
                        cmdRFSettings5.SetBounds(419, 45, 31, 31)
                        SetPos(lblRFSettings51, 416, 13, 8)
                        SetPos(lblRFSettings52, 416, 26, 8)
                        btnRFMoreInfo1.SetBounds(459, 45, 31, 31)
                        btnRFMoreInfo1.Visible = True
                        btnRFMoreInfo2.SetBounds(459, 45, 31, 31)
                        btnRFMoreInfo2.Visible = True
                        btnRFMoreInfo3.SetBounds(459, 45, 31, 31)
                        btnRFMoreInfo3.Visible = True
                        btnRFMoreInfo5.SetBounds(459, 45, 31, 31)
                        btnRFMoreInfo5.Visible = True
                        cmdRestoreIDCode.Visible = True
                        ' The ID code can be written only in edit mode; otherwise txtIDCode3 is
                        ' read-only and the update button is hidden.
                        If m_flgUpdate = True Then
                            cmdUpdateIDCode.Visible = True
                            txtIDCode3.ReadOnly = False
                        Else
                            cmdUpdateIDCode.Visible = False
                            txtIDCode3.ReadOnly = True
                        End If

                    Else
                        HideTabPage(SSTabRFValue, TabControlMode)

                        cmdRFSettings1.SetBounds(439, 45, 31, 31)
                        SetPos(lblRFSettings11, 436, 13, 8)
                        SetPos(lblRFSettings12, 436, 26, 8)
                        cmdRFSettings2.SetBounds(439, 45, 31, 31)
                        SetPos(lblRFSettings21, 436, 13, 8)
                        SetPos(lblRFSettings22, 436, 26, 8)
                        cmdRFSettings3.SetBounds(439, 45, 31, 31)
                        SetPos(lblRFSettings31, 436, 13, 8)
                        SetPos(lblRFSettings32, 436, 26, 8)
                        cmdRFSettings5.SetBounds(439, 45, 31, 31)
                        SetPos(lblRFSettings51, 436, 13, 8)
                        SetPos(lblRFSettings52, 436, 26, 8)
                        btnRFMoreInfo1.Visible = False
                        btnRFMoreInfo2.Visible = False
                        btnRFMoreInfo3.Visible = False
                        btnRFMoreInfo5.Visible = False
                        cmdRestoreIDCode.Visible = False
                        cmdUpdateIDCode.Visible = False
                        txtIDCode3.ReadOnly = True
                    End If

                End If
                '------------------------------------------------------------
                'For AI Burnout signal processing.
                If m_sModuleType = "1010" Then
                    ' Model 1010 shows both analog output fields and AI7. Its fields sit 30 px
                    ' lower than on model 1011, at 92 and 121 against 62 and 91, and model 1011
                    ' hides AI7 but shows the burnout signal group.
                    TabPODO.Text = "Power On Digital / Analog Output"
                    lblAQ0CFS.Visible = True
                    txtAQ0CFS.Visible = True
                    txtAQ0CFS.Enabled = m_flgUpdate
                    lblAQ1CFS.Visible = True
                    txtAQ1CFS.Visible = True
                    txtAQ1CFS.Enabled = m_flgUpdate
                    lblAQ0CFS.Location = New Point(71, 92)
                    lblAQ1CFS.Location = New Point(71, 121)
                    txtAQ0CFS.Location = New Point(110, 89)
                    txtAQ1CFS.Location = New Point(110, 118)

                    lblAQ0POAO.Visible = True
                    txtAQ0POAO.Visible = True
                    txtAQ0POAO.Enabled = m_flgUpdate
                    lblAQ1POAO.Visible = True
                    txtAQ1POAO.Visible = True
                    txtAQ1POAO.Enabled = m_flgUpdate
                    lblAQ0POAO.Location = New Point(71, 92)
                    lblAQ1POAO.Location = New Point(71, 121)
                    txtAQ0POAO.Location = New Point(110, 89)
                    txtAQ1POAO.Location = New Point(110, 118)

                    lblAI7.Visible = True
                    txtAI7.Visible = True
                ElseIf m_sModuleType = "1011" Then
                    TabPODO.Text = "Power On Digital / Analog Output"
                    lblAQ0CFS.Visible = True
                    txtAQ0CFS.Visible = True
                    txtAQ0CFS.Enabled = m_flgUpdate
                    lblAQ1CFS.Visible = True
                    txtAQ1CFS.Visible = True
                    txtAQ1CFS.Enabled = m_flgUpdate
                    lblAQ0CFS.Location = New Point(71, 62)
                    lblAQ1CFS.Location = New Point(71, 91)
                    txtAQ0CFS.Location = New Point(110, 59)
                    txtAQ1CFS.Location = New Point(110, 88)

                    lblAQ0POAO.Visible = True
                    txtAQ0POAO.Visible = True
                    txtAQ0POAO.Enabled = m_flgUpdate
                    lblAQ1POAO.Visible = True
                    txtAQ1POAO.Visible = True
                    txtAQ1POAO.Enabled = m_flgUpdate
                    lblAQ0POAO.Location = New Point(71, 62)
                    lblAQ1POAO.Location = New Point(71, 91)
                    txtAQ0POAO.Location = New Point(110, 59)
                    txtAQ1POAO.Location = New Point(110, 88)

                    lblAI7.Visible = False
                    txtAI7.Visible = False

                    grpAI_BurnOutSignal.Visible = True
                    cboAQType0.Enabled = m_flgUpdate
                    cboAQType1.Enabled = m_flgUpdate
                Else
                    ' All other models use the localized caption and hide the analog output fields
                    ' on both the fail-safe and power-on tabs.
                    TabPODO.Text = LoadLangString("1052")
                    lblAQ0CFS.Visible = False
                    txtAQ0CFS.Visible = False
                    lblAQ1CFS.Visible = False
                    txtAQ1CFS.Visible = False
                    lblAQ0POAO.Visible = False
                    txtAQ0POAO.Visible = False
                    lblAQ1POAO.Visible = False
                    txtAQ1POAO.Visible = False
                End If

                ' Every update button follows edit mode, whether or not its tab is visible for
                ' this model.
                txtTimeoutCFS.Enabled = m_flgUpdate
                cmdUpdateCFS.Enabled = m_flgUpdate
                cmdUpdatePODO.Enabled = m_flgUpdate
                cmdUpdateAQType.Enabled = m_flgUpdate
                cmdUpdateIDCode.Enabled = m_flgUpdate

                'Initialize LED
                For iCount = 0 To iDOCh - 1
                    cmdDO(iCount).Image = Image16.Images(5)
                    cmdDO(iCount).Visible = True
                Next iCount
                For iCount = iDOCh To 11
                    cmdDO(iCount).Visible = False
                Next iCount

                ' The group height has two sizes. Up to 8 channels use the short height, and more
                ' use the taller one; the DI group follows the same rule below.
                If iDOCh <= 8 Then
                    grpDO.Height = m_iFraDI8Height
                Else
                    grpDO.Height = m_iFraDI12Height
                End If

                For iCount = 0 To iDICh - 1
                    cmdDI(iCount).Image = Image16.Images(5)
                    cmdDI(iCount).Visible = True
                Next iCount

                ' DI has 16 LED slots, 0 to 15, against 12 for DO.
                For iCount = iDICh To 15
                    cmdDI(iCount).Visible = False
                Next iCount
                If iDICh <= 8 Then
                    grpDI.Height = m_iFraDI8Height
                Else
                    grpDI.Height = m_iFraDI12Height
                End If


                ' The groups are stacked 2 px apart. Without DO, DI takes the DO group's top so
                ' that no gap is left; the burnout group is moved only in this case.
                If iDOCh = 0 Then
                    grpDI.Top = grpDO.Top
                    grpAO.Top = grpDI.Top + grpDI.Height + 2
                    grpAI.Top = grpAO.Top + grpAO.Height + 2
                    grpAI_BurnOutSignal.Top = grpAI.Top + grpAI.Height + 2
                Else
                    grpDI.Top = grpDO.Top + grpDO.Height + 2
                    grpAO.Top = grpDI.Top + grpDI.Height + 2
                    grpAI.Top = grpAO.Top + grpAO.Height + 2
                End If

                ' The RF tab is placed 6 px below the DI group, and its three buttons follow edit
                ' mode.
                If strWho = "3016" Or m_sModuleType = "3016U" Then 'Enable RF setting.
                    SetPanelsVisibleTrue(SSTabRFValue)
                    SSTabRFValue.Top = grpDI.Top + grpDI.Height + 6
                    cmdRFSettings1.Enabled = m_flgUpdate
                    cmdRFSettings2.Enabled = m_flgUpdate
                    cmdRFSettings3.Enabled = m_flgUpdate
                End If

            End If

            ReArrangePictureBox(picModule)

            ' The status bar shows the link type and server IP for Ethernet, or protocol, baud
            ' rate and settings for serial. The station number is shown in both cases.
            If g_isEthernetConnected = True Then
                Status1.Text = g_strConnectType
                Status3.Text = "IP : " & g_arrCOMModule(g_iModuleIndex).sServerIP

            ElseIf g_isEthernetConnected = False Then
                Status1.Text = m_sProtocol
                Status3.Text = g_strSettings & " " & m_iBaudRate & "," & m_sSettings
            End If
            Status2.Text = g_strStation & " " & m_iStation

            ' Querying was stopped at the top for serial nodes; it is allowed again now that the
            ' link and panels are ready.
            g_flgStopQuerying = False


            'RTC Time Switch module
            If InStr(m_SelectedNode.Text, ")4848") > 0 Then
                'Get Information from RTC Time Switch.
                ReadModuleCommParametersTS(m_SelectedNode.Text)
            ElseIf InStr(m_SelectedNode.Text, ")1188") > 0 Or
                (InStr(m_SelectedNode.Text, ")1189") > 0) Or
                (InStr(m_SelectedNode.Text, ")2188") > 0) Or
                (InStr(m_SelectedNode.Text, ")2189") > 0) Or
                (InStr(m_SelectedNode.Text, ")5188") > 0) Or
                (InStr(m_SelectedNode.Text, ")5189") > 0) Or
                (InStr(m_SelectedNode.Text, ")5190") > 0) Or
                (InStr(m_SelectedNode.Text, ")5191") > 0) Or
                (InStr(m_SelectedNode.Text, ")5288") > 0) Or
                (InStr(m_SelectedNode.Text, ")5289") > 0) Or
                (InStr(m_SelectedNode.Text, ")5290") > 0) Or
                (InStr(m_SelectedNode.Text, ")6188") > 0) Or
                (InStr(m_SelectedNode.Text, ")6189") > 0) Or
                (InStr(m_SelectedNode.Text, ")" & Model1188Label.Text) > 0) Then
                ReadModuleCommParameters1188(m_SelectedNode.Text)
                ' Port 99, the PC root value, fills the controller clock from the PC's current
                ' time. Single digits are padded: 7 becomes "07".
                If g_iCOMPort = 99 Then 'Open RTC on PC.
                    cboControllerRTCYear.Text = Now.Year
                    cboControllerRTCMonth.Text = Now.Month
                    cboControllerRTCDay.Text = Now.Day
                    iH = Now.Hour
                    iM = Now.Minute
                    [iS] = Now.Second
                    iH = IIf(Len(iH) = 1, "0" & iH, iH)
                    iM = IIf(Len(iM) = 1, "0" & iM, iM)
                    [iS] = IIf(Len([iS]) = 1, "0" & [iS], [iS])
                    txtControllerRTCHour.Text = iH
                    txtControllerRTCMin.Text = iM
                    txtControllerRTCSec.Text = [iS]
                    '---------------------------------------------------------
                    'Fill Link Settings frame.
                    With GridControllerCOM
                        ' For port 99 the link grid gets three default rows, COM0 to COM2, each
                        ' shown as Master, RTU, station 1, 9600, None, 8, 1.
                        .RowCount = 3
                        For iCount = 0 To 2
                            .Rows(iCount).Cells(0).Value = "COM" & iCount
                            .Rows(iCount).Cells(1).Value = "Master"
                            .Rows(iCount).Cells(2).Value = "RTU"
                            .Rows(iCount).Cells(3).Value = "1"
                            .Rows(iCount).Cells(4).Value = "9600"
                            .Rows(iCount).Cells(5).Value = "None"
                            .Rows(iCount).Cells(6).Value = "8"
                            .Rows(iCount).Cells(7).Value = "1"
                            .Rows(iCount).Cells(8).Value = "--"
                            .Rows(iCount).Cells(9).Value = "--"
                            .Rows(iCount).Cells(10).Value = "--"
                            .Rows(iCount).Cells(11).Value = "--"
                        Next iCount
                    End With
                End If

            Else
                ' General modules wait 100 ms before their parameters are read.
                Thread.Sleep(100)
                ReadModuleCommParameters(m_SelectedNode.Text)
                If m_sModuleType = "2401U" Then
                    txtDec.Enabled = False
                    cmdUp.Enabled = False
                    cmdDown.Enabled = False
                End If
            End If

            m_iPreBaudRate = m_iBaudRate
            ' g_strErrMessage was reset to "OK" at the start, so any other value here comes from
            ' this selection's connect or reads. Port 99 is shown as idle; every other port shows
            ' "Polling".
            If g_strErrMessage = "OK" Then
                If g_iCOMPort = 99 Then
                    Status4.Text = ""
                    Status4.Image = Image16.Images(1)
                Else
                    Status4.Text = "Polling"
                    Status4.Image = Image16.Images(0)
                End If
            ElseIf g_strErrMessage <> "OK" Or g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                Status4.Text = "Disconnected"
                Status4.Image = Image16.Images(2)
                ' Controller and audio models keep their displays as they are. Only general
                ' modules have their DI and DO values and fail-safe and power-on LEDs cleared
                ' below.
                If (InStr(m_SelectedNode.Text, ")3030") > 0) Then
                ElseIf (InStr(m_SelectedNode.Text, ")1188") > 0) Or
                    (InStr(m_SelectedNode.Text, ")1189") > 0) Then
                ElseIf (InStr(m_SelectedNode.Text, ")2188") > 0) Or
                    (InStr(m_SelectedNode.Text, ")2189") > 0) Then
                ElseIf (InStr(m_SelectedNode.Text, ")5188") > 0) Or
                    (InStr(m_SelectedNode.Text, ")5189") > 0) Or
                     (InStr(m_SelectedNode.Text, ")5190") > 0) Or
                     (InStr(m_SelectedNode.Text, ")5191") > 0) Then
                ElseIf (InStr(m_SelectedNode.Text, ")5288") > 0) Or
                       (InStr(m_SelectedNode.Text, ")5289") > 0) Or
                     (InStr(m_SelectedNode.Text, ")5290") > 0) Then
                ElseIf (InStr(m_SelectedNode.Text, ")6188") > 0) Or
                    (InStr(m_SelectedNode.Text, ")6189") > 0) Then
                ElseIf (InStr(m_SelectedNode.Text, ")" & Model1188Label.Text) > 0) Then
                Else
                    'Clear txtValue for each channel. 
                    '----------------------------------
                    If iDICh > 0 Then
                        txtDI.Text = ""
                    End If

                    If iDOCh > 0 Then
                        txtDO.Text = ""
                        txtTimeoutCFS.Text = ""
                        For iCount = 0 To iDOCh - 1
                            cmdCommFailSafe(iCount).Image = Image16.Images(5)
                            cmdPowerOnDO(iCount).Image = Image16.Images(5)
                        Next iCount
                    End If
                End If
            End If

            'Tab Audio
            If InStr(m_SelectedNode.Text, ")3030") > 0 Then
                ' A timer is restarted only when polling-all is not running, so the two kinds of
                ' polling do not overlap.
                ReadCFSAudio(False)
                ReadPOAP(False)
                DisplayAudio()
                If g_isPollingAllProcessing = False Then TimerSearchAudio.Enabled = True
                grpARModules.Text = " " & m_sCaption & " Modbus "

            ElseIf (InStr(m_SelectedNode.Text, ")1188") > 0) Or
                (InStr(m_SelectedNode.Text, ")1189") > 0) Or
                (InStr(m_SelectedNode.Text, ")2188") > 0) Or
                (InStr(m_SelectedNode.Text, ")2189") > 0) Or
                (InStr(m_SelectedNode.Text, ")5188") > 0) Or
                (InStr(m_SelectedNode.Text, ")5189") > 0) Or
                (InStr(m_SelectedNode.Text, ")5190") > 0) Or
                (InStr(m_SelectedNode.Text, ")5191") > 0) Or
                (InStr(m_SelectedNode.Text, ")5288") > 0) Or
                (InStr(m_SelectedNode.Text, ")5289") > 0) Or
                (InStr(m_SelectedNode.Text, ")5290") > 0) Or
                (InStr(m_SelectedNode.Text, ")6188") > 0) Or
                (InStr(m_SelectedNode.Text, ")6189") > 0) Or
                (InStr(m_SelectedNode.Text, ")" & Model1188Label.Text) > 0) Then
                ' The controller display and timer require a positive port. This holds for serial
                ' ports and for 1000 on Ethernet.
                If g_iCOMPort > 0 Then
                    DisplayController()
                    If g_isPollingAllProcessing = False Then TimerSearch1188.Enabled = True
                End If
                grpARModules.Text = " " & m_sCaption & " Modbus "
            ElseIf InStr(m_SelectedNode.Text, ")4848") > 0 Then
                DisplayWTimer()
                If g_isPollingAllProcessing = False Then TimerSearchWTimer.Enabled = True
                grpARModules.Text = " " & m_sCaption & " Modbus "
            Else
                ' General modules read fail-safe settings first, then RF data for 3016 or 3016U,
                ' or RF settings for 3450. Power-on outputs are read when there is DO or the model
                ' is 1011, and output types when there is AO or the model is 1010 or 1011.
                DisplayDIDO()

                ReadCFS(False)
                If m_sModuleType = "3016" Or m_sModuleType = "3016U" Then
                    ReadRFSwitch(False, False)
                    ReadRFControlMode(False, False)
                    ReadIDCode(False, False)
                    ReadRFButtonControl(False, False)
                ElseIf m_sModuleType = "3450" Then
                    ReadRFSettings(False)
                End If

                If iDOCh > 0 Or m_sModuleType = "1011" Then
                    ReadPODO(False)
                End If

                If iAOCh > 0 Or m_sModuleType = "1010" Or m_sModuleType = "1011" Then
                    ReadAQType(False)
                End If
                If g_isPollingAllProcessing = False Then TimerSearch.Enabled = True

                grpARModules.Text = " " & m_sCaption & " Modbus "
            End If ' End For TimerSearch.
        End If 'End double click on children. 

' This is the common exit for completed module setups and for every failed port open. It releases
' the redraw lock, restores the cursor and clears the busy flag.
OjbactPerminadEnd:

        LockWindowUpdate(0)

        Me.Cursor = Cursors.Default

        ' Clearing the flag lets the next tree selection through the busy guard at the top.
        g_isTreeProcessing = False 'False

    End Sub

#End Region

End Class
