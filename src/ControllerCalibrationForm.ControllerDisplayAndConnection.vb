' Reads a controller's port settings and real-time clock over Modbus function 03 and shows them on
' the form, and opens TCP or UDP links to it. DisplayController first checks or restores the link.
' It then reads two registers from 210 and checks the reply with IsModuleMatched, fills each row
' of GridControllerCOM from an 11-register block, and calls ReadRTC1188 when every row succeeds. A
' failed reply leads to Clear1188ForTimeout, while a lost COM port is handed to ComIsDisconnected.
' The methods share globals: each request must leave g_strErrMessage as "OK", and the transport is
' chosen by _useTcp first, then g_sProtocol.
Imports System.Threading
Imports System.Net
Imports System.Net.Sockets

Partial Public Class ControllerCalibrationForm
    Inherits System.Windows.Forms.Form


    Private Sub DisplayController()
        'Public Interface Type
        'HEX      Registers         Function         No. of Registers
        '         (Dec)             Description
        'D2       210,211           ID Number        2


        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub
        Dim db As Boolean
        Dim flgAllDataInOneCycle As Boolean
        Dim iAddrGrid As Integer
        Dim iColumnSuffixNum As Integer
        Dim iRowNumOfGrid As Integer
        Dim sRecbyte As String
        Dim iaData() As Integer
        Dim iRowNum As Integer
        Dim asBaudRate() As String
        Dim sMsg As String = ""

        ' With On Error Resume Next, an exception moves on to the next statement, so Err.Number is
        ' how the serial discard calls below reveal a port that cannot be used.
        On Error Resume Next
        If g_isEthernetConnected Then
            If g_strClientType = "TCP_RTU" Then
                ' On TCP, if the previous request did not end with "OK", the client is discarded
                ' and reconnected, using the parent tree node's text as the local address; the
                ' returned message is kept only in sMsg.
                If g_strErrMessage <> "OK" Then
                    g_TcpClient.Close()
                    g_TcpClient = Nothing
                    sMsg = ConnectTcpClient(g_SelectedNode.Parent.Text, g_sServerIP, False)
                End If
            ElseIf g_strClientType = "UDP_RTU" Then
                If g_strErrMessage <> "OK" Then
                End If
            End If
        Else
            If g_isEthernetConnected = False Then
                SerialPort1.DiscardInBuffer()
                SerialPort1.DiscardOutBuffer()
                ' A nonzero error means the serial buffers could not be cleared, so the port is
                ' reported disconnected and nothing is sent.
                If Err.Number > 0 Then
                    g_strErrMessage = "COM" & CStr(g_iCOMPort) & " " & g_strIsDisconnected
                    ComIsDisconnected()
                    Exit Sub
                End If
            End If
        End If
        ' Stays True only while every grid row reads successfully; at exitSub it decides whether
        ' the clock is read or the display is cleared.
        flgAllDataInOneCycle = True

        sRecbyte = ""
        ReDim iaData(11)
        ReDim asBaudRate(11)
        iRowNumOfGrid = 11
        iAddrGrid = 0

        If g_isEthernetConnected Then
            Thread.Sleep(10)
        End If
        ' Builds the shared log tag from four characters of the group box caption, starting at its
        ' second character.
        g_sLog = Mid(grpARController.Text, 2, 4) & "Display1"
        ' Any g_sProtocol other than "RTU" falls to ASCII for this ID read, unlike the row reads
        ' below, which send nothing for an unknown protocol.
        If _useTcp Then
            g_sModule = Modbus03H_TCP(g_iStation, 210, 2, False)
        Else
            If g_sProtocol = "RTU" Then
                g_sModule = Modbus03H_RTU(g_iStation, 210, 2, False)
            Else
                g_sModule = Modbus03H_ASCII(g_iStation, 210, 2, False)
            End If
        End If
        Thread.Sleep(10)
        ' Matches the disconnect text in the same form that is set above when the serial buffers
        ' cannot be cleared.
        If g_strErrMessage = "COM" & CStr(g_iCOMPort) & " " & g_strIsDisconnected Then
            ComIsDisconnected()
            Exit Sub
        End If

        ' A reply that does not match the expected module jumps to exitSub with a non-OK message,
        ' so the display is cleared.
        If IsModuleMatched(g_sModule) = False Then
            g_strErrMessage = "Disconnected"
            GoTo exitSub
        End If


        g_iSignalFrom = 1

        ' Each row covers one port and reads 11 consecutive registers starting at iAddrGrid, which
        ' advances by 11 per row: row 0 reads registers 0-10, row 1 reads 11-21, and so on.
        For iRowNum = 0 To GridControllerCOM.RowCount - 1

            GridControllerCOM.Rows(iRowNum).Cells(0).Value = "COM" & CStr(iRowNum)
            If g_isEthernetConnected Then
                Thread.Sleep(10)
            End If
            If _useTcp Then
                sRecbyte = Modbus03H_TCP(g_iStation, iAddrGrid, 11, False)
            Else
                If g_sProtocol = "RTU" Then
                    sRecbyte = Modbus03H_RTU(g_iStation, iAddrGrid, 11, False)
                ElseIf g_sProtocol = "ASCII" Then
                    sRecbyte = Modbus03H_ASCII(g_iStation, iAddrGrid, 11, False)
                End If
            End If
            ' A row counts as read only when a reply came back and the shared message says OK.
            db = sRecbyte <> "" AndAlso g_strErrMessage = "OK"

            With GridControllerCOM
                If db Then


                    ' Each register arrives as four hex characters, so field n starts at character
                    ' 4*(n-1)+1, and the 11 fields span characters 1-44. Fields 1, 2, 5, 6 and 7
                    ' go through CInt without a hex prefix, so "0001" yields 1.
                    iaData(1) = CInt(Mid(sRecbyte, 1, 4))
                    .Rows(iRowNum).Cells(1).Value = IIf(iaData(1) = 0, "Slave", "Master")
                    iaData(2) = CInt(Mid(sRecbyte, 5, 4))
                    .Rows(iRowNum).Cells(2).Value = IIf(iaData(2) = 0, "RTU", "ASCII")
                    asBaudRate(3) = Mid(sRecbyte, 9, 4)
                    .Rows(iRowNum).Cells(3).Value = Val("&H" & asBaudRate(3))
                    ' Field 4 is a baud index: "0003" gives 3 and shows 9600. An index outside
                    ' 0-12 keeps the text from an earlier row, because asBaudRate is sized once
                    ' before the loop.
                    iaData(4) = CInt(Val("&H" & Mid(sRecbyte, 13, 4)))

                    Select Case iaData(4)
                        Case 0
                            asBaudRate(4) = "1200"
                        Case 1
                            asBaudRate(4) = "2400"
                        Case 2
                            asBaudRate(4) = "4800"
                        Case 3
                            asBaudRate(4) = "9600"
                        Case 4
                            asBaudRate(4) = "14400"
                        Case 5
                            asBaudRate(4) = "19200"
                        Case 6
                            asBaudRate(4) = "28800"
                        Case 7
                            asBaudRate(4) = "38400"
                        Case 8
                            asBaudRate(4) = "57600"
                        Case 9
                            asBaudRate(4) = "115200"
                        Case 10
                            asBaudRate(4) = "230400"
                        Case 11
                            asBaudRate(4) = "460800"
                        Case 12
                            asBaudRate(4) = "921600"
                    End Select
                    .Rows(iRowNum).Cells(4).Value = asBaudRate(4)


                    iaData(5) = CInt(Mid(sRecbyte, 17, 4))
                    Select Case iaData(5)
                        Case 0
                            asBaudRate(5) = "None"
                        Case 1
                            asBaudRate(5) = "Odd"
                        Case 2
                            asBaudRate(5) = "Even"
                    End Select
                    .Rows(iRowNum).Cells(5).Value = asBaudRate(5)

                    iaData(6) = CInt(Mid(sRecbyte, 21, 4))
                    .Rows(iRowNum).Cells(6).Value = IIf(iaData(6) = 0, "7", "8")

                    iaData(7) = CInt(Mid(sRecbyte, 25, 4))
                    .Rows(iRowNum).Cells(7).Value = IIf(iaData(7) = 0, "1", "2")

                    asBaudRate(8) = Mid(sRecbyte, 29, 4)
                    .Rows(iRowNum).Cells(8).Value = Val("&H" & asBaudRate(8))

                    asBaudRate(9) = Mid(sRecbyte, 33, 4)
                    .Rows(iRowNum).Cells(9).Value = Val("&H" & asBaudRate(9))

                    asBaudRate(10) = Mid(sRecbyte, 37, 4)
                    ' Compared as raw text, so only "0000" and "0001" are replaced; any other word
                    ' is shown as its four hex characters.
                    Select Case asBaudRate(10)
                        Case "0000"
                            asBaudRate(10) = "High Low"
                        Case "0001"
                            asBaudRate(10) = "Low High"
                    End Select
                    .Rows(iRowNum).Cells(10).Value = asBaudRate(10)

                    asBaudRate(11) = Mid(sRecbyte, 41, 4)
                    .Rows(iRowNum).Cells(11).Value = Val("&H" & asBaudRate(11))

                    ' A row that reads Slave with zero in column 3 is relabeled ATP, and its
                    ' remaining columns are blanked.
                    If .Rows(iRowNum).Cells(1).Value = "Slave" AndAlso .Rows(iRowNum).Cells(3).Value = "0" Then
                        .Rows(iRowNum).Cells(1).Value = "ATP"
                        For iColumnSuffixNum = 2 To .ColumnCount - 1
                            .Rows(iRowNum).Cells(iColumnSuffixNum).Value = ""
                        Next
                    End If
                Else
                    ' On a failed row, a lost COM port ends the method at once; any other failure
                    ' stops the loop with the flag cleared, so exitSub clears the display.
                    If g_strErrMessage = "COM" & CStr(g_iCOMPort) & " " & g_strIsDisconnected Then
                        ComIsDisconnected()
                        Exit Sub
                    End If
                    flgAllDataInOneCycle = False
                    Exit For
                End If
            End With
            iAddrGrid = iAddrGrid + 11
        Next

