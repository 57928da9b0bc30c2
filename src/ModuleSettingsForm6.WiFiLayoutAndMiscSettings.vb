' Handles the module settings form's network layout and its analog offset settings. SetLayout
' fills the IP, mask, gateway, ID and port boxes for the chosen mode, then hands off to SetIP,
' which enables, hides or greys those fields based on the DHCP choice, the update flag and the
' mode. The offset section reads four holding registers from address 225 over Modbus TCP, RTU or
' ASCII and shows each word as a signed value with two decimals. It writes edited values back only
' when register 223 does not report normal mode. Each device exchange reports through the shared
' g_strErrMessage, which is tested after every call.
Partial Public Class ModuleSettingsForm6
	Inherits System.Windows.Forms.Form

	'Tx Port

	'ethernet options

	Private Sub SetLayout(ByVal sMode As String)
		' "AP" forces a fixed address set and locks the fields. "Remote" restores the stored
		' values and unlocks fields only when g_flgUpdate is set. Any other mode leaves the boxes
		' untouched.
		Select Case sMode
			Case "AP"
				txtID.Enabled = False
				ToolTip1.SetToolTip(txtID, "")
				optDHCP.Enabled = False
				optUseIP.Enabled = False
				optDHCP.Checked = False
				optUseIP.Checked = True
				txtIP1.Text = 192
				txtIP2.Text = 168
				txtIP3.Text = 1
				txtIP4.Text = 1
				txtMask1.Text = 255
				txtMask2.Text = 255
				txtMask3.Text = 255
				txtMask4.Text = 0
				txtGway1.Text = 192
				txtGway2.Text = 168
				txtGway3.Text = 1
				txtGway4.Text = 1
				txtID.Text = 1
				txtLPort.Text = 502
				txtRPort.Text = 2000
				txtLPort.Enabled = False
				txtRPort.Enabled = False
			Case "Remote"
				txtID.Enabled = g_flgUpdate
				ToolTip1.SetToolTip(txtID, "1~255")
				optDHCP.Enabled = g_flgUpdate
				optUseIP.Enabled = g_flgUpdate
				optDHCP.Checked = _useDhcp
				optUseIP.Checked = m_flgUseIP
				txtIP1.Text = _ipAddress1
				txtIP2.Text = _ipAddress2
				txtIP3.Text = _ipAddress3
				txtIP4.Text = _ipAddress4
				txtMask1.Text = m_iMask1
				txtMask2.Text = m_iMask2
				txtMask3.Text = m_iMask3
				txtMask4.Text = m_iMask4
				txtGway1.Text = m_iGway1
				txtGway2.Text = m_iGway2
				txtGway3.Text = m_iGway3
				txtGway4.Text = m_iGway4
				txtID.Text = _deviceId
				txtLPort.Text = m_iLPort
				txtRPort.Text = m_iRPort
				txtLPort.Enabled = g_flgUpdate
				txtRPort.Enabled = g_flgUpdate
		End Select
		' Must run after the Select, because SetIP reads the optDHCP.Checked value that the
		' branches above have just set.
		SetIP()    'set ip field
	End Sub

	Private Sub SetIP()
		' With DHCP, the mask and gateway boxes are disabled and hidden, while the IP boxes are
		' only disabled and stay visible.
		If optDHCP.Checked = True Then
			txtIP1.Enabled = False : txtIP2.Enabled = False : txtIP3.Enabled = False : txtIP4.Enabled = False
			txtMask1.Enabled = False : txtMask2.Enabled = False : txtMask3.Enabled = False : txtMask4.Enabled = False
			txtGway1.Enabled = False : txtGway2.Enabled = False : txtGway3.Enabled = False : txtGway4.Enabled = False
			txtMask1.Visible = False : txtMask2.Visible = False : txtMask3.Visible = False : txtMask4.Visible = False
			txtGway1.Visible = False : txtGway2.Visible = False : txtGway3.Visible = False : txtGway4.Visible = False
			IpOctet1Label.ForeColor = Color.Gray : IpOctet2Label.ForeColor = Color.Gray : IpOctet3Label.ForeColor = Color.Gray
			SubnetMaskOctet1Label.ForeColor = Color.Gray : SubnetMaskOctet2Label.ForeColor = Color.Gray : SubnetMaskOctet3Label.ForeColor = Color.Gray
			GatewayOctet1Label.ForeColor = Color.Gray : GatewayOctet2Label.ForeColor = Color.Gray : GatewayOctet3Label.ForeColor = Color.Gray
		Else
			txtMask1.Visible = True : txtMask2.Visible = True : txtMask3.Visible = True : txtMask4.Visible = True
			txtGway1.Visible = True : txtGway2.Visible = True : txtGway3.Visible = True : txtGway4.Visible = True
			' Fields are editable only in update mode and outside AP mode. Otherwise they are
			' shown but greyed out, as in the Else branch.
			If g_flgUpdate = True AndAlso cboMode.Text <> "AP" Then
				txtIP1.Enabled = True : txtIP2.Enabled = True : txtIP3.Enabled = True : txtIP4.Enabled = True
				txtMask1.Enabled = True : txtMask2.Enabled = True : txtMask3.Enabled = True : txtMask4.Enabled = True
				txtGway1.Enabled = True : txtGway2.Enabled = True : txtGway3.Enabled = True : txtGway4.Enabled = True
				IpOctet1Label.ForeColor = Color.Black : IpOctet2Label.ForeColor = Color.Black : IpOctet3Label.ForeColor = Color.Black
				SubnetMaskOctet1Label.ForeColor = Color.Black : SubnetMaskOctet2Label.ForeColor = Color.Black : SubnetMaskOctet3Label.ForeColor = Color.Black
				GatewayOctet1Label.ForeColor = Color.Black : GatewayOctet2Label.ForeColor = Color.Black : GatewayOctet3Label.ForeColor = Color.Black
			Else
				txtIP1.Enabled = False : txtIP2.Enabled = False : txtIP3.Enabled = False : txtIP4.Enabled = False
				txtMask1.Enabled = False : txtMask2.Enabled = False : txtMask3.Enabled = False : txtMask4.Enabled = False
				txtGway1.Enabled = False : txtGway2.Enabled = False : txtGway3.Enabled = False : txtGway4.Enabled = False
				IpOctet1Label.ForeColor = Color.Gray : IpOctet2Label.ForeColor = Color.Gray : IpOctet3Label.ForeColor = Color.Gray
				SubnetMaskOctet1Label.ForeColor = Color.Gray : SubnetMaskOctet2Label.ForeColor = Color.Gray : SubnetMaskOctet3Label.ForeColor = Color.Gray
				GatewayOctet1Label.ForeColor = Color.Gray : GatewayOctet2Label.ForeColor = Color.Gray : GatewayOctet3Label.ForeColor = Color.Gray
			End If
		End If
	End Sub

	Private Sub txtAIOffset0_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAIOffset0.KeyPress
		' The decimal separator, minus sign, backspace (code 8) and digits 0-9 (codes 48-57) pass
		' through. Every other key is replaced with ChrW(0) instead of the typed character.
		If e.KeyChar = g_sDecimalSeparator Then Exit Sub
		If e.KeyChar = "-" Then Exit Sub
		' If not a Digit 0-9 , filter it
		If Asc(e.KeyChar) <> 8 Then
			If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
				e.KeyChar = ChrW(0)
			End If
		End If
	End Sub

	Private Sub txtAIOffset1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAIOffset1.KeyPress
		If e.KeyChar = g_sDecimalSeparator Then Exit Sub
		If e.KeyChar = "-" Then Exit Sub
		' If not a Digit 0-9 , filter it
		If Asc(e.KeyChar) <> 8 Then
			If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
				e.KeyChar = ChrW(0)
			End If
		End If
	End Sub

	Private Sub txtAIOffset2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAIOffset2.KeyPress
		If e.KeyChar = g_sDecimalSeparator Then Exit Sub
		If e.KeyChar = "-" Then Exit Sub
		' If not a Digit 0-9 , filter it
		If Asc(e.KeyChar) <> 8 Then
			If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
				e.KeyChar = ChrW(0)
			End If
		End If
	End Sub


	Private Sub txtAIOffset3_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAIOffset3.KeyPress
		If e.KeyChar = g_sDecimalSeparator Then Exit Sub
		If e.KeyChar = "-" Then Exit Sub
		' If not a Digit 0-9 , filter it
		If Asc(e.KeyChar) <> 8 Then
			If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
				e.KeyChar = ChrW(0)
			End If
		End If
	End Sub


	Private Sub cmdRestoreMisc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestoreMisc.Click
		Dim flgOK As Boolean
		' CommandButtonPreHandle gates the click on TimerSearch. A False result means the click is
		' ignored.
		If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub
		' Lets a failing Discard call set Err instead of throwing, so the Err.Number test below
		' can detect a lost COM port.
		On Error Resume Next
		If g_isEthernetConnected = False Then
			SerialPort1.DiscardInBuffer()
			SerialPort1.DiscardOutBuffer()
			If Err.Number > 0 Then
				'----------------------------------------------------------
				'p.s. Some PC serial port lost the port under 24Hr running 
				'   so we need to add com port checking when error happened
				'----------------------------------------------------------
				g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
				ComIsDisconnected()
				Exit Sub
			End If
		End If
		' Passes False so a failed read shows no message box. SettingParams still runs on failure,
		' before the early exit.
		flgOK = ReadMisc(False)
		SettingParams(TimerSearch)
		If flgOK = False Then Exit Sub
		MsgBox(LoadLangString("0512") & Space(10), MsgBoxStyle.Information, "ModuleTool")
	End Sub

	Private Function ReadMisc(ByVal flgAlarm As Boolean) As Boolean
		Dim strRead As String
		Dim strPart As String
		Dim i As Integer
		' When the key variable holds this exact text, the function leaves before any read and
		' returns the default False.
		If g_sGartatiaKey = "GartatiaKey" Then Exit Function
		If g_strErrMessage <> "OK" Then
			ReadMisc = False
			Exit Function
		End If
		strRead = ""
		' TCP takes precedence over the serial protocol setting. If none match, strRead stays
		' empty, and the check below treats that as a failure.
		If _useTcp = True Then
			strRead = Modbus03H_TCP(g_iStation, 225, 4, False)
		ElseIf g_sProtocol = "RTU" Then
			strRead = Modbus03H_RTU(g_iStation, 225, 4, False)
		ElseIf g_sProtocol = "ASCII" Then
			strRead = Modbus03H_ASCII(g_iStation, 225, 4, False)
		End If
		' A COM disconnect removes the module's tree node. Any other error or an empty reply
		' clears the display and, only when flgAlarm is True, shows the error.
		If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
			RemoveModuleNodes(g_SelectedNode)
			ReadMisc = False
			Exit Function
		ElseIf g_strErrMessage <> "OK" Or strRead = "" Then
			ClearDIDOForTimeout(g_strErrMessage)
			If flgAlarm = True Then
				MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "ModuleTool")
			End If
			ReadMisc = False
			Exit Function
		End If
		' Each register comes back as 4 hex characters, so element i reads characters i*4+1 to
		' i*4+4. For example, i = 2 takes characters 9 to 12.
		For i = 0 To UBound(txtAIOffset)
			strPart = Mid(strRead, i * 4 + 1, 4)
			txtAIOffset(i).Text = GetReadValue(strPart)
		Next i
		ReadMisc = True
	End Function

	''' <summary>
	''' Decodes a 16-bit two's-complement word holding hundredths. With the separator ".", 150 gives
	''' "1.50", 42 gives "0.42", 5 gives "0.05", and 65386 (above 32767) becomes 65536 - 65386 =
	''' 150, giving "-1.50".
	''' </summary>
	Private Function GetReadValue(ByVal sHex As String) As String
		Dim iTmp As Integer
		Dim iTmp1 As Integer
		Dim sTmp As String
		iTmp = GetHexValue(sHex)
		If iTmp <= 32767 Then
			sTmp = iTmp
			iTmp1 = Len(CStr(iTmp))
			' Digit count decides the padding, so one- and two-digit values get a leading "0" and
			' the separator. Three or more digits split into value \ 100 and the last two digits.
			Select Case iTmp1
				Case 1
					sTmp = "0" & g_sDecimalSeparator & "0" & sTmp
				Case 2
					sTmp = "0" & g_sDecimalSeparator & sTmp
				Case Else
					sTmp = iTmp \ 100 & g_sDecimalSeparator & Strings.Right(sTmp, 2)
			End Select
		Else
			iTmp = 65536 - iTmp
			sTmp = iTmp
			iTmp1 = Len(CStr(iTmp))
			Select Case iTmp1
				Case 1
					sTmp = "0" & g_sDecimalSeparator & "0" & sTmp
				Case 2
					sTmp = "0" & g_sDecimalSeparator & sTmp
				Case Else
					sTmp = iTmp \ 100 & g_sDecimalSeparator & Strings.Right(sTmp, 2)
			End Select
			sTmp = "-" & sTmp
		End If
		GetReadValue = sTmp
	End Function

	Private Sub cmdUpdateMisc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdateMisc.Click
		Dim i As Integer
		Dim j As Integer
		Dim k As Integer
		Dim strRet As String
		Dim strWrite As String
		If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub
		' Writing is refused while register 223 reads "0001". A failed read returns False here and
		' does not block the write.
		If isInNormalMode() = True Then
			SettingForUpdateOK(LoadLangString("0922"), MsgBoxStyle.Exclamation, TimerSearch, True)
			Exit Sub
		End If
		' Every box must be numeric before any range check or write, so a single bad box stops the
		' whole update. The cursor and search timer are restored before exiting.
		For i = 0 To UBound(txtAIOffset)
			If IsNumeric(txtAIOffset(i).Text) = False Then
				txtAIOffset(i).Focus()
				MsgBox(LoadLangString("9033") & Space(6), MsgBoxStyle.Exclamation, "ModuleTool")
				Me.Cursor = Cursors.Default
				TimerSearch.Enabled = True
				Exit Sub
			End If
		Next i
		For j = 0 To UBound(txtAIOffset)
			' ±327.67 is the largest magnitude whose hundredths fit a signed 16-bit word, which
			' GetWriteValue relies on.
			If CDbl(txtAIOffset(j).Text) < -327.67 Or CDbl(txtAIOffset(j).Text) > 327.67 Then
				txtAIOffset(j).Focus()
				MsgBox(LoadLangString("9034") & " -327" & g_sDecimalSeparator & "67 ~ 327" & g_sDecimalSeparator & "67" & Space(6), MsgBoxStyle.Exclamation, "ModuleTool")
				Me.Cursor = Cursors.Default
				TimerSearch.Enabled = True
				Exit Sub
			End If
		Next j
		strWrite = ""
		On Error Resume Next
		If g_isEthernetConnected = False Then
			SerialPort1.DiscardInBuffer()
			SerialPort1.DiscardOutBuffer()
			If Err.Number > 0 Then
				'----------------------------------------------------------
				'p.s. Some PC serial port lost the port under 24Hr running 
				'   so we need to add com port checking when error happened
				'----------------------------------------------------------
				g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
				ComIsDisconnected()
				Exit Sub
			End If
		End If
		For k = 0 To UBound(txtAIOffset)
			strWrite &= GetWriteValue(CSng(txtAIOffset(k).Text))
		Next k
		' Writes go to station 0, not g_iStation. An unmatched protocol falls through to RTU,
		' unlike ReadMisc, which then reads nothing.
		If _useTcp = True Then
			strRet = Modbus10H_TCP(0, 225, 4, strWrite)
		ElseIf g_sProtocol = "ASCII" Then
			strRet = Modbus10H_ASCII(0, 225, 4, strWrite)
		Else
			strRet = Modbus10H_RTU(0, 225, 4, strWrite)
		End If
		If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
			RemoveModuleNodes(g_SelectedNode)
			Exit Sub
		ElseIf g_strErrMessage <> "OK" Or strRet = "" Then
			ClearDIDOForTimeout("Disconnected")
			SettingForTimeout(g_strErrMessage, MsgBoxStyle.Exclamation, TimerSearch, True)
			Exit Sub
		End If
		' Waits 100 ms, then reads back so the boxes show what the device actually stored rather
		' than what was typed.
		Threading.Thread.Sleep(100)
		ReadMisc(False)
		SettingForUpdateOK(g_strUpdateSuccess & Space(6), MsgBoxStyle.Information, TimerSearch, True)
	End Sub

	''' <summary>
	''' Encodes a value as four hex digits of hundredths, with negatives stored as 65536 minus their
	''' magnitude. For example, 1.5 becomes 150, which is "0096", and -1.5 becomes 65536 - 150 =
	''' 65386, which is "FF6A". The Single-to-Integer assignment rounds to the nearest whole
	''' hundredth.
	''' </summary>
	Private Function GetWriteValue(ByVal sngWrite As Single) As String
		Dim iWrite As Integer
		Dim sWrite As String
		If sngWrite >= 0 And sngWrite <= 327.67 Then
			iWrite = sngWrite * 100
		Else
			sngWrite = sngWrite * -1
			iWrite = sngWrite * 100
			iWrite = 65536 - iWrite
		End If
		' Prefixing "000" and keeping the right 4 characters pads short hex, so "96" becomes
		' "0096".
		sWrite = "000" & Hex(iWrite)
		sWrite = Strings.Right(sWrite, 4)
		GetWriteValue = sWrite
	End Function

	Private Sub CheckConnect()
		' Runs on its own thread and captures the client that was current at start. After the
		' connect timeout, it closes that client if it has not connected, limiting how long the
		' pending Connect is left running.
		Dim client As Net.Sockets.TcpClient = g_TcpClient
		Threading.Thread.Sleep(g_iConnectTimeout)
		On Error Resume Next
		If client.Connected = False Then
			client.Close()
		End If
	End Sub

	''' <summary>
	''' Binds the local end to sIP with port 0, so the system picks the local port, then connects to
	''' sServerIP on the port parsed from m_sPortTx. Bad port or IP text fails before the Try and
	''' reaches the caller. Failures inside the Try set g_iDisconnectedCount to 10 and return the
	''' exception message. Success returns "OK".
	''' </summary>
	Private Function ConnectTcpClient(ByVal sIP As String, ByVal sServerIP As String, ByVal flgAction As Boolean) As String
		Dim iSPort As Integer
		Dim ipe As Net.IPEndPoint
		Dim sThreadE As Threading.Thread
		iSPort = Integer.Parse(m_sPortTx)
		ipe = New Net.IPEndPoint(Net.IPAddress.Parse(sIP), 0)
		Try
			g_TcpClient = Nothing
			g_iConnectTimeout = Integer.Parse(frmEthernet.txtTimeoutConnect.Text)
			g_TcpClient = New Net.Sockets.TcpClient(ipe)
			' The watchdog is started after g_TcpClient is assigned, so it captures this new
			' client and not a stale one.
			sThreadE = New Threading.Thread(AddressOf CheckConnect)
			sThreadE.Start()
			g_TcpClient.Connect(sServerIP, iSPort)
			g_TcpClient.NoDelay = False
		Catch eX As Threading.ThreadAbortException
			g_iDisconnectedCount = 10
			Return eX.Message
		Catch eX As ArgumentOutOfRangeException
			g_iDisconnectedCount = 10
			Return eX.Message
		Catch eX As Net.Sockets.SocketException
			g_iDisconnectedCount = 10
			Return eX.Message
		Catch eX As Exception
			g_iDisconnectedCount = 10
			Return eX.Message
		End Try
		Return "OK"
	End Function

	''' <summary>
	''' Register 223 reads "0001" in normal mode. This check uses TCP or the serial protocol in use.
	''' </summary>
	Private Function isInNormalMode() As Boolean
		Dim sTmp As String
		If _useTcp = True Then
			sTmp = Modbus03H_TCP(g_iStation, 223, 1, False)
		ElseIf g_sProtocol = "RTU" Then
			sTmp = Modbus03H_RTU(g_iStation, 223, 1, False)
		Else
			sTmp = Modbus03H_ASCII(g_iStation, 223, 1, False)
		End If
		' Any other reply, including an empty one from a failed read, gives False.
		isInNormalMode = IIf(sTmp = "0001", True, False)
	End Function

	Private Function isInitMode() As Boolean
		Dim sTmp As String
		If _useTcp = True Then
			sTmp = Modbus03H_TCP(g_iStation, 223, 1, False)
		ElseIf g_sProtocol = "RTU" Then
			sTmp = Modbus03H_RTU(g_iStation, 223, 1, False)
		Else
			sTmp = Modbus03H_ASCII(g_iStation, 223, 1, False)
		End If
		' The messages are shown here, so callers only check the result. True means the read
		' succeeded and the module is not in normal mode.
		If sTmp = "" Then
			SettingForUpdateOK(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, TimerSearch, True)
			Return False
		ElseIf sTmp = "0001" Then
			SettingForUpdateOK(LoadLangString("0922") & Space(6), MsgBoxStyle.Exclamation, TimerSearch, True)
			Return False
		Else
			Return True
		End If
	End Function

	Private Sub SSTabAnalog_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SSTabAnalog.SelectedIndexChanged
		' Keeps the selected tab index in m_iSelectedTabIndex.
		m_iSelectedTabIndex = SSTabAnalog.SelectedIndex
	End Sub

	Private Sub lblSerialNumber_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSerialNumber.DoubleClick
		Dim strSN As String
		strSN = lblSerialNumber.Text
		' Hyphens are removed before copying, so a label of "12-34" goes to the clipboard as
		' "1234".
		strSN = Replace(strSN, "-", "")
		Clipboard.SetText(strSN)
	End Sub

End Class
