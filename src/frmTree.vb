''' <summary>
''' Reacts to selections in a tree of communication links. A root, COM port, IP address or module
''' node closes or reuses the current serial, TCP or UDP link, opens or probes the link that node
''' stands for, and passes the matching detail form to gs_CloseActiveForm. The choice is left in
''' shared globals such as g_SelectedNode, g_sPreForm, g_iModuleIndex, g_iModInfoIndex and
''' g_iCOMPort. TreeView1_AfterSelect does the work, with help from IsEthernet, DivideServerIP,
''' ConnectTcpClient and ConnectUdpClient; CheckConnect runs on a second thread and closes a TCP
''' client that has not connected within the timeout. Module nodes sit under a port or IP node, and
''' their position among their siblings indexes the module list of that port's record in
''' g_arrCOMModule. The handler refuses a change by reselecting g_SelectedNode, and
''' g_isTreeProcessing and m_iAskingForDBTransfer keep the events raised by those reselections from
''' redoing the work.
''' </summary>
Public Class frmTree
    ''' <summary>
    ''' Set to 1 when the user answers No to a database prompt. The handler then reselects
    ''' g_SelectedNode, which raises AfterSelect again; that second event sees the value above zero,
    ''' resets it to 0 and returns without asking again or doing any work.
    ''' </summary>
    Dim m_iAskingForDBTransfer As Integer

    Dim m_iArrCOMIndex As Integer
    Dim m_iDI As Integer
    Dim m_iDO As Integer
    Dim m_iAI As Integer
    Dim m_iAO As Integer

    ''' <summary>
    ''' Read from language entry 1204 when the form instance is created, and used as the caption of
    ''' both port labels on frmEthernet for the two RTU connection types.
    ''' </summary>
    Dim m_txtPort As String = LoadLangString("1204")
    ''' <summary>
    ''' False until the Load event has run. Selections raised before that, such as while nodes are
    ''' being added, only set the key for a "Ports" node and do nothing else.
    ''' </summary>
    Dim m_flgLoaded As Boolean = False

    ''' <summary>
    ''' Attaches the tree to frmMainMDI and pins it near the top-left corner. Only after this does
    ''' AfterSelect do real work.
    ''' </summary>
    Private Sub frmTree_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMainMDI
        TreeView1.Location = New Point(5, 5)
        m_flgLoaded = True
    End Sub

    ''' <summary>
    ''' Handles every selection in a fixed order: the pre-load and node-removal guards, the database
    ''' transfer prompts, the search and re-entry guards, a reset of shared UI and link state, then
    ''' one branch by node kind (root, COM port, IP address, all-modules entry or module). Every
    ''' path past the re-entry guard ends at ExitTree, or for COM0 at an early return that undoes
    ''' the same three things. So window drawing, the cursor and g_isTreeProcessing are restored on
    ''' each of those paths.
    ''' </summary>
    Private Sub TreeView1_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        Dim flgTest As Boolean

        If m_flgLoaded = False Then
            ' Before loading, only the "Ports" root changes state, so g_sGartatiaKey is already
            ' "AAA" when that node is preselected. The Ethernet rule further down reads this
            ' value.
            If e.Node.Text = "Ports" Then
                g_sGartatiaKey = "AAA"
            End If

            Return
        End If


        ' While RemoveModuleNodes runs, every selection event its removals raise is ignored.
        If g_flgRemoveModuleNodes Then
            Return
        End If

        ' From here on, a runtime error in this method continues with the following statement
        ' instead of leaving the handler, so the cleanup at ExitTree is still reached.
        On Error Resume Next
        Dim iResult As Integer
        Dim WarningMessage As String

        ' While the database controller form is open, leaving the node needs a Yes. The first part
        ' of the message depends on whether that form's write button is enabled; the question
        ' itself is language entry 9009.
        If g_flgFormDBControllerIsOpen Then
            If m_iAskingForDBTransfer > 0 Then
                m_iAskingForDBTransfer = 0
                Return
            End If

            If DatabaseForm.cmdDBWrite.Enabled = False Then
                WarningMessage = LoadLangString("9007") & Space(6) & vbNewLine
            Else
                WarningMessage = LoadLangString("9008") & Space(6) & vbNewLine
            End If

            iResult = MsgBox(WarningMessage & LoadLangString("9009"), MsgBoxStyle.Information Or MsgBoxStyle.YesNo, "ATC")

            ' No keeps the user where they were. The flag is set before restoring g_SelectedNode
            ' so the AfterSelect raised by that restore returns at once instead of prompting
            ' again.
            If iResult = MsgBoxResult.No Then
                m_iAskingForDBTransfer = 1
                TreeView1.SelectedNode = g_SelectedNode

                Return
            Else
                ' Yes ends the controller session for this tree and turns the main window's
                ' refresh menu item and toolbar button back on before the new node is processed.
                m_iAskingForDBTransfer = 0
                g_flgFormDBControllerIsOpen = False
                frmMainMDI.MenuItemRefresh.Enabled = True
                frmMainMDI.ToolbarRefresh.Enabled = True
            End If
        End If

        ' The monitor form gets the same prompt and the same refusal handling; on Yes,
        ' g_flgWriteToDB is cleared before the new node is processed.
        If g_flgFormDBMonitorIsOpen Then
            If m_iAskingForDBTransfer > 0 Then
                m_iAskingForDBTransfer = 0

                Return
            End If

            WarningMessage = LoadLangString("9008") & Space(6) & vbNewLine

            If g_flgWriteToDB Then
                If flgTest Then
                    WarningMessage = LoadLangString("9007") & Space(6) & vbNewLine
                End If
            End If

            iResult = MsgBox(WarningMessage & LoadLangString("9009"), MsgBoxStyle.Information Or MsgBoxStyle.YesNo, "ATC")

            If iResult = MsgBoxResult.No Then
                m_iAskingForDBTransfer = 1
                TreeView1.SelectedNode = g_SelectedNode

                Return
            Else
                m_iAskingForDBTransfer = 0
                g_flgWriteToDB = False
            End If


        Else
            If g_flgWriteToDB Then
                If flgTest Then
                    If m_iAskingForDBTransfer > 0 Then
                        m_iAskingForDBTransfer = 0

                        Return
                    End If

                    iResult = MsgBox(LoadLangString("9011") & Space(6) & vbNewLine & LoadLangString("9009"), MsgBoxStyle.Information Or MsgBoxStyle.YesNo, "ATC")

                    If iResult = MsgBoxResult.No Then
                        m_iAskingForDBTransfer = 1
                        TreeView1.SelectedNode = g_SelectedNode

                        Return
                    Else
                        g_flgWriteToDB = False
                        m_iAskingForDBTransfer = 0
                    End If

                End If
            End If
        End If

        ' Checked again after the prompts.
        If g_flgRemoveModuleNodes Then
            Return
        End If

        ' During a search the tree is held on g_SelectedNode. Restoring it raises AfterSelect
        ' again, which ends at this same check for as long as the search flag stays set.
        If g_isInSearching Then
            TreeView1.SelectedNode = g_SelectedNode

            Return
        End If

        ' Re-entry guard: a selection raised while an earlier one is still being handled,
        ' including those caused by the handler's own reselections, is turned back to
        ' g_SelectedNode and ignored.
        If g_isTreeProcessing Then
            TreeView1.SelectedNode = g_SelectedNode

            Return
        End If

        ' Set here and cleared only at ExitTree or on the early COM0 return.
        g_isTreeProcessing = True

        ' From now on g_SelectedNode is both the node restored by every refusal above and the
        ' source of the port, IP and module position read below.
        g_SelectedNode = e.Node

        ' Saving is off by default. Only the Ports/Ethernet root branch and the COM port branch
        ' turn it on again.
        frmMainMDI.MenuItemSave.Enabled = False
        frmMainMDI.ToolbarSave.Enabled = False

        ' Win32 LockWindowUpdate stops the main window from repainting while forms are closed and
        ' reopened. Each exit path calls it again with 0 to release the lock.
        LockWindowUpdate(frmMainMDI.Handle.ToInt64)
        Cursor = Cursors.WaitCursor
        frmMainMDI.Status1.Text = ""
        frmMainMDI.Status2.Text = ""
        frmMainMDI.Status3.Text = ""
        frmMainMDI.Status4.Text = ""

        ' The display timer stays off unless a module node is selected, where it is restarted.
        frmMainMDI.TimerDisplay.Enabled = False

        g_flgQueryDIDO = False

        ' Module nodes under the Ethernet root keep querying. For other nodes g_flgStopQuerying is
        ' raised here, and only the IP address branch lowers it again.
        If g_SelectedNode.Parent.Parent.Text <> "Ethernet" Then
            g_flgStopQuerying = True
        End If

        ' Per-selection reset of shared state: polling of all modules and the command flag are
        ' off, and the last error text is "OK". g_isEthernetConnected starts False so that only
        ' the Ethernet root, IP nodes and modules under the Ethernet root raise it again.
        g_iSignalFrom = 5
        g_flgPollingAll = False

        g_flgCmdPressing = False
        g_strErrMessage = "OK"
        g_isEthernetConnected = False

        ' Root nodes. The key follows a small rule: "Ports" sets "AAA"; "Ethernet" turns "AAA"
        ' into "BBB" and anything else into an empty string. For example, Ports then Ethernet
        ' gives "BBB", while Ethernet reached from a COM port node, which clears the key, gives
        ' "".
        If ((g_SelectedNode.Text = "Ports") Or (g_SelectedNode.Text = "Ethernet")) Then
            If g_SelectedNode.Text = "Ports" Then
                g_sGartatiaKey = "AAA"
            ElseIf g_SelectedNode.Text = "Ethernet" Then
                If g_sGartatiaKey = "AAA" Then
                    g_sGartatiaKey = "BBB"
                Else
                    g_sGartatiaKey = ""
                End If
            End If

            ' Every link is closed before the root's info form is passed on. The TCP client is
            ' closed only if it exists and is connected, both UDP clients whenever g_isUdpOpen is
            ' set, and the serial port if it is open.
            If Not g_TcpClient Is Nothing Then
                If g_TcpClient.Connected Then
                    g_TcpClient.Close()
                End If
            End If

            If g_isUdpOpen Then
                g_UdpSendClient.Close()
            End If

            If g_isUdpOpen Then
                g_UdpReceClient.Close()
            End If

            If SerialPort1.IsOpen Then
                SerialPort1.Close()
            End If

            ' Only the Ethernet root marks the session as network; Ports leaves the flag False
            ' from the reset above.
            If g_SelectedNode.Text = "Ethernet" Then
                g_isEthernetConnected = True
            End If

            g_sPreForm = "frmInfo"
            g_flgFromModule = False
            frmMainMDI.MenuItemSave.Enabled = True
            frmMainMDI.ToolbarSave.Enabled = True
            frmMainMDI.Status4.Image = frmMainMDI.Image16.Images.Item(1)
            frmMainMDI.ToolbarSearch.Enabled = False
            frmMainMDI.MenuItemSearch.Enabled = False

            gs_CloseActiveForm(frmInfo)
            ' g_iPreCOMPort tracks the last port handled, so the module branch can tell whether
            ' the serial port can be reused. A g_iModuleIndex of -1 means no port record is
            ' current.
            g_iPreCOMPort = g_iCOMPort
            g_iModuleIndex = -1

        Else
            ' COM port nodes. "COM0" is left at once; because it skips ExitTree, it undoes the
            ' lock, the cursor and the re-entry flag itself, and it changes no link or form.
            If Strings.Left(g_SelectedNode.Text, 3) = "COM" Then
                If g_SelectedNode.Text = "COM0" Then
                    g_isTreeProcessing = False
                    LockWindowUpdate(0)
                    Cursor = Cursors.Default

                    Return
                End If
                g_sGartatiaKey = ""

                g_sPreForm = "frmCOM"
                g_flgFromModule = False
                frmMainMDI.MenuItemSave.Enabled = True
                frmMainMDI.ToolbarSave.Enabled = True
                ' The port number is the text after the three letters. "COM12" has length 5, so
                ' Right takes 2 characters and gives "12".
                g_iCOMPort = Strings.Right(g_SelectedNode.Text, Len(g_SelectedNode.Text) - 3)

                ' The shared g_iModuleIndex is the loop variable itself. Exit For leaves it on the
                ' matching record; if no record has this port, the loop ends with it one past
                ' UBound.
                For g_iModuleIndex = LBound(g_arrCOMModule) To UBound(g_arrCOMModule)
                    If g_iCOMPort = g_arrCOMModule(g_iModuleIndex).iComPort Then
                        Exit For
                    End If
                Next

                If Not g_TcpClient Is Nothing Then
                    If g_TcpClient.Connected Then
                        g_TcpClient.Close()
                    End If
                End If

                If g_isUdpOpen Then
                    g_UdpSendClient.Close()
                End If

                If g_isUdpOpen Then
                    g_UdpReceClient.Close()
                End If

                If SerialPort1.IsOpen Then
                    SerialPort1.Close()
                End If

                ' The port is probed at 9600 baud, parity "n", 8 data bits and 1 stop bit. A True
                ' result is handled as a failure: RemoveModuleNodes is called on this node when
                ' g_iErrNumber is 57, searching is disabled, and the text in frmNone.lblMessage is
                ' shown after the window lock is released.
                If Open_CommMDI(9600, "n", 8, 1, False) Then
                    If g_iErrNumber = 57 Then
                        RemoveModuleNodes(g_SelectedNode)
                    End If

                    frmMainMDI.ToolbarSearch.Enabled = False
                    frmMainMDI.MenuItemSearch.Enabled = False

                    TreeView1.Focus()

                    g_iPreCOMPort = g_iCOMPort
                    LockWindowUpdate(0)
                    MsgBox(frmNone.lblMessage.Text & Space(6), MsgBoxStyle.Exclamation, "ATC")
                Else
                    ' On success the port is closed again straight away, so selecting a COM node
                    ' only checks it; searching is then allowed and frmCOM is passed on.
                    frmMainMDI.ToolbarSearch.Enabled = True
                    frmMainMDI.MenuItemSearch.Enabled = True

                    SerialPort1.Close()
                    gs_CloseActiveForm(frmCOM)
                    g_iPreCOMPort = g_iCOMPort
                    frmMainMDI.Status4.Text = ""
                    frmMainMDI.Status4.Image = frmMainMDI.Image16.Images.Item(1)
                End If

            Else
                ' Any other node whose text contains a dot is taken as an IP address node. With
                ' False as its second argument, IsEthernet makes only that dot test.
                If IsEthernet(g_SelectedNode.Text, False) Then
                    g_sGartatiaKey = ""

                    g_sPreForm = "frmEthernet"
                    g_flgFromModule = False
                    ' An IP node turns querying back on and marks the session as network.
                    g_flgStopQuerying = False
                    g_isEthernetConnected = True
                    frmMainMDI.ToolbarSearch.Enabled = True
                    frmMainMDI.Status4.Image = frmMainMDI.Image16.Images.Item(1)

                    g_sIP = g_SelectedNode.Text

                    ' Same loop as for COM ports, here matching the node text against each
                    ' record's sIP. g_iModuleIndex ends one past UBound when nothing matches.
                    For g_iModuleIndex = LBound(g_arrCOMModule) To UBound(g_arrCOMModule)
                        If g_sIP = g_arrCOMModule(g_iModuleIndex).sIP Then
                            Exit For
                        End If
                    Next

                    gs_CloseActiveForm(frmEthernet)

                    ' As for the root, any TCP, UDP or serial link is closed. Nothing is opened
                    ' for an IP node itself.
                    If Not g_TcpClient Is Nothing Then
                        If g_TcpClient.Connected Then
                            g_TcpClient.Close()
                        End If
                    End If

                    If g_isUdpOpen Then
                        g_UdpSendClient.Close()
                    End If

                    If g_isUdpOpen Then
                        g_UdpReceClient.Close()
                    End If

                    If SerialPort1.IsOpen Then
                        SerialPort1.Close()
                    End If

                    ' frmEthernet is filled from the port record: the connection type, the server
                    ' address through DivideServerIP, and both port numbers.
                    frmEthernet.cboConnection.Text = g_arrCOMModule(g_iModuleIndex).sConnection
                    g_sServerIP = g_arrCOMModule(g_iModuleIndex).sServerIP
                    DivideServerIP()
                    frmEthernet.txtPortTx.Text = g_arrCOMModule(g_iModuleIndex).iPortTx
                    frmEthernet.txtPortRx.Text = g_arrCOMModule(g_iModuleIndex).iPortRx

                    ' Each of the four connection types sets the port captions, whether the Rx
                    ' port and connect-timeout boxes are usable, g_strClientType, the combo
                    ' position 0 to 3 and g_iDisconnectedLimit, which is 2 for the TCP kinds and 3
                    ' for the UDP kinds. The timeout box is enabled exactly for the TCP kinds,
                    ' which are the ones whose timeout ConnectTcpClient reads. A connection text
                    ' outside these four leaves all of this as it was.
                    If frmEthernet.cboConnection.Text = "Modbus TCP/IP" Then
                        frmEthernet.lblTx.Visible = False
                        frmEthernet.lblRx.Visible = False
                        frmEthernet.txtPortRx.Enabled = False
                        frmEthernet.lblPortTx.Text = "Local Port"
                        frmEthernet.lblPortRx.Text = "Remote Port"
                        frmEthernet.txtTimeoutConnect.Enabled = True
                        g_strClientType = "TCP"
                        frmEthernet.cboConnection.SelectedIndex = 0
                        g_iDisconnectedLimit = 2

                    ElseIf frmEthernet.cboConnection.Text = "Modbus UDP/IP" Then
                        frmEthernet.lblTx.Visible = False
                        frmEthernet.lblRx.Visible = False
                        frmEthernet.txtPortRx.Enabled = True
                        frmEthernet.lblPortTx.Text = "Local Port"
                        frmEthernet.lblPortRx.Text = "Remote Port"
                        frmEthernet.txtTimeoutConnect.Enabled = False
                        g_strClientType = "UDP"
                        frmEthernet.cboConnection.SelectedIndex = 1
                        g_iDisconnectedLimit = 3

                    ElseIf frmEthernet.cboConnection.Text = "Modbus RTU Over TCP/IP" Then
                        frmEthernet.lblTx.Visible = True
                        frmEthernet.lblRx.Visible = True
                        frmEthernet.lblTx.Text = "Tx/Rx"
                        frmEthernet.txtPortRx.Enabled = False
                        frmEthernet.lblPortTx.Text = m_txtPort
                        frmEthernet.lblPortRx.Text = m_txtPort
                        frmEthernet.txtTimeoutConnect.Enabled = True
                        g_strClientType = "TCP_RTU"
                        frmEthernet.cboConnection.SelectedIndex = 2
                        g_iDisconnectedLimit = 2

                    ElseIf frmEthernet.cboConnection.Text = "Modbus RTU Over UDP/IP" Then
                        frmEthernet.lblTx.Visible = True
                        frmEthernet.lblRx.Visible = True
                        frmEthernet.lblTx.Text = "Tx"
                        frmEthernet.txtPortRx.Enabled = True
                        frmEthernet.lblPortTx.Text = m_txtPort
                        frmEthernet.lblPortRx.Text = m_txtPort
                        frmEthernet.txtTimeoutConnect.Enabled = False
                        g_strClientType = "UDP_RTU"
                        frmEthernet.cboConnection.SelectedIndex = 3
                        g_iDisconnectedLimit = 3
                    End If

                Else
                    ' The entry named by language string 0036 only records "frmALL"; no form or
                    ' link is touched.
                    If g_SelectedNode.Text = LoadLangString("0036") Then
                        g_sPreForm = "frmALL"
                    Else
                        ' Module nodes. The parent is a COM port or IP node, and the grandparent
                        ' is the Ports or Ethernet root.
                        g_flgFromModule = True
                        frmMainMDI.TimerDisplay.Enabled = True

                        ' Under Ethernet the IP comes from the parent node, and g_iCOMPort is set
                        ' to 1000, outside the 1 to 999 range the serial path accepts.
                        If g_SelectedNode.Parent.Parent.Text = "Ethernet" Then
                            g_isEthernetConnected = True
                            g_sIP = g_SelectedNode.Parent.Text
                            g_iCOMPort = 1000

                            For g_iModuleIndex = LBound(g_arrCOMModule) To UBound(g_arrCOMModule)
                                If g_sIP = g_arrCOMModule(g_iModuleIndex).sIP Then
                                    Exit For
                                End If
                            Next

                        Else
                            Dim sCOMPort As String
                            sCOMPort = g_SelectedNode.Parent.Text

                            ' Same digit extraction as for COM nodes, applied to the parent's
                            ' text: "COM3" gives "3".
                            g_iCOMPort = Strings.Right(sCOMPort, Len(sCOMPort) - 3)

                            For g_iModuleIndex = LBound(g_arrCOMModule) To UBound(g_arrCOMModule)
                                If g_iCOMPort = g_arrCOMModule(g_iModuleIndex).iComPort Then
                                    Exit For
                                End If
                            Next
                        End If

                        ' The module's position among its siblings is its index into the record's
                        ' arrModuleInfo, so nodes under a port must stay in the same order as that
                        ' list. The module's type, station, protocol, baud rate, settings and wait
                        ' time are copied into globals from there.
                        g_iModInfoIndex = g_SelectedNode.Index
                        g_sModuleType = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sModuleType
                        g_iStation = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iStation
                        g_sProtocol = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sProtocol
                        g_iBaudRate = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iBaudRate
                        g_sSettings = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sSettings
                        g_iWaitTime = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iWaitTime
                        ' Network modules reconnect on every selection. Current links are closed,
                        ' and a new TCP or UDP client is made to the module's own server IP, with
                        ' the local side bound to the address in the parent node.
                        If g_isEthernetConnected Then
                            Dim sServerIP As String = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sServerIP

                            If Not g_TcpClient Is Nothing Then
                                If g_TcpClient.Connected Then
                                    g_TcpClient.Close()
                                End If
                            End If

                            If g_isUdpOpen Then
                                g_UdpSendClient.Close()
                            End If

                            If g_isUdpOpen Then
                                g_UdpReceClient.Close()
                            End If

                            Dim sResult As String = ""

                            ' g_strClientType is set here from the connection type stored for
                            ' the module's IP node.
                            Select Case g_arrCOMModule(g_iModuleIndex).sConnection
                                Case "Modbus TCP/IP"
                                    g_strClientType = "TCP"
                                Case "Modbus UDP/IP"
                                    g_strClientType = "UDP"
                                Case "Modbus RTU Over TCP/IP"
                                    g_strClientType = "TCP_RTU"
                                Case "Modbus RTU Over UDP/IP"
                                    g_strClientType = "UDP_RTU"
                            End Select

                            ' If the record's connection text matched none of the four cases,
                            ' g_strClientType keeps whatever it held before, and that value
                            ' decides the client type here.
                            If (g_strClientType = "TCP") Or (g_strClientType = "TCP_RTU") Then
                                sResult = ConnectTcpClient(g_SelectedNode.Parent.Text, sServerIP, False)

                            ElseIf (g_strClientType = "UDP") Or (g_strClientType = "UDP_RTU") Then
                                sResult = ConnectUdpClient(g_SelectedNode.Parent.Text, sServerIP)
                            End If

                            ' On failure the window lock is released and the tree, toolstrip and
                            ' search are enabled again. The message appears only when
                            ' g_flgFromSearch is set, and the handler still goes on to choose the
                            ' module form.
                            If sResult <> "OK" Then
                                LockWindowUpdate(0)
                                frmMainMDI.ToolStrip1.Enabled = True
                                frmMainMDI.ToolbarSearch.Enabled = True
                                TreeView1.Enabled = True
                                If g_flgFromSearch Then
                                    MsgBox(frmNone.lblMessage.Text & Space(6), MsgBoxStyle.Exclamation, "ATC")
                                End If
                            End If

                        Else
                            If Not g_isEthernetConnected Then
                                ' Serial modules use ports 1 to 999 only. On the same port as last
                                ' time, an open port just takes this module's settings; otherwise
                                ' the port is opened.
                                If (g_iCOMPort > 0) And (g_iCOMPort < 1000) Then
                                    If g_iPreCOMPort = g_iCOMPort Then
                                        If SerialPort1.IsOpen Then
                                            ' g_sSettings is read by position as parity, data bits
                                            ' and stop bits: "n,8,1" gives Mid at 1 = "n", Mid at
                                            ' 3 = "8" and Mid at 5 = "1".
                                            SetSerialPortMDI(g_iBaudRate, Mid(g_sSettings, 1, 1), CInt(Mid(g_sSettings, 3, 1)), CInt(Mid(g_sSettings, 5, 1)))
                                        Else
                                            If Not SerialPort1.IsOpen Then
                                                ' As with the COM node probe, True is handled as a
                                                ' failed open. This path records the port and jumps
                                                ' to ExitTree without a message box or a form
                                                ' change.
                                                If Open_CommMDI(g_iBaudRate, Mid(g_sSettings, 1, 1), CInt(Mid(g_sSettings, 3, 1)), CInt(Mid(g_sSettings, 5, 1)), True) Then
                                                    If g_iErrNumber = 57 Then
                                                        RemoveModuleNodes(g_SelectedNode)
                                                    End If
                                                    frmMainMDI.ToolbarSearch.Enabled = False
                                                    frmMainMDI.MenuItemSearch.Enabled = False

                                                    g_iPreCOMPort = g_iCOMPort

                                                    GoTo ExitTree
                                                End If
                                            End If
                                        End If
                                    Else
                                        ' A different port: the open one is closed first, and the
                                        ' new one is opened with this module's settings. On
                                        ' failure the message is shown and the form selection is
                                        ' skipped.
                                        If SerialPort1.IsOpen Then
                                            SerialPort1.Close()
                                        End If

                                        If Open_CommMDI(g_iBaudRate, Mid(g_sSettings, 1, 1), CInt(Mid(g_sSettings, 3, 1)), CInt(Mid(g_sSettings, 5, 1)), False) Then
                                            If g_iErrNumber = 57 Then
                                                RemoveModuleNodes(g_SelectedNode)
                                            End If

                                            frmMainMDI.ToolbarSearch.Enabled = False
                                            frmMainMDI.MenuItemSearch.Enabled = False
                                            g_iPreCOMPort = g_iCOMPort
                                            LockWindowUpdate(0)
                                            MsgBox(frmNone.lblMessage.Text & Space(6), MsgBoxStyle.Exclamation, "ATC")

                                            GoTo ExitTree
                                        End If
                                    End If
                                End If
                            End If
                        End If

                        ' From here on, the link is either ready or has already reported its
                        ' failure. g_flgReloadFrom starts False and is raised below only when the
                        ' same form kind shows a different module.
                        g_iPreCOMPort = g_iCOMPort
                        g_flgCmdPressing = False
                        g_flgReloadFrom = False

                        frmMainMDI.ToolbarSearch.Enabled = False
                        frmMainMDI.MenuItemSearch.Enabled = False
                        ' Modules under "COM0" get the "GartatiaKey" key. With that key, the cases
                        ' below that have a load routine call it directly after passing their form
                        ' on.
                        If g_SelectedNode.Parent.Text = "COM0" Then
                            g_sGartatiaKey = "GartatiaKey"
                        Else
                            g_sGartatiaKey = ""
                        End If

                        Dim s1188Model As String

                        ' The case is chosen by the first four characters of the module type, so
                        ' "1060N" lands in the "1060" case, which then tells the two apart by the
                        ' full type.
                        s1188Model = Mid(g_sModuleType, 1, 4)

                        Select Case s1188Model
                            ' Each case follows one pattern: pass its form to gs_CloseActiveForm,
                            ' raise g_flgReloadFrom when the previous key equals this case's key
                            ' but the parent node (compared by reference) or the sibling index
                            ' differs, then store the key. For example, a 1010 module at index 2
                            ' under COM3 followed by another at index 3 under COM3 sets the reload
                            ' flag. Coming to a 1010 module from a 1012 leaves it False.
                            Case "1010"
                                gs_CloseActiveForm(AnalogIoForm)
                                If g_sPreForm = "1010" Then
                                    If (g_PreParentNode Is g_SelectedNode.Parent) And (g_iModInfoIndex = g_iPreModInfoIndex) Then
                                        'nop
                                    Else
                                        g_flgReloadFrom = True
                                    End If
                                End If

                                g_sPreForm = "1010"

                            Case "1012"
                                gs_CloseActiveForm(ModuleSettingsForm)
                                If g_sPreForm = "1012" Then
                                    If (g_PreParentNode Is g_SelectedNode.Parent) And (g_iModInfoIndex = g_iPreModInfoIndex) Then
                                        'nop
                                    Else
                                        g_flgReloadFrom = True
                                    End If
                                End If

                                g_sPreForm = "1012"

                            Case "1013"
                                gs_CloseActiveForm(AnalogInputForm)
                                If g_sPreForm = "1013" Then
                                    If (g_PreParentNode Is g_SelectedNode.Parent) And (g_iModInfoIndex = g_iPreModInfoIndex) Then
                                        'nop
                                    Else
                                        g_flgReloadFrom = True
                                    End If
                                End If

                                g_sPreForm = "1013"

                            Case "1019"
                                gs_CloseActiveForm(ModuleSettingsForm2)
                                If g_sPreForm = "1019" Then
                                    If (g_PreParentNode Is g_SelectedNode.Parent) And (g_iModInfoIndex = g_iPreModInfoIndex) Then
                                        'nop
                                    Else
                                        g_flgReloadFrom = True
                                    End If
                                End If

                                g_sPreForm = "1019"

                            Case "1020"
                                gs_CloseActiveForm(ModuleSettingsForm3)
                                If g_sPreForm = "1020" Then
                                    If (g_PreParentNode Is g_SelectedNode.Parent) And (g_iModInfoIndex = g_iPreModInfoIndex) Then
                                        'nop
                                    Else
                                        g_flgReloadFrom = True
                                    End If
                                End If

                                g_sPreForm = "1020"

                            ' 1026 and 1036 share one form and the key "1026", so moving between
                            ' them counts as the same form kind.
                            Case "1026", "1036"
                                gs_CloseActiveForm(ModuleSettingsForm4)
                                If g_sPreForm = "1026" Then
                                    If (g_PreParentNode Is g_SelectedNode.Parent) And (g_iModInfoIndex = g_iPreModInfoIndex) Then
                                        'nop
                                    Else
                                        g_flgReloadFrom = True
                                    End If
                                End If

                                If g_sGartatiaKey = "GartatiaKey" Then
                                    ModuleSettingsForm4.frm1026_Load(sender, New System.EventArgs)
                                End If

                                g_sPreForm = "1026"

                            Case "1038"
                                gs_CloseActiveForm(AnalogOutputForm)
                                If g_sPreForm = "1038" Then
                                    If (g_PreParentNode Is g_SelectedNode.Parent) And (g_iModInfoIndex = g_iPreModInfoIndex) Then
                                        'nop
                                    Else
                                        g_flgReloadFrom = True
                                    End If
                                End If

                                g_sPreForm = "1038"

                            Case "1051"
                                gs_CloseActiveForm(frm1051)
                                If g_sPreForm = "1051" Then
                                    If (g_PreParentNode Is g_SelectedNode.Parent) And (g_iModInfoIndex = g_iPreModInfoIndex) Then
                                        'nop
                                    Else
                                        g_flgReloadFrom = True
                                    End If
                                End If

                                g_sPreForm = "1051"

                            Case "1055", "1055S"
                                gs_CloseActiveForm(DiDoMonitorForm)
                                If g_sPreForm = "1055" Then
                                    If (g_PreParentNode Is g_SelectedNode.Parent) And (g_iModInfoIndex = g_iPreModInfoIndex) Then
                                        'nop
                                    Else
                                        g_flgReloadFrom = True
                                    End If
                                End If

                                If g_sGartatiaKey = "GartatiaKey" Then
                                    DiDoMonitorForm.frm1055_Load(sender, New System.EventArgs)
                                End If

                                g_sPreForm = "1055"

                            Case "1057", "1058"
                                gs_CloseActiveForm(DigitalOutputForm)
                                If g_sPreForm = "1057" Then
                                    If (g_PreParentNode Is g_SelectedNode.Parent) And (g_iModInfoIndex = g_iPreModInfoIndex) Then
                                        'nop
                                    Else
                                        g_flgReloadFrom = True
                                    End If
                                End If

                                If g_sGartatiaKey = "GartatiaKey" Then
                                    DigitalOutputForm.frm1057_Load(sender, New System.EventArgs)
                                End If

                                g_sPreForm = "1057"

                            Case "1060"
                                ' Inside the "1060" case, only the exact types "1060" and "1060N"
                                ' do anything. Another type starting with 1060 passes no form on
                                ' and leaves g_sPreForm as it was.
                                If g_sModuleType = "1060" Then
                                    gs_CloseActiveForm(DigitalOutputForm2)
                                    If g_sPreForm = "1060" Then
                                        If (g_PreParentNode Is g_SelectedNode.Parent) And (g_iModInfoIndex = g_iPreModInfoIndex) Then
                                            'nop
                                        Else
                                            g_flgReloadFrom = True
                                        End If
                                    End If

                                    g_sPreForm = "1060"

                                ElseIf g_sModuleType = "1060N" Then
                                    gs_CloseActiveForm(ModuleSettingsForm5)
                                    If g_sPreForm = "1060N" Then
                                        If (g_PreParentNode Is g_SelectedNode.Parent) And (g_iModInfoIndex = g_iPreModInfoIndex) Then
                                            'nop
                                        Else
                                            g_flgReloadFrom = True
                                        End If
                                    End If

                                    g_sPreForm = "1060N"
                                End If

                            Case "1068", "1069", "1080"
                                gs_CloseActiveForm(DigitalOutputForm3)
                                If g_sPreForm = "1068" Then
                                    If (g_PreParentNode Is g_SelectedNode.Parent) And (g_iModInfoIndex = g_iPreModInfoIndex) Then
                                        'nop
                                    Else
                                        g_flgReloadFrom = True
                                    End If
                                End If

                                If g_sGartatiaKey = "GartatiaKey" Then
                                    DigitalOutputForm3.frm1068_Load(sender, New System.EventArgs)
                                End If

                                g_sPreForm = "1068"

                            Case "1212"
                                gs_CloseActiveForm(ModuleSettingsForm6)
                                If g_sPreForm = "1212" Then
                                    If (g_PreParentNode Is g_SelectedNode.Parent) And (g_iModInfoIndex = g_iPreModInfoIndex) Then
                                        'nop
                                    Else
                                        g_flgReloadFrom = True
                                    End If
                                End If

                                g_sPreForm = "1212"

                            Case "1213"
                                gs_CloseActiveForm(WiFiSettingsForm)
                                If g_sPreForm = "1213" Then
                                    If (g_PreParentNode Is g_SelectedNode.Parent) And (g_iModInfoIndex = g_iPreModInfoIndex) Then
                                        'nop
                                    Else
                                        g_flgReloadFrom = True
                                    End If
                                End If

                                g_sPreForm = "1213"

                            Case "1219"
                                gs_CloseActiveForm(ModuleSettingsForm7)
                                If g_sPreForm = "1219" Then
                                    If (g_PreParentNode Is g_SelectedNode.Parent) And (g_iModInfoIndex = g_iPreModInfoIndex) Then
                                        'nop
                                    Else
                                        g_flgReloadFrom = True
                                    End If
                                End If

                                g_sPreForm = "1219"

                            Case "1251"
                                gs_CloseActiveForm(ModuleSettingsForm8)
                                If g_sPreForm = "1251" Then
                                    If (g_PreParentNode Is g_SelectedNode.Parent) And (g_iModInfoIndex = g_iPreModInfoIndex) Then
                                        'nop
                                    Else
                                        g_flgReloadFrom = True
                                    End If
                                End If

                                g_sPreForm = "1251"

                            Case "1255", "1255S"
                                gs_CloseActiveForm(DigitalOutputForm4)
                                If g_sPreForm = "1255" Then
                                    If (g_PreParentNode Is g_SelectedNode.Parent) And (g_iModInfoIndex = g_iPreModInfoIndex) Then
                                        'nop
                                    Else
                                        g_flgReloadFrom = True
                                    End If
                                End If

                                If g_sGartatiaKey = "GartatiaKey" Then
                                    DigitalOutputForm4.frm1255_Load(sender, New System.EventArgs)
                                End If

                                g_sPreForm = "1255"

                            Case "1260"
                                gs_CloseActiveForm(ModuleSettingsForm9)
                                If g_sPreForm = "1260" Then
                                    If (g_PreParentNode Is g_SelectedNode.Parent) And (g_iModInfoIndex = g_iPreModInfoIndex) Then
                                        'nop
                                    Else
                                        g_flgReloadFrom = True
                                    End If
                                End If

                                g_sPreForm = "1260"

                            Case "1269"
                                gs_CloseActiveForm(ModuleSettingsForm10)
                                If g_sPreForm = "1269" Then
                                    If (g_PreParentNode Is g_SelectedNode.Parent) And (g_iModInfoIndex = g_iPreModInfoIndex) Then
                                        'nop
                                    Else
                                        g_flgReloadFrom = True
                                    End If
                                End If

                                g_sPreForm = "1269"

                            Case "1712", "1812"
                                gs_CloseActiveForm(ModuleConfigForm)
                                If g_sPreForm = "1812" Then
                                    If (g_PreParentNode Is g_SelectedNode.Parent) And (g_iModInfoIndex = g_iPreModInfoIndex) Then
                                        'nop
                                    Else
                                        g_flgReloadFrom = True
                                    End If
                                End If

                                If g_sGartatiaKey = "GartatiaKey" Then
                                    ModuleConfigForm.frm1812_Load(sender, New System.EventArgs)
                                End If

                                g_sPreForm = "1812"

                            Case "1719", "1819"
                                gs_CloseActiveForm(ModuleSettingsForm11)
                                If g_sPreForm = "1819" Then
                                    If (g_PreParentNode Is g_SelectedNode.Parent) And (g_iModInfoIndex = g_iPreModInfoIndex) Then
                                        'nop
                                    Else
                                        g_flgReloadFrom = True
                                    End If
                                End If

                                If g_sGartatiaKey = "GartatiaKey" Then
                                    ModuleSettingsForm11.frm1819_Load(sender, New System.EventArgs)
                                End If

                                g_sPreForm = "1819"

                            Case "1751", "1851"
                                gs_CloseActiveForm(ModuleSettingsForm12)
                                If g_sPreForm = "1851" Then
                                    If (g_PreParentNode Is g_SelectedNode.Parent) And (g_iModInfoIndex = g_iPreModInfoIndex) Then
                                        'nop
                                    Else
                                        g_flgReloadFrom = True
                                    End If
                                End If

                                If g_sGartatiaKey = "GartatiaKey" Then
                                    ModuleSettingsForm12.frm1851_Load(sender, New System.EventArgs)
                                End If

                                g_sPreForm = "1851"

                            Case "1755", "1755S", "1760", "1855", "1855S", "1860"
                                gs_CloseActiveForm(EthernetSettingsForm)
                                If g_sPreForm = "1855" Then
                                    If (g_PreParentNode Is g_SelectedNode.Parent) And (g_iModInfoIndex = g_iPreModInfoIndex) Then
                                        'nop
                                    Else
                                        g_flgReloadFrom = True
                                    End If
                                End If

                                If g_sGartatiaKey = "GartatiaKey" Then
                                    EthernetSettingsForm.frm1855_Load(sender, New System.EventArgs)
                                End If

                                g_sPreForm = "1855"

                            Case "1769", "1869"
                                gs_CloseActiveForm(DigitalOutputForm5)
                                If g_sPreForm = "1869" Then
                                    If (g_PreParentNode Is g_SelectedNode.Parent) And (g_iModInfoIndex = g_iPreModInfoIndex) Then
                                        'nop
                                    Else
                                        g_flgReloadFrom = True
                                    End If
                                End If

                                If g_sGartatiaKey = "GartatiaKey" Then
                                    DigitalOutputForm5.frm1869_Load(sender, New System.EventArgs)
                                End If

                                g_sPreForm = "1869"

                            Case "1951"
                                gs_CloseActiveForm(ModuleSettingsForm13)
                                If g_sPreForm = "1951" Then
                                    If (g_PreParentNode Is g_SelectedNode.Parent) And (g_iModInfoIndex = g_iPreModInfoIndex) Then
                                        'nop
                                    Else
                                        g_flgReloadFrom = True
                                    End If
                                End If

                                g_sPreForm = "1951"

                            Case "1955", "1955S", "1960"
                                gs_CloseActiveForm(EthernetSettingsForm2)
                                If g_sPreForm = "1955" Then
                                    If (g_PreParentNode Is g_SelectedNode.Parent) And (g_iModInfoIndex = g_iPreModInfoIndex) Then
                                        'nop
                                    Else
                                        g_flgReloadFrom = True
                                    End If
                                End If

                                If g_sGartatiaKey = "GartatiaKey" Then
                                    EthernetSettingsForm2.frm1955_Load(sender, New System.EventArgs)
                                End If

                                g_sPreForm = "1955"

                            Case "3016", "3016U"
                                gs_CloseActiveForm(DigitalOutputForm6)
                                If g_sPreForm = "3016" Then
                                    If (g_PreParentNode Is g_SelectedNode.Parent) And (g_iModInfoIndex = g_iPreModInfoIndex) Then
                                        'nop
                                    Else
                                        g_flgReloadFrom = True
                                    End If
                                End If

                                If g_sGartatiaKey = "GartatiaKey" Then
                                    DigitalOutputForm6.frm3016_Load(sender, New System.EventArgs)
                                End If

                                g_sPreForm = "3016"

                            Case "3030"
                                gs_CloseActiveForm(frm3030)
                                If g_sPreForm = "3030" Then
                                    If (g_PreParentNode Is g_SelectedNode.Parent) And (g_iModInfoIndex = g_iPreModInfoIndex) Then
                                        'nop
                                    Else
                                        g_flgReloadFrom = True
                                    End If
                                End If

                                g_sPreForm = "3030"

                            Case "3084"
                                gs_CloseActiveForm(ModuleSettingsForm14)
                                If g_sPreForm = "3084" Then
                                    If (g_PreParentNode Is g_SelectedNode.Parent) And (g_iModInfoIndex = g_iPreModInfoIndex) Then
                                        'nop
                                    Else
                                        g_flgReloadFrom = True
                                    End If
                                End If

                                g_sPreForm = "3084"

                            Case "3289", "3290"
                                gs_CloseActiveForm(ModuleSettingsForm15)
                                If g_sPreForm = "3289" Then
                                    If (g_PreParentNode Is g_SelectedNode.Parent) And (g_iModInfoIndex = g_iPreModInfoIndex) Then
                                        'nop
                                    Else
                                        g_flgReloadFrom = True
                                    End If
                                End If

                                If g_sGartatiaKey = "GartatiaKey" Then
                                    ModuleSettingsForm15.frm3289_Load(sender, New System.EventArgs)
                                End If

                                g_sPreForm = "3289"

                            Case "3450"
                                gs_CloseActiveForm(ModbusModuleForm)
                                If g_sPreForm = "3450" Then
                                    If (g_PreParentNode Is g_SelectedNode.Parent) And (g_iModInfoIndex = g_iPreModInfoIndex) Then
                                        'nop
                                    Else
                                        g_flgReloadFrom = True
                                    End If
                                End If

                                g_sPreForm = "3450"

                            Case "4848"
                                gs_CloseActiveForm(frmMain)
                                If g_sPreForm = "4848" Then
                                    If (g_PreParentNode Is g_SelectedNode.Parent) And (g_iModInfoIndex = g_iPreModInfoIndex) Then
                                        'nop
                                    Else
                                        g_flgReloadFrom = True
                                    End If
                                End If

                                g_sPreForm = "4848"

                                ' frmMain shows a module through its own tree: its root gets this
                                ' port, whose module nodes keep the order of the shared module list,
                                ' and the module is selected there once this handler has cleared
                                ' g_isTreeProcessing (frmMain's AfterSelect refuses it before).
                                frmMain.TreeView1.Nodes(0).Text = g_SelectedNode.Parent.Parent.Text.Replace("Ports", "PC")
                                frmMain.TreeView1.Nodes(0).Nodes.Clear()
                                ' Clone copies the parent node with its whole subtree, so the
                                ' nodes in this tree stay where they are.
                                frmMain.TreeView1.Nodes(0).Nodes.Add(g_SelectedNode.Parent.Clone())
                                ' The lambda reads g_SelectedNode.Index when it runs, after this
                                ' handler has returned, so it uses whatever node g_SelectedNode
                                ' holds at that moment.
                                frmMain.BeginInvoke(New MethodInvoker(Sub() frmMain.TreeView1.SelectedNode = frmMain.TreeView1.Nodes(0).Nodes(0).Nodes(g_SelectedNode.Index)))

                            Case "1188", "2188", "5188", "5190", "6188"
                                gs_CloseActiveForm(ControllerRtcForm)
                                If g_sPreForm = "1188" Then
                                    If (g_PreParentNode Is g_SelectedNode.Parent) And (g_iModInfoIndex = g_iPreModInfoIndex) Then
                                        'nop
                                    Else
                                        g_flgReloadFrom = True
                                    End If
                                End If

                                If g_sGartatiaKey = "GartatiaKey" Then
                                    ControllerRtcForm.frm1188_Load(sender, New System.EventArgs)
                                End If

                                g_sPreForm = "1188"

                            ' These types use the same form and key as the 1188 family, so
                            ' switching between a 1188 and a 1189 module at different positions
                            ' raises the reload flag.
                            Case "1189", "2189", "5189", "5191", "6189"
                                gs_CloseActiveForm(ControllerRtcForm)
                                If g_sPreForm = "1188" Then
                                    If (g_PreParentNode Is g_SelectedNode.Parent) And (g_iModInfoIndex = g_iPreModInfoIndex) Then
                                        'nop
                                    Else
                                        g_flgReloadFrom = True
                                    End If
                                End If

                                If g_sGartatiaKey = "GartatiaKey" Then
                                    ControllerRtcForm.frm1188_Load(sender, New System.EventArgs)
                                End If

                                g_sPreForm = "1188"

                            Case "5288", "5289", "5290", "5388", "5389", "5390"
                                gs_CloseActiveForm(ControllerCalibrationForm)
                                If g_sPreForm = "5288" Then
                                    If (g_PreParentNode Is g_SelectedNode.Parent) And (g_iModInfoIndex = g_iPreModInfoIndex) Then
                                        'nop
                                    Else
                                        g_flgReloadFrom = True
                                    End If
                                End If

                                If g_sGartatiaKey = "GartatiaKey" Then
                                    ControllerCalibrationForm.frm5288_Load(sender, New System.EventArgs)
                                End If

                                g_sPreForm = "5288"

                        End Select

                        ' These two values are recorded only for module nodes, and they are what
                        ' the next module selection compares against.
                        g_PreParentNode = g_SelectedNode.Parent
                        g_iPreModInfoIndex = g_SelectedNode.Index

                    End If

                End If

            End If

        End If

