' Drives the digital outputs and communication fail-safe settings of an analog I/O module form,
' talking to the module over SerialPort1 through Modbus helper functions. Clicking an output
' button writes one coil, flips that button's Tag between "0" and "1", and rebuilds the hex word
' shown in txtDO from all the Tags. Fail-safe buttons only flip their Tags, and cmdUpdateCFS_Click
' later packs them into one coil write followed by three register writes. The command handlers
' share TimerSearch: they pass it to CommandButtonPreHandle first, then re-enable it or hand it to
' a Setting helper when done. Each serial helper's outcome is read back through g_strErrMessage.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Partial Public Class AnalogIoForm
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Toggles output Index: a button whose Tag is "0" is switched on with coil value "FF", and Tag
	''' "1" is switched off with "00". The coil address is 16 + Index, so output 2 writes coil 18.
	''' The image, Tag and grid change only after the write reports "OK" with a non-empty reply.
	''' </summary>
	Private Sub cmdDO_Click(ByVal Index As Integer)
		
		Dim sHexBitMap As String
		Dim iCount As Integer
		Dim sDO As String
		
		Dim sHexBit As String
		Dim sHexDO As String
		
		Dim sCmd As String
		Dim sTemp As String
		Dim i As Integer
		Dim j As Integer
		Dim strOutput As String
		
		If g_sGartatiaKey = "GartatiaKey" Then
			Exit Sub
		End If
		
		If Not CommandButtonPreHandle(TimerSearch) Then Exit Sub
		
		sCmd = ""
		strOutput = ""
		If cmdDO(Index).Tag = "0" Then
			strOutput = "FF"
		ElseIf cmdDO(Index).Tag = "1" Then 
			strOutput = "00"
		End If
		
		If g_flgUpdate Then
			' While g_flgUpdate is set, the write goes to station 0.
			g_iStation = 0
		End If
		
		sHexDO = "" & strOutput & "00"
		' On Error Resume Next stays in force for the rest of this procedure; here Err is checked
		' only after the buffer discards, and a failure there is treated as a lost COM port.
		On Error Resume Next
		SerialPort1.DiscardInBuffer()
		SerialPort1.DiscardOutBuffer()
		If Err.Number > 0 Then
			g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
			ComIsDisconnected()
			Exit Sub
		End If
		' Station 0 always takes the RTU frame even when g_sProtocol is ASCII; any other protocol
		' value leaves sCmd empty, which the reply check below treats as a failure.
		If g_sProtocol = "RTU" OrElse g_iStation = 0 Then
			sCmd = Modbus05H_RTU(g_iStation, 16 + Index, strOutput)
		ElseIf g_sProtocol = "ASCII" Then 
			sCmd = Modbus05H_ASCII(g_iStation, 16 + Index, strOutput)
		End If
		
		If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
			ComIsDisconnected()
			Exit Sub
		End If
		
		' After a good reply it waits a baud-rate-dependent time from Delay before updating the
		' UI; a bad or empty reply clears the DI/DO display and reports through SettingForTimeout.
		If g_strErrMessage = "OK" AndAlso sCmd <> "" Then
			Threading.Thread.Sleep(Delay(g_iBaudRate))
		Else
			ClearDIDOForTimeout("Disconnected")
			Call SettingForTimeout(g_strErrMessage, MsgBoxStyle.Exclamation, TimerSearch, False)
			Exit Sub
		End If
		
		If cmdDO(Index).Tag = "0" Then
			cmdDO(Index).Image = frmMainMDI.Image16.Images.Item(4)
			cmdDO(Index).Tag = "1"
			' Digital output rows in GridMapping follow the _diCount digital input rows, so output
			' Index sits at row _diCount + Index.
			GridMapping.Rows(_diCount + Index).Cells(2).Value = 1
			GridMapping.Text = 11
		ElseIf cmdDO(Index).Tag = "1" Then 
			cmdDO(Index).Image = frmMainMDI.Image16.Images.Item(5)
			cmdDO(Index).Tag = "0"
			GridMapping.Rows(_diCount + Index).Cells(2).Value = 0
			GridMapping.Text = 0
		End If
		
		sHexBitMap = ""
		sDO = ""
		sTemp = ""
		' Rebuilds txtDO from every button's Tag, highest output first, with four Tags per hex
		' digit; iCount starts at zero as a fresh local.
		Select Case _doCount
			Case Is <= 8
				' Seven outputs are padded to eight by setting the field _doCount to 8 and button
				' 7's Tag to 0, so the loop fills whole nibbles; the new _doCount persists after
				' the click.
				If _doCount = 7 Then
					_doCount = 8
					cmdDO(7).Tag = 0
				End If
				' Example with four outputs and outputs 0 and 2 on: Tags are read 3, 2, 1, 0,
				' giving "0101", which is converted when iCount reaches 4 and then padded to two
				' digits below.
				For i = _doCount - 1 To 0 Step -1
					iCount = iCount + 1
					sHexBitMap = sHexBitMap & cmdDO(i).Tag
					If iCount = 4 Then
						sHexBit = BinToHex(sHexBitMap)
						sDO = sDO & sHexBit
						sHexBitMap = ""
						iCount = 0
					End If
				Next 
				If Len(sDO) = 1 Then
					sDO = "0" & sDO
				End If
			' For more than eight outputs iCount is never reset. The nibble finished at count 4
			' goes to sTemp with a leading zero, and those finished at counts 8 and 12 are
			' appended to sDO. With 12 outputs, outputs 11–8 fill sTemp, outputs 7–4 and 3–0 fill
			' sDO, and the result has four hex digits.
			Case Else
				For j = _doCount - 1 To 0 Step -1
					iCount = iCount + 1
					sHexBitMap = sHexBitMap & cmdDO(j).Tag
					If iCount = 4 Then
						sHexBit = BinToHex(sHexBitMap)
						sTemp = "0" & sHexBit
						sHexBitMap = ""
					Else
						Select Case iCount
							Case 8, 12
								sHexBit = BinToHex(sHexBitMap)
								sDO = sDO & sHexBit
								sHexBitMap = ""
						End Select
					End If
				Next 
				sDO = sTemp & sDO
		End Select
		txtDO.Text = "0x" & sDO
		Cursor = System.Windows.Forms.Cursors.Default
		g_iSignalFrom = 1
		g_flgCmdPressing = False
		
		' Polling resumes here only on the successful path.
		TimerSearch.Enabled = True
		
	End Sub
	
	''' <summary>
	''' The four output buttons share cmdDO_Click, passing their position as Index.
	''' </summary>
	Private Sub cmdDO0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDO0.Click
		Call cmdDO_Click(0)
	End Sub
	
	Private Sub cmdDO1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDO1.Click
		Call cmdDO_Click(1)
	End Sub
	
	Private Sub cmdDO2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDO2.Click
		Call cmdDO_Click(2)
	End Sub
	
	Private Sub cmdDO3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDO3.Click
		Call cmdDO_Click(3)
	End Sub
	
	''' <summary>
	''' Only flips the fail-safe button's Tag and image; nothing is sent until cmdUpdateCFS_Click.
	''' The click is ignored while the tree is processing or after a failed serial call, and is
	''' refused with a message when g_flgUpdate is not set.
	''' </summary>
	Private Sub cmdCommFailSafe_Click(ByVal Index As Integer)
		
		If g_isTreeProcessing Then Exit Sub
		If Not g_flgUpdate Then
			MsgBox(LoadLangString("9031") & Space(6), MsgBoxStyle.Information, "ATC")
			Exit Sub
		End If
		If g_strErrMessage <> "OK" Then Exit Sub
		
		If cmdCommFailSafe(Index).Tag = "0" Then
			cmdCommFailSafe(Index).Image = frmMainMDI.Image16.Images.Item(4)
			cmdCommFailSafe(Index).Tag = "1"
		ElseIf cmdCommFailSafe(Index).Tag = "1" Then 
			cmdCommFailSafe(Index).Image = frmMainMDI.Image16.Images.Item(5)
			cmdCommFailSafe(Index).Tag = "0"
		End If
		
	End Sub
	
	Private Sub cmdCommFailSafe0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCommFailSafe0.Click
		Call cmdCommFailSafe_Click(0)
	End Sub
	
	Private Sub cmdCommFailSafe1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCommFailSafe1.Click
		Call cmdCommFailSafe_Click(1)
	End Sub
	
	Private Sub cmdCommFailSafe2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCommFailSafe2.Click
		Call cmdCommFailSafe_Click(2)
	End Sub
	
	Private Sub cmdCommFailSafe3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCommFailSafe3.Click
		Call cmdCommFailSafe_Click(3)
	End Sub
	
	''' <summary>
	''' Allows backspace (8), the digits 0–9 (48–57) and the current decimal separator; any other
	''' key is replaced by Chr(0).
	''' </summary>
	Private Sub txtTimeoutCFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTimeoutCFS.KeyPress
		If Asc(e.KeyChar) = Asc(g_sDecimalSeparator) Then Exit Sub
		If Asc(e.KeyChar) = 8 Or (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
		Else
			e.KeyChar = Chr(0)
		End If
	End Sub
	
	Private Sub txtTimeoutCFS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTimeoutCFS.Leave
		' Normalizes the text on leaving: numeric text is reformatted through CDbl, and anything
		' else becomes Val of the text, so "" becomes "0" and "12x" becomes "12".
		sender.Text = If(IsNumeric(sender.Text), CStr(CDbl(sender.Text)), CStr(Val(sender.Text)))
	End Sub
	
	''' <summary>
	''' The analog value boxes accept only backspace and digits, so no sign or separator can be
	''' typed.
	''' </summary>
	Private Sub txtAQ0CFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ0CFS.KeyPress
		If Asc(e.KeyChar) = 8 Or (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
		Else
			e.KeyChar = Chr(0)
		End If
	End Sub
	
	''' <summary>
	''' Val turns empty text into 0 and drops trailing non-digits.
	''' </summary>
	Private Sub txtAQ0CFS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ0CFS.Leave
		sender.Text = Val(sender.Text)
	End Sub
	
	Private Sub txtAQ1CFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ1CFS.KeyPress
		If Asc(e.KeyChar) = 8 Or (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
		Else
			e.KeyChar = Chr(0)
		End If
	End Sub
	Private Sub txtAQ1CFS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ1CFS.Leave
		sender.Text = Val(sender.Text)
	End Sub

	Private Sub txtAQ0POAO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ0POAO.KeyPress
		If Asc(e.KeyChar) = 8 Or (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
		Else
			e.KeyChar = Chr(0)
		End If
	End Sub

	Private Sub txtAQ0POAO_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ0POAO.Leave
		sender.Text = Val(sender.Text)
	End Sub

	Private Sub txtAQ1POAO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ1POAO.KeyPress
		If Asc(e.KeyChar) = 8 Or (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
		Else
			e.KeyChar = Chr(0)
		End If
	End Sub

	Private Sub txtAQ1POAO_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ1POAO.Leave
		sender.Text = Val(sender.Text)
	End Sub

	''' <summary>
	''' Rereads the fail-safe settings via ReadCFS(True). SettingParams runs whether or not the read
	''' succeeded, and the confirmation message appears only on success.
	''' </summary>
	Private Sub cmdRestoreCFS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestoreCFS.Click
		Dim bFlag As Boolean

		If g_sGartatiaKey = "GartatiaKey" Then
			Exit Sub
		End If

		If Not CommandButtonPreHandle(TimerSearch) Then Exit Sub
		On Error Resume Next 
		SerialPort1.DiscardInBuffer()
		SerialPort1.DiscardOutBuffer()
		If Err.Number > 0 Then
			g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
			ComIsDisconnected()
			Exit Sub
		End If


		bFlag = ReadCFS(True)
		Call SettingParams(TimerSearch)
		If Not bFlag Then Exit Sub
		MsgBox(LoadLangString("0512") & Space(10), MsgBoxStyle.Information, "ATC")
	End Sub

	''' <summary>
	''' Writes the fail-safe settings to station 0 in four steps, each checked against the echoed
	''' reply: the coil bitmap at coil 48, the two analog fail-safe values at registers 48 and 49,
	''' and the timeout at register 64. A mismatch calls ErrHandle and stops, and earlier writes are
	''' not undone.
	''' </summary>
	Private Sub cmdUpdateCFS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdateCFS.Click

		Dim sSV As String
		Dim sCommandCode As String
		Dim sBitMap As String
		Dim i As Integer
		Dim sHex() As String
		Dim iChgIndex As Integer
		Dim sITemp As String
		Dim iValue As Integer
		Dim sValue As String
		Dim iPos As Integer

		If g_sGartatiaKey = "GartatiaKey" Then
			Exit Sub
		End If

		If Not CommandButtonPreHandle(TimerSearch) Then Exit Sub

		If Trim(txtTimeoutCFS.Text) = "" Then
			txtTimeoutCFS.Focus()
			MsgBox(LoadLangString("9032") & Space(6), MsgBoxStyle.Exclamation, "ATC")
			Cursor = System.Windows.Forms.Cursors.Default
			TimerSearch.Enabled = True
			Exit Sub
		ElseIf Not IsNumeric(txtTimeoutCFS.Text) Then 
			txtTimeoutCFS.Focus()
			MsgBox(LoadLangString("9033") & Space(6), MsgBoxStyle.Exclamation, "ATC")
			Cursor = System.Windows.Forms.Cursors.Default
			TimerSearch.Enabled = True
			Exit Sub
		ElseIf CSng(txtTimeoutCFS.Text) < 0 OrElse CSng(txtTimeoutCFS.Text) > 6553.5 Then 
			txtTimeoutCFS.Focus()
			MsgBox(LoadLangString("9034") & " 0 ~ 6553" & g_sDecimalSeparator & "5" & Space(6), MsgBoxStyle.Exclamation, "ATC")
			Cursor = System.Windows.Forms.Cursors.Default
			TimerSearch.Enabled = True
			Exit Sub
		End If

		sBitMap = "" : sSV = ""
		ReDim sHex(2)

		On Error Resume Next 
		SerialPort1.DiscardInBuffer()
		SerialPort1.DiscardOutBuffer()
		If Err.Number > 0 Then
			g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
			ComIsDisconnected()
			Exit Sub
		End If

		iChgIndex = 0

		' Each Tag is prepended, so output 0 becomes the rightmost bit. Every fourth output closes
		' a hex digit into sHex(1) and then sHex(2), and a trailing partial group closes at the
		' last output.
		For i = 0 To _doCount - 1
			If cmdCommFailSafe(i).Tag = "0" Then
				sSV = "0" & sSV
			ElseIf cmdCommFailSafe(i).Tag = "1" Then 
				sSV = "1" & sSV
			End If
			If (i + 1) Mod 4 = 0 Then
				iChgIndex = iChgIndex + 1
				sHex(iChgIndex) = BinToHex(sSV)
				sSV = ""
			ElseIf i = _doCount - 1 Then 
				iChgIndex = iChgIndex + 1
				sHex(iChgIndex) = BinToHex(sSV)
			End If
		Next i

		' With only one digit, sHex(2) is set to "0" so the bitmap is two digits; four outputs
		' give "0" followed by their single digit.
		If iChgIndex Mod 2 = 1 Then sHex(iChgIndex + 1) = "0"

		sBitMap = "" & sHex(2) & sHex(1)
		sCommandCode = Modbus0FH_RTU(0, 48, _doCount, sBitMap)
		Threading.Thread.Sleep(10)
		' The expected reply is the start address and the count as two four-digit hex fields; with
		' four outputs it is "0030" followed by "0004".
		sITemp = VB.Right("000" & Hex(48), 4) & VB.Right("000" & Hex(_doCount), 4)
		' A lost port during these writes removes the module's node through RemoveModuleNodes,
		' rather than going through ComIsDisconnected.
		If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
			RemoveModuleNodes(g_SelectedNode)
			Exit Sub
		End If
		If sCommandCode <> sITemp Then
			Call ErrHandle()
			Exit Sub
		End If

		txtAQ0CFS.Text = Val(txtAQ0CFS.Text)
		txtAQ1CFS.Text = Val(txtAQ1CFS.Text)
		' Values above 1000 are cut to 1000 before sending; there is no lower clamp.
		If Val(txtAQ0CFS.Text) > 1000 Then txtAQ0CFS.Text = "1000"
		If Val(txtAQ1CFS.Text) > 1000 Then txtAQ1CFS.Text = "1000"

		iValue = CInt(txtAQ0CFS.Text)
		sValue = CStr(iValue)
		' The echo of a single-register write is compared as four hex digits, e.g. 500 gives
		' "01F4".
		sITemp = VB.Right("000" & Hex(sValue), 4)
		sCommandCode = Modbus06H_RTU(0, 48, sValue, False)
		Threading.Thread.Sleep(10)
		If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
			RemoveModuleNodes(g_SelectedNode)
			Exit Sub
		End If
		If sCommandCode <> sITemp Then
			Call ErrHandle()
			Exit Sub
		End If

		iValue = CInt(txtAQ1CFS.Text)
		sValue = CStr(iValue)
		sITemp = VB.Right("000" & Hex(sValue), 4)
		sCommandCode = Modbus06H_RTU(0, 49, sValue, False)
		Threading.Thread.Sleep(10)
		If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
			RemoveModuleNodes(g_SelectedNode)
			Exit Sub
		End If
		If sCommandCode <> sITemp Then
			Call ErrHandle()
			Exit Sub
		End If

		' The timeout goes out in tenths: 2.5 becomes 25, with expected echo "0019".
		iValue = CInt(CSng(txtTimeoutCFS.Text) * 10)
		sValue = CStr(iValue)
		sITemp = VB.Right("000" & Hex(sValue), 4)
		sCommandCode = Modbus06H_RTU(0, 64, sValue, False)

		If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
			RemoveModuleNodes(g_SelectedNode)
			Exit Sub
		End If
		If sCommandCode <> sITemp Then
			Call ErrHandle()
			Exit Sub
		End If
		' The echoed hex is turned back into tenths for display: "0019" becomes 25, which shows as
		' 2, the separator, then 5. "0005" comes back as 0.5.
		sCommandCode = CStr(CInt("&H" & sCommandCode))
		iPos = CInt(sCommandCode)
		iPos = iPos \ 10
		txtTimeoutCFS.Text = CStr(iPos) & g_sDecimalSeparator & VB.Right(sCommandCode, 1)

		Call SettingForUpdateOK(g_strUpdateSuccess & Space(6), MsgBoxStyle.Information, TimerSearch, True)
	End Sub

	''' <summary>
	''' Opens the force dialog for analog output 0 at address &amp;H10 with range 0–1000, seeded
	''' from txtAQ0, and refuses when the last serial call failed. ShowDialog is modal, so
	''' TimerSearch is re-enabled only after the dialog closes.
	''' </summary>
	Private Sub cmdAQ0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnalogOutputButton0.Click
		Cursor = System.Windows.Forms.Cursors.WaitCursor
		If g_strErrMessage <> "OK" Then
			System.Threading.Thread.Sleep(100)
			MsgBox(LoadLangString("9035") & Space(6), MsgBoxStyle.Exclamation, "ATC")
			Cursor = System.Windows.Forms.Cursors.Default
			Exit Sub
		End If
		
		frmForceAOMDI.f_strForm = "1010"
		frmForceAOMDI.f_sTag = "AQ0"
		frmForceAOMDI.f_iIndex = 0
		frmForceAOMDI.f_iValue = CInt(Val(txtAQ0.Text))
		frmForceAOMDI.f_iMinValue = 0
		frmForceAOMDI.f_iMaxValue = 1000
		frmForceAOMDI.f_iAddr = &H10
		frmForceAOMDI.f_iStation = g_iStation
		frmForceAOMDI.f_sProtocol = g_sProtocol
		
		frmForceAOMDI.ShowDialog()
		
		Cursor = System.Windows.Forms.Cursors.Default
		
		TimerSearch.Enabled = True
		
	End Sub
	
	''' <summary>
	''' Same as cmdAQ0_Click but for output 1, using address &amp;H11 and txtAQ1.
	''' </summary>
	Private Sub cmdAQ1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnalogOutputButton1.Click
		
		Cursor = System.Windows.Forms.Cursors.WaitCursor
		If g_strErrMessage <> "OK" Then
			System.Threading.Thread.Sleep(100)
			MsgBox(LoadLangString("9035") & Space(6), MsgBoxStyle.Exclamation, "ATC")
			Cursor = System.Windows.Forms.Cursors.Default
			Exit Sub
		End If
		
		frmForceAOMDI.f_strForm = "1010"
		frmForceAOMDI.f_sTag = "AQ1"
		frmForceAOMDI.f_iIndex = 1
		frmForceAOMDI.f_iValue = CInt(Val(txtAQ1.Text))
		frmForceAOMDI.f_iMinValue = 0
		frmForceAOMDI.f_iMaxValue = 1000
		frmForceAOMDI.f_iAddr = &H11
		frmForceAOMDI.f_iStation = g_iStation
		frmForceAOMDI.f_sProtocol = g_sProtocol
		
		frmForceAOMDI.ShowDialog()
		
		Cursor = System.Windows.Forms.Cursors.Default
		
		TimerSearch.Enabled = True
		
	End Sub
	
	''' <summary>
	''' Reads one register at address 212 and joins its first two and next two characters with a
	''' dot, e.g. "0102" gives "01.02". The result is stored in the current module's sVer.
	''' </summary>
	Private Sub ReadVersion(ByRef txtPass As TextBox)
		Dim sTemp As String
		'*********变數宣告區
		Dim sBit1, sBit2 As String
		sBit1 = "" : sBit2 = ""
		'讀取模組版本

		If g_sProtocol = "RTU" Then
			sTemp = Modbus03H_RTU(g_iStation, 212, 1, False)
		Else
			sTemp = Modbus03H_ASCII(g_iStation, 212, 1, False)
		End If
		If g_strErrMessage = "OK" AndAlso sTemp <> "" Then
			sBit1 = Mid(sTemp, 1, 2)
			sBit2 = Mid(sTemp, 3, 2)
			g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer = sBit1 & "." & sBit2
		ElseIf g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
			ComIsDisconnected()
		End If
		' The box shows the stored sVer even when the read failed, so an earlier value stays
		' visible.
		txtPass.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer
	End Sub
	
End Class
