' Handles the main MDI window's resize, its menu and toolbar commands, a text report of module
' settings, and starting or cancelling module searches over serial or Ethernet. Most menu items
' forward to a toolbar handler, so menu and toolbar share one code path. The report walks the tree
' under the first root node. For each COM port listed there it opens the port and reads each
' module child through Modbus calls, writing one line at a time through AppendReport. Search is a
' toggle on g_isInSearching: a click starts a search when none is running and cancels the running
' one otherwise. Shared globals such as the serial port, the TCP and UDP clients and the polling
' limit are changed here and put back afterwards.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.DateAndTime
Imports System.Data.SqlClient
Imports System.Math
Imports System.Text
Imports System.Management
Imports System.Reflection
Partial Public Class frmMainMDI
    Inherits System.Windows.Forms.Form
    Private Sub frmMainMDI_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Resizing before loading finishes is ignored, because frmTree and g_frmActiveForm may not
        ' be ready yet.
        If m_flgLoaded = False Then Exit Sub
        ' The tree fills the client height left after the menu, tool and status strips, less a
        ' 4-pixel margin. Its TreeView is 8 pixels shorter so it stays inside it.
        frmTree.Height = ClientSize.Height - MenuStrip1.Height - ToolStrip1.Height - StatusStrip1.Height - 4
        frmTree.TreeView1.Height = frmTree.Height - 8
        ' The active child form sits to the right of the tree, at x = g_iFrmTreeWidth. It takes
        ' the remaining width less 4 pixels and the same height as the tree.
        g_frmActiveForm.Location = New System.Drawing.Point(g_iFrmTreeWidth, 0)
        g_frmActiveForm.Height = frmTree.Height
        g_frmActiveForm.Width = ClientSize.Width - g_iFrmTreeWidth - 4
    End Sub
    Private Sub MenuItemSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemSave.Click
        Call ToolbarSave_Click(sender, e)
    End Sub
    Private Sub MenuItemExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemExit.Click
        If MsgBox(LoadLangString("0900") & Space(6), vbQuestion + vbYesNo, "Fabrikam") = MsgBoxResult.No Then
            Exit Sub
        End If
        ' These flags tell any running polling or search loop to stop before connections close.
        ' The timer is disabled so no tick runs against a closed port.
        g_flgPollingAll = False
        g_flgEnd = True
        g_isInSearching = False
        TimerDisplay.Enabled = False
        ' Cleanup goes on even if a close fails, because End follows and ends the process at once
        ' without further form events.
        On Error Resume Next
        If g_TcpClient IsNot Nothing Then
            If g_TcpClient.Connected = True Then g_TcpClient.Close()
        End If
        If g_isUdpOpen = True Then
            g_UdpSendClient.Close()
            g_UdpReceClient.Close()
        End If
        If SerialPort1.IsOpen() = True Then
            SerialPort1.Close()
        End If
        End
    End Sub
    Private Sub MenuItemSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemSearch.Click
        Call ToolbarSearch_Click(sender, e)
    End Sub
    Private Sub MenuItemSearchStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemSearchStop.Click
        ' Stop uses the same handler as Search. The Search routines take their cancel branch
        ' whenever g_isInSearching is already True.
        Call ToolbarSearch_Click(sender, e)
    End Sub
    Private Sub MenuItemRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemRefresh.Click
        Call ToolbarRefresh_Click(sender, e)
    End Sub
    Private Sub MenuItemContents_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemContents.Click
        Call ToolbarContents_Click(sender, e)
    End Sub
    Private Sub MenuItemContents_CHT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemContents_CHT.Click
        Try
            ' The help file is opened through the shell's file association from the application
            ' folder. If it is missing or cannot open, a message naming the file is shown.
            System.Diagnostics.Process.Start(Application.StartupPath & "\Help_CHT.chm")
        Catch ex As Exception
            MsgBox(LoadLangString("9002") & " Help_CHT.chm" & Space(6), vbExclamation, "Fabrikam")
        End Try
    End Sub
    Private Sub MenuItemHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemHelp.Click
    End Sub
    Private Sub MenuItemAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemAbout.Click
        Call ToolbarAbout_Click(sender, e)
    End Sub
    Private Sub ToolbarSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolbarSave.Click
        Dim sBuffer As String
        Dim sLine As String
        Dim sCOMBuf As String
        Dim sChar As String
        Dim sProtocol As String
        Dim sResponse As String
        Dim sSettings As String
        Dim sPreSettings As String
        Dim iBaudRate As Integer
        Dim iPreBaudRate As Integer
        Dim iModuleAddr As Integer
        Dim I As Integer
        Dim J As Integer
        Dim K As Integer
        Dim L As Integer
        Dim iTemp As Integer
        Dim iTimeout As Integer
        Dim uModule As TreeNode
        Dim udtModuleInfo As TreeNode
        Dim udtChild As TreeNode
        Dim sModType As String
        Dim iPreCOMPort As Integer
        Dim sRtnMsg As String
        Dim iCOMIdx As Integer
        ' Cancelling the dialog leaves before any global state or port is touched.
        With SaveFileDialog1
            .Title = LoadLangString("9015")
            .AddExtension = True
            .Filter = "Automation files (*.txt)|*.txt"
            .CreatePrompt = False
            .OverwritePrompt = True
            If .ShowDialog() = DialogResult.Cancel Then
                Exit Sub
            End If
        End With
        ' From here on, a failed read skips only that statement and the report continues
        ' without an error message. A failed write stops the report with a message.
        On Error Resume Next
        sPreSettings = ""
        sResponse = ""
        g_iSignalFrom = 2
        ' The current COM port is saved so that the SaveFailed block can reopen it once the report
        ' has switched ports.
        iPreCOMPort = g_iCOMPort
        uModule = frmTree.TreeView1.Nodes(0)
        sBuffer = uModule.Text & vbCrLf
        ' The first write passes append False, so it creates or overwrites the file. Every later
        ' write appends.
        If AppendReport(SaveFileDialog1.FileName, sBuffer, False) = False Then GoTo SaveFailed
        Me.Cursor = Cursors.WaitCursor
        For I = 0 To uModule.Nodes.Count - 1
            udtModuleInfo = uModule.Nodes(I)
            sModType = udtModuleInfo.Text
            ' The port number is the node text after its first three characters. For example,
            ' "COM3" gives J = 3, which selects the g_arrCOMModule entry and the port name.
            J = VB.Right(sModType, Len(sModType) - 3)
            sBuffer = Space(3) & udtModuleInfo.Text & vbCrLf
            If AppendReport(SaveFileDialog1.FileName, sBuffer, True) = False Then GoTo SaveFailed
            ' A port node with no module children gets only its header line, and no port is opened
            ' for it.
            If udtModuleInfo.Nodes.Count <= 0 Then GoTo NextModule
            ' Attempt to connect to the module.
            For K = LBound(g_arrCOMModule) To UBound(g_arrCOMModule)
                If g_arrCOMModule(K).iComPort = J Then Exit For
            Next
            iCOMIdx = K
            If SerialPort1.IsOpen Then SerialPort1.Close()
            SerialPort1.PortName = "COM" & J
            SerialPort1.Open()
            g_flgStopQuerying = False
            ' K is reused as the child index. arrModuleInfo is read at that same index, so tree
            ' children and module entries are matched by position.
            For K = 0 To udtModuleInfo.Nodes.Count - 1
                udtChild = udtModuleInfo.Nodes(K)
                If udtChild.Text = LoadLangString("0036") Then Continue For
                sModType = udtChild.Text
                iTemp = InStr(sModType, ")")
                ' The module address sits between the first character and the first ")". For
                ' example, "(12)..." gives iTemp = 4 and Mid(text, 2, 2) = "12", so the address is
                ' 12.
                iModuleAddr = Val(Mid(sModType, 2, iTemp - 2))
                ' Pads the module text to 14 characters so the following columns line up in the
                ' report.
                sModType &= Space(14 - Len(sModType))
                sBuffer = Space(6) & sModType
                sLine = g_arrCOMModule(iCOMIdx).arrModuleInfo(K).sModuleType
                If IsModuleTypeFounded(sLine) = False Then
                    sBuffer &= Space(3) & "The module is not supported"
                    GoTo NextChild
                End If
                sProtocol = g_arrCOMModule(iCOMIdx).arrModuleInfo(K).sProtocol
                iBaudRate = g_arrCOMModule(iCOMIdx).arrModuleInfo(K).iBaudRate
                sSettings = g_arrCOMModule(iCOMIdx).arrModuleInfo(K).sSettings
                ' The port is reconfigured only when baud rate or settings differ from the
                ' previous child. sSettings is read as parity at character 1, data bits at 3 and
                ' stop bits at 5, for example "N,8,1".
                If iBaudRate <> iPreBaudRate OrElse sSettings <> sPreSettings Then
                    Call SetSerialPortMDI(iBaudRate, Mid(sSettings, 1, 1), CInt(Mid(sSettings, 3, 1)), CInt(Mid(sSettings, 5, 1)))
                End If
                iPreBaudRate = iBaudRate
                sPreSettings = sSettings
                sRtnMsg = sProtocol & "," & iBaudRate & "," & sSettings
                sBuffer &= sRtnMsg
                ' With no DO channels (m_iDO <= 0), the line ends after the protocol and serial
                ' settings.
                If m_iDO <= 0 Then GoTo NextChild
                sBuffer &= Space(21 - Len(sRtnMsg))
                ' Read Timeout.
                If sProtocol = "RTU" Then
                    ' Reads one register at address 64 in RTU or ASCII framing, depending on the
                    ' module's protocol. A non-"OK" g_strErrMessage or an empty reply marks the
                    ' module disconnected.
                    sResponse = Modbus03H_RTU(iModuleAddr, 64, 1, False)
                ElseIf sProtocol = "ASCII" Then
                    sResponse = Modbus03H_ASCII(iModuleAddr, 64, 1, False)
                End If
                If g_strErrMessage <> "OK" OrElse sResponse = "" Then
                    sBuffer &= "The module is disconnected"
                    GoTo NextChild
                End If
                ' The hex reply is converted to an integer and stored back as its decimal text.
                ' The last decimal digit then becomes the tenths place. For example, "0032" gives
                ' 50, then iTimeout = 5 and the result "5" & separator & "0", shown as 5.0 sec.
                sResponse = CInt("&H" & sResponse)
                iTimeout = sResponse
                iTimeout = iTimeout \ 10
                sResponse = iTimeout & g_sDecimalSeparator & VB.Right(sResponse, 1)
                sBuffer &= "CFS(Timeout):" & sResponse & " sec"
                ' Pads the timeout column to 13 characters, measured with the " sec" suffix.
                sBuffer &= Space(13 - Len(sResponse & " sec"))
                If sProtocol = "RTU" Then
                    ' Reads m_iDO coil states starting at &H30. The decoded bits form the CFS
                    ' column.
                    sResponse = Modbus01H_RTU(iModuleAddr, &H30, m_iDO, False)
                ElseIf sProtocol = "ASCII" Then
                    sResponse = Modbus01H_ASCII(iModuleAddr, &H30, m_iDO, False)
                End If
                If g_strErrMessage <> "OK" OrElse sResponse = "" Then
                    sBuffer &= "The module is disconnected"
                    GoTo NextChild
                End If
                sModType = sResponse
                sResponse = sModType
                ' Up to 8 states are the m_iDO lowest bits of one reply byte. With more, the first
                ' byte gives all its bits and the second byte gives only four bits after reversal.
                ' The combined string is then reversed.
                If m_iDO <= 8 Then
                    sResponse = VB.Right(HexToBin(sResponse), m_iDO)
                Else
                    sCOMBuf = Mid(sResponse, 1, 2)
                    sChar = Mid(sResponse, 3, 2)
                    sCOMBuf = HexToBin(sCOMBuf)
                    sCOMBuf = Reverse(sCOMBuf)
                    sChar = HexToBin(sChar)
                    sChar = VB.Left(Reverse(sChar), 4)
                    sResponse = sCOMBuf & sChar
                    sResponse = Reverse(sResponse)
                End If
                sRtnMsg = "CFS("
                ' Bits are labelled from the highest channel down. With m_iDO = 4 and "1010", the
                ' result is "CFS(D3:1 D2:0 D1:1 D0:0)". The last entry closes the bracket instead
                ' of adding a space.
                For L = 1 To Len(sResponse)
                    sRtnMsg &= "D" & m_iDO - L & ":" & Mid(sResponse, L, 1)
                    If L < Len(sResponse) Then
                        sRtnMsg &= " "
                    Else
                        sRtnMsg &= ")"
                    End If
                Next
                sBuffer &= sRtnMsg
                If sProtocol = "RTU" Then
                    ' The same read and decoding as CFS, starting at &H20. The result is shown in
                    ' the PODO column.
                    sResponse = Modbus01H_RTU(iModuleAddr, &H20, m_iDO, False)
                ElseIf sProtocol = "ASCII" Then
                    sResponse = Modbus01H_ASCII(iModuleAddr, &H20, m_iDO, False)
                End If
                If g_strErrMessage <> "OK" OrElse sResponse = "" Then
                    sBuffer &= "The module is disconnected"
                    GoTo NextChild
                End If
                If m_iDO <= 8 Then
                    sResponse = VB.Right(HexToBin(sResponse), m_iDO)
                Else
                    sCOMBuf = Mid(sResponse, 1, 2)
                    sChar = Mid(sResponse, 3, 2)
                    sCOMBuf = HexToBin(sCOMBuf)
                    sCOMBuf = Reverse(sCOMBuf)
                    sChar = HexToBin(sChar)
                    sChar = VB.Left(Reverse(sChar), 4)
                    sResponse = sCOMBuf & sChar
                    sResponse = Reverse(sResponse)
                End If
                sRtnMsg = "PODO("
                For L = 1 To Len(sResponse)
                    sRtnMsg &= "D" & m_iDO - L & ":" & Mid(sResponse, L, 1)
                    If L < Len(sResponse) Then
                        sRtnMsg &= " "
                    Else
                        sRtnMsg &= ")"
                    End If
                Next
                sBuffer &= Space(3) & sRtnMsg
