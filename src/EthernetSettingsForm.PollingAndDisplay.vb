Imports System.Threading
Imports System.Net.Sockets

' Comm parameters, timeout clearing and the monitor timer. EthernetSettingsForm2 (1955) has
' the same tabs, registers and alias blocks as this screen.
Partial Public Class EthernetSettingsForm
    Inherits Form

    Private m_flgWritingIP As Boolean

    Private Sub ReadModuleCommParameters(ByVal sWholeModuleType As String)
        Dim bPos As Integer
        Dim sHex As String

        If g_flgUpdate Then
            ' In update mode the first three characters are dropped and the station is not
            ' parsed from the text.
            g_sCaption = Strings.Right(sWholeModuleType, Len(sWholeModuleType) - 3)

            ' A serial link in update mode always addresses station 0.
            If g_isEthernetConnected = False Then g_iStation = 0
        Else
            ' Node text must look like "(12)Caption". Example: bPos 4 gives station Val("12")
            ' = 12 and caption "Caption". A ")" at position 1 or missing makes the Mid length
            ' negative.
            bPos = InStr(sWholeModuleType, ")")
            g_sCaption = Strings.Right(sWholeModuleType, Len(sWholeModuleType) - bPos)
            g_iStation = Val(Mid(sWholeModuleType, 2, bPos - 2))
        End If
        g_iModInfoIndex = g_SelectedNode.Index

        If g_sGartatiaKey = "GartatiaKey" Then
            ' When the key matches, only the decimal station is shown and nothing is read from
            ' the module.
            txtDec1188.Text = g_iStation
        Else

            sHex = Hex(g_iStation)
            ' Pads to two hex digits: station 10 gives "0A". Stations above 255 show three
            ' digits.
            txtHex1188.Text = IIf(Len(sHex) = 1, "0" & sHex, sHex)
            ' The "*" prefix marks update mode in the display.
            If g_flgUpdate Then txtHex1188.Text = "*" & txtHex1188.Text
            txtDec1188.Text = g_iStation
            txtProtocol1188.Text = "Modbus-" & g_sProtocol

            If g_isEthernetConnected Then
                txtBaudRate1188.Text = "--"
                txtParity1188.Text = "--"
                txtData1188.Text = "--"
                txtStop1188.Text = "--"
            ElseIf g_isEthernetConnected = False Then
                txtBaudRate1188.Text = g_iBaudRate

                ' g_sSettings is read by position: parity letter at 1, data bits at 3, stop
                ' bits at 5, as in "n,8,1". Only lowercase n, o or e change the parity box.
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

    ''' <summary>
    ''' Sets every output and input indicator to its off image, empties the fields and puts
    ''' sPassMsg in the status bar. The alias arrays are cleared to their upper bound, while
    ''' indicators use m_iDO and m_iDI.
    ''' </summary>
    Private Sub ClearDIDOForTimeout(ByVal sPassMsg As String)
        Dim i As Integer

        For i = 0 To m_iDO - 1
            cmdDO(i).Image = frmMainMDI.Image16.Images.Item(5)
            cmdCommFailSafe(i).Image = frmMainMDI.Image16.Images.Item(5)
            cmdPowerOnDO(i).Image = frmMainMDI.Image16.Images.Item(5)
        Next i

        For i = 0 To m_iDI - 1
            picDI(i).Image = ImageBulb.Images.Item(1)
        Next i

        txtTimeoutCFS.Text = ""
        txtDI.Text = ""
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

        For i = 0 To UBound(txtDIAlias)
            txtDIAlias(i).Text = ""
        Next

        For i = 0 To UBound(txtDOAlias)
            txtDOAlias(i).Text = ""
        Next

        frmMainMDI.Status4.Text = sPassMsg
        frmMainMDI.Status4.Image = frmMainMDI.Image16.Images.Item(3)

    End Sub

    Private Sub TimerSearch_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerSearch.Tick
        Dim lDiff As Long
        Dim lStart As Long, lEnd As Long

        If g_sGartatiaKey = "GartatiaKey" Then
            Exit Sub
        End If

        ' The reload flag is cleared after one reload. If the load still reports an error, the
        ' screen is cleared and the tick ends.
        If g_flgReloadFrom Then
            Call frm1855_Load(sender, e)
            g_flgReloadFrom = False

            If g_strErrMessage <> "OK" Then
                ClearDIDOForTimeout("Disconnected")
                Exit Sub
            End If
        End If

        ' A lost COM port stops the timer, and this handler never restarts it.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            TimerSearch.Enabled = False
            Exit Sub
        End If

        ' Ticks are 100 ns units, so dividing by 10000 gives milliseconds.
        lStart = CLng(Now.Ticks / 10000)
        If g_flgQueryDIDO Then DisplayDIDO()

        ' DisplayDIDO may have disabled the timer. If so, this tick ends.
        If TimerSearch.Enabled <> True Then
            Exit Sub
        End If

        ' This message is turned back into "OK" without clearing the fields.
        If g_strErrMessage = g_str0921 Then
            g_strErrMessage = "OK"
            Exit Sub
        End If

        ' Rechecked because DisplayDIDO can set this message.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Exit Sub
        End If

        If g_strErrMessage = "OK" Then
            ' The full parameter read runs only when the status is not yet "Polling". Clearing
            ' for a timeout replaces that text, so recovery re-reads everything.
            If frmMainMDI.Status4.Text <> "Polling" Then
                ReadModuleCommParameters(g_SelectedNode.Text)
                ' In update mode only the caption and station are refreshed.
                If g_flgUpdate Then Exit Sub
                ReadVersion(txtVer)
                ReadPODO(False)
                ReadCFS(False)
                ReadEthernet(False)
                SetIP()
                ReadData(1095, 8, 1)
                ReadData(1255, 4, 2)
            End If
            frmMainMDI.Status4.Text = "Polling"
        Else
            If g_strErrMessage = "Mismatched module" Then
                ClearDIDOForTimeout(g_strErrMessage)
            Else
                ClearDIDOForTimeout("Disconnected")
            End If
        End If

        ' The disconnect count is kept only for Ethernet.
        If g_isEthernetConnected Then
            If g_strErrMessage = "OK" Then
                g_iDisconnectedCount = 0
            Else
                g_iDisconnectedCount = g_iDisconnectedCount + 1
            End If
        End If

        On Error Resume Next

        lEnd = CLng(Now.Ticks / 10000)
        lDiff = lEnd - lStart + 50

        ' Adapts the poll period to how long this tick took. Example: a 300 ms tick gives
        ' lDiff 350; an interval of 100 differs by 250, so the interval becomes 450. The new
        ' interval is always the elapsed time plus 150.
        If Math.Abs(TimerSearch.Interval - lDiff) > 50 Then
            TimerSearch.Interval = lDiff + 100
        End If
    End Sub

    Private Function IsModuleMatched(ByVal sRet As String) As Boolean
        Dim iAsc1 As Integer, iAsc2 As Integer
        Dim sTemp As String, sHigh As String, sLow As String

        ' The first four characters are kept as text. The next two hex pairs become
        ' characters, and zero bytes are dropped. Example: "1234" & "41" & "00" gives "1234A",
        ' which must equal g_sModuleType exactly.
        sTemp = Mid(sRet, 1, 4)
        sHigh = Mid(sRet, 5, 2)
        sLow = Mid(sRet, 7, 2)

        iAsc1 = Val("&H" & sHigh)
        iAsc2 = Val("&H" & sLow)

        If iAsc1 = 0 Then
            sHigh = ""
        Else
            sHigh = Chr(iAsc1)
        End If

        If iAsc2 = 0 Then
            sLow = ""
        Else
            sLow = Chr(iAsc2)
        End If
        sTemp = sTemp & sHigh & sLow

        If g_sModuleType = sTemp Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub DisplayDIDO()
        Dim sDI(), sDO() As String
        Dim iIndex As Integer = -1
        Dim sRetDIDO, sRetDI, sRetDO, sHighDI, sLowDI, sHighDO, sLowDO, sRetCFS, sHighPort, sLowPort, sRetEthernet As String
        Dim i, j As Integer

        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub

        On Error Resume Next

        If g_isEthernetConnected Then

            If g_strClientType = "TCP_RTU" OrElse g_strClientType = "TCP" Then

                If g_strErrMessage <> "OK" Then
                    ' After five failing calls in a row the TCP client is rebuilt with a short
                    ' 200 ms connect timeout. The configured timeout is then restored from
                    ' frmEthernet.
                    If m_iErrCount >= 5 Then
                        g_TcpClient.Close()
                        g_TcpClient = Nothing
                        g_iConnectTimeout = 200
                        sRetDIDO = ConnectTcpClient(m_sIP, m_sServerIP, False)
                        g_iConnectTimeout = frmEthernet.txtTimeoutConnect.Text
                        m_iErrCount = 0
                    Else
                        m_iErrCount = m_iErrCount + 1
                    End If
                Else
                    m_iErrCount = 0
                End If

            ElseIf g_strClientType = "UDP_RTU" OrElse g_strClientType = "UDP" Then

                ' UDP has no connection to rebuild, so a failed call just skips polling.
                If g_strErrMessage <> "OK" Then
                    Exit Sub
                Else
                End If
            End If
        Else
            If g_isEthernetConnected = False Then
                ' On a lost port these calls raise an error. On Error Resume Next turns it
                ' into Err.Number, checked below.
                SerialPort1.DiscardInBuffer()
                SerialPort1.DiscardOutBuffer()
                If Err.Number > 0 Then
                    g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
                    Call ComIsDisconnected()
                    Exit Sub
                End If
            End If
        End If

        sRetDIDO = ""
        g_iSignalFrom = 1
        iIndex = -1

        If m_flgTCP Then
            ' The first pass waits 10 ms and later passes 200 ms. Then any read whose flag is
            ' still False is retried.
            If m_flgMonitor = False Then
                System.Threading.Thread.Sleep(10)
                m_flgMonitor = True
            Else
                System.Threading.Thread.Sleep(200)
            End If

            If m_flgReadVer = False Then ReadVersion(txtVer)
            If m_flgReadCFS = False Then ReadCFS(False)
            If m_flgReadPODO = False Then ReadPODO(False)
            If m_flgReadEthernet = False Then ReadEthernet(False)
            If m_flgReadData1 = False Then ReadData(1095, 8, 1)
            If m_flgReadData2 = False Then ReadData(1255, 4, 2)
        End If

        ' A counter of -1 forces the module check on this call. Otherwise the check runs once
        ' every five calls, and the calls in between return before any DI or DO read.
        If m_iMonitorCount > -1 AndAlso m_iMonitorCount < 5 Then
            m_iMonitorCount = m_iMonitorCount + 1
            Exit Sub 'This condition will read other input registers in ~1 sec when continuing to be a Modbus module
        Else
            m_iMonitorCount = 1
            g_sLog = Mid(grpARModules.Text, 2, 4) & "Display1"

            If m_flgTCP Then
                g_sModule = Modbus03H_TCP(g_iStation, 210, 2)
            Else
                g_sModule = Modbus03H_RTU(g_iStation, 210, 2)
            End If

            If g_flgStopQuerying Then Exit Sub
            If g_isEthernetConnected = False Then
                If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                    Call ComIsDisconnected()
                    Exit Sub
                End If
            End If

            ' A button press during the query abandons this pass and turns the timer back on.
            If g_flgCmdPressing Then
                g_flgCmdPressing = False
                TimerSearch.Enabled = True
                Exit Sub
            End If

            If IsModuleMatched(g_sModule) Then
                m_flgPass = True
                m_iLabelMismatched = 0
            Else
                m_flgPass = False
                m_iLabelMismatched = m_iLabelMismatched + 1
                ' Every mismatch stops this pass. Only the sixth in a row clears the screen.
                If m_iLabelMismatched > 5 Then
                    g_strErrMessage = "Disconnected"
                    ClearDIDOForTimeout(g_strErrMessage)
                End If
                Exit Sub
            End If
        End If

L300:
        If m_flgPass = False Then Exit Sub
        ReDim sDI(m_iDI - 1)
        'Query DI
        If TimerSearch.Enabled <> True Then
            Exit Sub
        End If

        g_sLog = Mid(grpARModules.Text, 2, 4) & "Display2"

        If m_flgTCP Then
            sRetDI = Modbus01H_TCP(g_iStation, 0, m_iDI)
        Else
            sRetDI = Modbus01H_RTU(g_iStation, 0, m_iDI)
        End If

        If g_flgStopQuerying Then Exit Sub
        If g_isEthernetConnected = False Then
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                Call ComIsDisconnected()
                Exit Sub
            End If
        End If

        If g_flgCmdPressing Then
            g_flgCmdPressing = False
            TimerSearch.Enabled = True
            Exit Sub
        End If

        If m_iDI <= 8 Then
            ' An empty reply is shown and applied as all inputs off.
            If sRetDI = "" Then sRetDI = "00"
            If sRetDI <> "" Then
                txtDI.Text = "0x" & sRetDI
            Else
                If g_isEthernetConnected = False Then txtDI.Text = ""
            End If
            sRetDI = HexToBin(sRetDI)
            ' Reversed so that the character at position i+1 is read as input i.
            sRetDI = Reverse(sRetDI)
        Else
            ' With more than 8 inputs the reply holds two bytes. The text box shows them
            ' swapped, so "3412" displays as "0x1234". The bit string puts the first byte's
            ' bits first, so that byte carries inputs 0 to 7.
            If sRetDI = "" Then sRetDI = "0000"

            sHighDI = Mid(sRetDI, 1, 2)
            sLowDI = Mid(sRetDI, 3, 2)

            If sRetDI <> "" Then
                txtDI.Text = "0x" & sLowDI & sHighDI
            Else
                If g_isEthernetConnected = False Then txtDI.Text = ""
            End If

            sHighDI = HexToBin(sHighDI)
            sHighDI = Reverse(sHighDI)
            sLowDI = HexToBin(sLowDI)
            sLowDI = Reverse(sLowDI)
            sRetDI = sHighDI & sLowDI
        End If

        For i = 0 To m_iDI - 1
            sDI(i) = Mid(sRetDI, i + 1, 1)

            If g_flgStopQuerying = True Then
                Exit Sub
            End If

            ' Characters other than "0" or "1" leave the indicator unchanged.
            If sDI(i) = "0" Then
                picDI(i).Image = ImageBulb.Images.Item(1)
                picDI(i).Tag = "0"
            ElseIf sDI(i) = "1" Then
                picDI(i).Image = ImageBulb.Images.Item(0)
                picDI(i).Tag = "1"
            End If

            ' End terminates the whole application at once.
            If g_flgEnd Then End

            If g_flgCmdPressing Then
                g_flgCmdPressing = False
                TimerSearch.Enabled = True
                Exit Sub
            End If
        Next i

L400:
        ReDim sDO(m_iDO - 1)
        'Query DO
        If TimerSearch.Enabled <> True Then
            Exit Sub
        End If

        g_sLog = Mid(grpARModules.Text, 2, 4) & "Display3"

        If m_flgTCP Then
            sRetDO = Modbus01H_TCP(g_iStation, 16, m_iDO)
        Else
            sRetDO = Modbus01H_RTU(g_iStation, 16, m_iDO)
        End If

        If g_isEthernetConnected = False Then
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                Call ComIsDisconnected()
                Exit Sub
            End If
        End If

        If g_flgCmdPressing Then
            g_flgCmdPressing = False
            TimerSearch.Enabled = True
            Exit Sub
        End If

        If m_iDO <= 8 Then
            If sRetDO = "" Then sRetDO = "00"
            If sRetDO <> "" Then
                txtDO.Text = "0x" & sRetDO
            Else
                If g_isEthernetConnected = False Then txtDO.Text = ""
            End If

            sRetDO = HexToBin(sRetDO)
            sRetDO = Reverse(sRetDO)
        Else
            If sRetDO = "" Then sRetDO = "0000"

            sHighDO = Mid(sRetDO, 1, 2)
            sLowDO = Mid(sRetDO, 3, 2)

            If sRetDO <> "" Then
                txtDO.Text = "0x" & sLowDO & sHighDO
            Else
                If g_isEthernetConnected = False Then txtDO.Text = ""
            End If

            sHighDO = HexToBin(sHighDO)
            sHighDO = Reverse(sHighDO)
            sLowDO = HexToBin(sLowDO)
            ' Only the first four characters of the reversed second byte are kept. Outputs
            ' past the end of sRetDO get "" from Mid and keep their current image.
            sLowDO = Strings.Left(Reverse(sLowDO), 4)
            sRetDO = sHighDO & sLowDO
        End If

        For j = 0 To m_iDO - 1
            sDO(j) = Mid(sRetDO, j + 1, 1)

            If g_flgStopQuerying = True Then
                Exit Sub
            End If

            If sDO(j) = "0" Then
                cmdDO(j).Image = frmMainMDI.Image16.Images.Item(5)
                cmdDO(j).Tag = "0"
            ElseIf sDO(j) = "1" Then
                cmdDO(j).Image = frmMainMDI.Image16.Images.Item(4)
                cmdDO(j).Tag = "1"
            End If

            If g_flgEnd Then End

            If g_flgCmdPressing Then
                g_flgCmdPressing = False
                TimerSearch.Enabled = True
                Exit Sub
            End If
        Next j


' The DHCP address refresh follows the DI and DO reads on every pass.
L500:

        If g_isEthernetConnected Then
            If m_flgBypassScanIP = True Then Exit Sub
            If optDHCP.Checked OrElse False Then

                ' With DHCP selected, the addresses are re-read only on every fifth arrival
                ' here. Any other path resets the count at the end.
                m_iDHCPcount = m_iDHCPcount + 1
                If m_iDHCPcount < 5 Then Exit Sub
                g_sLog = Mid(grpARModules.Text, 2, 4) & "Display4"

                If m_flgTCP Then
                    ' Twelve registers of four hex characters each: 1-4 are the IP octets, 5-8
                    ' the mask and 9-12 the gateway. Example: "00C0" displays 192. The DI/DO
                    ' variables are reused here as scratch fields.
                    sRetEthernet = Modbus03H_TCP(g_iStation, 499, 12)
                Else
                    sRetEthernet = Modbus03H_RTU(g_iStation, 499, 12)
                End If
                ' A shorter reply than 48 characters leaves the boxes as they are.
                If Len(sRetEthernet) < 48 Then m_iDHCPcount = 0 : Exit Sub

                sHighPort = Mid(sRetEthernet, 1, 16)
                sLowDI = Mid(sHighPort, 1, 4)
                sLowDO = Mid(sHighPort, 5, 4)
                sRetDI = Mid(sHighPort, 9, 4)
                sRetDO = Mid(sHighPort, 13, 4)
                m_flgWritingIP = True
                txtIP1.Text = Val("&H" & sLowDI)
                txtIP2.Text = Val("&H" & sLowDO)
                txtIP3.Text = Val("&H" & sRetDI)
                txtIP4.Text = Val("&H" & sRetDO)
                sHighPort = Mid(sRetEthernet, 17, 16)
                sLowDI = Mid(sHighPort, 1, 4)
                sLowDO = Mid(sHighPort, 5, 4)
                sRetDI = Mid(sHighPort, 9, 4)
                sRetDO = Mid(sHighPort, 13, 4)
                txtMask1.Text = Val("&H" & sLowDI)
                txtMask2.Text = Val("&H" & sLowDO)
                txtMask3.Text = Val("&H" & sRetDI)
                txtMask4.Text = Val("&H" & sRetDO)
                sHighPort = Mid(sRetEthernet, 33, 16)
                sLowDI = Mid(sHighPort, 1, 4)
                sLowDO = Mid(sHighPort, 5, 4)
                sRetDI = Mid(sHighPort, 9, 4)
                sRetDO = Mid(sHighPort, 13, 4)
                txtGway1.Text = Val("&H" & sLowDI)
                txtGway2.Text = Val("&H" & sLowDO)
                txtGway3.Text = Val("&H" & sRetDI)
                txtGway4.Text = Val("&H" & sRetDO)
                m_flgWritingIP = False
            End If
        End If

        m_iDHCPcount = 0

    End Sub

End Class
