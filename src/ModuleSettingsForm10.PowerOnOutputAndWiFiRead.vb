' Writes and reads back a module's power-on output states, and reads its Wi-Fi settings, over
' Modbus by TCP or serial, filling this form's controls. Each cmdPowerOnDO button holds its state
' in Tag as "0" or "1". ReadPODO sets each Tag and image from the coils starting at address 32,
' and cmdUpdatePODO_Click packs those same Tags into hex bytes and writes them back. ReadWiFi
' fetches holding registers 400 to 522 and decodes them by fixed character positions into the
' Wi-Fi controls and the m_i fields; cmdRestoreWiFi_Click drives it. Shared state in _useTcp,
' g_sProtocol and g_strErrMessage picks the transport and decides success, and a disconnected-COM
' message makes the read and update routines remove the selected module's nodes.
Partial Public Class ModuleSettingsForm10
    Inherits System.Windows.Forms.Form

    Private Sub cmdUpdatePODO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdatePODO.Click
        Dim iBit, iLoop As Integer
        Dim strCmd(10), strResp, strData, strValue As String
        Dim ch1 As String

        strData = ""
        ch1 = ""
        strCmd(0) = ""

        ' Any runtime error, such as an index past strCmd's slots 0-10, skips that statement, and
        ' the handler still reaches the reply check.
        On Error Resume Next

        iLoop = 0

        ' Walks outputs upward, prepending each bit so a 4-bit group reads with its highest output
        ' leftmost. Every fourth output, or the last one, closes a group into the next strCmd
        ' slot, starting at 1. A Tag other than "0" or "1" adds no bit. Example, six outputs
        ' tagged 1,0,1,1,0,1: outputs 0-3 give "1101" into strCmd(1), and outputs 4-5 give "10"
        ' into strCmd(2).
        For iBit = 0 To _doCount - 1
            'Output HIGH levels
            If cmdPowerOnDO(iBit).Tag = "0" Then
                ch1 = "0" & ch1
            ElseIf cmdPowerOnDO(iBit).Tag = "1" Then
                ch1 = "1" & ch1
            End If
            If (iBit + 1) Mod 4 = 0 Then
                iLoop = iLoop + 1
                strCmd(iLoop) = BinToHex(ch1)
                ch1 = ""
            Else
                If iBit = _doCount - 1 Then
                    iLoop = iLoop + 1
                    strCmd(iLoop) = BinToHex(ch1)
                End If
            End If
        Next iBit
        'the above translate "bit position of UI output" to "L-H bytes of hex for command"

        If iLoop Mod 2 = 1 Then
            ' An odd count of nibbles leaves the top byte half filled, so its high nibble is
            ' padded with "0" to keep each byte two digits.
            strCmd(iLoop + 1) = "0"
        End If

        ' Each byte is sent high nibble first, so the slots are swapped in pairs. In the example
        ' above, strData is the hex of "10" followed by the hex of "1101". Unused slots are empty
        ' and add nothing.
        strData = strCmd(2) & strCmd(1) & strCmd(4) & strCmd(3) & strCmd(6) & strCmd(5) _
        & strCmd(8) & strCmd(7) & strCmd(10) & strCmd(9)
        'the above translate "L-H bytes" to "command that can be transmited"

        If _useTcp Then
            'Transmit modbus command
            strResp = Modbus0FH_TCP(0, 32, _doCount, strData)
        Else
            ' Both transports write coils from address 32, one per output, and both pass station 0
            ' rather than g_iStation.
            strResp = Modbus0FH_RTU(0, 32, _doCount, strData)
        End If

        Threading.Thread.Sleep(50)

        ' The expected reply is the start address and the count, each as four hex digits. With 6
        ' outputs this is "0020" & "0006", giving "00200006".
        strValue = Strings.Right("000" & Hex(32), 4) & Strings.Right("000" & Hex(_doCount), 4)
        '------------------------Included Response Error Handling -------------------------
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        ElseIf strResp <> strValue Then
            ' Any other mismatching reply, an empty one included, goes to ErrHandle.
            ErrHandle()
            Exit Sub
        Else
            SettingForUpdateOK(g_strUpdateSuccess & Space(6), MsgBoxStyle.Information, TimerSearch, True)
        End If
    End Sub

    ''' <summary>
    ''' Returns True after filling the buttons, or when querying is stopped. On failure it returns
    ''' False, and with flgAlarm it also clears the DI/DO display and shows the error.
    ''' </summary>
    Private Function ReadPODO(ByVal flgAlarm As Boolean) As Boolean
        Dim i As Integer
        Dim strResp, strValue() As String
        Dim strTmp1, strTmp2 As String
        Dim flgOK As Boolean

        If g_sGartatiaKey = "GartatiaKey" Then
            ' Exit Function without a Return yields the Boolean default, False, and changes no
            ' control.
            Exit Function
        End If

        ' An error still recorded from an earlier call stops the read before any request is sent.
        If g_strErrMessage <> "OK" Then
            Return False
        End If

        strResp = ""
        ReDim strValue(0 To _doCount - 1)

        ' g_sLog tags the request with characters 2-5 of the group box caption plus the step name.
        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadPODO1"
        If _useTcp Then
            '1:read output levels.
            strResp = Modbus01H_TCP(g_iStation, 32, _doCount, False)
        Else
            ' If TCP is off and the protocol is neither RTU nor ASCII, strResp stays empty and the
            ' read counts as failed below.
            If g_sProtocol = "RTU" Then
                strResp = Modbus01H_RTU(g_iStation, 32, _doCount, False)
            ElseIf g_sProtocol = "ASCII" Then
                strResp = Modbus01H_ASCII(g_iStation, 32, _doCount, False)
            End If
        End If
        ' A stop request returns True before parsing, so the buttons keep their previous state.
        If g_flgStopQuerying Then
            Return True
        End If
        '--------------------Error Handle -------------------------
        If g_strErrMessage = "OK" AndAlso strResp <> "" Then
            flgOK = True
        Else
            flgOK = False
        End If

        If flgOK Then
        Else
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then RemoveModuleNodes(g_SelectedNode)
            If flgAlarm Then
                ClearDIDOForTimeout("Disconnected")
                MsgBox(g_strErrMessage & Space(6), vbExclamation, "Module Setup")
            End If
            Return False
        End If

        ' Up to 8 outputs fit in one reply byte, and its bits are reversed so that the rightmost
        ' binary digit becomes character 1, output 0. Beyond 8 outputs, the first byte gives
        ' outputs 0-7, and only the first four reversed bits of the second byte are kept, for
        ' outputs 8-11.
        If _doCount <= 8 Then

            strResp = HexToBin(strResp)
            strResp = Reverse(strResp)

        Else

            strTmp1 = Mid(strResp, 1, 2)
            strTmp2 = Mid(strResp, 3, 2)

            strTmp1 = HexToBin(strTmp1)
            strTmp1 = Reverse(strTmp1)

            strTmp2 = HexToBin(strTmp2)
            strTmp2 = Strings.Left(Reverse(strTmp2), 4)
            strResp = strTmp1 & strTmp2

        End If

        For i = 0 To _doCount - 1
            ' A position past the decoded string yields an empty character that matches neither
            ' branch, so that button keeps its Tag and image. The Tags set here are what
            ' cmdUpdatePODO_Click packs back.
            strValue(i) = Mid$(strResp, i + 1, 1)
            If strValue(i) = "0" Then
                ' Image 5 marks an output as off and image 4 as on.
                cmdPowerOnDO(i).Image = frmMainMDI.Image16.Images.Item(5)
                cmdPowerOnDO(i).Tag = "0"

            ElseIf strValue(i) = "1" Then

                cmdPowerOnDO(i).Image = frmMainMDI.Image16.Images.Item(4)
                cmdPowerOnDO(i).Tag = "1"

            End If

        Next i
        Return True
    End Function

    ''' <summary>
    ''' Reloads the module's stored Wi-Fi settings into the form, replacing whatever was typed.
    ''' SettingParams(TimerSearch) runs whether or not the read succeeded.
    ''' </summary>
    Private Sub cmdRestoreWiFi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestoreWiFi.Click
        Dim flgOK As Boolean

        m_flgBypassScanIP = False

        If CommandButtonPreHandle(TimerSearch) = False Then
            Exit Sub
        End If

        On Error Resume Next

        If g_isEthernetConnected = False Then
            ' On serial links, stale bytes are flushed before the read. An error here, caught by
            ' On Error Resume Next, marks the port disconnected.
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()
            If Err.Number > 0 Then
                g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
                ComIsDisconnected()
                Exit Sub
            End If
        End If

        ' Cleared so that the Err check below reports only errors raised by ReadWiFi or
        ' SettingParams.
        Err.Clear()
        flgOK = ReadWiFi(True)

        SettingParams(TimerSearch)
        If Err.Number <> 0 Then MsgBox(Err.Description & Space(6), MsgBoxStyle.Exclamation, "Module Setup")

        If Not flgOK Then
            Exit Sub
        End If
        'Restore OK
        MsgBox(LoadLangString("0512") & Space(10), MsgBoxStyle.Information, "Module Setup")
    End Sub

    ''' <summary>
    ''' Reads four chained blocks of 34, 32, 32 and 25 registers, sending each only if the one
    ''' before returned data. It then decodes the joined hex by position: each register is four hex
    ''' digits, so register 400+k starts at character 4k+1.
    ''' </summary>
    Private Function ReadWiFi(ByVal flgAlarm As Boolean) As Boolean
        Dim ch1, ch2, sData As String
        Dim ch3, ch4, ch5, ch6 As String
        Dim flgOK As Boolean
        Dim i As Integer
        Dim strMAC1 As String

        If g_sGartatiaKey = "GartatiaKey" Then
            Exit Function
        End If

        If g_strErrMessage <> "OK" Then
            Return False
        End If

        sData = ""
        ch1 = ""
        ch2 = ""
        ch3 = ""
        ch4 = ""
        If _useTcp Then
            g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadWiFi1"

            ch1 = Modbus03H_TCP(g_iStation, 400, 34, False)
            g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadWiFi2"
            If ch1 <> "" Then
                ch2 = Modbus03H_TCP(g_iStation, 434, 32, False)
            End If
            g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadWiFi3"
            If ch2 <> "" Then
                ch3 = Modbus03H_TCP(g_iStation, 466, 32, False)
            End If
            g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadWiFi4"
            If ch3 <> "" Then
                ch4 = Modbus03H_TCP(g_iStation, 498, 25, False)
            End If

            ' If a later block fails, sData is just shorter, holding only the blocks that
            ' returned.
            sData = ch1 & ch2 & ch3 & ch4
        Else
            If g_sProtocol = "RTU" Then
                g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadWiFi1"
                ch1 = Modbus03H_RTU(g_iStation, 400, 34, False)
                g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadWiFi2"
                If ch1 <> "" Then
                    ch2 = Modbus03H_RTU(g_iStation, 434, 32, False)
                End If
                g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadWiFi3"
                If ch2 <> "" Then
                    ch3 = Modbus03H_RTU(g_iStation, 466, 32, False)
                End If
                g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadWiFi4"
                If ch3 <> "" Then
                    ch4 = Modbus03H_RTU(g_iStation, 498, 25, False)
                End If

                sData = ch1 & ch2 & ch3 & ch4
            ElseIf g_sProtocol = "ASCII" Then
                g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadWiFi1"
                ch1 = Modbus03H_ASCII(g_iStation, 400, 34, False)
                g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadWiFi2"
                If ch1 <> "" Then
                    ch2 = Modbus03H_ASCII(g_iStation, 434, 32, False)
                End If
                g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadWiFi3"
                If ch2 <> "" Then
                    ch3 = Modbus03H_ASCII(g_iStation, 466, 32, False)
                End If
                g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadWiFi4"
                If ch3 <> "" Then
                    ch4 = Modbus03H_ASCII(g_iStation, 498, 25, False)
                End If

                sData = ch1 & ch2 & ch3 & ch4

            End If
        End If
        '===============================================
        '--------------------Error Handle -------------------------
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Return False
        ElseIf g_strErrMessage = "OK" AndAlso sData <> "" Then
            flgOK = True
        Else
            flgOK = False
        End If

        If flgOK Then
        Else
            ' The DI/DO display is cleared with the error text even when flgAlarm is False;
            ' flgAlarm only adds the message box.
            ClearDIDOForTimeout(g_strErrMessage)
            If flgAlarm Then
                MsgBox(g_strErrMessage & Space(6), vbExclamation, "Module Setup")
            End If
            Return False
        End If

        'Operation Mode 400 2 bytes
        ch1 = Mid(sData, 1, 4)
        ' Register 400 selects the mode. Any value other than the two listed leaves cboMode
        ' unchanged, and the same holds for register 401 below.
        Select Case ch1
            Case "0000"
                cboMode.Text = "AP"
            Case "0001"
                cboMode.Text = "Remote"
        End Select
        'Encrypted 402 2 bytes
        ch1 = Mid(sData, 5, 4)
        Select Case ch1
            Case "0000"
                chkEncryption.Checked = False
                ToolTip1.SetToolTip(chkEncryption, "")
            Case "0001"
                chkEncryption.Checked = True
                ToolTip1.SetToolTip(chkEncryption, "Enter 8 numerics or characters at least")
        End Select
        'ConnectSSID 404, string 64 bytes
        ch1 = Mid(sData, 9, 128)
        ' The SSID fills registers 402-433, one character per register, read up to the first
        ' "0000". For example, "0041" becomes "A".
        ch2 = ""
        For i = 0 To 31
            ch3 = Mid(ch1, i * 4 + 1, 4)
            If ch3 = "0000" Then
                Exit For
            End If
            ch2 = ch2 & Chr(Val("&H" & ch3))
        Next
        txtSSID.Text = ch2
        'PSK 436, string 128 bytes
        ch1 = Mid(sData, 137, 256)
        ' The password fills registers 434-497 the same way, up to 64 characters.
        ch2 = ""
        For i = 0 To 63
            ch3 = Mid(ch1, i * 4 + 1, 4)
            If ch3 = "0000" Then
                Exit For
            End If
            ch2 = ch2 & Chr(Val("&H" & ch3))
        Next
        txtPassword.Text = ch2
        'Channel 468, 2 bytes
        ch1 = Mid(sData, 393, 4)
        ' Register 498: "0000" shows Auto, and any other value shows in decimal, so "000B" shows
        ' 11.
        If ch1 = "0000" Then
            cboChannel.Text = "Auto"
        Else
            cboChannel.Text = Val("&H" & ch1)
        End If
        'IP 470, 4bytes
        ch1 = Mid(sData, 397, 16)
        ' Registers 499-502 hold one address octet each, so "00C0" gives 192. The mask in 503-506
        ' and the gateway in 507-510 use the same layout.
        ch2 = Mid(ch1, 1, 4)
        m_iIP1 = Val("&H" & ch2)
        ch3 = Mid(ch1, 5, 4)
        m_iIP2 = Val("&H" & ch3)
        ch4 = Mid(ch1, 9, 4)
        m_iIP3 = Val("&H" & ch4)
        ch5 = Mid(ch1, 13, 4)
        m_iIP4 = Val("&H" & ch5)
        txtIP1.Text = m_iIP1
        txtIP2.Text = m_iIP2
        txtIP3.Text = m_iIP3
        txtIP4.Text = m_iIP4
        'SUBNET   474, 4 bytes
        ch1 = Mid(sData, 413, 16)
        ch2 = Mid(ch1, 1, 4)
        m_iMask1 = Val("&H" & ch2)
        ch3 = Mid(ch1, 5, 4)
        m_iMask2 = Val("&H" & ch3)
        ch4 = Mid(ch1, 9, 4)
        m_iMask3 = Val("&H" & ch4)
        ch5 = Mid(ch1, 13, 4)
        m_iMask4 = Val("&H" & ch5)
        txtMask1.Text = m_iMask1
        txtMask2.Text = m_iMask2
        txtMask3.Text = m_iMask3
        txtMask4.Text = m_iMask4
        'Gateway 478, 4 bytes
        ch1 = Mid(sData, 429, 16)
        ch2 = Mid(ch1, 1, 4)
        m_iGway1 = Val("&H" & ch2)
        ch3 = Mid(ch1, 5, 4)
        m_iGway2 = Val("&H" & ch3)
        ch4 = Mid(ch1, 9, 4)
        m_iGway3 = Val("&H" & ch4)
        ch5 = Mid(ch1, 13, 4)
        m_iGway4 = Val("&H" & ch5)
        txtGway1.Text = m_iGway1
        txtGway2.Text = m_iGway2
        txtGway3.Text = m_iGway3
        txtGway4.Text = m_iGway4
        'ID 482 2 bytes
        ch1 = Mid(sData, 445, 4)
        ' Register 511 holds the ID.
        m_iID = Val("&H" & ch1)
        txtID.Text = m_iID
        'Local port 484, 2 bytes
        ch1 = Mid(sData, 449, 4)
        ' Registers 512 and 513 hold the local and remote ports, converted by GetHexValue instead
        ' of Val.
        m_iLPort = GetHexValue(ch1)
        txtLPort.Text = m_iLPort

        ch1 = Mid(sData, 453, 4)
        m_iRPort = GetHexValue(ch1)
        txtRPort.Text = m_iRPort
        'IP mode 486, 2 bytes
        ch1 = Mid(sData, 457, 4)
        ' Register 514: "0001" selects a fixed IP and "0000" selects DHCP. Other values leave both
        ' options and flags unchanged.
        Select Case ch1
            Case "0001"
                optDHCP.Checked = False
                m_flgDHCP = False
                optUseIP.Checked = True
                m_flgUseIP = True
            Case "0000"
                optDHCP.Checked = True
                m_flgDHCP = True
                optUseIP.Checked = False
                m_flgUseIP = False
        End Select

        ' SetIP runs only after the mode flags and the address fields have been updated.
        SetIP()

        'Type 488, 2 bytes
        ch1 = Mid(sData, 461, 4)
        ' The four hex digits are used as an index into cboProtocolWiFi.Items.
        cboProtocolWiFi.Text = cboProtocolWiFi.Items(Val("&H" & ch1))

        'Power   490, 2 bytes
        ch1 = Mid(sData, 465, 4)
        ' Register 516 follows the same rule as the channel: "0000" shows Auto.
        If ch1 = "0000" Then
            cboPower.Text = "Auto"
        Else
            cboPower.Text = Val("&H" & ch1)
        End If
        'MAC     492, 12 bytes
        ch1 = Mid(sData, 469, 24)

        'Eight Hex to Ascii and shift     MAC ----> BSSID
        ch2 = Mid(ch1, 1, 4)
        ' Registers 517-522 each hold two characters with their bytes swapped, low byte first, so
        ' "3441" yields "A4". The six pairs joined with "-" make the MAC text.
        ch2 = Chr(Val("&H" & Mid(ch2, 3, 2))) & Chr(Val("&H" & Mid(ch2, 1, 2)))
        ch3 = Mid(ch1, 5, 4)
        ch3 = Chr(Val("&H" & Mid(ch3, 3, 2))) & Chr(Val("&H" & Mid(ch3, 1, 2)))
        ch4 = Mid(ch1, 9, 4)
        ch4 = Chr(Val("&H" & Mid(ch4, 3, 2))) & Chr(Val("&H" & Mid(ch4, 1, 2)))
        ch5 = Mid(ch1, 13, 4)
        ch5 = Chr(Val("&H" & Mid(ch5, 3, 2))) & Chr(Val("&H" & Mid(ch5, 1, 2)))
        ch6 = Mid(ch1, 17, 4)
        ch6 = Chr(Val("&H" & Mid(ch6, 3, 2))) & Chr(Val("&H" & Mid(ch6, 1, 2)))
        strMAC1 = Mid(ch1, 21, 4)
        strMAC1 = Chr(Val("&H" & Mid(strMAC1, 3, 2))) & Chr(Val("&H" & Mid(strMAC1, 1, 2)))

        txtMAC.Text = ch2 & "-" & ch3 & "-" & ch4 & "-" & ch5 & "-" & ch6 & "-" & strMAC1
        Return True
    End Function

End Class
