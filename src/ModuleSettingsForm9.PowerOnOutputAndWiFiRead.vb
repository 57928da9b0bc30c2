' Writes and reads a module's power-on digital output (DO) pattern and reads back its WiFi
' settings over Modbus, by TCP when _useTcp is set and otherwise by serial RTU (or ASCII for
' reads). ReadPODO reads m_iDO coils starting at address 32 and shows each one as an image and a
' "0"/"1" Tag on cmdPowerOnDO. cmdUpdatePODO_Click rebuilds a coil pattern from those Tags and
' writes it back with function 0x0F, so the Tags are the state the two methods share. ReadWiFi
' reads registers 400 to 522 in four chained blocks and copies each field into the form's controls
' and fields. Each method checks g_strErrMessage and drops the module's tree nodes when it reports
' a disconnected COM port.
Partial Public Class ModuleSettingsForm9
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Packs the Tag of each power-on DO button into hex nibbles, writes them as coils 32 onward,
    ''' and checks that the reply echoes the start address and coil count.
    ''' </summary>
    Private Sub cmdUpdatePODO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdatePODO.Click
        Dim iIndex As Integer = 0
        Dim strData() As String
        Dim strPODO As String = ""
        Dim strData1 As String = ""
        Dim strFC As String
        Dim strRt As String

        ' Slots 1 to 10 hold one nibble each (four DOs), so the pattern fits at most 40 DOs; slot
        ' 0 is never used.
        ReDim strData(10)
        On Error Resume Next
        iIndex = 0
        For i = 0 To m_iDO - 1
            ' Each new bit is prepended, so within a group of four the highest DO ends up
            ' leftmost, as BinToHex expects for a binary string.
            If cmdPowerOnDO(i).Tag = "0" Then
                strData1 = "0" & strData1
            ElseIf cmdPowerOnDO(i).Tag = "1" Then
                strData1 = "1" & strData1
            End If
            ' A nibble is emitted after every fourth DO; the ElseIf flushes a short final group,
            ' e.g. with 6 DOs, slot 1 gets DO0 to DO3 and slot 2 gets DO4 and DO5.
            If (i + 1) Mod 4 = 0 Then
                iIndex += 1
                strData(iIndex) = BinToHex(strData1)
                strData1 = ""
            ElseIf i = (m_iDO - 1) Then
                iIndex += 1
                strData(iIndex) = BinToHex(strData1)
            End If
        Next
        ' An odd nibble count gets a "0" partner so the last byte has two hex digits, e.g. 10 DOs
        ' give 3 nibbles and slot 4 is set to "0".
        If (iIndex Mod 2) = 1 Then strData(iIndex + 1) = "0"
        ' Each pair is swapped so a byte reads high nibble then low nibble: slot 2 (DO4 to DO7)
        ' comes before slot 1 (DO0 to DO3), matching 0x0F coil packing with the first coil in bit
        ' 0. Unfilled slots add nothing.
        strPODO = strData(2) & strData(1) & _
                strData(4) & strData(3) & _
                strData(6) & strData(5) & _
                strData(8) & strData(7) & _
                strData(10) & strData(9)
        If _useTcp Then
            '----- 0x0F Force multiple Single Coils
            strRt = Modbus0FH_TCP(0, 32, m_iDO, strPODO)
        Else
            '----- 0x0F Force multiple Single Coils
            strRt = Modbus0FH_RTU(0, 32, m_iDO, strPODO)
        End If
        Threading.Thread.Sleep(50)
        ' This is the expected echo of start address and quantity as two 4-digit hex words, e.g. 8
        ' DOs give "0020" & "0008" = "00200008".
        strFC = Strings.Right("000" & Hex(32), 4) & Strings.Right("000" & Hex(m_iDO), 4)
        ' A disconnected port takes priority over the echo check, because the module's nodes must
        ' then be removed from the tree.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call RemoveModuleNodes(g_SelectedNode)
        ElseIf strRt <> strFC Then
            Call ErrHandle()
        Else
            Call SettingForUpdateOK(g_strUpdateSuccess & Space(6), vbInformation + vbOKOnly, TimerSearch, True)
        End If
    End Sub

    ''' <summary>
    ''' Returns True when the coils were read and shown, or when querying was stopped. Returns False
    ''' on a communication error or empty reply; with flgAlarm set it also clears the display and
    ''' shows the error.
    ''' </summary>
    Private Function ReadPODO(ByVal flgAlarm As Boolean) As Boolean
        Dim strData As String
        Dim strData1 As String
        Dim strData2 As String
        Dim iIndex As Integer
        Dim strDO() As String

        If g_sGartatiaKey = "GartatiaKey" Then Exit Function
        ' Nothing is sent while an earlier error is still pending in g_strErrMessage.
        If g_strErrMessage <> "OK" Then Return False
        strData = ""
        ReDim strDO(m_iDO - 1)
        ' g_sLog records which read is in progress, taking four characters from position 2 of the
        ' group box caption.
        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadPODO" & "1"
        If _useTcp Then
            '----- 0x01 Read DO
            strData = Modbus01H_TCP(g_iStation, 32, m_iDO, False)
        ElseIf g_sProtocol = "RTU" Then
            '----- 0x01 Read DO
            strData = Modbus01H_RTU(g_iStation, 32, m_iDO, False)
        ElseIf g_sProtocol = "ASCII" Then
            '----- 0x01 Read DO
            strData = Modbus01H_ASCII(g_iStation, 32, m_iDO, False)
        End If
        ' A stop request ends the read as a success without touching the buttons.
        If g_flgStopQuerying Then Return True
        If g_strErrMessage <> "OK" OrElse strData = "" Then
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                Call RemoveModuleNodes(g_SelectedNode)
            End If
            If flgAlarm Then
                ClearDIDOForTimeout("Disconnected")
                MsgBox(g_strErrMessage & Space(6), vbExclamation, "DRADETO")
            End If
            Return False
        End If
        ' Up to 8 coils arrive in one byte. Reversing HexToBin's bit string puts coil 32 (DO0)
        ' first, because Modbus 0x01 packs the first coil into bit 0.
        If m_iDO <= 8 Then
            strData = HexToBin(strData)
            strData = Reverse(strData)
        Else
            ' Above 8 DOs, two bytes are reversed one by one. Only the low 4 bits of the second
            ' byte are kept, so this branch covers DO8 to DO11 and at most 12 DOs.
            strData1 = Mid(strData, 1, 2)
            strData2 = Mid(strData, 3, 2)
            strData1 = HexToBin(strData1)
            strData1 = Reverse(strData1)
            strData2 = HexToBin(strData2)
            strData2 = Strings.Left(Reverse(strData2), 4)
            strData = strData1 & strData2
        End If
        ' Character iIndex+1 of the bit string is DO iIndex. Image 5 means off and image 4 means
        ' on, and the Tag is set to match so cmdUpdatePODO_Click writes back what is shown.
        For iIndex = 0 To m_iDO - 1
            strDO(iIndex) = Mid(strData, iIndex + 1, 1)
            If strDO(iIndex) = "0" Then
                cmdPowerOnDO(iIndex).Image = frmMainMDI.Image16.Images.Item(5)
                cmdPowerOnDO(iIndex).Tag = "0"
            ElseIf strDO(iIndex) = "1" Then
                cmdPowerOnDO(iIndex).Image = frmMainMDI.Image16.Images.Item(4)
                cmdPowerOnDO(iIndex).Tag = "1"
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Re-reads the WiFi settings from the module and reports success in a message only when
    ''' ReadWiFi returns True.
    ''' </summary>
    Private Sub cmdRestoreWiFi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestoreWiFi.Click
        Dim flgRt As Boolean

        m_flgBypassScanIP = False
        ' CommandButtonPreHandle decides with TimerSearch whether the command may go ahead; a
        ' False result aborts before any port activity.
        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub
        On Error Resume Next
        ' On serial links stale bytes are discarded first. With On Error Resume Next in force, a
        ' failing discard is the only sign of a lost port, so it is treated as a disconnect.
        If g_isEthernetConnected = False Then
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()
            If Err.Number > 0 Then
                g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
                Call ComIsDisconnected()
                Exit Sub
            End If
        End If
        ' Clearing Err here means the check below only reports errors raised during ReadWiFi or
        ' SettingParams.
        Err.Clear()
        flgRt = ReadWiFi(True)
        ' SettingParams runs whether or not the read succeeded, before the result is checked.
        Call SettingParams(TimerSearch)
        If Err.Number <> 0 Then MsgBox(Err.Description & Space(6), vbExclamation, "DRADETO")
        If flgRt = False Then Exit Sub
        MsgBox(LoadLangString("0512") & Space(10), vbInformation, "DRADETO")
    End Sub

    ''' <summary>
    ''' Reads 123 holding registers (400 to 522) in four requests. Each register becomes 4 hex
    ''' characters in strData, 492 in all, and is decoded by fixed character offset.
    ''' </summary>
    Private Function ReadWiFi(ByVal flgAlarm As Boolean) As Boolean
        Dim strData As String
        Dim strMode As String
        Dim strEncryption As String
        Dim strData1 As String
        Dim strData2 As String
        Dim strSSID As String
        Dim strPassword As String
        Dim strIP1 As String
        Dim strIP2 As String
        Dim strIP3 As String
        Dim strIP4 As String
        Dim strMask1 As String
        Dim strMask2 As String
        Dim strMask3 As String
        Dim strMask4 As String
        Dim strGway1 As String
        Dim strGway2 As String
        Dim strGway3 As String
        Dim strGway4 As String
        Dim i As Integer
        Dim j As Integer

        If g_sGartatiaKey = "GartatiaKey" Then Exit Function
        ' Returns False while an earlier error is pending; the GartatiaKey exit above leaves the
        ' default result, False.
        If g_strErrMessage <> "OK" Then Return False
        strData = ""
        strMode = ""
        strEncryption = ""
        strData1 = ""
        strSSID = ""
        strPassword = ""
        ' Each request is sent only if the previous one returned data. A failed step leaves the
        ' later parts empty and shortens strData.
        If _useTcp Then
            g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadWiFi" & "1"
            '----- 0x03 Read WiFi Mode + Encryption + SSID
            strMode = Modbus03H_TCP(g_iStation, 400, 34, False)
            g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadWiFi" & "2"
            If strMode <> "" Then
                '----- 0x03 Read Password (first half)
                strEncryption = Modbus03H_TCP(g_iStation, 434, 32, False)
            End If
            g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadWiFi" & "3"
            If strEncryption <> "" Then
                '----- 0x03 Read Password (second half)
                strData1 = Modbus03H_TCP(g_iStation, 466, 32, False)
            End If
            g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadWiFi" & "4"
            If strData1 <> "" Then
                '----- 0x03 Read WiFi Channel + IP Address + IP Submask + IP Gateway + ID + Local Port + Remote Port + 
                '            Use DHCP / Use IP + Transport Layer Protocol + Transmit Power + MAC
                strSSID = Modbus03H_TCP(g_iStation, 498, 25, False)
            End If
            ' The joined string lays the registers out in order: 34 (400 to 433), 32 (434 to 465),
            ' 32 (466 to 497) and 25 (498 to 522).
            strData = strMode & strEncryption & strData1 & strSSID
        ElseIf g_sProtocol = "RTU" Then
            g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadWiFi" & "1"
            '----- 0x03 Read WiFi Mode + Encryption + SSID
            strMode = Modbus03H_RTU(g_iStation, 400, 34, False)
            g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadWiFi" & "2"
            If strMode <> "" Then
                '----- 0x03 Read Password (first half)
                strEncryption = Modbus03H_RTU(g_iStation, 434, 32, False)
            End If
            g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadWiFi" & "3"
            If strEncryption <> "" Then
                '----- 0x03 Read Password (second half)
                strData1 = Modbus03H_RTU(g_iStation, 466, 32, False)
            End If
            g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadWiFi" & "4"
            If strData1 <> "" Then
                '----- 0x03 Read WiFi Channel + IP Address + IP Submask + IP Gateway + ID + Local Port + Remote Port + 
                '            Use DHCP / Use IP + Transport Layer Protocol + Transmit Power + MAC
                strSSID = Modbus03H_RTU(g_iStation, 498, 25, False)
            End If
            strData = strMode & strEncryption & strData1 & strSSID
        ElseIf g_sProtocol = "ASCII" Then
            g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadWiFi" & "1"
            '----- 0x03 Read WiFi Mode + Encryption + SSID
            strMode = Modbus03H_ASCII(g_iStation, 400, 34, False)
            g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadWiFi" & "2"
            If strMode <> "" Then
                '----- 0x03 Read Password (first half)
                strEncryption = Modbus03H_ASCII(g_iStation, 434, 32, False)
            End If
            g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadWiFi" & "3"
            If strEncryption <> "" Then
                '----- 0x03 Read Password (second half)
                strData1 = Modbus03H_ASCII(g_iStation, 466, 32, False)
            End If
            g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadWiFi" & "4"
            If strData1 <> "" Then
                '----- 0x03 Read WiFi Channel + IP Address + IP Submask + IP Gateway + ID + Local Port + Remote Port + 
                '            Use DHCP / Use IP + Transport Layer Protocol + Transmit Power + MAC
                strSSID = Modbus03H_ASCII(g_iStation, 498, 25, False)
            End If
            strData = strMode & strEncryption & strData1 & strSSID
        End If
        ' A disconnected COM port removes the module's nodes without the timeout clearing or the
        ' alarm box.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call RemoveModuleNodes(g_SelectedNode)
            Return False
        ElseIf g_strErrMessage <> "OK" OrElse strData = "" Then
            Call ClearDIDOForTimeout(g_strErrMessage)
            If flgAlarm Then MsgBox(g_strErrMessage & Space(6), vbExclamation, "DRADETO")
            Return False
        End If
        '----- 0x03 Read WiFi Mode
        strMode = Mid(strData, 1, 4)
        ' Register 400: 0 selects AP and 1 selects Remote; any other value leaves cboMode
        ' unchanged.
        Select Case strMode
            Case "0000"
                cboMode.Text = "AP"
            Case "0001"
                cboMode.Text = "Remote"
        End Select
        '----- 0x03 Read Encryption
        strEncryption = Mid(strData, 5, 4)
        ' Register 401: 1 turns encryption on and adds an input hint tooltip; other values leave
        ' the check box as it was.
        Select Case strEncryption
            Case "0000"
                chkEncryption.Checked = False
                ToolTip1.SetToolTip(chkEncryption, "")
            Case "0001"
                chkEncryption.Checked = True
                ToolTip1.SetToolTip(chkEncryption, "Enter 8 numerics or characters at least")
        End Select
        '----- 0x03 Read SSID
        strSSID = Mid(strData, 9, 128)
        strData1 = ""
        For i = 0 To 31
            strData2 = Mid(strSSID, i * 4 + 1, 4)
            If strData2 = "0000" Then
                Exit For
            Else
                strData1 = strData1 & Chr(Val("&H" & strData2))
            End If
        Next
        txtSSID.Text = strData1
        '----- 0x03 Read Password
        strPassword = Mid(strData, 137, 256)
        strData1 = ""
        For j = 0 To 63
            strData2 = Mid(strPassword, j * 4 + 1, 4)
            If strData2 = "0000" Then
                Exit For
            Else
                strData1 = strData1 & Chr(Val("&H" & strData2))
            End If
        Next
        txtPassword.Text = strData1
        '----- 0x03 Read WiFi Channel
        strData1 = Mid(strData, 393, 4)
        ' Register 498: 0 means automatic channel; otherwise the register's hex value is shown in
        ' decimal.
        If strData1 = "0000" Then
            cboChannel.Text = "Auto"
        Else
            cboChannel.Text = Val("&H" & strData1)
        End If
        '----- 0x03 Read IP Address
        strData1 = Mid(strData, 397, 16)
        strIP1 = Mid(strData1, 1, 4)
        _ip1 = Val("&H" & strIP1)
        strIP2 = Mid(strData1, 5, 4)
        _ip2 = Val("&H" & strIP2)
        strIP3 = Mid(strData1, 9, 4)
        _ip3 = Val("&H" & strIP3)
        strIP4 = Mid(strData1, 13, 4)
        _ip4 = Val("&H" & strIP4)
        txtIP1.Text = _ip1
        txtIP2.Text = _ip2
        txtIP3.Text = _ip3
        txtIP4.Text = _ip4
        '----- 0x03 Read IP Submask
        strData1 = Mid(strData, 413, 16)
        strMask1 = Mid(strData1, 1, 4)
        m_iMask1 = Val("&H" & strMask1)
        strMask2 = Mid(strData1, 5, 4)
        m_iMask2 = Val("&H" & strMask2)
        strMask3 = Mid(strData1, 9, 4)
        m_iMask3 = Val("&H" & strMask3)
        strMask4 = Mid(strData1, 13, 4)
        m_iMask4 = Val("&H" & strMask4)
        txtMask1.Text = m_iMask1
        txtMask2.Text = m_iMask2
        txtMask3.Text = m_iMask3
        txtMask4.Text = m_iMask4
        '----- 0x03 Read IP Gateway
        strData1 = Mid(strData, 429, 16)
        strGway1 = Mid(strData1, 1, 4)
        m_iGway1 = Val("&H" & strGway1)
        strGway2 = Mid(strData1, 5, 4)
        m_iGway2 = Val("&H" & strGway2)
        strGway3 = Mid(strData1, 9, 4)
        m_iGway3 = Val("&H" & strGway3)
        strGway4 = Mid(strData1, 13, 4)
        m_iGway4 = Val("&H" & strGway4)
        txtGway1.Text = m_iGway1
        txtGway2.Text = m_iGway2
        txtGway3.Text = m_iGway3
        txtGway4.Text = m_iGway4
        '----- 0x03 Read ID
        strData1 = Mid(strData, 445, 4)
        _stationId = Val("&H" & strData1)
        txtID.Text = _stationId
        '----- 0x03 Read Local Port
        strData1 = Mid(strData, 449, 4)
        ' Registers 512 and 513 (local and remote port) are converted by GetHexValue rather than
        ' Val.
        m_iLPort = GetHexValue(strData1)
        txtLPort.Text = m_iLPort
        '----- 0x03 Read Remote Port
        strData1 = Mid(strData, 453, 4)
        m_iRPort = GetHexValue(strData1)
        txtRPort.Text = m_iRPort
        '----- 0x03 Read DHCP
        strData1 = Mid(strData, 457, 4)
        ' Register 514: 1 selects a fixed IP and 0 selects DHCP, keeping the radio buttons,
        ' _useDhcp and m_flgUseIP in step; other values change none of them.
        Select Case strData1
            Case "0001" '----- Use IP
                DhcpOption.Checked = False
                _useDhcp = False
                optUseIP.Checked = True
                m_flgUseIP = True
            Case "0000" '----- Use DHCP
                DhcpOption.Checked = True
                _useDhcp = True
                optUseIP.Checked = False
                m_flgUseIP = False
        End Select
        ' SetIP runs after the DHCP or fixed-IP flags have been set.
        Call SetIP()
        '----- 0x03 Read Protocol
        strData1 = Mid(strData, 461, 4)
        ' Register 515 is used as a zero-based index into cboProtocolWiFi's items, e.g. 1 selects
        ' the second item.
        cboProtocolWiFi.Text = cboProtocolWiFi.Items.Item(Val("&H" & strData1))
        '----- 0x03 Read Power
        strData1 = Mid(strData, 465, 4)
        ' Register 516 (transmit power) uses the same rule as the channel: 0 shows "Auto",
        ' otherwise the decimal value.
        If strData1 = "0000" Then
            cboPower.Text = "Auto"
        Else
            cboPower.Text = Val("&H" & strData1)
        End If
        Dim strMACPart1 As String
        Dim strMACPart2 As String
        Dim strMACPart3 As String
        Dim strMACPart4 As String
        Dim strMACPart5 As String
        Dim strMACPart6 As String
        '----- 0x03 Read MAC
        strData1 = Mid(strData, 469, 24)
        '--- MAC-1
        strMACPart1 = Mid(strData1, 1, 4)
        ' Registers 517 to 522 each hold two MAC characters with the low byte first; e.g. "3241"
        ' gives Chr(&H41) & Chr(&H32) = "A2".
        strMACPart1 = Chr(Val("&H" & Mid(strMACPart1, 3, 2))) & Chr(Val("&H" & Mid(strMACPart1, 1, 2)))
        '--- MAC-2
        strMACPart2 = Mid(strData1, 5, 4)
        strMACPart2 = Chr(Val("&H" & Mid(strMACPart2, 3, 2))) & Chr(Val("&H" & Mid(strMACPart2, 1, 2)))
        '--- MAC-3
        strMACPart3 = Mid(strData1, 9, 4)
        strMACPart3 = Chr(Val("&H" & Mid(strMACPart3, 3, 2))) & Chr(Val("&H" & Mid(strMACPart3, 1, 2)))
        '--- MAC-4
        strMACPart4 = Mid(strData1, 13, 4)
        strMACPart4 = Chr(Val("&H" & Mid(strMACPart4, 3, 2))) & Chr(Val("&H" & Mid(strMACPart4, 1, 2)))
        '--- MAC-5
        strMACPart5 = Mid(strData1, 17, 4)
        strMACPart5 = Chr(Val("&H" & Mid(strMACPart5, 3, 2))) & Chr(Val("&H" & Mid(strMACPart5, 1, 2)))
        '--- MAC-6
        strMACPart6 = Mid(strData1, 21, 4)
        strMACPart6 = Chr(Val("&H" & Mid(strMACPart6, 3, 2))) & Chr(Val("&H" & Mid(strMACPart6, 1, 2)))
        ' The six two-character parts are joined with dashes into a 17-character MAC string.
        txtMAC.Text = strMACPart1 & "-" & strMACPart2 & "-" & strMACPart3 & "-" & strMACPart4 & "-" & strMACPart5 & "-" & strMACPart6
        Return True
    End Function

End Class
