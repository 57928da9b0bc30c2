' Fills a module settings form from a serial or TCP Modbus device and keeps it refreshed from a
' timer. TimerSearch_Tick drives the cycle: on the first healthy tick it calls
' ReadModuleCommParameters and the other Read routines, then marks the status bar "Polling" so
' later ticks skip that full read. On errors it calls ClearDIDOForTimeout, which blanks every live
' display. The key handlers keep the station and timeout boxes numeric and within range, and make
' the drop-down lists selection-only. All of these share the global connection state, chiefly
' g_strErrMessage, which the Modbus calls set and each step checks.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class WiFiSettingsForm
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Reads six holding registers starting at 299 in one request. Each register arrives as four
	''' hex characters, in order: station, protocol, baud code, parity, stop bits and timeout. When
	''' the read fails, each field falls back to the values cached in g_arrCOMModule or to the
	''' global port settings.
	''' </summary>
	Private Sub ReadModuleCommParameters(ByVal sWholeModuleType As String)
		Dim iBaud, iPos As Integer
		Dim Sentence As String
		Dim strHex As String
		Dim sRawMsg As String = ""
		
		' In update mode the first three characters of the tree text are dropped and station 0 is
		' used. Otherwise the text looks like "(12)Name": iPos is 4, the caption is "Name" and the
		' station is Val of "12".
		If g_flgUpdate Then
			g_sCaption = VB.Right(sWholeModuleType, Len(sWholeModuleType) - 3)
			g_iStation = 0
			SetComponents(True)
		Else
			iPos = InStr(sWholeModuleType, ")")
			g_sCaption = VB.Right(sWholeModuleType, Len(sWholeModuleType) - iPos)
			g_iStation = Val(Mid(sWholeModuleType, 2, iPos - 2))
			SetComponents(False)
		End If
		
		' The node index selects this module's cache slot, which the success branch below writes
		' and the failure branch reads.
		g_iModInfoIndex = g_SelectedNode.Index
		
		' When this key holds that literal value, only the parsed station number is shown and no
		' device read is made.
		If g_sGartatiaKey = "GartatiaKey" Then
			txtDec.Text = CStr(g_iStation)
			Exit Sub
		End If
		
		'Dec
		Sentence = ""
		strHex = ""
		' g_isInSearching is set only for the duration of the request.
		g_isInSearching = True
		g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadModule"
		If _useTcp Then
			sRawMsg = Modbus03H_TCP(g_iStation, 299, 6, False)
		Else
			If g_sProtocol = "RTU" AndAlso g_strErrMessage = "OK" Then
				sRawMsg = Modbus03H_RTU(g_iStation, 299, 6, False)
			ElseIf g_sProtocol = "ASCII" AndAlso g_strErrMessage = "OK" Then 
				sRawMsg = Modbus03H_ASCII(g_iStation, 299, 6, False)
			End If
		End If
		g_isInSearching = False
		' Returns after the request but before any control is touched, so a stop request leaves
		' the form showing its earlier values.
		If g_flgStopQuerying Then Exit Sub
		
		If g_strErrMessage = "OK" AndAlso sRawMsg <> "" Then
			strHex = Mid(sRawMsg, 1, 4)
			' Register 0 is the station. For example, "000C" gives 12, Hex gives "C", and the box
			' shows "0C". Only one-digit results are padded.
			iBaud = CInt(Val("&H" & strHex))
			Sentence = Hex(iBaud)
			txtHex.Text = IIf(Len(Sentence) = 1, "0" & Sentence, Sentence)
			
			g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationDec = CStr(iBaud)
			g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationHex = txtHex.Text
			
			' The asterisk is added after the cache is written, so the stored hex stays unmarked.
			If g_flgUpdate Then txtHex.Text = "*" & txtHex.Text
			
			txtDec.Text = CStr(iBaud)
		ElseIf g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then 
			If g_isEthernetConnected = False Then ComIsDisconnected()
			Exit Sub
		Else
			txtDec.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationDec
			txtHex.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationHex
			If g_flgUpdate Then txtHex.Text = "*" & txtHex.Text
		End If
		'End of Dec
		
		'Protocol
		If g_strErrMessage = "OK" AndAlso sRawMsg <> "" Then
			' Register 1 holds the protocol code: 0 is RTU, 1 is ASCII and 2 is Free. Any other
			' code leaves the combo unchanged.
			strHex = Mid(sRawMsg, 5, 4)
			If strHex = "0000" Then
				cboProtocol.Text = "Modbus-RTU"
			ElseIf strHex = "0001" Then 
				cboProtocol.Text = "Modbus-ASCII"
			ElseIf strHex = "0002" Then 
				cboProtocol.Text = "Modbus-Free"
			End If
		Else
			If g_sProtocol = "RTU" Then
				cboProtocol.Text = "Modbus-RTU"
			ElseIf g_sProtocol = "ASCII" Then 
				cboProtocol.Text = "Modbus-ASCII"
			ElseIf g_sProtocol = "Free" Then 
				cboProtocol.Text = "Modbus-Free"
			End If
		End If
		'End of Protocol
		
		'Baud rate
		If g_strErrMessage = "OK" AndAlso sRawMsg <> "" Then
			' Register 2 is an index into the baud table: "0003" selects 9600 and "000F" selects
			' 4500000. Codes outside 0 to F leave the combo as it was.
			strHex = Mid(sRawMsg, 9, 4)
			If strHex = "0000" Then
				cboBaudRate.Text = "1200"
			ElseIf strHex = "0001" Then 
				cboBaudRate.Text = "2400"
			ElseIf strHex = "0002" Then 
				cboBaudRate.Text = "4800"
			ElseIf strHex = "0003" Then 
				cboBaudRate.Text = "9600"
			ElseIf strHex = "0004" Then 
				cboBaudRate.Text = "14400"
			ElseIf strHex = "0005" Then 
				cboBaudRate.Text = "19200"
			ElseIf strHex = "0006" Then 
				cboBaudRate.Text = "28800"
			ElseIf strHex = "0007" Then 
				cboBaudRate.Text = "38400"
			ElseIf strHex = "0008" Then 
				cboBaudRate.Text = "57600"
			ElseIf strHex = "0009" Then 
				cboBaudRate.Text = "115200"
			ElseIf strHex = "000A" Then 
				cboBaudRate.Text = "230400"
			ElseIf strHex = "000B" Then 
				cboBaudRate.Text = "460800"
			ElseIf strHex = "000C" Then 
				cboBaudRate.Text = "921600"
			ElseIf strHex = "000D" Then 
				cboBaudRate.Text = "1843200"
			ElseIf strHex = "000E" Then 
				cboBaudRate.Text = "3686400"
			ElseIf strHex = "000F" Then 
				cboBaudRate.Text = "4500000"
			End If
		Else
			' Without a reply, the baud rate shown is the rate the host port is using.
			cboBaudRate.Text = CStr(g_iBaudRate)
		End If
		'End of Baudrate
		
		'Parity
		If g_strErrMessage = "OK" AndAlso sRawMsg <> "" Then
			strHex = Mid(sRawMsg, 13, 4)
		Else
			' The fallback reads character 1 of g_sSettings as n, o or e and maps it to the same
			' codes the device uses. For example, "n,8,1" gives None. Any other letter matches no
			' branch below.
			strHex = Mid(g_sSettings, 1, 1)
			If strHex = "n" Then
				strHex = "0000"
			ElseIf strHex = "o" Then 
				strHex = "0001"
			ElseIf strHex = "e" Then 
				strHex = "0002"
			End If
		End If
		
		If strHex = "0000" Then
			cboParity.Text = "None"
		ElseIf strHex = "0001" Then 
			cboParity.Text = "Odd"
		ElseIf strHex = "0002" Then 
			cboParity.Text = "Even"
		End If
		'End of Parity
		
		'StopBits
		If g_strErrMessage = "OK" AndAlso sRawMsg <> "" Then
			strHex = Mid(sRawMsg, 17, 4)
		Else
			' Character 5 of the settings string is the stop-bit count, so "n,8,1" maps to "0000"
			' and shows 1.
			strHex = Mid(g_sSettings, 5, 1)
			If strHex = "1" Then
				strHex = "0000"
			ElseIf strHex = "2" Then 
				strHex = "0001"
			End If
		End If
		
		If strHex = "0000" Then
			cboStopBits.Text = "1"
		ElseIf strHex = "0001" Then 
			cboStopBits.Text = "2"
		End If
		'End of Stop Bits
		
		'Timeout
		If g_strErrMessage = "OK" AndAlso sRawMsg <> "" Then
			' Register 5 is the timeout. It is converted by GetHexValue and cached, so a later
			' failed read can still show it.
			strHex = Mid(sRawMsg, 21, 4)
			iBaud = GetHexValue(strHex)
			g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iWaitTime = iBaud
		Else
			iBaud = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iWaitTime
		End If
		txtTimeout.Text = CStr(iBaud)
		'End of Timeout
		
		'Version
		If g_strErrMessage = "OK" AndAlso sRawMsg <> "" Then
			' The version is read from the device only after this request succeeded; otherwise the
			' cached version is shown.
			ReadVersion(txtVer)
		Else
			txtVer.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer
		End If
		'End of version
	End Sub
	
	''' <summary>
	''' Resets every live indicator to its "unknown" image and empties the value fields, then puts
	''' sPassMsg in the status bar. Because the status text then differs from "Polling", the next
	''' good tick repeats the full parameter read.
	''' </summary>
	Private Sub ClearDIDOForTimeout(ByVal sPassMsg As String)
		Dim i, j, iCol, iRow As Integer
		Dim DataGridTmp As DataGridView
		
		' Over Ethernet, the clearing waits until the disconnect counter reaches its limit, so
		' brief dropouts do not blank the form.
		If g_isEthernetConnected Then
			If g_iDisconnectedCount < g_iDisconnectedLimit Then Exit Sub
			' Above one million, the counter is pulled back to just over the limit. It stays past
			' the threshold without growing toward Integer overflow.
			If g_iDisconnectedCount > 1000000 Then g_iDisconnectedCount = g_iDisconnectedLimit + 10
		End If
		
		For i = 0 To UBound(cmdDO)
			cmdDO(i).Image = frmMainMDI.Image16.Images.Item(5)
			cmdCommFailSafe(i).Image = frmMainMDI.Image16.Images.Item(5)
			cmdPowerOnDO(i).Image = frmMainMDI.Image16.Images.Item(5)
		Next 
		
		For i = 0 To UBound(_digitalInputPictures)
			_digitalInputPictures(i).Image = ImageBulb.Images.Item(1)
		Next 
		
		For i = 0 To UBound(picBurnOut)
			picBurnOut(i).Image = ImageBulb.Images.Item(1)
		Next 
		
		For i = 0 To UBound(txtAIOffset)
			txtAIOffset(i).Text = ""
		Next 
		
		'Read AI slow Data
		DataGridTmp = GridAI1
		' Only even-numbered columns (0, 2, 4 …) are blanked in each AI grid. Odd columns keep
		' their contents.
		For iRow = 0 To DataGridTmp.RowCount - 1
			For iCol = 0 To DataGridTmp.ColumnCount - 1
				If iCol Mod 2 = 0 Then
					DataGridTmp.Item(iCol, iRow).Value = ""
				End If
			Next 
		Next 
		DataGridTmp = Nothing
		'Read AI Normal Data
		DataGridTmp = GridAI2
		For iRow = 0 To DataGridTmp.RowCount - 1
			For iCol = 0 To DataGridTmp.ColumnCount - 1
				If iCol Mod 2 = 0 Then
					DataGridTmp.Item(iCol, iRow).Value = ""
				End If
			Next 
		Next 
		DataGridTmp = Nothing
		'End of Ai normal data
		
		DataGridTmp = GridAI3
		For iRow = 0 To DataGridTmp.RowCount - 1
			For iCol = 0 To DataGridTmp.ColumnCount - 1
				If iCol Mod 2 = 0 Then
					DataGridTmp.Item(iCol, iRow).Value = ""
				End If
			Next 
		Next 
		DataGridTmp = Nothing
		
		txtAQ0CFS.Text = ""
		txtAQ1CFS.Text = ""
		txtAQ0POAO.Text = ""
		txtAQ1POAO.Text = ""
		txtTimeoutCFS.Text = ""
		txtDI.Text = ""
		txtDO.Text = ""
		txtBurnOut.Text = ""
		txtAQ0.Text = ""
		txtAQ1.Text = ""
		
		For j = 0 To UBound(cboInputCode)
			cboInputCode(j).Text = ""
		Next 
		
		cboCodeOut0.Text = ""
		cboCodeOut1.Text = ""
		cboMode.Text = ""
		txtID.Text = ""
		txtSSID.Text = ""
		cboChannel.Text = ""
		txtPassword.Text = ""
		cboPower.Text = ""
		cboProtocolWiFi.Text = ""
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
		
		frmMainMDI.Status4.Text = sPassMsg
		frmMainMDI.Status4.Image = frmMainMDI.Image16.Images.Item(3)
	End Sub
	
	''' <summary>
	''' Steps the station up within 1 to 255 and wraps from 255 back to 1.
	''' </summary>
	Private Sub cmdUp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUp.Click
		If Val(txtDec.Text) = 255 Then
			txtDec.Text = CStr(1)
		Else
			txtDec.Text = CStr(Val(txtDec.Text) + 1)
		End If
	End Sub
	
	''' <summary>
	''' Steps the station down, wrapping from 1 to 255.
	''' </summary>
	Private Sub cmdDown_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDown.Click
		If Val(txtDec.Text) = 1 Then
			txtDec.Text = CStr(255)
		Else
			txtDec.Text = CStr(Val(txtDec.Text) - 1)
		End If
	End Sub
	
	''' <summary>
	''' On leaving the box, empty or zero becomes 1 and anything above 255 becomes 255.
	''' </summary>
	Private Sub txtDec_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDec.Leave
		If Val(txtDec.Text) = 0 Then
			txtDec.Text = CStr(1)
		ElseIf Val(txtDec.Text) > 255 Then 
			txtDec.Text = CStr(255)
		End If
	End Sub

	Private Sub txtDec_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtDec.KeyPress
		' Lets through only Backspace (code 8) and the digits 0 to 9 (codes 48 to 57). Setting
		' KeyChar to Chr(0) discards any other key.
		If Not (Asc(eventArgs.KeyChar) = 8 OrElse Asc(eventArgs.KeyChar) >= 48 AndAlso Asc(eventArgs.KeyChar) <= 57) Then
			eventArgs.KeyChar = Chr(0)
		End If
	End Sub
	
	''' <summary>
	''' Passing the text through Val normalises it: "007" becomes "7" and empty becomes "0". It is
	''' then capped at 65535, the largest value one 16-bit register holds.
	''' </summary>
	Private Sub txtTimeout_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTimeout.Leave
		txtTimeout.Text = CStr(Val(txtTimeout.Text))
		If Val(txtTimeout.Text) > 65535 Then
			txtTimeout.Text = CStr(65535)
		End If
	End Sub
	
	Private Sub txtTimeout_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtTimeout.KeyPress
		If Not (Asc(eventArgs.KeyChar) = 8 OrElse Asc(eventArgs.KeyChar) >= 48 AndAlso Asc(eventArgs.KeyChar) <= 57) Then
			eventArgs.KeyChar = Chr(0)
		End If
	End Sub
	
	''' <summary>
	''' Delete never reaches KeyPress, so KeyDown saves the text and KeyUp restores it. Together
	''' with the KeyPress handler, this allows only list selection. The same saved text and flag are
	''' shared by the baud, parity, stop-bit and protocol combos.
	''' </summary>
	Private Sub cboBaudRate_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboBaudRate.KeyDown
		If eventArgs.KeyCode = System.Windows.Forms.Keys.Delete Then
			m_sPreCboText = cboBaudRate.Text
			m_flgPressDel = True
		Else
			m_flgPressDel = False
		End If
	End Sub
	
	''' <summary>
	''' Restores the text captured when Delete was pressed, undoing the deletion.
	''' </summary>
	Private Sub cboBaudRate_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboBaudRate.KeyUp
		If m_flgPressDel Then
			cboBaudRate.Text = m_sPreCboText
		End If
	End Sub
	
	''' <summary>
	''' Discards every typed character, so the text changes only through the list.
	''' </summary>
	Private Sub cboBaudRate_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboBaudRate.KeyPress
		eventArgs.KeyChar = Chr(0)
	End Sub
	
	Private Sub cboParity_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboParity.KeyDown
		If eventArgs.KeyCode = System.Windows.Forms.Keys.Delete Then
			m_sPreCboText = cboParity.Text
			m_flgPressDel = True
		Else
			m_flgPressDel = False
		End If
	End Sub
	
	Private Sub cboParity_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboParity.KeyUp
		If m_flgPressDel Then
			cboParity.Text = m_sPreCboText
		End If
	End Sub
	
	Private Sub cboParity_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboParity.KeyPress
		eventArgs.KeyChar = Chr(0)
	End Sub
	
	Private Sub cboStopBits_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboStopBits.KeyDown
		If eventArgs.KeyCode = System.Windows.Forms.Keys.Delete Then
			m_sPreCboText = cboStopBits.Text
			m_flgPressDel = True
		Else
			m_flgPressDel = False
		End If
	End Sub
	
	Private Sub cboStopBits_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboStopBits.KeyUp
		If m_flgPressDel Then
			cboStopBits.Text = m_sPreCboText
		End If
	End Sub
	
	Private Sub cboStopBits_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboStopBits.KeyPress
		eventArgs.KeyChar = Chr(0)
	End Sub
	
	Private Sub cboProtocol_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboProtocol.KeyDown
		If eventArgs.KeyCode = System.Windows.Forms.Keys.Delete Then
			m_sPreCboText = cboProtocol.Text
			m_flgPressDel = True
		Else
			m_flgPressDel = False
		End If
	End Sub
	
	Private Sub cboProtocol_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboProtocol.KeyUp
		If m_flgPressDel Then
			cboProtocol.Text = m_sPreCboText
		End If
	End Sub
	
	Private Sub cboProtocol_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboProtocol.KeyPress
		eventArgs.KeyChar = Chr(0)
	End Sub
	
	''' <summary>
	''' Typing is discarded here as in the other selection-only combos.
	''' </summary>
	Private Sub cboCode0_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboCode0.KeyPress
		eventArgs.KeyChar = Chr(0)
	End Sub
	
	Private Sub cboCode1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboCode1.KeyPress
		eventArgs.KeyChar = Chr(0)
	End Sub
	
	Private Sub cboCode2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboCode2.KeyPress
		eventArgs.KeyChar = Chr(0)
	End Sub
	
	Private Sub cboCode3_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboCode3.KeyPress
		eventArgs.KeyChar = Chr(0)
	End Sub
	
	Private Sub cboCodeOut0_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboCodeOut0.KeyPress
		eventArgs.KeyChar = Chr(0)
	End Sub
	
	Private Sub cboCodeOut1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboCodeOut1.KeyPress
		eventArgs.KeyChar = Chr(0)
	End Sub
	
	''' <summary>
	''' Timer-driven poll. It reloads the form if requested, handles each error state, does the full
	''' read once per "Polling" session and updates the Ethernet disconnect count. Finally it
	''' resizes its own interval to fit how long the tick took.
	''' </summary>
	Private Sub TimerSearch_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TimerSearch.Tick
		Dim lTimeMS, lTimeMS1, MySpan As Long
		If g_sGartatiaKey = "GartatiaKey" Then Exit Sub
	
		' Ticks are 100 ns units, so dividing by 10000 gives milliseconds.
		lTimeMS1 = Now.Ticks \ 10000

		If g_flgReloadFrom Then
			frm1213_Load(eventSender, eventArgs)
			g_flgReloadFrom = False
			If g_strErrMessage <> "OK" Then
				ClearDIDOForTimeout("Disconnected")
				Exit Sub
			End If
		End If
		
		' A disconnected COM port stops the timer; nothing below runs again until it is
		' re-enabled.
		If g_strErrMessage = "COM" & CStr(g_iCOMPort) & " " & g_strIsDisconnected Then
			TimerSearch.Enabled = False
			Exit Sub
		End If
		
		If g_flgQueryDIDO Then DisplayDIDO() '20171110
		' DisplayDIDO may have disabled the timer, so that is checked before polling goes on.
		If TimerSearch.Enabled = False Then Exit Sub
		
		' This error value is consumed in one tick: it is reset to "OK" and the tick ends, so the
		' next tick polls normally.
		If g_strErrMessage = g_str0921 Then
			g_strErrMessage = "OK"
			Exit Sub
		End If
		
		If g_strErrMessage = "COM" & CStr(g_iCOMPort) & " " & g_strIsDisconnected Then
			Exit Sub
		ElseIf g_strErrMessage = "OK" Then 
			' The status text marks whether the full read has already been done. The reads run
			' only on the first good tick after a start or a ClearDIDOForTimeout.
			If frmMainMDI.Status4.Text <> "Polling" Then
				ReadModuleCommParameters(g_SelectedNode.Text)
				If g_flgUpdate = False Then ReadVersion(txtVer)
				ReadPODO(False)
				ReadCFS(False)
				ReadAIType(False)
				ReadAQType(False)
				ReadWiFi(False)
				ReadMisc(False)
			End If
			frmMainMDI.Status4.Text = "Polling"
		Else
			'2013/07/29
			If g_strErrMessage = "Mismatched module" Then
				ClearDIDOForTimeout(g_strErrMessage)
			Else
				ClearDIDOForTimeout("Disconnected")
			End If
		End If
		' The count feeds the limit check in ClearDIDOForTimeout. Because that check runs earlier
		' in this tick, a failure is counted only on the following tick.
		If g_isEthernetConnected Then
			If g_strErrMessage = "OK" Then
				g_iDisconnectedCount = 0
			Else
				g_iDisconnectedCount = g_iDisconnectedCount + 1
			End If
		End If

		' From here on, a failing statement is skipped, so a bad interval calculation leaves the
		' old interval in place.
		On Error Resume Next '20151021
		lTimeMS = Now.Ticks \ 10000
		
		' For example, a tick that took 400 ms gives a span of 450. With an interval of 200, the
		' gap of 250 exceeds 50, so the interval becomes 550. Later 400 ms ticks leave it at 550.
		MySpan = lTimeMS - lTimeMS1 + 50
		
		If Math.Abs(TimerSearch.Interval - MySpan) > 50 Then
			TimerSearch.Interval = CInt(MySpan + 100)
		End If
	End Sub
End Class