' Every child, including unsupported or disconnected ones, reaches this label. So each child
' writes exactly one line, and a write failure stops the report.
NextChild:
                sBuffer &= vbCrLf
                If AppendReport(SaveFileDialog1.FileName, sBuffer, True) = False Then GoTo SaveFailed
            Next
NextModule:
        Next
        Me.Cursor = Cursors.Default
        ' The success message is shown only when all modules were written. Control then falls
        ' through into the cleanup below.
        MsgBox(LoadLangString("0512") & Space(10), vbInformation, "Fabrikam")
' Reached both after success and after a failed write. It restores the cursor, closes the report's
' port and reopens the port saved before the report.
SaveFailed:
        Me.Cursor = Cursors.Default
        SerialPort1.Close()
        ' If no COM port was open before the report, the serial port is left closed.
        If iPreCOMPort <= 0 Then Exit Sub
        g_iCOMPort = iPreCOMPort
        SerialPort1.PortName = "COM" & g_iCOMPort
        SerialPort1.Open()
    End Sub
    Private Function AppendReport(ByVal sFile As String, ByVal sText As String, ByVal flgAppend As Boolean) As Boolean
        Try
            ' Writes with the system's default ANSI encoding. A false flgAppend replaces the
            ' file's contents.
            My.Computer.FileSystem.WriteAllText(sFile, sText, flgAppend, System.Text.Encoding.Default)
            Return True
        Catch ex As Exception
            ' Any write error is shown to the user, and False tells the caller to stop the report.
            MsgBox(ex.Message & Space(6), vbExclamation, "Fabrikam")
            Return False
        End Try
    End Function
    Private Sub ToolbarSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolbarSearch.Click
        g_sJasonKey = ""
        If g_isEthernetConnected Then
            ' Raises the Ethernet timeouts in the text boxes to at least 500 and 200 before any
            ' connection reads them.
            If Val(frmEthernet.txtTimeoutConnect.Text) < 500 Then
                frmEthernet.txtTimeoutConnect.Text = CStr(500)
            End If
            If Val(frmEthernet.txtTimeoutEthernet.Text) < 200 Then
                frmEthernet.txtTimeoutEthernet.Text = CStr(200)
            End If
            ' If the Ethernet check fails, the polling limit is set back to 3 and the search does
            ' not start.
            If IsEthernet(g_sServerIP, True) = False Then
                g_iLimitPolling = 3
                MsgBox(LoadLangString("1200") & Space(6), vbExclamation, "Fabrikam")
                Exit Sub
            End If
            ' g_flgFromSearch is True only while Search_Ethernet runs, which lets it show its
            ' connection failure message.
            g_flgFromSearch = True
            g_iCtrlType = -1
            If g_strClientType = "TCP" OrElse g_strClientType = "TCP_RTU" Then
                g_iLimitPolling = 1
            Else
                g_iLimitPolling = 1
            End If
            Call Search_Ethernet()
            g_flgFromSearch = False
        Else
            ' Serial search runs with a polling limit of 0. Both paths put the limit back to 3
            ' when the search call returns.
            g_iLimitPolling = 0
            Call Search_Serial()
        End If
        g_iLimitPolling = 3
    End Sub
    Private Sub Search_Serial()
        Dim iResult As Integer
        ' Port 99 makes serial search return immediately without changing anything.
        If g_iCOMPort = 99 Then Exit Sub
        ' From here on, a failing statement is skipped, so cancelling always reaches the port
        ' close at the end.
        On Error Resume Next
        If g_isInSearching = False Then
            If Trim(frmCOM.txtTimeout.Text) = "" Then
                frmCOM.txtTimeout.Focus()
                MsgBox(LoadLangString("9032") & Space(6), vbExclamation, "Fabrikam")
                Exit Sub
            End If
            ' Calls the station text boxes' LostFocus handlers directly, so their handling runs
            ' before the search uses them.
            Call frmCOM.txtStation0_LostFocus(ToolbarSearch, New System.EventArgs)
            Call frmCOM.txtStation1_LostFocus(ToolbarSearch, New System.EventArgs)
            g_flgStopQuerying = False
            g_flgQueryDIDO = False
            If SerialPort1.IsOpen = True Then
                SerialPort1.Close()
            End If
            ' Search always opens the port at 9600 baud, no parity, 8 data bits and 1 stop bit.
            iResult = Open_CommMDI(9600, "n", 8, 1, False)
            If iResult <> 0 Then
                ' Error 57 removes the module nodes under the selected node. Any failure disables
                ' the search commands and shows the message left in frmNone.lblMessage.
                If g_iErrNumber = 57 Then
                    Call RemoveModuleNodes(g_SelectedNode)
                End If
                ToolbarSearch.Enabled = False
                MenuItemSearch.Enabled = False
                frmTree.TreeView1.Focus()
                m_iPreCOMPort = g_iCOMPort
                ' Passing 0 to LockWindowUpdate releases any window-update lock so the message box
                ' can draw.
                LockWindowUpdate(0&)
                MsgBox(frmNone.lblMessage.Text & Space(6), vbExclamation, "Fabrikam")
                Exit Sub
            End If
            g_flgRedo = True
            g_isInSearching = True
            frmTree.TreeView1.Enabled = False
            ' The tree stays disabled while PreSearchModules runs. If it returns False, the
            ' searching flag and the tree are restored at once.
            If PreSearchModules() = False Then
                g_isInSearching = False
                frmTree.TreeView1.Enabled = True
                frmTree.TreeView1.Focus()
                Exit Sub
            End If
        Else
            ' Cancel branch: clears the searching flag and sets g_flgForcedLeave and the cancel
            ' signal so that running search code can stop. It also disables the timer and both
            ' stop commands.
            g_isInSearching = False
            frmTree.TreeView1.Enabled = True
            g_flgForcedLeave = True
            g_iSignalFrom = eSignalFrom.eSearchCancel
            TimerDisplay.Enabled = False
            Call EnableScreen()
            ToolbarSearchStop.Enabled = False
            MenuItemSearchStop.Enabled = False
        End If
        ' Closes the port after both a finished start and a cancel, so no serial connection stays
        ' open.
        If SerialPort1.IsOpen = True Then SerialPort1.Close()
    End Sub
    Private Sub Search_Ethernet()
        Dim sResult As String
        On Error Resume Next
        If g_isInSearching = False Then
            Call frmEthernet.txtStationE0_LostFocus(ToolbarSearch, New System.EventArgs)
            Call frmEthernet.txtStationE1_LostFocus(ToolbarSearch, New System.EventArgs)
            g_flgStopQuerying = False
            g_flgQueryDIDO = False
            ' Existing TCP and UDP connections are closed before connecting again, so only one
            ' client is live.
            If g_TcpClient IsNot Nothing Then
                If g_TcpClient.Connected = True Then g_TcpClient.Close()
            End If
            If g_isUdpOpen = True Then
                g_UdpSendClient.Close()
                g_UdpReceClient.Close()
            End If

            sResult = ""
            ' Both TCP types use the same TCP connect, and both UDP types use the same UDP
            ' connect. The selected node's text is passed as the local IP address.
            If g_strClientType = "TCP" Then
                sResult = ConnectTcpClient(g_SelectedNode.Text, g_sServerIP, True)
            ElseIf g_strClientType = "UDP" Then
                sResult = ConnectUdpClient(g_SelectedNode.Text, g_sServerIP)
            ElseIf g_strClientType = "TCP_RTU" Then
                sResult = ConnectTcpClient(g_SelectedNode.Text, g_sServerIP, True)
            ElseIf g_strClientType = "UDP_RTU" Then
                sResult = ConnectUdpClient(g_SelectedNode.Text, g_sServerIP)
            End If
            If sResult <> "OK" Then
                frmTree.TreeView1.Focus()
                LockWindowUpdate(0&)
                ' The failure message comes from frmNone.lblMessage, set by the connect routine.
                ' It is shown only when called from the search toolbar path.
                If g_flgFromSearch Then MsgBox(frmNone.lblMessage.Text & Space(6), vbExclamation, "Fabrikam")
                Exit Sub
            End If
            g_flgRedo = True
            g_isInSearching = True
            frmTree.TreeView1.Enabled = False
            ' Unlike serial search, the display timer is switched on for the Ethernet search.
            TimerDisplay.Enabled = True
            If PreSearchModulesEthernet() = False Then
                g_isInSearching = False
                frmTree.TreeView1.Enabled = True
                frmTree.TreeView1.Focus()
                Exit Sub
            End If
        Else
            g_isInSearching = False
            frmTree.TreeView1.Enabled = True
            g_flgForcedLeave = True
            g_iSignalFrom = eSignalFrom.eSearchCancel
            TimerDisplay.Enabled = False
            ToolbarSearchStop.Enabled = False
            MenuItemSearchStop.Enabled = False
        End If
        ' After a start or a cancel, any TCP or UDP connection opened for the search is closed.
        If g_TcpClient IsNot Nothing Then
            If g_TcpClient.Connected = True Then g_TcpClient.Close()
        End If
        If g_isUdpOpen = True Then
            g_UdpSendClient.Close()
            g_UdpReceClient.Close()
        End If
    End Sub
    Private Sub CheckConnect()
        ' Takes a copy of the client reference when the thread starts, so a later replacement of
        ' g_TcpClient does not change which client this watchdog checks.
        Dim client As System.Net.Sockets.TcpClient = g_TcpClient
        ' Waits the connect timeout on its own thread. If the client is still not connected then,
        ' closing it ends a Connect call that is still blocked.
        System.Threading.Thread.Sleep(g_iConnectTimeout)
        ' The client may already have been closed by the time the sleep ends, so errors here are
        ' ignored.
        On Error Resume Next
        If client.Connected() = False Then
            client.Close()
        End If
    End Sub
    Private Function ConnectTcpClient(ByVal sIP As String, ByVal sServerIP As String, ByVal flgAction As Boolean) As String
        Dim iPort As Integer
        Dim myEndPoint As System.Net.IPEndPoint
        Dim oThread As Threading.Thread
        If flgAction Then
            ToolStrip1.Enabled = False
            frmTree.TreeView1.Enabled = False
            Me.Cursor = Cursors.WaitCursor
        End If
        Try
            iPort = Integer.Parse(frmEthernet.txtPortTx.Text)
            ' Port 0 binds the local end to the given local address and lets the system choose the
            ' port. The remote port comes from the port text box.
            myEndPoint = New System.Net.IPEndPoint(Net.IPAddress.Parse(sIP), 0)
            ' The old client reference is dropped before the timeout is read, so a parse failure
            ' leaves g_TcpClient as Nothing.
            g_TcpClient = Nothing
            g_iConnectTimeout = Integer.Parse(frmEthernet.txtTimeoutConnect.Text)
            g_TcpClient = New System.Net.Sockets.TcpClient(myEndPoint)
            ' The watchdog starts before the blocking Connect so it can close the client if the
            ' connect timeout passes.
            oThread = New Threading.Thread(AddressOf CheckConnect)
            oThread.Start()
            g_TcpClient.Connect(sServerIP, iPort)
            g_TcpClient.NoDelay = False
        Catch ex As Threading.ThreadAbortException
            ' Every failure case sets the same message with the server IP in frmNone.lblMessage
            ' and returns that text. So any result other than "OK" means failure.
            frmNone.lblMessage.Text = LoadLangString("1201") & " " & sServerIP
            ConnectTcpClient = frmNone.lblMessage.Text
            Exit Function
        Catch ex As ArgumentOutOfRangeException
            frmNone.lblMessage.Text = LoadLangString("1201") & " " & sServerIP
            ConnectTcpClient = frmNone.lblMessage.Text
            Exit Function
        Catch ex As System.Net.Sockets.SocketException
            frmNone.lblMessage.Text = ex.Message
            frmNone.lblMessage.Text = LoadLangString("1201") & " " & sServerIP
            ConnectTcpClient = frmNone.lblMessage.Text
            Exit Function
        Catch ex As Exception
            frmNone.lblMessage.Text = LoadLangString("1201") & " " & sServerIP
            ConnectTcpClient = frmNone.lblMessage.Text
            Exit Function
        Finally
            ' The toolbar, search button, tree and cursor are restored whether the connect
            ' succeeded or failed.
            If flgAction Then
                ToolStrip1.Enabled = True
                ToolbarSearch.Enabled = True
                frmTree.TreeView1.Enabled = True
                Me.Cursor = Cursors.Default
            End If
        End Try
        ' "OK" is returned only when Connect completed without an exception.
        ConnectTcpClient = "OK"
    End Function
End Class
