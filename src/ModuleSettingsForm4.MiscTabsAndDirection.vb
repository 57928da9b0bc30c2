' Reads and writes two blocks of six signed offset registers over Modbus, in RTU or ASCII framing
' as g_sProtocol selects, filling the txtAQOffset and txtAQOffset_10 box arrays, and toggles three
' digital outputs from buttons. ReadMisc fetches both blocks with function 03H.
' cmdUpdateMisc_Click validates the boxes, writes both blocks with function 10H, then calls
' ReadMisc to show what the device now holds. GetReadValue and GetWriteValue convert between
' decimal text and four-hex-digit 16-bit two's complement words. Each bus call is followed by the
' same check of the shared g_strErrMessage: a COM disconnect message removes the module nodes, and
' any other non-OK result clears the form for a timeout.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class ModuleSettingsForm4
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Returns True only when both blocks were read and shown. flgAlarm decides whether a failed
	''' read pops a message box, so callers that refresh silently pass False.
	''' </summary>
	Private Function ReadMisc(ByVal flgAlarm As Boolean) As Boolean
		
		Dim strValue As String
		Dim strTemp As String
		
		Dim i As Integer, j As Integer
		Dim iChannel As Integer
		
		' When g_sGartatiaKey equals "GartatiaKey", nothing is read and the function returns its
		' default False.
		If g_sGartatiaKey = "GartatiaKey" Then
			Exit Function
		End If
		
		' An error left over from an earlier call stops the read before any bus traffic.
		If g_strErrMessage <> "OK" Then
			ReadMisc = False
			Exit Function
		End If
		
		strValue = ""
		
		Select Case g_sProtocol
			Case "RTU"
				strValue = Modbus03H_RTU(g_iStation, 1266, 6, False)
			Case "ASCII"
				strValue = Modbus03H_ASCII(g_iStation, 1266, 6, False)
		End Select
		
		' A disconnected serial port is told apart from a plain timeout by comparing against the
		' exact message built from the port number.
		If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
			RemoveModuleNodes(g_SelectedNode)
			ReadMisc = False
			Exit Function
		End If
		
		If g_strErrMessage <> "OK" Or strValue = "" Then                                           'Disconnected
			ClearFormForTimeout(g_strErrMessage)
			If (flgAlarm = True) Then
				MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
			End If
			ReadMisc = False
			Exit Function
		End If
		
		' Each register arrives as four characters, so box i takes characters i*4+1 to i*4+4; box
		' 2, for example, reads characters 9 to 12.
		For i = 0 To UBound(txtAQOffset)
			strTemp = Mid(strValue, i * 4 + 1, 4)
			txtAQOffset(i).Text = GetReadValue(strTemp)
		Next i
		
		' The second block of six registers, starting at 1274, fills the txtAQOffset_10 boxes the
		' same way.
		Select Case g_sProtocol
			Case "RTU"
				strValue = Modbus03H_RTU(g_iStation, 1274, 6, False)
			Case "ASCII"
				strValue = Modbus03H_ASCII(g_iStation, 1274, 6, False)
		End Select
		
		If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
			RemoveModuleNodes(g_SelectedNode)
			ReadMisc = False
			Exit Function
		End If
		
		If g_strErrMessage <> "OK" Or strValue = "" Then                                           'Disconnected
			ClearFormForTimeout(g_strErrMessage)
			If (flgAlarm = True) Then
				MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
			End If
			ReadMisc = False
			Exit Function
		End If
		
		For j = 0 To UBound(txtAQOffset_10)
			strTemp = Mid(strValue, j * 4 + 1, 4)
			txtAQOffset_10(j).Text = GetReadValue(strTemp)
		Next j
		
		ReadMisc = True
		
	End Function
	
	''' <summary>
	''' Values from 64536 up are treated as negatives: a raw 64536 shows as -1000 and 65535 as -1,
	''' while 1000 stays 1000. The cut-off matches the -1000 to 1000 range checked before writing.
	''' </summary>
	Private Function GetReadValue(ByVal sHex As String) As String
		
		Dim iValue As Integer
		
		iValue = GetHexValue(sHex)
		
		If iValue < 64536 Then
			GetReadValue = CStr(iValue)
		Else
			iValue = 65536 - iValue
			GetReadValue = CStr(iValue)
			GetReadValue = "-" & GetReadValue
		End If
		
	End Function
	Private Sub cmdUpdateMisc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdateMisc.Click
		
		Dim strResult As String
		Dim strWrite As String
		
		Dim i As Integer, j As Integer, k As Integer, l As Integer
		
		If CommandButtonPreHandle(Me.TimerSearch) = False Then
			Exit Sub
		End If
		
		'--- Check Data Format ---'
		For i = 0 To UBound(txtAQOffset)
			' All boxes are checked for numbers before any range check, so a bad entry is reported
			' as a format error first. Each failure focuses the box, restores the cursor and
			' re-enables TimerSearch before leaving.
			If IsNumeric(txtAQOffset(i).Text) = False Then
				txtAQOffset(i).Focus()
				MsgBox(LoadLangString("9033") & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
				Me.Cursor = System.Windows.Forms.Cursors.Default
				TimerSearch.Enabled = True
				Exit Sub
			End If
		Next i
		
		For i = 0 To UBound(txtAQOffset_10)
			If IsNumeric(txtAQOffset_10(i).Text) = False Then
				txtAQOffset_10(i).Focus()
				MsgBox(LoadLangString("9033") & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
				Me.Cursor = System.Windows.Forms.Cursors.Default
				TimerSearch.Enabled = True
				Exit Sub
			End If
		Next i
		
		For j = 0 To UBound(txtAQOffset)
			'-1000 to 1000
			If Val(txtAQOffset(j).Text) < -1000 Or Val(txtAQOffset(j).Text) > 1000 Then
				txtAQOffset(j).Focus()
				MsgBox(LoadLangString("9034") & " -1000 ~ 1000" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
				Me.Cursor = System.Windows.Forms.Cursors.Default
				TimerSearch.Enabled = True
				Exit Sub
			End If
		Next j
		
		For k = 0 To UBound(txtAQOffset_10)
			'-1000 to 1000
			If Val(txtAQOffset_10(k).Text) < -1000 Or Val(txtAQOffset_10(k).Text) > 1000 Then
				txtAQOffset_10(k).Focus()
				MsgBox(LoadLangString("9034") & " -1000 ~ 1000" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
				Me.Cursor = System.Windows.Forms.Cursors.Default
				TimerSearch.Enabled = True
				Exit Sub
			End If
		Next k
		
		strWrite = ""
		
		' From here errors do not throw. The serial buffer discards are checked through
		' Err.Number, and a failure there is treated as a disconnected COM port.
		On Error Resume Next
		
		If g_isEthernetConnected = False Then
			SerialPort1.DiscardInBuffer()
			SerialPort1.DiscardOutBuffer()
			If Err.Number > 0 Then
				g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
				ComIsDisconnected()
				Exit Sub
			End If
		End If
		
		' Each offset becomes four hex characters, so six boxes build a 24-character payload for
		' the six registers.
		For l = 0 To UBound(txtAQOffset)
			strWrite = strWrite & GetWriteValue(CInt(txtAQOffset(l).Text))
		Next l
		
		If g_sProtocol = "ASCII" Then
			' Both block writes are addressed to station 0, not g_iStation.
			strResult = Modbus10H_ASCII(0, 1266, 6, strWrite)
		Else
			strResult = Modbus10H_RTU(0, 1266, 6, strWrite)
		End If
		
		If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
			RemoveModuleNodes(g_SelectedNode)
			Exit Sub
		End If
		
		If g_strErrMessage <> "OK" Or strResult = "" Then
			ClearFormForTimeout("Disconnected")
			SettingForTimeout(g_strErrMessage, MsgBoxStyle.Exclamation, Me.TimerSearch, True)
			Exit Sub
		End If
		
		' The payload is cleared so the second block does not carry the first block's characters.
		strWrite = ""
		
		For i = 0 To UBound(txtAQOffset_10)
			strWrite = strWrite & GetWriteValue(CInt(txtAQOffset_10(i).Text))
		Next
		
		If g_sProtocol = "ASCII" Then
			strResult = Modbus10H_ASCII(0, 1274, 6, strWrite)
		Else
			strResult = Modbus10H_RTU(0, 1274, 6, strWrite)
		End If
		
		If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
			RemoveModuleNodes(g_SelectedNode)
			Exit Sub
		End If
		
		If g_strErrMessage <> "OK" Or strResult = "" Then
			ClearFormForTimeout("Disconnected")
			SettingForTimeout(g_strErrMessage, MsgBoxStyle.Exclamation, Me.TimerSearch, True)
			Exit Sub
		End If
		
		' Reading back with flgAlarm False refreshes the boxes with the device's stored values
		' without raising a second message box.
		ReadMisc(False)
		
		SettingForUpdateOK(g_strUpdateSuccess & Space(6), MsgBoxStyle.Information, Me.TimerSearch, True)
		
	End Sub
	
	''' <summary>
	''' Negative numbers become their 16-bit two's complement: -1000 turns into 64536, which is hex
	''' FC18. Padding with three zeros and then keeping four characters gives 5 the form 0005.
	''' </summary>
	Private Function GetWriteValue(ByVal iWrite As Integer) As String
		If iWrite < 0 Then
			iWrite = iWrite * -1
			iWrite = 65536 - iWrite
		End If
		GetWriteValue = VB.Right("000" & VB.Hex(iWrite), 4)
		
	End Function
	
	Private Sub SSTabAnalog_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SSTabAnalog.SelectedIndexChanged
		
		' Keeps the chosen analog tab index in m_iSelectedTabIndex for other code in the form.
		m_iSelectedTabIndex = SSTabAnalog.SelectedIndex
		
	End Sub
	
	Private Sub TabSubCFS_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabSubCFS.SelectedIndexChanged
		
		' Switching sub-tab resets that tab's title, focuses its first box and recomputes the
		' frequency label from that box.
		If TabSubCFS.SelectedTab.Name = "TabPFCFS" Then
			
			lblPFCFS_Title.Text = "AQ"
			txtAQ0PFCFS.Focus()
			ValueChanged(txtAQ0PFCFS)
			
		ElseIf TabSubCFS.SelectedTab.Name = "TabABFCFS" Then
			
			lblABFCFS_Title.Text = "AB-Phase 0"
			txtAQ0ABFCFS.Focus()
			ValueChanged(txtAQ0ABFCFS)
			
		End If
		
	End Sub
	
	Private Sub TabSubPOAO_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabSubPOAO.SelectedIndexChanged
		
		If TabSubPOAO.SelectedTab.Name = "TabPFPOAO" Then
			
			lblPFPOAO_Title.Text = "AQ"
			txtAQ0PFPOAO.Focus()
			ValueChanged(txtAQ0PFPOAO)
			
		ElseIf TabSubPOAO.SelectedTab.Name = "TabABFPOAO" Then
			
			lblABFPOAO_Title.Text = "AB-Phase 0"
			txtAQ0ABFPOAO.Focus()
			ValueChanged(txtAQ0ABFPOAO)
			
		End If
		
	End Sub
	
	''' <summary>
	''' Converts the box value into a frequency as 1000 / (value * 0.05 * 2), so 100 gives 1000 / 10
	''' = 100.00 Hz. The label to update is chosen by searching the box name for PFCFS, ABFCFS,
	''' PFPOAO or ABFPOAO, and an empty box shows 0 Hz. Does nothing until m_flgLoaded is set.
	''' </summary>
	Private Sub ValueChanged(ByRef txtPass As TextBox)
		
		Dim strAQ0 As String
		Dim strPassPulse As String
		
		Dim dblPulse As Double
		
		If m_flgLoaded = False Then
			Exit Sub
		End If
		
		If txtPass.Text = "" Then
			If InStr(txtPass.Name, "PFCFS") > 0 Then
				lblPFCFS.Text = "(0 Hz) [0.05ms/pulse]"
			ElseIf InStr(txtPass.Name, "ABFCFS") > 0 Then
				lblABFCFS.Text = "(0 Hz) [0.05ms/pulse]"
			ElseIf InStr(txtPass.Name, "PFPOAO") > 0 Then
				lblPFPOAO.Text = "(0 Hz) [0.05ms/pulse]"
			ElseIf InStr(txtPass.Name, "ABFPOAO") > 0 Then
				lblABFPOAO.Text = "(0 Hz) [0.05ms/pulse]"
			End If
		Else
			strAQ0 = txtPass.Text
			
			dblPulse = 1000 / (CDbl(strAQ0) * 0.05 * 2)
			
			strPassPulse = ""
			
			strPassPulse = Format(dblPulse, "##0.00")
			
			If InStr(txtPass.Name, "PFCFS") > 0 Then
				lblPFCFS.Text = "(" & strPassPulse & " Hz) [0.05ms/pulse]"
			ElseIf InStr(txtPass.Name, "ABFCFS") > 0 Then
				lblABFCFS.Text = "(" & strPassPulse & " Hz) [0.05ms/pulse]"
			ElseIf InStr(txtPass.Name, "PFPOAO") > 0 Then
				lblPFPOAO.Text = "(" & strPassPulse & " Hz) [0.05ms/pulse]"
			ElseIf InStr(txtPass.Name, "ABFPOAO") > 0 Then
				lblABFPOAO.Text = "(" & strPassPulse & " Hz) [0.05ms/pulse]"
			End If
		End If
	End Sub
	
	''' <summary>
	''' Shared handler for the three output buttons. Index selects coil 112, 113 or 114, and the
	''' button Tag gives the current state, so Tag 0 sends FF to switch on and Tag 1 sends 00 to
	''' switch off.
	''' </summary>
	Private Sub cmdDO_Click(ByVal Index As Integer)
		
		Dim strResult As String
		Dim strValue As String
		Dim strWrite As String
		
		If g_sGartatiaKey = "GartatiaKey" Then
			Exit Sub
		End If
		
		If CommandButtonPreHandle(Me.TimerSearch) = False Then
			Exit Sub
		End If
		
		strValue = ""
		strWrite = ""
		
		If cmdDO(Index).Tag = "0" Then
			strWrite = "FF"
		ElseIf cmdDO(Index).Tag = "1" Then
			strWrite = "00"
		End If
		
		' When g_flgUpdate is set, the command goes to station 0, and g_iStation stays 0
		' afterwards.
		If g_flgUpdate = True Then
			g_iStation = 0
		End If
		
		strResult = strWrite & "00"
		
		On Error Resume Next
		
		If g_isEthernetConnected = False Then
			SerialPort1.DiscardInBuffer()
			SerialPort1.DiscardOutBuffer()
			If Err.Number > 0 Then
				g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
				ComIsDisconnected()
				Exit Sub
			End If
		End If
		
		Select Case g_sProtocol
			Case "RTU"
				strValue = Modbus05H_RTU(g_iStation, 112 + Index, strWrite)
			Case "ASCII"
				strValue = Modbus05H_ASCII(g_iStation, 112 + Index, strWrite)
		End Select
		
		' Unlike the read and update paths, a disconnect here calls ComIsDisconnected rather than
		' removing module nodes.
		If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
			ComIsDisconnected()
			Exit Sub
		End If
		
		If g_strErrMessage = "OK" And strValue <> "" Then
			' After a good reply, the thread pauses for the baud-rate dependent time returned by
			' Delay.
			System.Threading.Thread.Sleep(Delay(g_iBaudRate))
		Else
			ClearFormForTimeout("Disconnected")
			SettingForTimeout(g_strErrMessage, MsgBoxStyle.Exclamation, Me.TimerSearch, False)
			Exit Sub
		End If
		
		' Restores the normal cursor and sets g_iSignalFrom to 1 before re-enabling TimerSearch.
		Me.Cursor = System.Windows.Forms.Cursors.Default
		g_iSignalFrom = 1
		g_flgCmdPressing = False
		
		TimerSearch.Enabled = True
		
	End Sub
	
	''' <summary>
	''' Each button forwards its fixed index to cmdDO_Click.
	''' </summary>
	Private Sub cmdDO0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDO0.Click
		cmdDO_Click(0)
	End Sub
	Private Sub cmdDO1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDO1.Click
		cmdDO_Click(1)
	End Sub
	Private Sub cmdDO2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDO2.Click
		cmdDO_Click(2)
	End Sub
End Class
