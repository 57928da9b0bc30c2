' Polls one Modbus digital-output module from a form timer and mirrors what it reads into the
' form's buttons and text boxes. Each TimerSearch tick checks the shared g_strErrMessage first and
' then calls DisplayDIDO, which re-checks the module ID (register 210) once every five calls,
' reads the DO coil states, and over Ethernet with DHCP also reads the IP, mask and gateway
' registers. On the first OK tick after the status text is anything other than "Polling", the tick
' also reloads the communication parameters, version, power-on DO, fail-safe and Ethernet
' settings. ClearDIDOForTimeout blanks the display whenever the module is lost or mismatched. The
' remaining handlers let the user step between the four IP octet boxes with the arrow keys and
' accept only digits in them.
Option Strict Off
Option Explicit On
Imports System.Runtime.InteropServices
Imports System.Management

Partial Public Class DigitalOutputForm5
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set True only while DisplayDIDO writes device-read values into the IP, mask and gateway
    ''' boxes, and set False right after.
    ''' </summary>
    Private m_flgWritingIP As Boolean

#Region "ReadModuleCommParameters"
    ''' <summary>
    ''' The node text is parsed in one of two ways. In update mode the first three characters are
    ''' dropped. Otherwise the text is "(station)caption": for "(3)XYZ", iLeft is 3, the caption is
    ''' Right of 6-3 = "XYZ" and the station is Val(Mid(s,2,1)) = 3.
    ''' </summary>
    Private Sub ReadModuleCommParameters(ByVal sWholeModuleType As String)
        Dim iLeft As Integer
        Dim sPic16F72HexStation As String

        If g_flgUpdate Then
            g_sCaption = Microsoft.VisualBasic.Right(sWholeModuleType, Len(sWholeModuleType) - 3)
            ' In update mode the station is forced to 0 only for serial links, so an Ethernet
            ' station number is kept.
            If g_isEthernetConnected = False Then g_iStation = 0
        Else
            iLeft = InStr(sWholeModuleType, ")")
            g_sCaption = Microsoft.VisualBasic.Right(sWholeModuleType, Len(sWholeModuleType) - iLeft)
            g_iStation = Val(Mid(sWholeModuleType, 2, iLeft - 2))
        End If
        g_iModInfoIndex = g_SelectedNode.Index
        ' With this key only the decimal station is filled in, and the protocol, serial settings
        ' and version are skipped.
        If g_sGartatiaKey = "GartatiaKey" Then
            txtDec1188.Text = g_iStation
        Else
            sPic16F72HexStation = Hex(g_iStation)
            ' The station is shown as at least two hex digits: 5 gives "05" and 26 gives "1A".
            ' Stations above 255 give three digits unpadded.
            txtHex1188.Text = IIf(Len(sPic16F72HexStation) = 1, "0" + sPic16F72HexStation, sPic16F72HexStation)
            If g_flgUpdate Then
                txtHex1188.Text = "*" + txtHex1188.Text
            End If
            txtDec1188.Text = g_iStation
            If m_flgTCP Then
                txtProtocol1188.Text = g_strConnectType
            Else
                txtProtocol1188.Text = "Modbus-" & g_sProtocol
            End If
            If g_isEthernetConnected = True Then
                txtBaudRate1188.Text = "--"
                txtParity1188.Text = "--"
                txtData1188.Text = "--"
                txtStop1188.Text = "--"
            ElseIf g_isEthernetConnected = False Then
                txtBaudRate1188.Text = g_iBaudRate
                ' g_sSettings is read by position: character 1 is the parity letter, 3 the data
                ' bits and 5 the stop bits, so "n,8,1" shows None, 8 and 1. Any other parity
                ' letter leaves the parity box unchanged.
                Select Case Mid(g_sSettings, 1, 1)
                    Case "n"
                        txtParity1188.Text = "None"
                    Case "o"
                        txtParity1188.Text = "Odd"
                    Case "e"
                        txtParity1188.Text = "Even"
                End Select
                txtData1188.Text = Mid(g_sSettings, 3, 1)
                txtStop1188.Text = Mid(g_sSettings, 5, 1)
            End If
            ReadVersion(txtVer)
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Puts every DO, comm fail-safe and power-on button back to image 5, the same image
    ''' DisplayDIDO uses for an off line. It then empties every value box and shows sPassMsg with
    ''' the error image. It does not change TimerSearch, so polling goes on.
    ''' </summary>
    Private Sub ClearDIDOForTimeout(ByVal sPassMsg As String)
        Dim i, j As Integer

        For j = 0 To m_iDO - 1
            cmdDO(j).Image = frmMainMDI.Image16.Images(5)
            cmdCommFailSafe(j).Image = frmMainMDI.Image16.Images(5)
            cmdPowerOnDO(j).Image = frmMainMDI.Image16.Images(5)
        Next
        txtTimeoutCFS.Text = ""
        txtDO.Text = ""
        txtSSID.Text = ""
        txtPassword.Text = ""
        txtID.Text = ""
        cboProtocolEthernet.Text = ""
        txtIP1.Text = ""
        txtIP2.Text = ""
        txtIP3.Text = ""
        txtIP4.Text = ""
        txtMask1.Text = ""
        txtMask2.Text = ""
        txtMask3.Text = ""
        txtMask4.Text = ""
        txtGway1.Text = ""
        txtGway2.Text = ""
        txtGway3.Text = ""
        txtGway4.Text = ""
        txtLPort.Text = ""
        txtRPort.Text = ""
        For i = 0 To UBound(txtDOAlias)
            txtDOAlias(i).Text = ""
        Next
        frmMainMDI.Status4.Text = sPassMsg
        frmMainMDI.Status4.Image = frmMainMDI.Image16.Images(3)
    End Sub

    ''' <summary>
    ''' Try to and monitor all DI line status every 1000ms. If connection is idle at background
    ''' then keeps querying modules at background. When connection is busy for other commands,
    ''' by-pass this module.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub TimerSearch_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerSearch.Tick     'Modbus_client
        Dim dLast As Long
        Dim dNow As Long
        Dim dReal As Long
        Dim x As System.DateTime

        ' The timer does nothing in the key mode that ReadModuleCommParameters also special-cases.
        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub
        ' A pending reload reruns the form load once and clears the flag. If the load leaves an
        ' error, the display is blanked and this tick stops.
        If g_flgReloadFrom Then
            frm1869_Load(sender, e)
            g_flgReloadFrom = False
            If g_strErrMessage <> "OK" Then
                ClearDIDOForTimeout("Disconnected")
                Exit Sub
            End If
        End If
        'Because it casue "executing" when disconnected
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            TimerSearch.Enabled = False
            Exit Sub
        End If
        x = Now()
        ' Ticks are 100 ns units, so dividing by 10000 gives milliseconds. This marks the start of
        ' the tick's work for the interval adjustment at the end.
        dLast = x.Ticks / 10000
        ' Monitor status of all DO lines and fail safe modes every second
        If modOperationMDI.g_flgQueryDIDO Then DisplayDIDO()

        ' DisplayDIDO, or any command it triggers, can switch the timer off. In that case the rest
        ' of this tick is skipped.
        If Not TimerSearch.Enabled Then Exit Sub '(Every read and write command in modCommands will disable "TimerSearch" everytime
        ' This message is consumed once: it is turned back into "OK" and this tick does nothing
        ' more.
        If g_strErrMessage = g_str0921 Then
            g_strErrMessage = "OK"
            Exit Sub
        End If
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
        ElseIf g_strErrMessage = "OK" Then 'Query main cmd comes here "modCommands.g_strErrMessage"
            ' The full parameter reload runs only when the status is not "Polling". Because the
            ' status is set to "Polling" right after, later ticks skip the reload until
            ' ClearDIDOForTimeout writes another status text.
            If frmMainMDI.Status4.Text <> "Polling" Then
                ReadModuleCommParameters(g_SelectedNode.Text)
                If g_flgUpdate Then
                Else
                    ReadVersion(txtVer)
                End If

                ' DO
                ReadPODO(False)
                ReadCFS(False) 'Internal use only, don't display to message box
                ReadEthernet(False) 'Internal use only, don't display to message box
                SetIP()
                ReadData(&H4E7, 8)
            End If
            frmMainMDI.Status4.Text = "Polling"
        ElseIf g_strErrMessage = "Mismatched module" Then
            ClearDIDOForTimeout(g_strErrMessage)
        Else
            ClearDIDOForTimeout("Disconnected")
        End If

        ' The disconnect counter is kept only for Ethernet links. It resets on any OK tick and
        ' otherwise grows by one per tick.
        If g_isEthernetConnected = True Then
            If g_strErrMessage = "OK" Then
                g_iDisconnectedCount = 0
            Else
                g_iDisconnectedCount += 1
            End If
        End If

        ' From here any runtime error is skipped, so a failure in the interval adjustment does not
        ' stop the tick.
        On Error Resume Next
        x = Now()
        dNow = x.Ticks / 10000
        ' The interval follows the time the tick's work took. If the interval is 1000 and the work
        ' took 1200 ms, dReal is 1250, the gap of 250 exceeds 50 and the interval becomes 1350. If
        ' the work took 10 ms, dReal is 60 and the interval drops to 160.
        dReal = dNow - dLast + 50
        If System.Math.Abs(TimerSearch.Interval - dReal) > 50 Then
            TimerSearch.Interval = dReal + 100
        End If
    End Sub

    ''' <summary>
    ''' Check and see the module is the same with what we just got.
    ''' </summary>
    ''' <param name="sRet">current station number's module ID will be examined in this function</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function IsModuleMatched(ByVal sRet As String) As Boolean
        ' Rebuilds a module ID from the register reply and compares it with g_sModuleType. The
        ' first four characters are kept as they are. Characters 5–6 and 7–8 are each read as a
        ' hex character code, and a code of 0 adds nothing. For example, "1234" & "41" & "00"
        ' becomes "1234A". A reply shorter than eight characters gives "" for the missing codes,
        ' and Val("&H") is 0, so those codes are dropped too.
        Dim idx1st, idx2nd As Integer
        Dim sRom As String
        Dim sStartChr As String
        Dim sEndChr As String
        sRom = Mid(sRet, 1, 4)
        sStartChr = Mid(sRet, 5, 2)
        sEndChr = Mid(sRet, 7, 2)
        idx1st = Val("&H" + sStartChr)
        idx2nd = Val("&H" + sEndChr)

        If idx1st = 0 Then
            sStartChr = ""
        Else
            sStartChr = Chr(idx1st)
        End If

        If idx2nd = 0 Then
            sEndChr = ""
        Else
            sEndChr = Chr(idx2nd)
        End If
        sRom = sRom & sStartChr & sEndChr

        If g_sModuleType = sRom Then Return True Else Return False
    End Function

    ''' <summary>
    ''' DO monitoring because it's so slow in modbus RTU comm.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub DisplayDIDO()
        Dim sDO As String
        Dim sDO1 As String
        Dim sDO2 As String
        Dim sHi As String
        Dim sLo As String
        Dim sDODI() As String
        Dim sDHCPEnabled As String
        Dim i As Integer
        Dim sSignal As String
        Dim sWmask As String

        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub

        ' i stays -1 unless the DO loop below runs.
        i = -1

        ' After this line a failing statement is skipped rather than raised. A serial failure is
        ' caught only through the Err.Number check after the buffer discards.
        On Error Resume Next

        If g_isEthernetConnected Then
            If g_strClientType = "TCP_RTU" Or g_strClientType = "TCP" Then
                If g_strErrMessage <> "OK" Then
                    ' A TCP client is rebuilt on the sixth consecutive call that sees a non-OK
                    ' status. The connect timeout is cut to 200 for the reconnect and then
                    ' restored from the Ethernet form's text box.
                    If m_iErrCount >= 5 Then
                        g_TcpClient.Close()
                        g_TcpClient = Nothing
                        g_iConnectTimeout = 200 '200*10ms
                        sDHCPEnabled = ConnectTcpClient(m_sIP, m_sServerIP, False)
                        g_iConnectTimeout = Integer.Parse(frmEthernet.txtTimeoutConnect.Text)
                        m_iErrCount = 0
                    Else
                        m_iErrCount += 1
                    End If
                Else
                    m_iErrCount = 0
                End If
            ElseIf g_strClientType = "UDP_RTU" Or g_strClientType = "UDP" Then
                If g_strErrMessage <> "OK" Then
                Else
                End If
            End If
        Else
            If Not g_isEthernetConnected Then
                ' Buffered bytes are dropped before new requests. If the port can no longer be
                ' used, the error surfaces in Err.Number and the link is marked disconnected.
                modOperationMDI.SerialPort1.DiscardInBuffer()
                modOperationMDI.SerialPort1.DiscardOutBuffer()
                If Err.Number > 0 Then
                    g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
                    ComIsDisconnected()
                    Exit Sub
                End If
            End If
        End If

        sSignal = ""
        g_iSignalFrom = 1
        i = -1

        ' The module ID is read only when the counter is outside 0..4, which happens once every
        ' five calls. The calls in between reuse the last m_flgPass result.
        If m_iMonitorCount > -1 And m_iMonitorCount < 5 Then
            m_iMonitorCount += 1
        Else
            m_iMonitorCount = 1
            g_sLog = Mid(grpARModules.Text, 2, 4) & "Display1"
            '******************************** TCP/UDP ********************************************
            If m_flgTCP Then
                g_sModule = Modbus03H_TCP(g_iStation, 210, 2, False)
            Else
                g_sModule = Modbus03H_RTU(g_iStation, 210, 2, False)
            End If

            If g_flgStopQuerying Then Exit Sub

            If g_isEthernetConnected = False Then
                If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                    ComIsDisconnected()
                    Exit Sub
                End If
            End If
            ' A user command arrived during the read. The flag is cleared, the timer is switched
            ' back on and this pass is abandoned.
            If g_flgCmdPressing Then
                g_flgCmdPressing = False
                TimerSearch.Enabled = True
                Exit Sub
            End If
            '************************************************************************************************
            If IsModuleMatched(g_sModule) Then
                m_flgPass = True
                m_iLabelMismatched = 0
            Else
                m_flgPass = False
                m_iLabelMismatched += 1
                If m_iLabelMismatched > 5 Then
                    g_strErrMessage = "Disconnected"
                    ClearDIDOForTimeout(g_strErrMessage)
                Else
                    Exit Sub
                End If
            End If
        End If

        If m_flgPass Then
            ReDim sDODI(m_iDO - 1)
            If TimerSearch.Enabled = False Then Exit Sub
            '************************************ Correctly checked DO here ********************************************
            g_sLog = Mid(grpARModules.Text, 2, 4) & "Display2"
            '******************************** TCP/UDP ********************************************
            If m_flgTCP Then
                ' Function 01 reads m_iDO coils starting at address 16. The reply is hex text.
                sDO = Modbus01H_TCP(g_iStation, 16, m_iDO, False)
            Else
                sDO = Modbus01H_RTU(g_iStation, 16, m_iDO, False)
            End If
            '************************************************************************************************

            If g_isEthernetConnected = False Then
                If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                    ComIsDisconnected()
                    Exit Sub
                End If
            End If

            If g_flgCmdPressing Then
                g_flgCmdPressing = False
                TimerSearch.Enabled = True
                Exit Sub
            End If

            ' Up to eight lines fit in one byte, and an empty reply is treated as "00". The binary
            ' text is reversed, and the loop below indexes it from the left by line number.
            If m_iDO <= 8 Then
                If sDO = "" Then sDO = "00"
                If sDO <> "" Then
                    txtDO.Text = "0x" + sDO
                Else
                    If g_isEthernetConnected = False Then txtDO.Text = ""
                End If
                sDO = HexToBin(sDO)

                'Reverse sequence of DO line
                sDO = Reverse(sDO)
            Else
                ' For more than eight lines the reply holds two bytes. The box shows them swapped
                ' as 0x + second + first. Each byte's binary text is reversed, and only the first
                ' four characters of the second byte's text are kept before joining.
                If sDO = "" Then sDO = "0000"
                sHi = Mid(sDO, 1, 2)
                sLo = Mid(sDO, 3, 2)
                If sDO <> "" Then
                    txtDO.Text = "0x" + sLo + sHi
                Else
                    If g_isEthernetConnected = False Then txtDO.Text = ""
                End If

                sHi = HexToBin(sHi)
                sHi = Reverse(sHi)

                sLo = HexToBin(sLo)
                sLo = Reverse(sLo)
                sLo = Mid(sLo, 1, 4)

                'Concatenate DO1 and DO2 again
                sDO = sHi & sLo
            End If

            '---------------------------------- Display DO -------------------------------------
            For i = 0 To m_iDO - 1
                ' "0" shows image 5 with tag "0" and "1" shows image 4 with tag "1". A missing
                ' character, from a short reply, leaves that button unchanged.
                sDODI(i) = Mid(sDO, i + 1, 1)
                If g_flgStopQuerying Then Exit Sub

                If sDODI(i) = "0" Then
                    cmdDO(i).Image = frmMainMDI.Image16.Images(5)
                    cmdDO(i).Tag = "0"
                ElseIf sDODI(i) = "1" Then
                    cmdDO(i).Image = frmMainMDI.Image16.Images(4)
                    cmdDO(i).Tag = "1"
                End If
                ' g_flgEnd ends the whole application right here, even mid-loop.
                If g_flgEnd Then End

                If g_flgCmdPressing Then
                    g_flgCmdPressing = False
                    TimerSearch.Enabled = True
                    Exit Sub
                End If
            Next
        End If

        '############################ DHCP starts here #######################################
        If g_isEthernetConnected = True Then
            ' m_iDHCPcount is reset at the end of the method only when this read is reached or the
            ' block does not apply. Qualifying calls therefore count up, and the IP, mask and
            ' gateway registers are read on every fifth one.
            If m_flgBypassScanIP = False Then
                If optDHCP.Checked = True OrElse m_sDHCPenabled = "Enabled" Then
                    m_iDHCPcount += 1
                    If m_iDHCPcount < 5 Then Exit Sub
                    g_sLog = Mid(grpARModules.Text, 2, 4) & "Display3"
                    '******************************** TCP/UDP ********************************************
                    If m_flgTCP Then
                        ' Registers 499 onward hold twelve words: four for the IP, four for the
                        ' mask and four for the gateway. Each word's four hex characters become
                        ' one decimal octet, so "00C0" shows as 192.
                        sDO = Modbus03H_TCP(g_iStation, 499, 12, False)
                    Else
                        sDO = Modbus03H_RTU(g_iStation, 499, 12, False)
                    End If
                    '************************************************************************************************
                    ' Twelve registers at four hex characters each. A shorter reply leaves the boxes as they are.
                    If Len(sDO) < 48 Then m_iDHCPcount = 0 : Exit Sub
                    sDO1 = Mid(sDO, 1, 16)
                    sDO2 = Mid(sDO1, 1, 4)
                    sHi = Mid(sDO1, 5, 4)
                    sLo = Mid(sDO1, 9, 4)
                    sWmask = Mid(sDO1, 13, 4)
                    m_flgWritingIP = True
                    txtIP1.Text = Val("&H" & sDO2)
                    txtIP2.Text = Val("&H" & sHi)
                    txtIP3.Text = Val("&H" & sLo)
                    txtIP4.Text = Val("&H" & sWmask)

                    sDO1 = Mid(sDO, 17, 16)
                    sDO2 = Mid(sDO1, 1, 4)
                    sHi = Mid(sDO1, 5, 4)
                    sLo = Mid(sDO1, 9, 4)
                    sWmask = Mid(sDO1, 13, 4)
                    txtMask1.Text = Val("&H" & sDO2)
                    txtMask2.Text = Val("&H" & sHi)
                    txtMask3.Text = Val("&H" & sLo)
                    txtMask4.Text = Val("&H" & sWmask)

                    sDO1 = Mid(sDO, 33, 16)
                    sDO2 = Mid(sDO1, 1, 4)
                    sHi = Mid(sDO1, 5, 4)
                    sLo = Mid(sDO1, 9, 4)
                    sWmask = Mid(sDO1, 13, 4)
                    txtGway1.Text = Val("&H" & sDO2)
                    txtGway2.Text = Val("&H" & sHi)
                    txtGway3.Text = Val("&H" & sLo)
                    txtGway4.Text = Val("&H" & sWmask)
                    m_flgWritingIP = False
                End If
            End If
        End If
        ' Reached after a successful address read or when the DHCP block does not apply, so the
        ' five-call count starts over.
        m_iDHCPcount = 0
    End Sub

    ''' <summary>
    ''' Raises a to the integer power b by repeated multiplication and returns a Single. GetPow(2,3)
    ''' runs the loop twice: 2 → 4 → 8. For a negative b, the loop runs |b|-1 times and then takes
    ''' the reciprocal: GetPow(2,-3) gives 8 and then 0.125, and GetPow(2,-1) skips the loop and
    ''' gives 0.5.
    ''' </summary>
    Private Function GetPow(ByVal a As Long, ByVal b As Long) As Single
        Dim i, j As Long
        GetPow = a
        If b = 0 Then
            GetPow = 1
            Exit Function
        ElseIf b = 1 Then
            GetPow = a
            Exit Function
        End If

        If b > 0 Then
            For i = 1 To b - 1
                GetPow = GetPow * a
            Next
        Else
            For j = -1 To b + 1 Step -1
                GetPow = GetPow * a
            Next
            GetPow = 1 / GetPow
        End If
    End Function

    Private Sub cboProtocolEthernet_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboProtocolEthernet.KeyPress
        ' Every typed key is replaced with Chr(0), so the protocol can only be chosen from the
        ' list.
        e.KeyChar = Chr(0)
    End Sub

    Private Sub txtIP1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIP1.KeyDown
        ' Key 39 is the right arrow. When the caret is at the end of the text, focus jumps to the
        ' start of the next octet box.
        If e.KeyCode = 39 Then 'Turn right
            If Len(sender.Text) = sender.SelectionStart Then
                txtIP2.Focus()
                txtIP2.SelectionStart = 0
            End If
        End If
    End Sub

    Private Sub txtIP2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIP2.KeyDown
        ' Key 37 is the left arrow. At the start of the text it jumps to the end of the previous
        ' box, and the right arrow works as in txtIP1.
        If e.KeyCode = 37 Then 'Turn left
            If sender.SelectionStart = 0 Then
                txtIP1.Focus()
                txtIP1.SelectionStart = Len(txtIP1.Text)
            End If
        ElseIf e.KeyCode = 39 Then
            If Len(sender.Text) = sender.SelectionStart Then
                txtIP3.Focus()
                txtIP3.SelectionStart = 0
            End If
        End If
    End Sub

    Private Sub txtIP3_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIP3.KeyDown
        ' Same left and right movement between octets, here between txtIP2 and txtIP4.
        If e.KeyCode = 37 Then 'Turn left
            If sender.SelectionStart = 0 Then
                txtIP2.Focus()
                txtIP2.SelectionStart = Len(txtIP2.Text)
            End If
        ElseIf e.KeyCode = 39 Then
            If Len(sender.Text) = sender.SelectionStart Then
                txtIP4.Focus()
                txtIP4.SelectionStart = 0
            End If
        End If
    End Sub

    Private Sub txtIP4_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIP4.KeyDown
        ' As the last octet box, txtIP4 only moves left.
        If e.KeyCode = 37 Then 'Turn left
            If sender.SelectionStart = 0 Then
                txtIP3.Focus()
                txtIP3.SelectionStart = Len(txtIP3.Text)
            End If
        End If
    End Sub

    Private Sub txtIP1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIP1.KeyPress
        ' Codes 48 to 57 are the digits and 8 is backspace. Any other character is replaced with
        ' Chr(0), so nothing is inserted. The other three octet boxes use the same filter.
        Select Case Asc(e.KeyChar)
            Case 48 To 57, 8
                'Accept only numeric keys and backspace key
            Case Else
                e.KeyChar = Chr(0) 'to reject the invalid key press
        End Select
    End Sub

    Private Sub txtIP2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIP2.KeyPress
        Select Case Asc(e.KeyChar)
            Case 48 To 57, 8
                'Accept only numeric keys and backspace key
            Case Else
                e.KeyChar = Chr(0) 'to reject the invalid key press
        End Select
    End Sub

    Private Sub txtIP3_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIP3.KeyPress
        Select Case Asc(e.KeyChar)
            Case 48 To 57, 8
                'Accept only numeric keys and backspace key
            Case Else
                e.KeyChar = Chr(0) 'to reject the invalid key press
        End Select
    End Sub

    Private Sub txtIP4_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIP4.KeyPress
        Select Case Asc(e.KeyChar)
            Case 48 To 57, 8
                'Accept only numeric keys and backspace key
            Case Else
                e.KeyChar = Chr(0) 'to reject the invalid key press
        End Select
    End Sub

    Private Sub txtIP1_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIP1.Leave
        ' Only this octet box clamps on leaving: any value above 255 becomes "255". An empty box
        ' gives Val 0 and is left as it is.
        If Val(sender.Text) > 255 Then
            sender.Text = "255"
        End If
    End Sub
End Class
