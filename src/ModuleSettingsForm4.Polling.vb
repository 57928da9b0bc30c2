' Keeps the settings form in step with a connected module by polling it on TimerSearch ticks. Each
' tick may reload the form, calls DisplayDIDO when g_flgQueryDIDO is set to refresh the output
' buttons and the selected tab's values, and while the status text is not "Polling" reads the
' module's parameters before setting it. The shared string g_strErrMessage is checked between
' steps and decides whether work goes on, the form is cleared through ClearFormForTimeout, or the
' timer stops. The key handlers make the combo boxes ignore typing.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class ModuleSettingsForm4
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Delete is remembered along with the current text, so KeyUp can put the text back and Delete
	''' cannot clear the protocol.
	''' </summary>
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
	
	''' <summary>
	''' Setting KeyChar to Chr(0) discards every typed character, so the text changes only by
	''' picking from the list.
	''' </summary>
	Private Sub cboProtocol_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboProtocol.KeyPress
		eventArgs.KeyChar = Chr(0)
	End Sub
	
	Private Sub cboCodeOut0_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboCodeOut0.KeyPress
		eventArgs.KeyChar = Chr(0)
	End Sub
	
	Private Sub cboCodeOut1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboCodeOut1.KeyPress
		eventArgs.KeyChar = Chr(0)
	End Sub
	
	Private Sub TimerSearch_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TimerSearch.Tick
		Dim lTickStart As Long
		
		Dim lTickEnd As Long
		
		Dim lNewInterval As Long
		
		Dim tNow As Date
		
		' While g_sGartatiaKey holds this literal, ticks do nothing.
		If g_sGartatiaKey = "GartatiaKey" Then
			Exit Sub
		End If
		' After a reload, any result other than "OK" clears the form and ends the tick before
		' polling.
		If g_flgReloadFrom Then
			frm1026_Load(eventSender, eventArgs)
			g_flgReloadFrom = False
			If g_strErrMessage <> "OK" Then
				Call ClearFormForTimeout("Disconnected")
				Exit Sub
			End If
			
		Else
			' A disconnected port stops the timer, so later ticks no longer run until it is
			' enabled again.
			If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
				TimerSearch.Enabled = False
				Exit Sub
			End If
		End If
		
		tNow = Now
		lTickStart = CLng(tNow.Ticks / 10000)
		
		If g_flgQueryDIDO Then
			DisplayDIDO()
		End If
		' The timer may be off when DisplayDIDO returns, for example after a disconnect; the tick
		' then ends without reading parameters or changing the status.
		If Not TimerSearch.Enabled Then
			Exit Sub
		End If
		
		' This message is consumed once: it is reset to "OK" and the tick is skipped, so the next
		' tick polls normally.
		If g_strErrMessage = g_str0921 Then
			g_strErrMessage = "OK"
			Exit Sub
		End If
		
		If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
			Exit Sub
		End If
		
		If g_strErrMessage = "OK" Then
			' Parameters are read only while the status text is not "Polling"; the status is then
			' set, so later OK ticks skip these reads.
			If frmMainMDI.Status4.Text <> "Polling" Then
				' Delay(g_iBaudRate) pauses between requests, with a length that depends on the
				' baud rate.
				System.Threading.Thread.Sleep(Delay(g_iBaudRate))
				Call ReadModuleCommParameters(g_SelectedNode.Text)
				
				' The version read is skipped while g_flgUpdate is set.
				If g_flgUpdate Then
				Else
					System.Threading.Thread.Sleep(Delay(g_iBaudRate))
					Call ReadVersion(txtVer)
				End If
				
				Call ReadPOAO(False)
				Call ReadCFS(False)
				Call ReadAQType(False)
				Call ReadEnabled(False)
				Call ReadMisc(False)
			End If
			frmMainMDI.Status4.Text = "Polling"
			
		Else
			
			If g_strErrMessage = "Mismatched module" Then
				Call ClearFormForTimeout(CStr(g_strErrMessage))
			Else
				Call ClearFormForTimeout("Disconnected")
			End If
			
		End If
		
		' From here on, errors in the interval adjustment are ignored so they cannot end the tick
		' with an error.
		On Error Resume Next
		
		tNow = Now
		lTickEnd = CLng(tNow.Ticks / 10000)
		' Ticks are 100 ns units, so dividing by 10000 gives milliseconds. The interval follows
		' the measured tick time plus a margin, and changes only when it is more than 50 ms off.
		' For example, a 300 ms tick gives lNewInterval = 350; with the interval at 1000 that differs by
		' 650, so the interval becomes 450.
		lNewInterval = lTickEnd - lTickStart + 50
		If Math.Abs(Me.TimerSearch.Interval - lNewInterval) > 50 Then
			Me.TimerSearch.Interval = CInt(lNewInterval + 100)
		End If
		Exit Sub
	End Sub
	
	''' <summary>
	''' Builds a model string from the reply and compares it with g_sModuleType. The first 4
	''' characters are kept; characters 5-6 and 7-8 are each read as a hex byte and turned into one
	''' character, or dropped when 0. For example, "ABCD4100" gives "ABCD" &amp; "A" &amp; "" =
	''' "ABCDA". A reply shorter than 8 characters gives Val("&amp;H") = 0 for the missing bytes, so
	''' those suffixes are empty.
	''' </summary>
	Private Function IsModuleMatched(ByVal sRet As String) As Boolean
		Dim iChar1 As Integer
		Dim iChar2 As Integer
		Dim sModelType As String
		Dim sSuffix1 As String
		Dim sSuffix2 As String
		
		sModelType = VB.Left(sRet, 4)
		sSuffix1 = VB.Mid(sRet, 5, 2)
		sSuffix2 = VB.Mid(sRet, 7, 2)
		
		iChar1 = Val("&H" & sSuffix1)
		iChar2 = Val("&H" & sSuffix2)
		If iChar1 = 0 Then
			sSuffix1 = ""
		Else
			sSuffix1 = Chr(iChar1)
		End If
		
		If iChar2 = 0 Then
			sSuffix2 = ""
		Else
			sSuffix2 = Chr(iChar2)
		End If
		
		sModelType = sModelType & sSuffix1 & sSuffix2
		
		If g_sModuleType = sModelType Then
			IsModuleMatched = True
		Else
			IsModuleMatched = False
		End If
	End Function
	
	Private Sub DisplayDIDO()
		Dim tempstr As String
		Dim tempArray() As String
		Dim [Module] As String
		Dim i As Integer
		Dim lTime As Integer
		lTime = -1
		
		If g_sGartatiaKey = "GartatiaKey" Then
			Exit Sub
		End If
		
		' With errors resumed, Err.Number after clearing the buffers is how a failed port is
		' detected; that failure is treated as a disconnect.
		On Error Resume Next
		SerialPort1.DiscardInBuffer()
		SerialPort1.DiscardOutBuffer()
		If Err.Number > 0 Then
			g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
			Call ComIsDisconnected()
			Exit Sub
		End If
		tempstr = ""
		g_iSignalFrom = 1
		lTime = -1
		
		
		' The identity check runs only when the counter leaves 0..1. From 1 it goes to 2 and the
		' check is skipped; from 2 it is reset to 1 and the check runs, so it alternates with
		' skipped calls. A skipped call uses the m_flgPass left by the last check.
		If m_iMonitorCount > -1 And m_iMonitorCount < 2 Then
			m_iMonitorCount = m_iMonitorCount + 1
		Else
			m_iMonitorCount = 1
			If g_sProtocol = "RTU" Then
				g_sModule = Modbus03H_RTU((g_iStation), &HD2S, 2, False)
			Else
				g_sModule = Modbus03H_ASCII((g_iStation), &HD2S, 2, False)
			End If
			If g_flgStopQuerying Then
				Exit Sub
			End If
			
			If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
				Call ComIsDisconnected()
				Exit Sub
			End If
			
			' A pending button press wins over the refresh: the flag is cleared, the timer
			' re-enabled, and this pass is abandoned.
			If g_flgCmdPressing Then
				g_flgCmdPressing = False
				TimerSearch.Enabled = True
				Exit Sub
			End If
			
			' Station 0 skips the settings comparison and passes. A failed IsModuleMatched falls
			' through to ModuleNotMatch.
			If IsModuleMatched(g_sModule) Then
				If g_iStation = 0 Then
					m_flgPass = True
					GoTo PassBroadCastID
				End If
				If g_sProtocol = "RTU" Then
					tempstr = Modbus03H_RTU((g_iStation), &H12EUS, 2, False)
				ElseIf g_sProtocol = "ASCII" Then 
					tempstr = Modbus03H_ASCII((g_iStation), &H12EUS, 2, False)
				End If
				
				If g_flgStopQuerying Then
					Exit Sub
				End If
				' Characters 3-4 of the reply are mapped to n, o or e and must equal the first
				' character of g_sSettings. Characters 7-8 are mapped to 1 or 2 and must equal its
				' fifth character. Any other code stays as the two digits and so fails the
				' comparison.
				[Module] = VB.Mid(tempstr, 3, 2)
				If [Module] = "00" Then
					[Module] = "n"
				ElseIf [Module] = "01" Then 
					[Module] = "o"
				ElseIf [Module] = "02" Then 
					[Module] = "e"
				End If
				If [Module] <> VB.Mid(g_sSettings, 1, 1) Then
					GoTo ModuleNotMatch
				End If
				[Module] = VB.Mid(tempstr, 7, 2)
				If [Module] = "00" Then
					[Module] = "1"
				ElseIf [Module] = "01" Then 
					[Module] = "2"
				End If
				If [Module] <> VB.Mid(g_sSettings, 5, 1) Then
					GoTo ModuleNotMatch
				End If
				
				m_flgPass = True
				GoTo PassModuleMatch
				
			End If
			
ModuleNotMatch: 
			m_flgPass = False
			g_strErrMessage = "Disconnected" 
			Call ClearFormForTimeout(g_strErrMessage)
			Exit Sub
			
		End If
		
PassModuleMatch: 
PassBroadCastID: 
		' Also reached on calls that skipped the check; a failed earlier check keeps polling
		' stopped here.
		If Not m_flgPass Then
			Exit Sub
		End If
		ReDim tempArray(_digitalOutputCount - 1)
		' g_sLog gets characters 2-5 of the group box caption plus a step name.
		g_sLog = VB.Mid(grpARModules.Text, 2, 4) & "Display3"
		If g_sProtocol = "RTU" Then
			tempstr = Modbus01H_RTU((g_iStation), &H70, _digitalOutputCount, False)
		ElseIf g_sProtocol = "ASCII" Then 
			tempstr = Modbus01H_ASCII((g_iStation), &H70, _digitalOutputCount, False)
		End If
		If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
			Call ComIsDisconnected()
			Exit Sub
		End If
		
		If g_flgCmdPressing Then
			g_flgCmdPressing = False
			TimerSearch.Enabled = True
			Exit Sub
		End If
		
		' An empty reply is read as "00", so every output shows the "0" state.
		If tempstr = "" Then
			tempstr = "00"
		End If
		
		tempstr = HexToBin(tempstr)
		' Reversing makes output 0 take the last digit HexToBin produced, output 1 the one before
		' it, and so on.
		tempstr = Reverse(tempstr)
		For i = 0 To _digitalOutputCount - 1
			tempArray(i) = Mid(tempstr, i + 1, 1)
			If g_flgStopQuerying Then
				Exit Sub
			End If
			' "0" shows image 5 and "CW"; "1" shows image 4 and "CCW". An empty character, from a
			' reply too short for _digitalOutputCount, leaves that button as it was.
			If tempArray(i) = "0" Then
				cmdDO(i).Image = frmMainMDI.Image16.Images.Item(5)
				cmdDO(i).Tag = "0"
				cmdDO(i).Text = "CW"
			ElseIf tempArray(i) = "1" Then 
				cmdDO(i).Image = frmMainMDI.Image16.Images.Item(4)
				cmdDO(i).Tag = "1"
				cmdDO(i).Text = "CCW"
			End If
			
			' g_flgEnd ends the whole application in the middle of the refresh.
			If g_flgEnd Then
				End
			End If
			
			If g_flgCmdPressing Then
				g_flgCmdPressing = False
				TimerSearch.Enabled = True
				Exit Sub
			End If
			
		Next 
		' Only the selected tab's registers are read, and each block checks the timer again first.
		' Together with the early exits above, this keeps a disabled timer from causing more
		' serial traffic.
		If SSTabAQ.SelectedTab.Name = "TabAQ" Then
			If Not TimerSearch.Enabled Then
				Exit Sub
			End If
			g_sLog = VB.Mid(grpARModules.Text, 2, 4) & "Display5"
			If g_sProtocol = "RTU" Then
				tempstr = Modbus03H_RTU((g_iStation), &H10S, &H6S, False)
			ElseIf g_sProtocol = "ASCII" Then 
				tempstr = Modbus03H_ASCII((g_iStation), &H10S, &H6S, False)
			End If
			
			' The reply is cut into 4-digit hex fields, one per register, and each is shown as a
			' decimal number. For example, "01F4" shows 500. Fields beyond the reply's end give
			' Val("&H") = 0.
			[Module] = VB.Mid(tempstr, 1, 4)
			txtAQ0.Text = Val("&H" & [Module])
			[Module] = VB.Mid(tempstr, 5, 4)
			txtAQ1.Text = Val("&H" & [Module])
			[Module] = VB.Mid(tempstr, 9, 4)
			txtAQ2.Text = Val("&H" & [Module])
			[Module] = VB.Mid(tempstr, 13, 4)
			txtAQ3.Text = Val("&H" & [Module])
			[Module] = VB.Mid(tempstr, 17, 4)
			txtAQ4.Text = Val("&H" & [Module])
			[Module] = VB.Mid(tempstr, 21, 4)
			txtAQ5.Text = Val("&H" & [Module])
		End If
		
		If SSTabAQ.SelectedTab.Name = "TabPA" Then
			If Not TimerSearch.Enabled Then
				Exit Sub
			End If
			g_sLog = VB.Mid(grpARModules.Text, 2, 4) & "Display5 PA"
			If g_sProtocol = "RTU" Then
				tempstr = Modbus03H_RTU((g_iStation), &H580S, &H6S, False)
			ElseIf g_sProtocol = "ASCII" Then 
				tempstr = Modbus03H_ASCII((g_iStation), &H580S, &H6S, False)
			End If
			
			[Module] = VB.Mid(tempstr, 1, 4)
			txtAQ0PA.Text = Val("&H" & [Module])
			[Module] = VB.Mid(tempstr, 5, 4)
			txtAQ1PA.Text = Val("&H" & [Module])
			[Module] = VB.Mid(tempstr, 9, 4)
			txtAQ2PA.Text = Val("&H" & [Module])
			[Module] = VB.Mid(tempstr, 13, 4)
			txtAQ3PA.Text = Val("&H" & [Module])
			[Module] = VB.Mid(tempstr, 17, 4)
			txtAQ4PA.Text = Val("&H" & [Module])
			[Module] = VB.Mid(tempstr, 21, 4)
			txtAQ5PA.Text = Val("&H" & [Module])
		End If
		
		If SSTabAQ.SelectedTab.Name = "TabPF" Then
			If Not TimerSearch.Enabled Then
				Exit Sub
			End If
			g_sLog = VB.Mid(grpARModules.Text, 2, 4) & "Display5 PF"
			If g_sProtocol = "RTU" Then
				tempstr = Modbus03H_RTU((g_iStation), &H590S, &H6S, False)
			ElseIf g_sProtocol = "ASCII" Then 
				tempstr = Modbus03H_ASCII((g_iStation), &H590S, &H6S, False)
			End If
			
			[Module] = VB.Mid(tempstr, 1, 4)
			txtAQ0PF.Text = Val("&H" & [Module])
			[Module] = VB.Mid(tempstr, 5, 4)
			txtAQ1PF.Text = Val("&H" & [Module])
			[Module] = VB.Mid(tempstr, 9, 4)
			txtAQ2PF.Text = Val("&H" & [Module])
			[Module] = VB.Mid(tempstr, 13, 4)
			txtAQ3PF.Text = Val("&H" & [Module])
			[Module] = VB.Mid(tempstr, 17, 4)
			txtAQ4PF.Text = Val("&H" & [Module])
			[Module] = VB.Mid(tempstr, 21, 4)
			txtAQ5PF.Text = Val("&H" & [Module])
		End If
		
		If SSTabAQ.SelectedTab.Name = "TabPR" Then
			If Not TimerSearch.Enabled Then
				Exit Sub
			End If
			g_sLog = VB.Mid(grpARModules.Text, 2, 4) & "Display5 PR"
			If g_sProtocol = "RTU" Then
				tempstr = Modbus03H_RTU((g_iStation), &H5A0S, &H6S, False)
			ElseIf g_sProtocol = "ASCII" Then 
				tempstr = Modbus03H_ASCII((g_iStation), &H5A0S, &H6S, False)
			End If
			
			[Module] = VB.Mid(tempstr, 1, 4)
			txtAQ0PR.Text = Val("&H" & [Module])
			[Module] = VB.Mid(tempstr, 5, 4)
			txtAQ1PR.Text = Val("&H" & [Module])
			[Module] = VB.Mid(tempstr, 9, 4)
			txtAQ2PR.Text = Val("&H" & [Module])
			[Module] = VB.Mid(tempstr, 13, 4)
			txtAQ3PR.Text = Val("&H" & [Module])
			[Module] = VB.Mid(tempstr, 17, 4)
			txtAQ4PR.Text = Val("&H" & [Module])
			[Module] = VB.Mid(tempstr, 21, 4)
			txtAQ5PR.Text = Val("&H" & [Module])
		End If
		
		If SSTabAQ.SelectedTab.Name = "TabABA" Then
			If Not TimerSearch.Enabled Then
				Exit Sub
			End If
			g_sLog = VB.Mid(grpARModules.Text, 2, 4) & "Display5 ABA"
			If g_sProtocol = "RTU" Then
				' This tab reads only 3 registers, so only three boxes are filled.
				tempstr = Modbus03H_RTU((g_iStation), &H5B0S, 3, False)
			ElseIf g_sProtocol = "ASCII" Then 
				tempstr = Modbus03H_ASCII((g_iStation), &H5B0S, 3, False)
			End If
			
			[Module] = VB.Mid(tempstr, 1, 4)
			txtAQ0ABA.Text = Val("&H" & [Module])
			[Module] = VB.Mid(tempstr, 5, 4)
			txtAQ1ABA.Text = Val("&H" & [Module])
			[Module] = VB.Mid(tempstr, 9, 4)
			txtAQ2ABA.Text = Val("&H" & [Module])
		End If
		
		If SSTabAQ.SelectedTab.Name = "TabABF" Then
			If Not TimerSearch.Enabled Then
				Exit Sub
			End If
			g_sLog = VB.Mid(grpARModules.Text, 2, 4) & "Display5 ABF"
			If g_sProtocol = "RTU" Then
				tempstr = Modbus03H_RTU((g_iStation), &H5C0S, 3, False)
			ElseIf g_sProtocol = "ASCII" Then 
				tempstr = Modbus03H_ASCII((g_iStation), &H5C0S, 3, False)
			End If
			
			[Module] = VB.Mid(tempstr, 1, 4)
			txtAQ0ABF.Text = Val("&H" & [Module])
			[Module] = VB.Mid(tempstr, 5, 4)
			txtAQ1ABF.Text = Val("&H" & [Module])
			[Module] = VB.Mid(tempstr, 9, 4)
			txtAQ2ABF.Text = Val("&H" & [Module])
		End If
		
		' The grid refresh depends on m_iSelectedTabIndex, not on SSTabAQ; values other than 0 and
		' 1 read no grid.
		If m_iSelectedTabIndex = 0 Then
			Call ReadGridAQ1()
		ElseIf m_iSelectedTabIndex = 1 Then 
			Call ReadGridAQ2()
		End If
		
	End Sub
End Class
