' Lets the user write a module's serial communication settings and its per-channel analog input
' type codes over Modbus, and read the type codes and firmware version back. Each button handler
' runs CommandButtonPreHandle first, clears the serial port buffers, and treats a buffer error as
' a lost COM port. Every register access reports through the shared g_strErrMessage, which the
' handlers compare against "OK" or the disconnected text to choose between removing the module
' node, a timeout message and success. m_flgExitUpdate stops the comm-parameter update from
' starting again while one is already running.
Option Strict Off
Option Explicit On
Partial Public Class ModuleSettingsForm3
	Inherits Form

#Region "Input Code"
#End Region

#Region "Power Check"
#End Region

#Region "Communication Parameters"
#End Region

#Region "CommandButton Click Event"
	''' <summary>
	''' Writes address, protocol, baud rate, parity, stop bits and timeout to registers 299 to 304,
	''' one register per write. Each write must echo back correctly before the next one is sent, so
	''' a failure part way leaves the earlier registers already changed on the module.
	''' </summary>
	Private Sub cmdUpdateModuleCommParameter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdateModuleCommParameter.Click
		Dim strExpectedEcho As String
		Dim strEcho As String
		Dim strCheckData As String

		If CommandButtonPreHandle(TimerSearch) = False Then
			Exit Sub
		End If

		'When is update configuration, can't do this action
		If isInNormalMode = True Then
			SettingForUpdateOK(LoadLangString("0922"), vbExclamation, TimerSearch, True)
			Exit Sub
		End If

		'Check update comm parameter have exited then update comm parameter
		On Error Resume Next
		' Re-entry guard. It is set here, and ErrHandle, DisconnectedHandle or the success path at
		' the end clears it, so each exit after this point must pass through one of them.
		If m_flgExitUpdate = True Then Exit Sub
		m_flgExitUpdate = True

		SerialPort1.DiscardInBuffer()
		SerialPort1.DiscardOutBuffer()
		' Because On Error Resume Next stays active for the rest of the handler, this is the only
		' Err check. Later failures show up through g_strErrMessage or a wrong echo.
		If Err.Number > 0 Then
			g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
			ComIsDisconnected()
			m_flgExitUpdate = False
			Exit Sub
		End If

		Dim strData As String = ""

		Me.Cursor = Cursors.WaitCursor

		'Modbus Address
		strData = txtDec.Text
		' The expected echo is the decimal text as four hex digits, for example "17" gives Hex
		' "11", padded to "0011".
		strExpectedEcho = Strings.Right("000" & Hex(strData), 4)
		' All six writes use station 0 and the RTU routine, whatever g_sProtocol is.
		strEcho = Modbus06H_RTU(0, 299, strData, False)

		System.Threading.Thread.Sleep(10)

		If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
			DisconnectedHandle()
			Exit Sub
		End If

		If strEcho <> strExpectedEcho Then
			ErrHandle()
			Exit Sub
		Else
			' Shows the low byte of the echoed address, for example "0011" gives "*11".
			txtHex.Text = "*" & Strings.Right(strEcho, 2)
		End If

		'Protocol
		If cboProtocol.Text = "Modbus-RTU" Then
			strData = "0000"
		ElseIf cboProtocol.Text = "Modbus-ASCII" Then
			strData = "0001"
		Else
			strData = "0002"
		End If
		strEcho = Modbus06H_RTU(0, 300, strData, False)

		System.Threading.Thread.Sleep(10)

		If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
			DisconnectedHandle()
			Exit Sub
		End If

		If strEcho <> strData Then
			ErrHandle()
			Exit Sub
		End If

		'Baud Rate
		If cboBaudRate.Text = "1200" Then strData = "0000"
		If cboBaudRate.Text = "2400" Then strData = "0001"
		If cboBaudRate.Text = "4800" Then strData = "0002"
		If cboBaudRate.Text = "9600" Then strData = "0003"
		If cboBaudRate.Text = "14400" Then strData = "0004"
		If cboBaudRate.Text = "19200" Then strData = "0005"
		If cboBaudRate.Text = "28800" Then strData = "0006"
		If cboBaudRate.Text = "38400" Then strData = "0007"
		If cboBaudRate.Text = "57600" Then strData = "0008"
		If cboBaudRate.Text = "115200" Then strData = "0009"
		If cboBaudRate.Text = "230400" Then strData = "0010"
		If cboBaudRate.Text = "460800" Then strData = "0011"
		If cboBaudRate.Text = "921600" Then strData = "0012"
		If cboBaudRate.Text = "1843200" Then strData = "0013"
		If cboBaudRate.Text = "3686400" Then strData = "0014"
		If cboBaudRate.Text = "4500000" Then strData = "0015"
		strEcho = Modbus06H_RTU(0, 301, strData, False)

		System.Threading.Thread.Sleep(10)

		If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
			DisconnectedHandle()
			Exit Sub
		End If

		' The echo is read as hex and the sent code as decimal, so "0010" matches an echo of
		' "000A" (both 10).
		If strEcho = "" Or Val("&H" & strEcho) <> Val(strData) Then
			ErrHandle()
			Exit Sub
		End If

		'Parity
		If cboParity.Text = "None" Then
			strData = "0000"
		ElseIf cboParity.Text = "Odd" Then
			strData = "0001"
		ElseIf cboParity.Text = "Even" Then
			strData = "0002"
		End If
		strEcho = Modbus06H_RTU(0, 302, strData, False)

		System.Threading.Thread.Sleep(10)

		If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
			DisconnectedHandle()
			Exit Sub
		End If

		If strEcho <> strData Then
			ErrHandle()
			Exit Sub
		End If

		'Stop Bits
		If cboStopBits.Text = "1" Then
			strData = "0000"
		ElseIf cboStopBits.Text = "2" Then
			strData = "0001"
		End If
		strEcho = Modbus06H_RTU(0, 303, strData, False)

		System.Threading.Thread.Sleep(10)

		If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
			DisconnectedHandle()
			Exit Sub
		End If

		If strEcho <> strData Then
			ErrHandle()
			Exit Sub
		End If

		'Time Out
		strData = txtTimeout.Text
		strEcho = Modbus06H_RTU(0, 304, strData, False)

		System.Threading.Thread.Sleep(10)

		If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
			DisconnectedHandle()
			Exit Sub
		End If

		' The echo is parsed as hex and compared with the decimal timeout text, for example "100"
		' matches "0064".
		If Val("&H" & strEcho) <> strData Then
			ErrHandle()
			Exit Sub
		End If

		Me.Cursor = Cursors.Default
		m_flgExitUpdate = False

		m_flgByPass = True
		' Now.Ticks counts 100 ns units, so dividing by 10000 stores the current time in
		' milliseconds.
		m_dwTimeOutTick = Int(Now.Ticks / 10000)

		SettingForUpdateOK(g_strUpdateSuccess, vbInformation, TimerSearch, True)
	End Sub
#End Region

#Region "Update Comm. Parameter"
	''' <summary>
	''' Common failure path for a wrong or empty echo. It reports a timeout whatever actually went
	''' wrong, then restores the cursor and the re-entry guard.
	''' </summary>
	Private Sub ErrHandle()
		g_strErrMessage = g_strTimeout

		ClearDIDOForTimeout("Disconnected")
		SettingForTimeout(g_strErrMessage, vbExclamation, TimerSearch, True)
		Me.Cursor = Cursors.Default
		m_flgExitUpdate = False
	End Sub

	''' <summary>
	''' Runs when the port was lost during a write. It drops the selected module from the tree
	''' before showing the message stored in g_strErrMessage.
	''' </summary>
	Private Sub DisconnectedHandle()

		RemoveModuleNodes(g_SelectedNode)
		Me.Cursor = Cursors.Default
		MsgBox(g_strErrMessage & Space(6), vbExclamation, "Contoso")
		Me.Cursor = Cursors.Default
		m_flgExitUpdate = False
	End Sub

	''' <summary>
	''' Reads one register at 212 and formats its four characters as "xx.yy", for example "0102"
	''' gives "01.02". On failure the text box still shows the version stored earlier.
	''' </summary>
	Private Sub ReadVersion(ByRef txtPass As TextBox)

		Dim strCommand As String
		Dim strVer1 As String
		Dim strVer2 As String

		strVer1 = ""
		strVer2 = ""

		If g_sProtocol = "RTU" Then
			strCommand = Modbus03H_RTU(g_iStation, 212, 1, False)
		Else
			strCommand = Modbus03H_ASCII(g_iStation, 212, 1, False)
		End If

		If g_strErrMessage = "OK" And strCommand <> "" Then
			strVer1 = Mid(strCommand, 1, 2)
			strVer2 = Mid(strCommand, 3, 2)

			g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer = strVer1 & "." & strVer2
		Else
			If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
				ComIsDisconnected()
			End If
		End If

		txtPass.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer

	End Sub

#End Region

#Region "Input Code"
	Private Sub cmdRestoreCode_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdRestoreCode.Click

		Dim flgGoodData As Boolean

		If CommandButtonPreHandle(TimerSearch) = False Then
			Exit Sub
		End If

		On Error Resume Next
		SerialPort1.DiscardInBuffer()
		SerialPort1.DiscardOutBuffer()
		If Err.Number > 0 Then
			g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
			ComIsDisconnected()
			Exit Sub
		End If

		' The alarm flag makes ReadAIType show its own message for read failures.
		flgGoodData = ReadAIType(True)

		' Runs whether or not the read succeeded. Only the confirmation message depends on the
		' result.
		SettingParams(TimerSearch)

		If flgGoodData = False Then Exit Sub

		MsgBox(LoadLangString("0512") & Space(10), MsgBoxStyle.Information, "Contoso")

	End Sub

	''' <summary>
	''' Turns each channel's selection into a four-character code and writes them all in one
	''' multi-register write of 8 registers starting at 64.
	''' </summary>
	Private Sub cmdUpdateCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdateCode.Click
		Dim strCommand As String
		Dim strBuffer() As String
		Dim strData As String
		Dim strTmp As String
		Dim intDelay As Integer
		Dim strName As String
		Dim j As Integer

		If CommandButtonPreHandle(TimerSearch) = False Then
			Exit Sub
		End If

		'When is update configuration, can't do this action
		If isInNormalMode = True Then
			SettingForUpdateOK(LoadLangString("0922"), vbExclamation, TimerSearch, True)
			Exit Sub
		End If

		strName = ""
		strTmp = ""
		ReDim strBuffer(10)
		strData = ""

		intDelay = Delay(g_iBaudRate)
		If intDelay < 10 Then intDelay = 10

		On Error Resume Next
		SerialPort1.DiscardInBuffer()
		SerialPort1.DiscardOutBuffer()
		If Err.Number > 0 Then
			g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
			ComIsDisconnected()
			Exit Sub
		End If

		' Each matched channel adds four characters, in channel order. A text that matches nothing
		' adds none, so the codes for later channels move up one register.
		For j = 0 To UBound(cboInputCode)
			If cboInputCode(j).Text = "2~10 V" Then
				strData = strData & "0000"
			ElseIf cboInputCode(j).Text = "0~10 V" Then
				strData = strData & "0001"
			ElseIf Mid(cboInputCode(j).Text, 1, 1) = "J" Then
				strData = strData & "0002"
			ElseIf Mid(cboInputCode(j).Text, 1, 1) = "K" Then
				strData = strData & "0003"
			ElseIf Mid(cboInputCode(j).Text, 1, 3) = "T (" Then
				strData = strData & "0004"
			ElseIf Mid(cboInputCode(j).Text, 1, 1) = "E" Then
				strData = strData & "0005"
			ElseIf Mid(cboInputCode(j).Text, 1, 1) = "R" Then
				strData = strData & "0006"
			ElseIf Mid(cboInputCode(j).Text, 1, 1) = "S" Then
				strData = strData & "0007"
			ElseIf Mid(cboInputCode(j).Text, 1, 1) = "B" Then
				strData = strData & "0008"
			ElseIf Mid(cboInputCode(j).Text, 1, 5) = "10K-2" Then
				strData = strData & "0009"
			ElseIf Mid(cboInputCode(j).Text, 1, 5) = "10K-3" Then
				strData = strData & "000A"
			ElseIf Mid(cboInputCode(j).Text, 1, 4) = "6.8K" Then
				strData = strData & "000B"
			ElseIf Mid(cboInputCode(j).Text, 1, 4) = "4.7K" Then
				strData = strData & "000C"
			ElseIf Mid(cboInputCode(j).Text, 1, 4) = "3.3K" Then
				strData = strData & "000D"
			ElseIf Mid(cboInputCode(j).Text, 1, 2) = "3K" Then
				strData = strData & "000E"
			ElseIf Mid(cboInputCode(j).Text, 1, 4) = "2.7K" Then
				strData = strData & "000F"
			ElseIf Mid(cboInputCode(j).Text, 1, 6) = "2.252K" Then
				strData = strData & "0010"
			ElseIf Mid(cboInputCode(j).Text, 1, 4) = "2.1K" Then
				strData = strData & "0011"
			ElseIf Mid(cboInputCode(j).Text, 1, 2) = "2K" Then
				strData = strData & "0012"
			ElseIf Mid(cboInputCode(j).Text, 1, 4) = "1.5K" Then
				strData = strData & "0013"
			ElseIf Mid(cboInputCode(j).Text, 1, 2) = "1K" Then
				strData = strData & "0014"
			End If

			' Runs for every channel, whether or not its text matched a code.
			ChangeGridAIUnit(j)
		Next

		If g_sProtocol = "ASCII" Then
			strCommand = Modbus10H_ASCII(g_iStation, 64, 8, strData)
		Else
			strCommand = Modbus10H_RTU(g_iStation, 64, 8, strData)
		End If

		If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
			RemoveModuleNodes(g_SelectedNode)
			Exit Sub
		ElseIf g_strErrMessage <> "OK" Or strCommand = "" Then
			ClearDIDOForTimeout("Disconnected")
			SettingForTimeout(g_strErrMessage, vbExclamation, TimerSearch, True)
			Exit Sub
		End If

		SettingForUpdateOK(g_strUpdateSuccess & Space(6), vbInformation, TimerSearch, True)
	End Sub

	''' <summary>
	''' Reads the 8 type-code registers at 64 and selects each channel's combo entry from its code.
	''' It returns True only when the read succeeded and the combos were filled.
	''' </summary>
	Private Function ReadAIType(ByVal flgAlarm As Boolean) As Boolean

		Dim intCommand As Integer
		Dim intdatalength As Integer
		Dim strCommand As String
		Dim strBuff As String
		Dim strData As String
		Dim i As Integer

		' With this key value the function returns the default False without touching the port.
		If g_sGartatiaKey = "GartatiaKey" Then Exit Function
		' An earlier failure that is still stored in g_strErrMessage stops the read before
		' anything is sent.
		If g_strErrMessage <> "OK" Then
			ReadAIType = False
			Exit Function
		End If

		strBuff = ""
		intCommand = 64
		intdatalength = 8

		If g_sProtocol = "RTU" Then
			strBuff = Modbus03H_RTU(g_iStation, intCommand, intdatalength, False)
		ElseIf g_sProtocol = "ASCII" Then
			strBuff = Modbus03H_ASCII(g_iStation, intCommand, intdatalength, False)
		End If

		'If no response then exit sub
		If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
			RemoveModuleNodes(g_SelectedNode)
			ReadAIType = False
			Exit Function
		ElseIf g_strErrMessage <> "OK" Or strBuff = "" Then
			ClearDIDOForTimeout(g_strErrMessage)
			If flgAlarm = True Then
				MsgBox(g_strErrMessage & Space(6), vbExclamation, "Contoso")
			End If
			ReadAIType = False
			Exit Function
		End If

		For i = 0 To UBound(cboInputCode)
			' Channel i uses characters i*4+1 to i*4+4, for example "0003" selects item 3. The
			' combo items must be in the same order as the codes used by cmdUpdateCode_Click.
			strData = Mid(strBuff, i * 4 + 1, 4)
			cboInputCode(i).SelectedIndex = Val("&H" & strData)
			cboInputCode(i).Text = cboInputCode(i).Items.Item(cboInputCode(i).SelectedIndex)
		Next

		ReadAIType = True
	End Function
#End Region

#Region "Set Components"
	''' <summary>
	''' Turns all the comm-parameter inputs and their update button on or off together.
	''' </summary>
	Private Sub SetComponents(ByVal IsEnabled As Boolean)

		txtDec.Enabled = IsEnabled
		cmdUp.Enabled = IsEnabled
		cmdDown.Enabled = IsEnabled
		cboBaudRate.Enabled = IsEnabled
		cboParity.Enabled = IsEnabled
		cboStopBits.Enabled = IsEnabled
		cboProtocol.Enabled = IsEnabled
		txtTimeout.Enabled = IsEnabled
		cmdUpdateModuleCommParameter.Enabled = IsEnabled
	End Sub
#End Region
End Class