exitSub:
        ' Reached by leaving the loop or from the module check. The clock is read, without a
        ' message box, only after a full OK cycle, and it is skipped while
        ' m_flgControllerRTCTextChanged is set.
        db = flgAllDataInOneCycle AndAlso g_strErrMessage = "OK"
        If db Then
            If Not m_flgControllerRTCTextChanged Then
                ReadRTC1188(False)
            End If
        Else
            Clear1188ForTimeout("Disconnected")
        End If

    End Sub
    ''' <summary>
    ''' Blanks the clock and calibration fields, empties the grid and shows sPassMsg on the main
    ''' status bar. On Ethernet it does nothing until g_iDisconnectedCount reaches
    ''' g_iDisconnectedLimit, and a count above 1,000,000 is reset to the limit plus 10, so it stays
    ''' past the limit without growing further.
    ''' </summary>
    Private Sub Clear1188ForTimeout(ByVal sPassMsg As String)

        If g_isEthernetConnected Then
            If g_iDisconnectedCount < g_iDisconnectedLimit Then Exit Sub
            If g_iDisconnectedCount > 1000000 Then g_iDisconnectedCount = g_iDisconnectedLimit + 10
        End If
        txtCalibration.Text = ""
        txtWeekday.Text = ""
        cboYear.Text = ""
        cboMonth.Text = ""
        cboDay.Text = ""
        txtHour.Text = ""
        txtMin.Text = ""
        txtSec.Text = ""
        GridControllerCOM.RowCount = 0
        GridControllerCOM.Refresh()
        frmMainMDI.Status4.Text = sPassMsg
        frmMainMDI.Status4.Image = frmMainMDI.Image16.Images(3)


    End Sub
    ''' <summary>
    ''' Reads the clock (seven registers from 300) and then the calibration (two from 262). Returns
    ''' True on success or when querying stops after the clock read. Returns False when the COM port
    ''' is lost, when querying stops before the clock read, or when either read fails; a failed read
    ''' also clears the display and, if flgAlarm is set, shows g_strErrMessage.
    ''' </summary>
    Private Function ReadRTC1188(ByVal flgAlarm As Boolean) As Boolean
        'Public Interface Type
        'Registers         Function         No. of Registers
        '(Dec)             Description
        '
        '300               See BELOW        7 [ReadOnly]
        '                  Low Byte - Weekday (0..6)
        '                  Year
        '                  Month
        '                  Day
        '                  Hour
        '                  Minute
        '                  Second
        '262               RTC Calibration  2
        '                  Sign
        '                  Digit


        Dim sRecbyte As String
        Dim sControllerDateTime As String

        sRecbyte = ""
        If _useTcp Then
            sRecbyte = Modbus03H_TCP(g_iStation, 300, 7, False)
        ElseIf g_sProtocol = "RTU" Then
            sRecbyte = Modbus03H_RTU(g_iStation, 300, 7, False)
        ElseIf g_sProtocol = "ASCII" Then
            sRecbyte = Modbus03H_ASCII(g_iStation, 300, 7, False)
        End If
        If g_strErrMessage = "COM" & CStr(g_iCOMPort) & " " & g_strIsDisconnected Then
            ComIsDisconnected()
            Return False
        End If
        If g_flgStopQuerying Then Return False
        If g_strErrMessage = "OK" AndAlso sRecbyte <> "" Then
            ' Characters 3-4 are the low byte of the first register, the weekday 0-6; any other
            ' value leaves txtWeekday unchanged.
            sControllerDateTime = Mid(sRecbyte, 3, 2)
            Select Case sControllerDateTime
                Case "00"
                    txtWeekday.Text = "Sunday"
                Case "01"
                    txtWeekday.Text = "Monday"
                Case "02"
                    txtWeekday.Text = "Tuesday"
                Case "03"
                    txtWeekday.Text = "Wednesday"
                Case "04"
                    txtWeekday.Text = "Thursday"
                Case "05"
                    txtWeekday.Text = "Friday"
                Case "06"
                    txtWeekday.Text = "Saturday"
            End Select

            ' Year, month and day are whole registers converted from hex; for example, a month
            ' word of "000C" gives 12.
            cboYear.Text = CStr(Val("&H" & Mid(sRecbyte, 5, 4)))
            cboMonth.Text = CStr(Val("&H" & Mid(sRecbyte, 9, 4)))
            cboDay.Text = CStr(Val("&H" & Mid(sRecbyte, 13, 4)))

            ' Hour, minute and second come from the low byte of registers 5, 6 and 7 (characters
            ' 19-20, 23-24 and 27-28) and are padded to two digits: "09" becomes 9, then "09";
            ' "17" becomes 23.
            sControllerDateTime = Mid(sRecbyte, 19, 2)
            sControllerDateTime = CStr(Val("&H" & sControllerDateTime))
            txtHour.Text = IIf(Len(sControllerDateTime) = 2, sControllerDateTime, "0" & sControllerDateTime)

            sControllerDateTime = Mid(sRecbyte, 23, 2)
            sControllerDateTime = CStr(Val("&H" & sControllerDateTime))
            txtMin.Text = IIf(Len(sControllerDateTime) = 2, sControllerDateTime, "0" & sControllerDateTime)

            sControllerDateTime = Mid(sRecbyte, 27, 2)
            sControllerDateTime = CStr(Val("&H" & sControllerDateTime))
            txtSec.Text = IIf(Len(sControllerDateTime) = 2, sControllerDateTime, "0" & sControllerDateTime)

            ' Selects two characters in the field that m_i1188FocusOnWho points to (4 hour, 5
            ' minute, 6 second); cases 1-3 do nothing.
            Select Case m_i1188FocusOnWho
                Case 1
                Case 2, 3
                Case 4
                    txtHour.SelectionLength = 2
                Case 5
                    txtMin.SelectionLength = 2
                Case 6
                    txtSec.SelectionLength = 2
            End Select
            If g_isEthernetConnected Then Thread.Sleep(10)

            If _useTcp Then
                sRecbyte = Modbus03H_TCP(g_iStation, 262, 2, False)
            ElseIf g_sProtocol = "RTU" Then
                sRecbyte = Modbus03H_RTU(g_iStation, 262, 2, False)
            ElseIf g_sProtocol = "ASCII" Then
                sRecbyte = Modbus03H_ASCII(g_iStation, 262, 2, False)
            End If
            If g_strErrMessage = "COM" & CStr(g_iCOMPort) & " " & g_strIsDisconnected Then
                ComIsDisconnected()
                Return False
            End If
            ' Stopping at this point returns True, unlike the stop check before the clock read.
            If g_flgStopQuerying Then Return True
            If g_strErrMessage = "OK" AndAlso sRecbyte <> "" Then
                ' The first word is the sign, where "0000" means plus and anything else minus; the
                ' second is the magnitude in hex, so words "0000" and "000A" show "+ 10".
                sControllerDateTime = Mid(sRecbyte, 1, 4)
                If sControllerDateTime = "0000" Then
                    m_sCaliSign = "+"
                Else
                    m_sCaliSign = "-"
                End If
                sControllerDateTime = Mid(sRecbyte, 5, 4)
                txtCalibration.Text = m_sCaliSign & " " & CStr(Val("&H" & sControllerDateTime))
            Else
                ' A failed calibration read jumps into the Else branch of the clock check, so both
                ' failures share the clearing and alarm path.
                GoTo Label1
            End If

        Else
