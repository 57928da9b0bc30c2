' Lets the user write and read back the power-on output state of a module's digital channels, and
' read the module's WiFi settings into the form, over Modbus TCP, RTU or ASCII. The Tag of each
' cmdPowerOnDO button ("0" or "1") is the shared state: ReadPODO fills it from the device, and
' cmdUpdatePODO_Click packs it into a coil write. Both readers check g_strErrMessage before and
' after querying, and when a serial port is reported disconnected they remove the module nodes
' instead of updating controls. ReadWiFi decodes one block of 123 holding registers into the WiFi
' controls and the m_i* fields.
Partial Public Class DigitalOutputForm4
  Inherits System.Windows.Forms.Form

  Private Sub cmdUpdatePODO_Click(sender As System.Object, e As System.EventArgs) Handles cmdUpdatePODO.Click
    Dim i As Integer
    Dim strTemp, strSixteen, strDO, strInitDO, strFunction, strSend, strError As String
    Dim strSixteenHex() As String
    strDO = ""
    strSixteen = ""
    ReDim strSixteenHex(10)
    On Error Resume Next
    i = 0
    ' Bits are prepended, so channel 0 ends up rightmost in each 4-bit group; each full group, or
    ' the leftover bits at the last channel, becomes one hex digit stored from index 1 up.
    For iCount = 0 To _digitalOutputCount - 1
      If cmdPowerOnDO(iCount).Tag = "0" Then
        strSixteen = "0" & strSixteen
      ElseIf cmdPowerOnDO(iCount).Tag = "1" Then
        strSixteen = "1" & strSixteen
      End If
      If (iCount + 1) Mod 4 = 0 Then  'ex. iCount = 3,7,11...
        i = i + 1
        strSixteenHex(i) = BinToHex(strSixteen)
        strSixteen = ""
      ElseIf iCount = _digitalOutputCount - 1 Then
        i = i + 1
        strSixteenHex(i) = BinToHex(strSixteen)
      End If
    Next

    ' An odd number of hex digits is padded with a "0" so the pair swap below always forms whole
    ' bytes.
    If i Mod 2 = 1 Then
      strSixteenHex(i + 1) = "0"
    End If
    ' Each pair is swapped so channels 4-7 form the high digit and channels 0-3 the low digit of
    ' each byte. Example with 12 channels and channels 0 and 5 on, if BinToHex turns each 4-bit
    ' string into one hex digit: digits are 1="1", 2="2", 3="0", padded 4="0", so strDO="2100";
    ' unset slots add nothing.
    strDO = strSixteenHex(2) & strSixteenHex(1) & strSixteenHex(4) & strSixteenHex(3) & strSixteenHex(6) & strSixteenHex(5) & strSixteenHex(8) & strSixteenHex(7) & strSixteenHex(10) & strSixteenHex(9)

    If _usesTcp Then
      ' Function 0F writes the coils starting at address &H20; the return value is compared below
      ' against the expected echo.
      strSend = Modbus0FH_TCP(0, &H20, _digitalOutputCount, strDO)
    Else
      strSend = Modbus0FH_RTU(0, &H20, _digitalOutputCount, strDO)
    End If
    System.Threading.Thread.Sleep(50)
    ' Expected reply is the start address and quantity as four hex digits each, e.g. 12 channels
    ' gives "0020000C"; any other reply goes to ErrHandle.
    strInitDO = Microsoft.VisualBasic.Right("000" & Hex(32), 4) & Microsoft.VisualBasic.Right("000" & Hex(_digitalOutputCount), 4)

    ' A disconnected serial port is checked first so the module is removed from the tree rather
    ' than reported as a write error.
    If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
      RemoveModuleNodes(g_SelectedNode)
    ElseIf strSend <> strInitDO Then
      ErrHandle()
    Else
      strError = g_strUpdateSuccess & Space(6)
      SettingForUpdateOK(strError, vbOKOnly + vbInformation, TimerSearch, True)
    End If
  End Sub
  Private Function ReadPODO(ByVal flgAlarm As Boolean) As Boolean
    Dim strTemp, strTemp1, strHex, strDIStatus, strBinary, strBinary1, strBinary2 As String
    Dim iStatBanks, iCount, iCount1 As Integer
    Dim strDOStat() As String
    If g_sGartatiaKey = "GartatiaKey" Then Exit Function
    If g_strErrMessage <> "OK" Then
      Return False
    End If
    strHex = ""
    ReDim strDOStat(_digitalOutputCount - 1)
    ' g_sLog records which step is running, prefixed with four characters of the group box
    ' caption.
    g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadPODO1"
    If _usesTcp Then
      strHex = Modbus01H_TCP(g_iStation, &H20, _digitalOutputCount, False)
    ElseIf g_sProtocol = "RTU" Then
      strHex = Modbus01H_RTU(g_iStation, &H20, _digitalOutputCount, False)
    ElseIf g_sProtocol = "ASCII" Then
      strHex = Modbus01H_ASCII(g_iStation, &H20, _digitalOutputCount, False)
    End If
    ' When querying has been stopped the button states are left untouched and the call still
    ' counts as successful.
    If g_flgStopQuerying Then Return True
    If g_strErrMessage <> "OK" OrElse strHex = "" Then
      If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
        RemoveModuleNodes(g_SelectedNode)
      End If
      ' Only callers passing flgAlarm get the controls cleared and an alert; otherwise the failure
      ' is reported only through the False result.
      If flgAlarm Then
        ClearDIDOForTimeout("Disconnected")
        MsgBox(g_strErrMessage & Space(6), vbOKOnly + vbExclamation, "Module Utility")
      End If
      Return False
    End If
    ' The reply's first byte holds coils 0-7 with coil 0 in the lowest bit; reversing the binary
    ' puts coil 0 first. Example: "21" gives "00100001", reversed "10000100", so channels 0 and 5
    ' are on, matching what the update writes.
    If _digitalOutputCount <= 8 Then
      strHex = HexToBin(strHex)
      strHex = Reverse(strHex)
    Else
      ' With more than 8 channels a second byte is read, but only its 4 lowest bits (channels
      ' 8-11) are kept, so at most 12 channels are decoded.
      strTemp = Mid(strHex, 1, 2)
      strTemp1 = Mid(strHex, 3, 2)
      strTemp = HexToBin(strTemp)
      strTemp = Reverse(strTemp)
      strTemp1 = HexToBin(strTemp1)
      strTemp1 = Microsoft.VisualBasic.Left(Reverse(strTemp1), 4)

      strHex = strTemp & strTemp1
    End If

    For iCount = 0 To _digitalOutputCount - 1
      strDOStat(iCount) = Mid(strHex, iCount + 1, 1)
      ' Characters other than "0" or "1" leave that button's image and Tag as they were.
      If strDOStat(iCount) = "0" Then
        cmdPowerOnDO(iCount).Image = frmMainMDI.Image16.Images(5)
        cmdPowerOnDO(iCount).Tag = "0"
      ElseIf strDOStat(iCount) = "1" Then
        cmdPowerOnDO(iCount).Image = frmMainMDI.Image16.Images(4)
        cmdPowerOnDO(iCount).Tag = "1"
      End If
    Next
    Return True
  End Function
  Private Sub cmdRestoreWiFi_Click(sender As System.Object, e As System.EventArgs) Handles cmdRestoreWiFi.Click
    Dim flgAlarm As Boolean
    m_flgBypassScanIP = False
    If Not CommandButtonPreHandle(TimerSearch) Then Exit Sub
    On Error Resume Next
    ' On a serial link the buffers are flushed first; an error here is taken to mean the port is
    ' gone, and the read is skipped.
    If Not g_isEthernetConnected Then
      SerialPort1.DiscardInBuffer()
      SerialPort1.DiscardOutBuffer()
      If Err.Number > 0 Then
        g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
        ComIsDisconnected()
        Exit Sub
      End If
    End If
    Err.Clear()
    flgAlarm = ReadWiFi(True)
    ' Parameters are restored whether or not the read succeeded, and any error raised along the
    ' way is shown afterwards.
    SettingParams(TimerSearch)
    If Err.Number <> 0 Then MsgBox(Err.Description & Space(6), vbOKOnly + vbExclamation, "Module Utility")
    If Not flgAlarm Then Exit Sub
    MsgBox(LoadLangString("0512") & Space(10), vbOKOnly + vbInformation, "Module Utility")
  End Sub
  Private Function ReadWiFi(ByVal flgAlarm As Boolean) As Boolean
    Dim strTemp, strTemp1, strTemp2, strTemp3, strTemp4, strTemp5, strTemp6, strHex As String
    Dim strIP1, strIP2, strIP3, strIP4 As String
    Dim iCount, iCount1, iCount2 As Integer
    Dim strArray() As String
    If g_sGartatiaKey = "GartatiaKey" Then Exit Function
    If g_strErrMessage <> "OK" Then
      Return False
    End If
    strHex = ""
    strTemp = ""
    strTemp1 = ""
    strTemp2 = ""
    strTemp3 = ""

    ' The four reads cover contiguous registers &H190 to &H20A (34+32+32+25 = 123 registers, 492
    ' hex characters); each runs only if the previous one returned data, so one failure leaves the
    ' rest empty.
    If _usesTcp Then
      g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadWiFi1"
      strTemp = Modbus03H_TCP(g_iStation, &H190, 34, False)
      g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadWiFi2"
      If strTemp <> "" Then
        strTemp1 = Modbus03H_TCP(g_iStation, &H1B2, 32, False)
      End If
      g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadWiFi3"
      If strTemp1 <> "" Then
        strTemp2 = Modbus03H_TCP(g_iStation, &H1D2, 32, False)
      End If
      g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadWiFi4"
      If strTemp2 <> "" Then
        strTemp3 = Modbus03H_TCP(g_iStation, &H1F2, 25, False)
      End If

      strHex = strTemp & strTemp1 & strTemp2 & strTemp3
    ElseIf g_sProtocol = "RTU" Then
      g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadWiFi1"
      strTemp = Modbus03H_RTU(g_iStation, &H190, 34, False)
      g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadWiFi2"
      If strTemp <> "" Then
        strTemp1 = Modbus03H_RTU(g_iStation, &H1B2, 32, False)
      End If
      g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadWiFi3"
      If strTemp1 <> "" Then
        strTemp2 = Modbus03H_RTU(g_iStation, &H1D2, 32, False)
      End If
      g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadWiFi4"
      If strTemp2 <> "" Then
        strTemp3 = Modbus03H_RTU(g_iStation, &H1F2, 25, False)
      End If

      strHex = strTemp & strTemp1 & strTemp2 & strTemp3
    ElseIf g_sProtocol = "ASCII" Then
      g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadWiFi1"
      strTemp = Modbus03H_ASCII(g_iStation, &H190, 34, False)
      g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadWiFi2"
      If strTemp <> "" Then
        strTemp1 = Modbus03H_ASCII(g_iStation, &H1B2, 32, False)
      End If
      g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadWiFi3"
      If strTemp1 <> "" Then
        strTemp2 = Modbus03H_ASCII(g_iStation, &H1D2, 32, False)
      End If
      g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadWiFi4"
      If strTemp2 <> "" Then
        strTemp3 = Modbus03H_ASCII(g_iStation, &H1F2, 25, False)
      End If

      strHex = strTemp & strTemp1 & strTemp2 & strTemp3
    End If

    ' A disconnected port removes the module without a message; any other error or an empty reply
    ' clears the controls and, with flgAlarm, shows the error.
    If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
      RemoveModuleNodes(g_SelectedNode)
      Return False
    ElseIf g_strErrMessage <> "OK" OrElse strHex = "" Then
      ClearDIDOForTimeout(g_strErrMessage)
      If flgAlarm Then MsgBox(g_strErrMessage & Space(6), vbOKOnly + vbExclamation, "Module Utility")
      Return False
    End If
    ' Each register is four hex characters, so register n starts at character 4n+1; registers 0
    ' and 1 hold mode and encryption, and values other than "0000"/"0001" leave the controls
    ' unchanged.
    strTemp = Mid(strHex, 1, 4)
    Select Case strTemp
      Case "0000"
        cboMode.Text = "AP"
      Case "0001"
        cboMode.Text = "Remote"
    End Select
    strTemp = Mid(strHex, 5, 4)
    Select Case strTemp
      Case "0000"
        chkEncryption.Checked = False
        ToolTip1.SetToolTip(chkEncryption, "")
      Case "0001"
        chkEncryption.Checked = True
        ToolTip1.SetToolTip(chkEncryption, "Enter 8 numerics or characters at least")
    End Select
    ' SSID is registers 2-33, one character per register, ending at the first "0000"; the password
    ' that follows uses registers 34-97 in the same way.
    strTemp = Mid(strHex, 9, 128)
    strTemp1 = ""
    For iCount = 0 To 31
      strTemp2 = Mid(strTemp, iCount * 4 + 1, 4)
      If strTemp2 = "0000" Then Exit For
      strTemp1 = strTemp1 & Chr(Val("&H" & strTemp2))
    Next
    txtSSID.Text = strTemp1
    strTemp = Mid(strHex, 137, 256)
    strTemp1 = ""
    For iCount = 0 To 63
      strTemp2 = Mid(strTemp, iCount * 4 + 1, 4)
      If strTemp2 = "0000" Then Exit For
      strTemp1 = strTemp1 & Chr(Val("&H" & strTemp2))
    Next
    txtPassword.Text = strTemp1

    ' A channel of "0000" means automatic selection; otherwise the register is shown in decimal,
    ' e.g. "000B" gives 11.
    strTemp = Mid(strHex, 393, 4)
    If strTemp = "0000" Then
      cboChannel.Text = "Auto"
    Else
      cboChannel.Text = Val("&H" & strTemp)
    End If

    ' IP, mask and gateway each take four registers holding one octet apiece, e.g. "00C0" gives
    ' 192.
    strTemp = Mid(strHex, 397, 16)
    strIP1 = Mid(strTemp, 1, 4)
    m_iIP1 = Val("&H" & strIP1)

    strIP2 = Mid(strTemp, 5, 4)
    m_iIP2 = Val("&H" & strIP2)

    strIP3 = Mid(strTemp, 9, 4)
    m_iIP3 = Val("&H" & strIP3)

    strIP4 = Mid(strTemp, 13, 4)
    m_iIP4 = Val("&H" & strIP4)

    txtIP1.Text = m_iIP1
    txtIP2.Text = m_iIP2
    txtIP3.Text = m_iIP3
    txtIP4.Text = m_iIP4

    strTemp = Mid(strHex, 413, 16)
    strIP1 = Mid(strTemp, 1, 4)
    m_iMask1 = Val("&H" & strIP1)

    strIP2 = Mid(strTemp, 5, 4)
    m_iMask2 = Val("&H" & strIP2)

    strIP3 = Mid(strTemp, 9, 4)
    m_iMask3 = Val("&H" & strIP3)

    strIP4 = Mid(strTemp, 13, 4)
    m_iMask4 = Val("&H" & strIP4)

    txtMask1.Text = m_iMask1
    txtMask2.Text = m_iMask2
    txtMask3.Text = m_iMask3
    txtMask4.Text = m_iMask4

    strTemp = Mid(strHex, 429, 16)
    strIP1 = Mid(strTemp, 1, 4)
    m_iGway1 = Val("&H" & strIP1)

    strIP2 = Mid(strTemp, 5, 4)
    m_iGway2 = Val("&H" & strIP2)

    strIP3 = Mid(strTemp, 9, 4)
    m_iGway3 = Val("&H" & strIP3)

    strIP4 = Mid(strTemp, 13, 4)
    m_iGway4 = Val("&H" & strIP4)

    txtGway1.Text = m_iGway1
    txtGway2.Text = m_iGway2
    txtGway3.Text = m_iGway3
    txtGway4.Text = m_iGway4

    strTemp = Mid(strHex, 445, 4)
    m_iID = Val("&H" & strTemp)
    txtID.Text = m_iID

    ' Both port registers go through GetHexValue instead of Val.
    strTemp = Mid(strHex, 449, 4)
    m_iLPort = GetHexValue(strTemp)
    txtLPort.Text = m_iLPort

    strTemp = Mid(strHex, 453, 4)
    m_iRPort = GetHexValue(strTemp)
    txtRPort.Text = m_iRPort

    ' "0001" selects a static address and "0000" DHCP; other values leave both options and flags
    ' unchanged, and SetIP runs only after the flags are set.
    strTemp = Mid(strHex, 457, 4)
    Select Case strTemp
      Case "0001" 'static
        DhcpOption.Checked = False
        m_flgDHCP = False
        optUseIP.Checked = True
        m_flgUseIP = True
      Case "0000" 'dhcp
        DhcpOption.Checked = True
        m_flgDHCP = True
        optUseIP.Checked = False
        m_flgUseIP = False
    End Select

    SetIP()

    strTemp = Mid(strHex, 461, 4)
    ' The register value is used as an index into the protocol list, so it must be less than the
    ' number of items.
    cboProtocolWiFi.Text = cboProtocolWiFi.Items(Val("&H" & strTemp))

    strTemp = Mid(strHex, 465, 4)
    If strTemp = "0000" Then
      cboPower.Text = "Auto"
    Else
      cboPower.Text = Val("&H" & strTemp)
    End If

    ' The MAC uses the last six registers, and each register's low byte is shown before its high
    ' byte, e.g. "3041" gives "A0"; the six pairs are joined with "-".
    strTemp = Mid(strHex, 469, 24)
    strTemp1 = Mid(strTemp, 1, 4)
    strTemp1 = Chr(Val("&H" & Mid(strTemp1, 3, 2))) & Chr(Val("&H" & Mid(strTemp1, 1, 2)))
    strTemp2 = Mid(strTemp, 5, 4)
    strTemp2 = Chr(Val("&H" & Mid(strTemp2, 3, 2))) & Chr(Val("&H" & Mid(strTemp2, 1, 2)))
    strTemp3 = Mid(strTemp, 9, 4)
    strTemp3 = Chr(Val("&H" & Mid(strTemp3, 3, 2))) & Chr(Val("&H" & Mid(strTemp3, 1, 2)))
    strTemp4 = Mid(strTemp, 13, 4)
    strTemp4 = Chr(Val("&H" & Mid(strTemp4, 3, 2))) & Chr(Val("&H" & Mid(strTemp4, 1, 2)))
    strTemp5 = Mid(strTemp, 17, 4)
    strTemp5 = Chr(Val("&H" & Mid(strTemp5, 3, 2))) & Chr(Val("&H" & Mid(strTemp5, 1, 2)))
    strTemp6 = Mid(strTemp, 21, 4)
    strTemp6 = Chr(Val("&H" & Mid(strTemp6, 3, 2))) & Chr(Val("&H" & Mid(strTemp6, 1, 2)))

    txtMAC.Text = strTemp1 & "-" & strTemp2 & "-" & strTemp3 & "-" & strTemp4 & "-" & strTemp5 & "-" & strTemp6
    Return True
  End Function
End Class
