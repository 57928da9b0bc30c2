' Scans the 254 host addresses that share the first three octets and lets the user pick one. On
' load, one thread per address pings a host and records answering addresses in the shared arrIP
' table. The form polls each worker's done flag, then copies the answering hosts into arrIPStruct.
' HandleCombox connects to each host with the client type in g_strClientType, asks stations in
' frmEthernet's station range for a reply, and lists each address with that reply. OK splits the
' chosen entry back into four octets for frmEthernet's address boxes.
Option Explicit On

Imports System.Threading
Imports System.Net.NetworkInformation
Public Class frmSearchIP
    ''' <summary>
    ''' Set by the caller before the form loads; Load joins these three parts with a host number
    ''' from 1 to 254.
    ''' </summary>
    Public FirstIpPart As String
    Public SecondIpPart As String
    Public ThirdIpPart As String
    ''' <summary>
    ''' Local address that the TCP and UDP clients bind to when HandleCombox connects to each found
    ''' host.
    ''' </summary>
    Public f_sSelectedNodeIP As String
    ''' <summary>
    ''' Shared by every instance and written from ping threads: slot i holds the address ending in i
    ''' if that host answered, otherwise Nothing. Slot 0 is never used.
    ''' </summary>
    Private Shared arrIP(254) As String
    Public Structure ipStruct
        Dim IpAddress As String
        Dim iIndex As Integer 'Integer of IP
        ''' <summary>
        ''' Reply text from HandleCombox; it is "" when the connect failed or no station answered.
        ''' </summary>
        Dim sModule As String
    End Structure
    ''' <summary>
    ''' Grown one slot at a time by Load; stays Nothing when no host answered.
    ''' </summary>
    Private arrIPStruct() As ipStruct
    Private arrSplitTab() As String
    Private arrSplit() As String

    Public Sub New()
        InitializeComponent()
        AddHandler Me.Load, AddressOf frmSearchIP_Load
    End Sub

    ''' <summary>
    ''' Pings FirstIpPart.SecondIpPart.ThirdIpPart.1 to .254, one thread each, waits until every
    ''' ping has finished, then lists the hosts that answered, with the module each one reports.
    ''' </summary>
    Private Sub frmSearchIP_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Slot i-1 holds host i, so arrSquare(4) pings the address ending in .5.
        Dim arrSquare(253) As SquareClass
        Dim i As Integer
        Dim iCount As Integer = -1
        For i = 1 To 254
            arrIP(i) = Nothing
            arrSquare(i - 1) = New SquareClass
            arrSquare(i - 1).IPv4Address = FirstIpPart & "." & SecondIpPart & "." & ThirdIpPart & "." & i
            arrSquare(i - 1).iIndex = i
            ' Each thread runs ByPing on its own SquareClass, so no two threads write the same
            ' arrIP slot.
            Dim p As New Thread(AddressOf arrSquare(i - 1).ByPing)
            p.Start()
        Next
        For i = 0 To 253
            ' Blocks the UI thread, polling every 10 ms, until every ping has set flgDone, so the
            ' slowest ping sets the total wait.
            Do Until arrSquare(i).flgDone
                Thread.Sleep(10)
            Loop
        Next
        For i = 1 To 254
            ' Nothing compares equal to "" in VB, so slots for silent hosts are skipped. Because i
            ' rises, arrIPStruct comes out in ascending host order.
            If arrIP(i) <> "" Then
                iCount = iCount + 1
                ReDim Preserve arrIPStruct(iCount)
                arrIPStruct(iCount).IpAddress = arrIP(i)
                arrIPStruct(iCount).iIndex = i
            End If
        Next
        ' HandleCombox reads UBound(arrIPStruct), so it runs only when some host answered.
        If iCount >= 0 Then HandleCombox()
    End Sub

    ''' <summary>
    ''' Escape closes and disposes the form, the same way as Cancel.
    ''' </summary>
    Private Sub frmSearchIP_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
            Me.Dispose()
        End If
    End Sub
    Private Sub HandleCombox()
        Dim iIP1 As Integer, iIP2 As Integer
        Dim k As Integer
        Dim iIndex As Integer
        Dim sIP As String
        Dim flgSort As Boolean = True
        Dim i As Integer
        Dim sResponse As String
        sResponse = ""
        ' CInt throws if either station box is not numeric. The range is inclusive; when iIP1
        ' exceeds iIP2 no station is asked, and a successful connect leaves the text "OK".
        iIP1 = CInt(frmEthernet.txtStationE0.Text)
        iIP2 = CInt(frmEthernet.txtStationE1.Text)

        If UBound(arrIPStruct) = 0 Then 'only 1
            ' For any type other than these four names, sResponse stays "" and the host is listed
            ' with no module.
            If g_strClientType = "TCP" Then
                sResponse = ConnectTcpClient(f_sSelectedNodeIP, arrIPStruct(0).IpAddress)
                If sResponse = "OK" Then
                    ' Stations are tried in order with 10 ms between requests, and the first
                    ' non-empty reply ends the search. If no station answers, sResponse holds the
                    ' last, empty reply.
                    For i = iIP1 To iIP2
                        Thread.Sleep(10)
                        sResponse = Modbus03H_TCP(i, 210, 1, False)
                        If sResponse <> "" Then
                            Exit For
                        End If
                    Next
                End If
            ElseIf g_strClientType = "UDP" Then
                sResponse = ConnectUdpClient(f_sSelectedNodeIP, arrIPStruct(0).IpAddress)
                If sResponse = "OK" Then
                    For i = iIP1 To iIP2
                        Thread.Sleep(10)
                        sResponse = Modbus03H_TCP(i, 210, 1, False)
                        If sResponse <> "" Then
                            Exit For
                        End If
                    Next
                End If
            ElseIf g_strClientType = "TCP_RTU" Then
                sResponse = ConnectTcpClient(f_sSelectedNodeIP, arrIPStruct(0).IpAddress)
                If sResponse = "OK" Then
                    For i = iIP1 To iIP2
                        Thread.Sleep(10)
                        sResponse = Modbus03H_RTU(i, 210, 1, False)
                        If sResponse <> "" Then
                            Exit For
                        End If
                    Next
                End If
            ElseIf g_strClientType = "UDP_RTU" Then
                sResponse = ConnectUdpClient(f_sSelectedNodeIP, arrIPStruct(0).IpAddress)
                If sResponse = "OK" Then
                    For i = iIP1 To iIP2
                        Thread.Sleep(10)
                        sResponse = Modbus03H_RTU(i, 210, 1, False)
                        If sResponse <> "" Then
                            Exit For
                        End If
                    Next
                End If
            End If
            arrIPStruct(0).sModule = sResponse
            ' Address and reply are joined by exactly 20 spaces; cmdOK_Click splits on that same
            ' gap to get the address back.
            cboSearchedIP.Items.Add(arrIPStruct(0).IpAddress & Space(20) & arrIPStruct(0).sModule)
            cboSearchedIP.Text = arrIPStruct(0).IpAddress & Space(20) & arrIPStruct(0).sModule
        Else

            ' Bubble sort by host number, repeated until a pass swaps nothing. Only iIndex and
            ' IpAddress are swapped, so the sort must run before sModule is filled.
            While flgSort
                flgSort = False
                For k = 0 To arrIPStruct.Length - 2
                    If arrIPStruct(k).iIndex > arrIPStruct(k + 1).iIndex Then
                        iIndex = arrIPStruct(k).iIndex
                        sIP = arrIPStruct(k).IpAddress

                        arrIPStruct(k).iIndex = arrIPStruct(k + 1).iIndex
                        arrIPStruct(k).IpAddress = arrIPStruct(k + 1).IpAddress

                        arrIPStruct(k + 1).iIndex = iIndex
                        arrIPStruct(k + 1).IpAddress = sIP
                        flgSort = True
                    End If
                Next
            End While
            For k = 0 To UBound(arrIPStruct)
                ' Reset for each host, so a host whose client type matches no branch does not
                ' inherit the previous host's reply.
                sResponse = ""
                If g_strClientType = "TCP" Then
                    sResponse = ConnectTcpClient(f_sSelectedNodeIP, arrIPStruct(k).IpAddress)
                    If sResponse = "OK" Then
                        For i = iIP1 To iIP2
                            Thread.Sleep(10)
                            sResponse = Modbus03H_TCP(i, 210, 1, False)
                            If sResponse <> "" Then
                                Exit For
                            End If
                        Next
                    End If
                ElseIf g_strClientType = "UDP" Then
                    sResponse = ConnectUdpClient(f_sSelectedNodeIP, arrIPStruct(k).IpAddress)
                    If sResponse = "OK" Then
                        For i = iIP1 To iIP2
                            Thread.Sleep(10)
                            sResponse = Modbus03H_TCP(i, 210, 1, False)
                            If sResponse <> "" Then
                                Exit For
                            End If
                        Next
                    End If
                ElseIf g_strClientType = "TCP_RTU" Then
                    sResponse = ConnectTcpClient(f_sSelectedNodeIP, arrIPStruct(k).IpAddress)
                    If sResponse = "OK" Then
                        For i = iIP1 To iIP2
                            Thread.Sleep(10)
                            sResponse = Modbus03H_RTU(i, 210, 1, False)
                            If sResponse <> "" Then
                                Exit For
                            End If
                        Next
                    End If
                ElseIf g_strClientType = "UDP_RTU" Then
                    sResponse = ConnectUdpClient(f_sSelectedNodeIP, arrIPStruct(k).IpAddress)
                    If sResponse = "OK" Then
                        For i = iIP1 To iIP2
                            Thread.Sleep(10)
                            sResponse = Modbus03H_RTU(i, 210, 1, False)
                            If sResponse <> "" Then
                                Exit For
                            End If
                        Next
                    End If
                End If
                arrIPStruct(k).sModule = sResponse
                cboSearchedIP.Items.Add(arrIPStruct(k).IpAddress & Space(20) & arrIPStruct(k).sModule)
            Next
            ' Preselects the lowest host number.
            cboSearchedIP.Text = arrIPStruct(0).IpAddress & Space(20) & arrIPStruct(0).sModule
        End If
    End Sub
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        If cboSearchedIP.Text <> "" Then
            ' An entry of "a.b.c.7", 20 spaces and a reply splits into the address and the reply.
            ' The address then splits on dots into four parts, the fourth being "7". Typing is
            ' blocked in the combo box, which keeps its text in this format.
            arrSplitTab = Split(cboSearchedIP.Text, Space(20))
            arrSplit = Split(arrSplitTab(0), ".")
            frmEthernet.txtIP1.Text = arrSplit(0)
            frmEthernet.txtIP2.Text = arrSplit(1)
            frmEthernet.txtIP3.Text = arrSplit(2)
            frmEthernet.txtIP4.Text = arrSplit(3)
        End If
        ' Runs whether or not an entry was chosen, so OK with an empty text just closes the form.
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
        Me.Dispose()
    End Sub
    Private Sub cboSearchedIP_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboSearchedIP.KeyDown
        ' Delete is handled in KeyDown because it has no KeyPress character. Other keys are
        ' discarded in KeyPress.
        If (e.KeyCode = Keys.Delete) Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboSearchedIP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboSearchedIP.KeyPress
        ' Every typed character is replaced with Chr(0) and discarded, so the entry cannot be
        ' edited by typing.
        e.KeyChar = Chr(0)
    End Sub
    ''' <summary>
    ''' One instance per host address; Load sets its fields before its thread starts.
    ''' </summary>
    Private Class SquareClass
        Public IPv4Address As String
        Public iIndex As Integer
        ''' <summary>
        ''' Set last in ByPing, so Load reads arrIP only after this host's result is stored.
        ''' </summary>
        Public flgDone As Boolean
        Public Sub ByPing()
            'Create param work of ping
            Dim Address As System.Net.IPAddress = System.Net.IPAddress.Parse(IPv4Address)

            'Create object Ping
            Dim Sender As New System.Net.NetworkInformation.Ping

            'Send command ping
            Dim Reply As System.Net.NetworkInformation.PingReply = Sender.Send(Address)

            'Free object to optimum resource
            Sender.Dispose()
            'Test status ping
            If Reply.Status = System.Net.NetworkInformation.IPStatus.Success Then
                ' Only a successful reply stores the address; a timeout or any other status leaves
                ' the slot Nothing.
                arrIP(iIndex) = IPv4Address
            End If

            flgDone = True
        End Sub

    End Class
    ''' <summary>
    ''' Runs on its own thread as a connect timeout. After g_iConnectTimeout milliseconds it closes
    ''' the client it started with if that is still not connected, which makes the blocking
    ''' Connect throw so ConnectTcpClient returns "". Errors from Close are ignored.
    ''' </summary>
    Private Sub CheckConnect()
        Dim client As System.Net.Sockets.TcpClient = g_TcpClient
        Thread.Sleep(g_iConnectTimeout)
        On Error Resume Next
        If Not client.Connected Then
            client.Close()
        End If
    End Sub
    Private Function ConnectTcpClient(ByVal sIP As String, ByVal sServerIP As String) As String
        Dim iPort As Integer
        Dim p As Thread
        ' The port and local address are parsed outside Try, so bad text throws to the caller
        ' instead of returning "".
        iPort = Integer.Parse(frmEthernet.txtPortTx.Text)
        ' Port 0 lets the system pick the local port, while the client binds to the local address
        ' sIP.
        Dim sTcpClientIPEndPoint As System.Net.IPEndPoint = New System.Net.IPEndPoint(System.Net.IPAddress.Parse(sIP), 0)
        Try
            ' CheckConnect takes the shared g_TcpClient when it starts, so the new client must be
            ' assigned before the thread starts. The previous address's client is closed first.
            If g_TcpClient IsNot Nothing Then g_TcpClient.Close()
            g_TcpClient = Nothing
            g_iConnectTimeout = Integer.Parse(frmEthernet.txtTimeoutConnect.Text)
            g_TcpClient = New System.Net.Sockets.TcpClient(sTcpClientIPEndPoint)
            p = New Thread(AddressOf CheckConnect)
            p.Start()

            ' Blocks until the connect succeeds, is refused, or the client is closed by
            ' CheckConnect; each failure lands in Catch.
            g_TcpClient.Connect(sServerIP, iPort)
            ' False keeps the Nagle algorithm on, so small writes may be combined.
            g_TcpClient.NoDelay = False
        Catch ex As Exception
            Return ""
        End Try
        Return "OK"
    End Function
    Private Function ConnectUdpClient(ByVal sIP As String, ByVal sServerIP As String) As String
        Dim iPortTx As Integer
        Dim iPortRx As Integer
        iPortTx = Integer.Parse(frmEthernet.txtPortTx.Text)
        iPortRx = Integer.Parse(frmEthernet.txtPortRx.Text)
        ' Built outside Try, so a bad local address or Rx port throws to the caller. The same Rx
        ' port is used by the receive client below.
        g_ReceEndPoint = New System.Net.IPEndPoint(System.Net.IPAddress.Parse(sIP), iPortRx)
        Try
            ' The send client targets the device's address on the Tx port. The receive client
            ' listens on the Rx port; if that port is already bound, the constructor throws and ""
            ' is returned. The previous address's clients are closed first, so the Rx port is free.
            If g_UdpSendClient IsNot Nothing Then g_UdpSendClient.Close()
            If g_UdpReceClient IsNot Nothing Then g_UdpReceClient.Close()
            g_UdpSendClient = New System.Net.Sockets.UdpClient(sServerIP, iPortTx)
            g_UdpReceClient = New Net.Sockets.UdpClient(iPortRx)
        Catch ex As Exception
            Return ""
        End Try
        ' "OK" here means only that both sockets were created; nothing is sent, so the device may
        ' still be absent.
        Return "OK"
    End Function
End Class
