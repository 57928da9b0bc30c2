' Drives the main form's device tree and module searches. It rebuilds the tree of serial ports and
' network adapters, starts or cancels an Ethernet search, and checks the settings around a serial
' search. g_arrCOMModule is rebuilt along with the tree: one entry is appended for each port or
' adapter node, in the order the nodes are created. g_isInSearching decides whether
' Search_Ethernet starts or cancels, and PreSearchModules reads it afterwards to choose its
' closing message. The search and refresh paths close the shared TCP client, both UDP clients and,
' where they need to, SerialPort1 before reusing them.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports System.IO.Ports
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading
Imports System.Management

Partial Public Class frmMain
   Inherits System.Windows.Forms.Form

   ''' <summary>
   ''' Acts as a toggle on g_isInSearching. When idle, it connects to the selected node's address
   ''' and starts the search through PreSearchModulesEthernet. When already searching, it cancels
   ''' instead. The paths that reach the end close the TCP and UDP links again; the early exits do
   ''' not.
   ''' </summary>
   Private Sub Search_Ethernet()

      On Error Resume Next

      If g_isInSearching = False Then
         ' The station range boxes' focus-loss handlers are called directly, so they act on the
         ' typed values before the search starts, even if focus never left the boxes.
         txtStationE0_LostFocus(ToolbarSearch, New System.EventArgs())
         txtStationE1_LostFocus(ToolbarSearch, New System.EventArgs())
         g_flgStopQuerying = False
         m_flgQueryDIDO = False
         ' Any link left open by an earlier run is closed before a new connection is made.
         If Not g_TcpClient Is Nothing Then
            If g_TcpClient.Connected Then
               g_TcpClient.Close()
            End If
         End If
         If m_isUdpOpen Then
            g_UdpSendClient.Close()
         End If
         If m_isUdpOpen Then
            g_UdpReceClient.Close()
         End If

         Dim sError As String = ""
         ' Only these two client types connect. For any other value sError stays empty, which is
         ' not "OK", so the method takes the failure exit below.
         If g_strClientType = "TCP_RTU" Then


            sError = ConnectTcpClient(m_SelectedNode.Text, m_sServerIP, True)
         ElseIf g_strClientType = "UDP_RTU" Then

            sError = ConnectUdpClient(m_SelectedNode.Text, m_sServerIP)
         End If
         ' Both connect helpers report success as the exact string "OK". On anything else, the
         ' message box shows lblMessage.Text rather than sError, and only when m_flgFromSearch is
         ' set. LockWindowUpdate(0) releases any window update lock before returning.
         If sError <> "OK" Then
            TreeView1.Focus()
            LockWindowUpdate(0)
            If m_flgFromSearch Then
               MsgBox(lblMessage.Text & Space(6), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATC")
            End If
            Exit Sub
         End If

         ' These flags are set only after a connection succeeds, so a failed connect leaves the
         ' form idle and the next click tries again.
         g_flgRedo = True
         g_isInSearching = True

         TreeView1.Enabled = False
         TimerDisplay.Enabled = True

         ' A False result undoes the searching state and re-enables the tree; the links are left
         ' as they are on this exit.
         If PreSearchModulesEthernet() = False Then
            g_isInSearching = False
            TreeView1.Enabled = True
            TreeView1.Focus()
            Exit Sub
         End If

      Else
         ' The cancel branch only sets flags and restores controls. It does not itself stop any
         ' running code, and eSearchCancel records where the stop came from.
         g_isInSearching = False

         TreeView1.Enabled = True
         g_flgForcedLeave = True
         g_iSignalFrom = eSignalFrom.eSearchCancel


         TimerDisplay.Enabled = False

         EnableScreen()
         ToolbarSearchStop.Enabled = False
         MenuItemSearchStop.Enabled = False
      End If

      ' Reached after a search returns or after a cancel, and leaves no TCP or UDP link open.
      If Not g_TcpClient Is Nothing Then
         If g_TcpClient.Connected Then
            g_TcpClient.Close()
         End If
      End If
      If m_isUdpOpen Then
         g_UdpSendClient.Close()
      End If
      If m_isUdpOpen Then
         g_UdpReceClient.Close()
      End If

   End Sub

   ''' <summary>
   ''' Stop runs the same handler as Search, passing on its own sender and arguments.
   ''' </summary>
   Private Sub ToolbarSearchStop_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolbarSearchStop.Click
   ToolbarSearch_Click(sender, e)
  End Sub

   Private Sub ToolbarRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolbarRefresh.Click

      On Error Resume Next

      ' All links are closed before the rebuild, because RefreshTreeView reassigns
      ' SerialPort1.PortName, which cannot change while the port is open.
      If Not g_TcpClient Is Nothing Then
         If g_TcpClient.Connected Then
            g_TcpClient.Close()
         End If
      End If
      If m_isUdpOpen Then
         g_UdpSendClient.Close()
      End If
      If m_isUdpOpen Then
         g_UdpReceClient.Close()
      End If
      If SerialPort1.IsOpen Then
         SerialPort1.Close()
      End If

      Me.Cursor = Cursors.WaitCursor
      Me.RefreshTreeView()
      Me.Cursor = Cursors.Default

      ToolbarSearch.Enabled = False

      ' Node 0 is the "PC" root, which RefreshTreeView adds first.
      TreeView1.SelectedNode = TreeView1.Nodes.Item(0)
      picRoot.BringToFront()

   End Sub


   Private Sub ToolbarContents_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolbarContents.Click
      Try
         ' The help file is looked for beside the executable. If starting it throws, message 9002
         ' is shown with the file name.
         Process.Start(Application.StartupPath & "\" & "Help.chm")
      Catch ex As Exception
         MsgBox(LoadLangString("9002") & " Help.chm" & Space(6), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATC")
      End Try
   End Sub


   Private Sub ToolbarAbout_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolbarAbout.Click
        frmAbout.ShowDialog()
    End Sub

    ''' <summary>
    ''' Rebuilds the tree from scratch, and g_arrCOMModule with it. COM ports go under "PC" in
    ''' ascending number, then any Ethernet adapters go under "Ethernet", then, when the key
    ''' matches, a COM0 node filled with virtual modules. m_iArrCOMIndex ends as the last used
    ''' index, or -1 if nothing was added.
    ''' </summary>
    Private Sub RefreshTreeView()

        Dim iTempArray As Integer
        ' Dim Num(0) gives one slot holding 0. With no usable ports it stays that way, and the add
        ' loop below runs from 0 to iTempArray - 1 = -1, adding nothing.
        Dim Num(0), nIx, nJx, nTemp As Integer
        Dim rootCOM As TreeNode
        Dim rootEthernet As TreeNode
        Dim nodText As String
        Dim nodKey As String

        iTempArray = 0

        TreeView1.Nodes.Clear()
        rootCOM = TreeView1.Nodes.Add("KeyRoot1", "PC", 0, 0)

        Erase g_arrCOMModule
        m_iArrCOMIndex = -1

        ' From here on, errors skip to the next statement. This includes errors from WMI and from
        ' SearchVirtualModules, which then ends early and control resumes here after the call.
        On Error Resume Next

        '1. Query existing COM ports
        For Each sName As String In My.Computer.Ports.SerialPortNames
            nodText = ""
            ' Reads the trailing digits (codes 48 to 57 are "0" to "9"), so "COM12" gives "12", as
            ' does "/dev/ttyUSB12" (the names Mono lists; the port is then opened as "COM12").
            For i = Len(sName.TrimEnd("0123456789".ToCharArray())) + 1 To Len(sName)
                If Asc(Mid$(sName, i, 1)) >= 48 And Asc(Mid$(sName, i, 1)) <= 57 Then
                Else
                    Exit For
                End If
                nodText = nodText & Mid$(sName, i, 1)
            Next
            nTemp = CInt(nodText)
            ' Only ports 1 to 256 are kept, and each kept number is appended, growing Num one slot
            ' at a time.
            If nTemp >= 1 And nTemp <= 256 Then
                ReDim Preserve Num(iTempArray)
                Num(iTempArray) = nTemp
                iTempArray = iTempArray + 1
            End If
        Next sName


        ' Exchange sort into ascending order. For example, {10, 3, 1} becomes {1, 3, 10}, so the
        ' nodes read COM1, COM3, COM10 rather than following the order the system listed them.
        For nIx = LBound(Num) To UBound(Num)
            For nJx = nIx + 1 To UBound(Num)
                If Num(nIx) > Num(nJx) Then
                    nTemp = Num(nIx)
                    Num(nIx) = Num(nJx)
                    Num(nJx) = nTemp
                End If
            Next
        Next


        If Not g_TcpClient Is Nothing Then
            If g_TcpClient.Connected Then
                g_TcpClient.Close()
            End If
        End If
        If m_isUdpOpen Then
            g_UdpSendClient.Close()
        End If
        If m_isUdpOpen Then
            g_UdpReceClient.Close()
        End If
        SerialPort1.Close()

        ' Each port gets a node and a matching g_arrCOMModule entry with iarrModuleInfoIndex -1,
        ' which PreSearchModules raises to 0 when it adds the first info slot.
        ' SerialPort1.PortName is left set to the last, highest-numbered port.
        For nIx = LBound(Num) To iTempArray - 1
            SerialPort1.PortName = "COM" & Num(nIx)
            nodKey = "COM" & Num(nIx)
            rootCOM.Nodes.Add("KyeRoot1", nodKey, 1, 2)
            m_iArrCOMIndex = m_iArrCOMIndex + 1
            ReDim Preserve g_arrCOMModule(m_iArrCOMIndex)
            ' Mid$ from character 4 drops the "COM" prefix, so "COM12" gives "12", which is stored
            ' as 12.
            g_arrCOMModule(m_iArrCOMIndex).iComPort = CInt(Mid$(nodKey, 4, Len(nodKey) - 3))
            g_arrCOMModule(m_iArrCOMIndex).iarrModuleInfoIndex = -1
        Next

        'Search network connection setups on WindowsNT based system 
        If g_flgEthernetEnabled Then
            Dim query As New ManagementObjectSearcher("SELECT * FROM Win32_NetworkAdapterConfiguration")
            rootEthernet = TreeView1.Nodes.Add("KeyRoot2", "Ethernet", 19, 19)
            For Each n As ManagementObject In query.Get
                If n.Item("IPEnabled") AndAlso n.Item("IPAddress")(0) <> "0.0.0.0" Then
                    rootEthernet.Nodes.Add("KyeRoot2", n.Item("IPAddress")(0), 17, 18)
                    m_iArrCOMIndex = m_iArrCOMIndex + 1
                    ReDim Preserve g_arrCOMModule(m_iArrCOMIndex)
                    ' Ethernet entries are appended after all COM entries, with fixed port 502 for
                    ' sending and 2000 for receiving.
                    g_arrCOMModule(m_iArrCOMIndex).isEthernet = True
                    g_arrCOMModule(m_iArrCOMIndex).sConnection = "Modbus RTU Over TCP/IP"
                    g_arrCOMModule(m_iArrCOMIndex).sIP = n.Item("IPAddress")(0)
                    g_arrCOMModule(m_iArrCOMIndex).iPortTx = 502
                    g_arrCOMModule(m_iArrCOMIndex).iPortRx = 2000
                End If
            Next n
        End If

        ' With this key value, a COM0 node is appended as the last child of "PC" and becomes
        ' m_SelectedNode, which SearchVirtualModules fills and collapses. In that case the tree is
        ' expanded there instead of in the Else branch.
        If g_sGartatiaKey = "GartatiaKey" Then
            nodKey = "COM0"
            rootCOM.Nodes.Add("KyeRoot1", nodKey, 1, 2)
            m_iArrCOMIndex = m_iArrCOMIndex + 1
            ReDim Preserve g_arrCOMModule(m_iArrCOMIndex)
            g_arrCOMModule(m_iArrCOMIndex).iComPort = CInt(Mid$(nodKey, 4, Len(nodKey) - 3))
            g_arrCOMModule(m_iArrCOMIndex).iarrModuleInfoIndex = -1

            m_SelectedNode = Me.TreeView1.Nodes.Item(0).Nodes.Item(Me.TreeView1.Nodes.Item(0).Nodes.Count - 1)

            SearchVirtualModules()

        Else
            TreeView1.ExpandAll()

        End If

    End Sub

    ''' <summary>
    ''' Builds a simulated module list for the COM0 node from the Main table instead of querying
    ''' hardware. Rows are read into parallel arrays and known module names map to fixed code
    ''' strings. Each known module is then added through AddNodes under entry m_iArrCOMIndex, which
    ''' is the COM0 entry just created.
    ''' </summary>
    Private Sub SearchVirtualModules()

        Dim sModule As String
        Dim sModuleType As String
        Dim arrModules() As String
        Dim arrCode() As String
        Dim iModuleIndex As Integer
        Dim dbreader As OleDbDataReader
        Dim dbcommand As OleDbCommand
        Dim sSql As String
        Dim iModuleNo As Integer
        Dim iStation As Integer
        Dim arrDI(), arrDO() As Integer

        sModuleType = ""
        sModule = ""

        sSql = ""

        sSql = "Select * From Main " & _
         "Order By " & "SModule"

        ' The arrays start with one empty slot, so with no rows the loop below sees arrCode(0) =
        ' "" and adds nothing.
        ReDim arrModules(0)
        ReDim arrCode(0)

        iModuleIndex = -1
        dbcommand = New OleDbCommand(sSql, f_Connection)
        dbreader = dbcommand.ExecuteReader()


        Do While dbreader.Read() = True
            iModuleIndex += 1
            ReDim Preserve arrModules(iModuleIndex)
            ReDim Preserve arrCode(iModuleIndex)
            ReDim Preserve arrDI(iModuleIndex)
            ReDim Preserve arrDO(iModuleIndex)

            arrModules(iModuleIndex) = dbreader.Item("SModule")
            ' Names not listed here keep an empty code and are skipped when nodes are added. The
            ' strings are passed to AddNodes unchanged.
            Select Case arrModules(iModuleIndex)
                Case "1010"
                    arrCode(iModuleIndex) = "10100000B100000000000000"
                Case "1051"
                    arrCode(iModuleIndex) = "10510000A300000000000000"
                Case "1055"
                    arrCode(iModuleIndex) = "10550000A300000000000000"
                Case "1055S"
                    arrCode(iModuleIndex) = "10555300A300000000000000"
                Case "1057"
                    arrCode(iModuleIndex) = "10570000A300000000000000"
                Case "1058"
                    arrCode(iModuleIndex) = "10580000A300000000000000"
                Case "1060"
                    arrCode(iModuleIndex) = "10600000A300000000000000"
                Case "1068"
                    arrCode(iModuleIndex) = "10680000A300000000000000"
                Case "1069"
                    arrCode(iModuleIndex) = "10690000A300000000000000"
                Case "3016"
                    arrCode(iModuleIndex) = "30160000A10000000FA533AA"
                Case "3016U"
                    arrCode(iModuleIndex) = "30165500A101000000000000"
                Case "1188"
                    arrCode(iModuleIndex) = "11880000B1000000FF3705D7"
                Case "1189"
                    arrCode(iModuleIndex) = "11890000B1000000FF3705D7"
                Case "2188"
                    arrCode(iModuleIndex) = "21880000B1000000FF3705D7"
                Case "2189"
                    arrCode(iModuleIndex) = "21890000B1000000FF3705D7"
                Case "5188"
                    arrCode(iModuleIndex) = "51880000B1000000FF3705D7"
                Case "5189"
                    arrCode(iModuleIndex) = "51890000B1000000FF3705D7"
                Case "5190"
                    arrCode(iModuleIndex) = "51900000B1000000FF3705D7"
                Case "5191"
                    arrCode(iModuleIndex) = "51910000B1000000FF3705D7"
                Case "5288"
                    arrCode(iModuleIndex) = "52880000B1000000FF3705D7"
                Case "5289"
                    arrCode(iModuleIndex) = "52890000B1000000FF3705D7"
                Case "5290"
                    arrCode(iModuleIndex) = "52900000B1000000FF3705D7"
                Case "6188"
                    arrCode(iModuleIndex) = "61880000B1000000FF3705D7"
                Case "6189"
                    arrCode(iModuleIndex) = "61890000B1000000FF3705D7"
            End Select
            arrDI(iModuleIndex) = dbreader.Item("DI")
            arrDO(iModuleIndex) = dbreader.Item("DO")
        Loop

        dbreader.Close()

        m_iStation = 0
        Status2.Text = g_strStation & " " & 1

        ' Fixed serial settings are used for all virtual modules; nothing is opened in this
        ' method.
        m_sProtocol = "RTU"
        m_iBaudRate = 9600
        m_sSettings = "n,8,1"

        iModuleNo = m_iArrCOMIndex

        ' Stations count only known modules, in SModule order. For example, rows "1010", "1999",
        ' "2188" give station 1 to 1010, skip 1999, and give station 2 to 2188. m_iStation holds
        ' the current station while AddNodes runs.
        For iModuleIndex = LBound(arrModules) To UBound(arrModules)
            If arrCode(iModuleIndex) <> "" Then
                sModule = arrModules(iModuleIndex)
                iStation = iStation + 1
                m_iStation = iStation
                Call AddNodes(arrCode(iModuleIndex), iModuleNo)
            End If
        Next

        TreeView1.ExpandAll()

        ' The whole tree is expanded, then only the COM0 node is folded back.
        m_SelectedNode.Collapse()
    End Sub

    ''' <summary>
    ''' Checks the search settings, then runs SearchModules synchronously with the controls locked,
    ''' and restores them afterwards. It returns False on a failed check, before anything has been
    ''' changed. It also returns False on a disconnected COM port or a failed reopen of SerialPort1,
    ''' and True otherwise.
    ''' </summary>
    Private Function PreSearchModules() As Boolean
        Dim i As Integer
        Dim flgAtLeastOneChecked As Boolean

        On Error Resume Next

        flgAtLeastOneChecked = False
        If chkModbus0.Checked = True Then
            flgAtLeastOneChecked = True
        ElseIf chkModbus1.Checked = True Then
            flgAtLeastOneChecked = True
        End If

        If flgAtLeastOneChecked = False Then
            chkModbus0.Focus()
            MsgBox(LoadLangString("9027") & Space(6), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATC")
            PreSearchModules = False
            Exit Function
        End If

        ' Val compares numbers, so a start of "10" with an end of "9" is rejected (10 > 9),
        ' although a text comparison would accept it. An empty box counts as 0.
        If Val(txtStation0.Text) > Val(txtStation1.Text) Then
            txtStation0.Focus()
            MsgBox(LoadLangString("9028") & Space(6), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATC")
            PreSearchModules = False
            Exit Function
        End If

        flgAtLeastOneChecked = False
        For i = LBound(radSettings) To UBound(radSettings)
            If radSettings(i).Checked = True Then
                flgAtLeastOneChecked = True
                Exit For
            End If
        Next i
        If flgAtLeastOneChecked = False Then
            radSettings0.Focus()
            MsgBox(LoadLangString("9029") & Space(6), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATC")
            PreSearchModules = False
            Exit Function
        End If

        flgAtLeastOneChecked = False
        For i = LBound(chkBaudRate) To UBound(chkBaudRate)
            If chkBaudRate(i).Checked = True Then
                flgAtLeastOneChecked = True
                Exit For
            End If
        Next i
        If flgAtLeastOneChecked = False Then
            chkBaudRate0.Focus()
            MsgBox(LoadLangString("9030") & Space(6), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATC")
            PreSearchModules = False
            Exit Function
        End If

        DisableScreen()

        txtTimeout.Enabled = False
        txtDelay.Enabled = False

        MenuItemFile.Enabled = False
        MenuItemSearch.Enabled = False
        MenuItemSearchStop.Enabled = True
        MenuItemRefresh.Enabled = False
        MenuItemHelp.Enabled = False
        ToolbarSave.Enabled = False
        ToolbarSearch.Enabled = False
        ToolbarSearchStop.Enabled = True
        ToolbarRefresh.Enabled = False
        ToolbarContents.Enabled = False
        ToolbarAbout.Enabled = False

        ' The first search after loading keeps the existing nodes; every later search first
        ' removes the selected node's module nodes.
        If m_flgJustLoaded Then
            m_flgJustLoaded = False
        ElseIf m_flgJustLoaded = False Then
            RemoveModuleNodes(m_SelectedNode)
        End If

        Status4.Text = LoadLangString("0912")

        TimerDisplay.Enabled = True

        ' This call runs to completion before the lines below restore the controls.
        Call SearchModules()

        Status4.Text = ""

        TimerDisplay.Enabled = False

        txtTimeout.Enabled = True
        txtDelay.Enabled = True

        MenuItemFile.Enabled = True
        MenuItemSearch.Enabled = True
        MenuItemSearchStop.Enabled = False
        MenuItemRefresh.Enabled = True
        MenuItemHelp.Enabled = True
        ToolbarSave.Enabled = True
        ToolbarSearch.Enabled = True
        ToolbarSearchStop.Enabled = False
        ToolbarRefresh.Enabled = True
        ToolbarContents.Enabled = True
        ToolbarAbout.Enabled = True

        EnableScreen()

        ' The disconnect text is matched exactly; for port 3 that is "COM3 " followed by
        ' g_strIsDisconnected. On a match Search stays disabled and the serial port is not
        ' reopened.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            ToolbarSearch.Enabled = False
            MenuItemSearch.Enabled = False
            PreSearchModules = False
            Exit Function
        End If

        Status1.Text = ""
        Status2.Text = ""
        Status3.Text = ""
        Status4.Text = ""
        Status4.Image = Image16.Images(1)

        ' When modules were found, entry g_iModuleIndex gains one more arrModuleInfo slot. For
        ' example, an index of 2 becomes 3 and the array grows to four elements, keeping the
        ' earlier ones.
        If m_iSearchedModules > 0 Then
          g_arrCOMModule(g_iModuleIndex).iarrModuleInfoIndex = g_arrCOMModule(g_iModuleIndex).iarrModuleInfoIndex + 1
          ReDim Preserve g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_arrCOMModule(g_iModuleIndex).iarrModuleInfoIndex)
          m_SelectedNode.Nodes.Add("COM" & g_iCOMPort, LoadLangString("0036"), 9, 10)
        End If

        TreeView1.Focus()
        ' The message depends on whether g_isInSearching is still True at this point; the cancel
        ' branch in Search_Ethernet is one place that clears it.
        If g_isInSearching = True Then
            TreeView1.Enabled = True
            MsgBox(LoadLangString("0901") & Space(6), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "ATC")
        Else
            TreeView1.Enabled = True
            MsgBox(LoadLangString("0902") & Space(6), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "ATC")
        End If
        TreeView1.Focus()

        g_isInSearching = False

        'If you change setting wihle in search, the setup change will not be applied until researching module. 
        If Not g_TcpClient Is Nothing Then
            If g_TcpClient.Connected Then
                g_TcpClient.Close()
            End If
        End If
        If m_isUdpOpen Then
            g_UdpSendClient.Close()
        End If
        If m_isUdpOpen Then
            g_UdpReceClient.Close()
        End If

        If SerialPort1.IsOpen Then
            SerialPort1.Close()
        End If

        ' The port is reopened on g_iCOMPort at 9600, n, 8, 1, whatever settings were chosen for
        ' the search. It is closed first because PortName cannot change on an open port.
        SerialPort1.PortName = "COM" & g_iCOMPort
        SetSerialPort(9600, "n", 8, 1)
        Err.Clear()
        SerialPort1.Open()

        ' With On Error Resume Next, the result depends on Err. Err is cleared just before the
        ' Open, so only a failed Open makes this return False.
        If Err.Number > 0 Then
            Return False
        Else
            Return True
        End If
    End Function

End Class