' Common exit, also reached by falling through from the root, COM port and IP branches.
ExitTree:
        LockWindowUpdate(0)
        Cursor = Cursors.Default
        g_isTreeProcessing = False

    End Sub

    Private Function IsEthernet(ByVal sNode As String, ByVal IsServer As Boolean) As Boolean
        If IsServer = False Then
            'Check the string has "." or not
            If InStr(sNode, ".") = 0 Then
                Return False
            End If

        Else
            DivideServerIP()

            If frmEthernet.txtIP1.Text = "" Then
                frmEthernet.txtIP1.Focus()

                Return False
            End If

            If frmEthernet.txtIP2.Text = "" Then
                frmEthernet.txtIP2.Focus()

                Return False
            End If

            If frmEthernet.txtIP3.Text = "" Then
                frmEthernet.txtIP3.Focus()

                Return False
            End If

            If frmEthernet.txtIP4.Text = "" Then
                frmEthernet.txtIP4.Focus()

                Return False
            End If

            If Val(frmEthernet.txtIP1.Text) > 255 Then
                frmEthernet.txtIP1.Focus()

                Return False
            End If

            If Val(frmEthernet.txtIP2.Text) > 255 Then
                frmEthernet.txtIP2.Focus()

                Return False
            End If

            If Val(frmEthernet.txtIP3.Text) > 255 Then
                frmEthernet.txtIP3.Focus()

                Return False
            End If

            If Val(frmEthernet.txtIP4.Text) > 255 Then
                frmEthernet.txtIP4.Focus()

                Return False
            End If

        End If

        Return True

    End Function


    Private Sub DivideServerIP()
        Dim sIP() As String

        If g_sServerIP = "" Then
            sIP = Split(g_SelectedNode.Text, ".")
            ' g_flgExitIP is True only while the four boxes are being written.
            g_flgExitIP = True
            frmEthernet.txtIP1.Text = sIP(0)
            frmEthernet.txtIP2.Text = sIP(1)
            frmEthernet.txtIP3.Text = sIP(2)
            frmEthernet.txtIP4.Text = 1
            g_flgExitIP = False

        Else
            sIP = Split(g_sServerIP, ".")
            g_flgExitIP = True
            frmEthernet.txtIP1.Text = sIP(0)
            frmEthernet.txtIP2.Text = sIP(1)
            frmEthernet.txtIP3.Text = sIP(2)
            frmEthernet.txtIP4.Text = sIP(3)
            g_flgExitIP = False
        End If

    End Sub

    ''' <summary>
    ''' Runs on its own thread as a connect watchdog. It keeps the client g_TcpClient held when it
    ''' started, sleeps g_iConnectTimeout milliseconds, and closes that client if it is still not
    ''' connected; this makes a Connect still waiting on the UI thread fail into ConnectTcpClient's
    ''' catch blocks. A client that connected in time is left open, and errors from Close are
    ''' ignored.
    ''' </summary>
    Private Sub CheckConnect()
        Dim client As Net.Sockets.TcpClient = g_TcpClient
        Threading.Thread.Sleep(g_iConnectTimeout)

        On Error Resume Next
        If client.Connected = False Then
            client.Close()
        End If
    End Sub

    ''' <summary>
    ''' Opens g_TcpClient to sServerIP on the module's Tx port, bound locally to sIP. It returns
    ''' "OK", or the failure text it also writes to frmNone.lblMessage. The call blocks the UI
    ''' thread until Connect returns or CheckConnect closes the client at the timeout.
    ''' </summary>
    Private Function ConnectTcpClient(ByVal sIP As String, ByVal sServerIP As String, ByVal flgAction As Boolean) As String
        Dim iPortTx As Integer

        ' The port comes from the current module info, so g_iModuleIndex and g_iModInfoIndex must
        ' already point at that module.
        iPortTx = Integer.Parse(g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sPortTx)

        ' Port 0 lets the system choose the local port; only the local address is fixed.
        Dim IpClient As New Net.IPEndPoint(Net.IPAddress.Parse(sIP), 0)


        If flgAction Then
            frmMainMDI.ToolStrip1.Enabled = False
            TreeView1.Enabled = False
        End If

        Try
            frmMainMDI.Cursor = Cursors.WaitCursor
            Cursor = Cursors.WaitCursor
            g_TcpClient = Nothing
            ' The timeout is read from frmEthernet's box as milliseconds, the unit Thread.Sleep
            ' takes. Text that is not an integer throws and ends in the general catch.
            g_iConnectTimeout = Integer.Parse(frmEthernet.txtTimeoutConnect.Text)

            ' g_TcpClient must hold the new client before the watchdog starts, because
            ' CheckConnect takes its reference from that global.
            g_TcpClient = New System.Net.Sockets.TcpClient(IpClient)

            Dim CheckConnectThread As New Threading.Thread(AddressOf CheckConnect)
            CheckConnectThread.Start()

            g_TcpClient.Connect(sServerIP, iPortTx)
            ' NoDelay False keeps Nagle's algorithm on for this client.
            g_TcpClient.NoDelay = False

        Catch ex1 As Threading.ThreadAbortException
            ' Every catch gives the same result: language entry 1201 followed by the server IP,
            ' which the caller sees as anything but "OK".
            frmNone.lblMessage.Text = LoadLangString("1201") & " " & sServerIP

            Return frmNone.lblMessage.Text

        Catch ex2 As ArgumentOutOfRangeException
            frmNone.lblMessage.Text = LoadLangString("1201") & " " & sServerIP

            Return frmNone.lblMessage.Text

        Catch ex As Net.Sockets.SocketException
            frmNone.lblMessage.Text = ex.Message

            frmNone.lblMessage.Text = LoadLangString("1201") & " " & sServerIP

            Return frmNone.lblMessage.Text

        Catch ex5 As Exception
            frmNone.lblMessage.Text = LoadLangString("1201") & " " & sServerIP

            Return frmNone.lblMessage.Text

        Finally
            ' Finally also runs after the Returns in the catches. The toolstrip, search and tree
            ' are re-enabled only when this call disabled them.
            If flgAction Then
                frmMainMDI.ToolStrip1.Enabled = True
                frmMainMDI.ToolbarSearch.Enabled = True
                TreeView1.Enabled = True
            End If

            frmMainMDI.Cursor = Cursors.Default
            Cursor = Cursors.Default

        End Try

        Return "OK"

    End Function

    ''' <summary>
    ''' Creates the UDP pair for a module: a send client aimed at sServerIP on the Tx port, and a
    ''' receive client bound locally to the Rx port. It also builds g_ReceEndPoint from sIP and the
    ''' Rx port. It returns "OK" only when both clients were made, with the same failure text
    ''' handling as the TCP case.
    ''' </summary>
    Private Function ConnectUdpClient(ByVal sIP As String, ByVal sServerIP As String) As String
        Dim iPortTx, iPortRx As Integer

        iPortTx = Integer.Parse(g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sPortTx)
        iPortRx = Integer.Parse(g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sPortRx)
        g_ReceEndPoint = New System.Net.IPEndPoint(Net.IPAddress.Parse(sIP), iPortRx)

        ' Unlike the TCP case, the toolstrip and tree are always disabled here, then re-enabled in
        ' Finally, which also enables search.
        frmMainMDI.ToolStrip1.Enabled = False
        TreeView1.Enabled = False

        Try
            g_UdpSendClient = New System.Net.Sockets.UdpClient(sServerIP, iPortTx)
            Try
                ' If the receive port cannot be bound, the send client already made is closed
                ' before the error goes on to the catches below, so a failure leaves neither
                ' client open.
                g_UdpReceClient = New System.Net.Sockets.UdpClient(iPortRx)
            Catch exRx As Exception
                g_UdpSendClient.Close()
                Throw
            End Try

        Catch ex As Threading.ThreadAbortException
            frmNone.lblMessage.Text = LoadLangString("1201") & " " & sServerIP

            Return frmNone.lblMessage.Text

        Catch ex1 As ArgumentOutOfRangeException
            frmNone.lblMessage.Text = LoadLangString("1201") & " " & sServerIP

            Return frmNone.lblMessage.Text

        Catch ex2 As System.Net.Sockets.SocketException
            frmNone.lblMessage.Text = LoadLangString("1201") & " " & sServerIP

            Return frmNone.lblMessage.Text

        Catch ex5 As Exception
            frmNone.lblMessage.Text = LoadLangString("1201") & " " & sServerIP

            Return frmNone.lblMessage.Text

        Finally
            frmMainMDI.ToolStrip1.Enabled = True
            frmMainMDI.ToolbarSearch.Enabled = True
            TreeView1.Enabled = True

        End Try
        ' Set only after both clients exist, since a catch returns before reaching it. The close
        ' steps in AfterSelect read this flag to close both clients.
        g_isUdpOpen = True

        Return "OK"

    End Function

End Class
