' Rebuilds the main window's connection tree and handles its toolbar buttons. RefreshTreeView
' lists serial ports numbered 1 to 256 in ascending order under a Ports root. When Ethernet is
' enabled it also adds IP-enabled network adapters under an Ethernet root. It fills g_arrCOMModule
' with one entry per added node, in the same order. ToolbarRefresh_Click closes any open TCP, UDP
' or serial link and then rebuilds. ConnectUdpClient opens the UDP send and receive pair and sets
' g_isUdpOpen, the flag the refresh code checks before closing those clients.
Option Strict Off
Option Explicit On
Partial Public Class frmMainMDI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns "OK" once both UDP clients exist, or else the localized failure message naming
    ''' sServerIP, which is also shown on frmNone. The send client targets sServerIP on the Tx port,
    ''' and the receive client listens on the Rx port.
    ''' </summary>
    Private Function ConnectUdpClient(ByVal sIP As String, ByVal sServerIP As String) As String

        Dim iTx As Integer
        Dim iRx As Integer


        ' The port texts are parsed before the Try, so its handlers do not cover a format error
        ' here.
        iTx = Integer.Parse(frmEthernet.txtPortTx.Text)
        iRx = Integer.Parse(frmEthernet.txtPortRx.Text)


        g_ReceEndPoint = New System.Net.IPEndPoint(System.Net.IPAddress.Parse(sIP), iRx)

        ' The toolbar and tree stay disabled while the sockets are created. The Finally block
        ' re-enables them on success and on every caught failure, since Finally also runs after
        ' Exit Function.
        ToolStrip1.Enabled = False
        frmTree.TreeView1.Enabled = False

        Try
            g_UdpSendClient = New System.Net.Sockets.UdpClient(sServerIP, iTx)
            Try
                ' If binding the receive port fails, the send client is closed and the error is
                ' rethrown to the outer handlers, so no half-open pair remains and g_isUdpOpen
                ' stays unset.
                g_UdpReceClient = New System.Net.Sockets.UdpClient(iRx)
            Catch
                g_UdpSendClient.Close()
                Throw
            End Try



        Catch Ex As Threading.ThreadAbortException
            frmNone.lblMessage.Text = LoadLangString("1201") & " " & sServerIP
            ConnectUdpClient = frmNone.lblMessage.Text
            Exit Function
        Catch Ex As ArgumentOutOfRangeException
            frmNone.lblMessage.Text = LoadLangString("1201") & " " & sServerIP
            ConnectUdpClient = frmNone.lblMessage.Text
            Exit Function
        Catch Ex As Net.Sockets.SocketException
            frmNone.lblMessage.Text = LoadLangString("1201") & " " & sServerIP
            ConnectUdpClient = frmNone.lblMessage.Text
            Exit Function
        Catch Ex As Exception
            frmNone.lblMessage.Text = LoadLangString("1201") & " " & sServerIP
            ConnectUdpClient = frmNone.lblMessage.Text
            Exit Function
        Finally
            ToolStrip1.Enabled = True
            ToolbarSearch.Enabled = True
            frmTree.TreeView1.Enabled = True
        End Try

        ' Reached only when both clients were created, because every Catch exits first.
        g_isUdpOpen = True
        ConnectUdpClient = "OK"

    End Function


    Private Sub ToolbarSearchStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolbarSearchStop.Click
        ToolbarSearch_Click(sender, e)
    End Sub

    Private Sub ToolbarRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolbarRefresh.Click
        ' Errors are skipped so that one failed close does not stop the rebuild.
        On Error Resume Next
        If Not g_TcpClient Is Nothing Then If g_TcpClient.Connected = True Then g_TcpClient.Close()
        If g_isUdpOpen = True Then g_UdpSendClient.Close()
        If g_isUdpOpen = True Then g_UdpReceClient.Close()
        If SerialPort1.IsOpen = True Then SerialPort1.Close()

        Me.Cursor = Cursors.WaitCursor
        Call RefreshTreeView()
        Me.Cursor = Cursors.Default
        ToolbarSearch.Enabled = False
        ' Selects the Ports root, which RefreshTreeView always adds first as node 0.
        frmTree.TreeView1.SelectedNode = frmTree.TreeView1.Nodes(0)

    End Sub

    Private Sub ToolbarContents_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolbarContents.Click

        Try
            ' Help.chm must sit beside the executable. If it cannot be started, a localized
            ' warning names the file.
            System.Diagnostics.Process.Start(Application.StartupPath & "\Help.chm")
        Catch ex As Exception
            MsgBox(LoadLangString("9002") & " Help.chm" & Space(6), MsgBoxStyle.Exclamation, "ATC")
        End Try

    End Sub

    Private Sub ToolbarAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolbarAbout.Click

        frmAbout.ShowDialog()
    End Sub

    Private Sub RefreshTreeView()

        Dim iArr() As Integer
        Dim iArrIndex As Integer
        Dim iPort As Integer

        Dim iHighLower As Integer
        Dim iHigherUpper As Integer
        Dim iLBound As Integer
        Dim iUBound As Integer
        Dim i As Integer
        Dim j As Integer
        Dim w As Integer
        ' Starts empty, with bounds 0 to -1, so with no usable ports the sort and node loops below
        ' do not run.
        ReDim iArr(-1)
        iArrIndex = 0


        frmTree.TreeView1.Nodes.Clear()
        Dim nodePorts As TreeNode = frmTree.TreeView1.Nodes.Add("KeyRoot1", "Ports", 0, 0)

        Erase g_arrCOMModule
        ' Each added node increments this before use, so it always holds the last valid index.
        m_iArrCOMIndex = -1

        On Error Resume Next

        '*******************************************************************************
        ' Name: Port check and enum
        '*******************************************************************************

        Dim sNextPortNumber As String
        Dim vStr As String
        Dim vLen As Integer

        For Each sSerialPortName As String In My.Computer.Ports.SerialPortNames
            sNextPortNumber = ""
            ' Reads the trailing digits, e.g. "COM12" gives 12, as does "/dev/ttyUSB12" (the names
            ' Mono lists; the port is then opened as "COM12").
            For vLen = Len(sSerialPortName.TrimEnd("0123456789".ToCharArray())) + 1 To Len(sSerialPortName)
                If Asc(Mid(sSerialPortName, vLen, 1)) >= Asc("0") AndAlso Asc(Mid(sSerialPortName, vLen, 1)) <= Asc("9") Then
                Else
                    Exit For
                End If
                sNextPortNumber = sNextPortNumber & Mid(sSerialPortName, vLen, 1)
            Next vLen
            iPort = CInt(sNextPortNumber)

            ' Only port numbers 1 to 256 are kept, so a port numbered 0 or 300 is dropped.
            If iPort < 1 OrElse iPort > 256 Then
            Else
                ReDim Preserve iArr(iArrIndex)
                iArr(iArrIndex) = iPort
                iArrIndex = iArrIndex + 1
            End If

        Next

        ' Exchange sort into ascending order: any later element smaller than iArr(i) is swapped
        ' in. For example, 5,3,12 becomes 3,5,12.
        iLBound = LBound(iArr)
        iUBound = UBound(iArr)
        For i = iLBound To iUBound
            For j = i + 1 To UBound(iArr)
                iHighLower = iArr(i)
                iHigherUpper = iArr(j)
                If iHighLower > iHigherUpper Then
                    iPort = iArr(i)
                    iArr(i) = iArr(j)
                    iArr(j) = iPort
                End If
            Next j
        Next i

        w = UBound(iArr)

        ' Appends a port 0 entry after the sorted ports, and w becomes its index. For example,
        ' ports 3 and 5 give w = 2, and the tree shows COM3, COM5, COM0.
        If g_sGartatiaKey = "GartatiaKey" Then
            w = w + 1
            ReDim Preserve iArr(w)
            iArr(w) = 0
        End If

        If Not g_TcpClient Is Nothing Then If g_TcpClient.Connected = True Then g_TcpClient.Close()
        If g_isUdpOpen = True Then g_UdpSendClient.Close()
        If g_isUdpOpen = True Then g_UdpReceClient.Close()
        ' Links are closed before the loop below reassigns SerialPort1.PortName.
        SerialPort1.Close()

        For i = LBound(iArr) To UBound(iArr)
            SerialPort1.PortName = "COM" & iArr(i)
            vStr = "COM" & iArr(i)

            nodePorts.Nodes.Add("KyeRoot1", vStr, 1, 2)

            m_iArrCOMIndex = m_iArrCOMIndex + 1
            ReDim Preserve g_arrCOMModule(m_iArrCOMIndex)
            ' Takes the digits after "COM", so "COM12" stores 12. Entry i matches the i-th child
            ' of Ports.
            g_arrCOMModule(m_iArrCOMIndex).iComPort = CInt(Mid(vStr, 4, Len(vStr) - 3))
            g_arrCOMModule(m_iArrCOMIndex).iarrModuleInfoIndex = -1

        Next

        If g_flgEthernetEnabled = False Then
        Else
            Dim objMOS As System.Management.ManagementObjectSearcher
            Dim objMO As System.Management.ManagementObject
            Dim Node2 As TreeNode

            objMOS = New System.Management.ManagementObjectSearcher("SELECT * FROM Win32_NetworkAdapterConfiguration")
            Node2 = frmTree.TreeView1.Nodes.Add("KeyRoot2", "Ethernet", 19, 19)
            Dim colMO As System.Management.ManagementObjectCollection = objMOS.Get()
            For Each objMO In colMO
                If CBool(objMO("IPEnabled")) = True Then
                    If objMO("IPAddress")(0) <> "0.0.0.0" Then

                        Node2.Nodes.Add("KyeRoot2", objMO("IPAddress")(0), 17, 18)
                        m_iArrCOMIndex = m_iArrCOMIndex + 1
                        ReDim Preserve g_arrCOMModule(m_iArrCOMIndex)
                        g_arrCOMModule(m_iArrCOMIndex).isEthernet = True
                        g_arrCOMModule(m_iArrCOMIndex).sConnection = "Modbus TCP/IP"
                        g_arrCOMModule(m_iArrCOMIndex).sIP = objMO("IPAddress")(0)
                        g_arrCOMModule(m_iArrCOMIndex).iPortTx = 502
                        g_arrCOMModule(m_iArrCOMIndex).iPortRx = 2000
                    End If
                End If
            Next
            colMO.Dispose()
            objMOS.Dispose()
        End If

        If g_sGartatiaKey = "GartatiaKey" Then
            ' w is the index of the port 0 node under Ports, and the search uses that same index.
            g_SelectedNode = frmTree.TreeView1.Nodes(0).Nodes(w)
            SearchVirtualModules(w)
        End If

        frmTree.TreeView1.ExpandAll()

    End Sub

End Class