Label1:
            Clear1188ForTimeout("Disconnected")
            If flgAlarm Then MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "ATC")
            Return False
        End If


        Return True

    End Function
    ''' <summary>
    ''' Runs on its own thread as a connect timeout. It captures the client current when it starts,
    ''' waits g_iConnectTimeout ms and closes the client if it has not connected, which makes a
    ''' Connect still blocked on it fail into the caller's Catch blocks. Errors here are ignored.
    ''' </summary>
    Private Sub CheckConnect()
        Dim tcpWatched As TcpClient = g_TcpClient
        Thread.Sleep(g_iConnectTimeout)
        On Error Resume Next
        If Not tcpWatched.Connected Then
            tcpWatched.Close()
        End If

    End Sub
    ''' <summary>
    ''' Creates g_TcpClient bound to sIP on a system-chosen port and connects it to sServerIP on the
    ''' Tx port from frmEthernet. Returns "OK" or a localized failure message with the server
    ''' address. With flgAction set, the toolbar and tree are disabled during the attempt and
    ''' re-enabled in Finally.
    ''' </summary>
    Private Function ConnectTcpClient(ByVal sIP As String, ByVal sServerIP As String _
            , ByVal flgAction As Boolean) As String

        Dim addrClient As IPEndPoint
        Dim iPortTx As Integer
        Dim thdConnectCheck As System.Threading.Thread

        iPortTx = Integer.Parse(frmEthernet.txtPortTx.Text)
        addrClient = New IPEndPoint(IPAddress.Parse(sIP), 0)
        If flgAction Then
            frmMainMDI.ToolStrip1.Enabled = False
            frmTree.TreeView1.Enabled = False
        End If
        Try

            ' Parsed inside Try, so a non-numeric timeout returns the failure message; the port
            ' parse above is outside Try and would throw to the caller.
            g_iConnectTimeout = Integer.Parse(frmEthernet.txtTimeoutConnect.Text)
            ' g_TcpClient must be assigned before the watchdog starts, because CheckConnect reads
            ' that global to pick the client it may close.
            g_TcpClient = New TcpClient(addrClient)
            thdConnectCheck = New Thread(New ThreadStart(AddressOf CheckConnect))
            thdConnectCheck.Start()
            g_TcpClient.Connect(sServerIP, iPortTx)
            ' NoDelay set to False leaves Nagle's algorithm on for this socket.
            g_TcpClient.NoDelay = False

        Catch eax As System.Threading.ThreadAbortException
            frmNone.lblMessage.Text = LoadLangString("1201") & (" " & sServerIP)
            Return frmNone.lblMessage.Text
        Catch eaes As System.ArgumentOutOfRangeException
            frmNone.lblMessage.Text = LoadLangString("1201") & (" " & sServerIP)
            Return frmNone.lblMessage.Text
        Catch es As Sockets.SocketException
            frmNone.lblMessage.Text = es.Message
            frmNone.lblMessage.Text = LoadLangString("1201") & (" " & sServerIP)
            Return frmNone.lblMessage.Text
        Catch ex As Exception
            frmNone.lblMessage.Text = LoadLangString("1201") & (" " & sServerIP)
            Return frmNone.lblMessage.Text
        Finally
            If flgAction Then
                frmMainMDI.ToolStrip1.Enabled = True
                frmMainMDI.ToolbarSearch.Enabled = True
                frmTree.TreeView1.Enabled = True
            End If
        End Try
        Return "OK"
    End Function
    ''' <summary>
    ''' Opens a send client toward sServerIP on the Tx port and a receive client listening on the Rx
    ''' port, and stores sIP with the Rx port in g_ReceEndPoint. If the receive socket cannot open,
    ''' the send client is closed and the exception is rethrown, so the outer Catch returns the
    ''' failure message. g_isUdpOpen is set only when both clients open, and the toolbar and tree
    ''' are always disabled during the attempt.
    ''' </summary>
    Private Function ConnectUdpClient(ByVal sIP As String, ByVal sServerIP As String) As String

        Dim iPortTx As Integer
        Dim iPortRx As Integer

        iPortTx = Integer.Parse(frmEthernet.txtPortTx.Text)
        iPortRx = Integer.Parse(frmEthernet.txtPortRx.Text)
        g_ReceEndPoint = New IPEndPoint(Net.IPAddress.Parse(sIP), iPortRx)
        frmMainMDI.ToolStrip1.Enabled = False
        frmTree.TreeView1.Enabled = False
        Try

            g_UdpSendClient = New UdpClient(sServerIP, iPortTx)
            Try
                g_UdpReceClient = New UdpClient(iPortRx)
            Catch
                g_UdpSendClient.Close()
                Throw
            End Try


        Catch eax As System.Threading.ThreadAbortException
            frmNone.lblMessage.Text = LoadLangString("1201") & (" " & sServerIP)
            Return frmNone.lblMessage.Text
        Catch eaes As System.ArgumentOutOfRangeException
            frmNone.lblMessage.Text = LoadLangString("1201") & (" " & sServerIP)
            Return frmNone.lblMessage.Text
        Catch es As Sockets.SocketException
            frmNone.lblMessage.Text = LoadLangString("1201") & (" " & sServerIP)
            Return frmNone.lblMessage.Text
        Catch ex As Exception
            frmNone.lblMessage.Text = LoadLangString("1201") & (" " & sServerIP)
            Return frmNone.lblMessage.Text
        Finally
            frmMainMDI.ToolStrip1.Enabled = True
            frmMainMDI.ToolbarSearch.Enabled = True
            frmTree.TreeView1.Enabled = True
        End Try
        g_isUdpOpen = True
        Return "OK"
    End Function


End Class
