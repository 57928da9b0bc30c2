' Validates, writes and reads back the settings of one of six motor channels on a Modbus device.
' UpdateChannel first checks the channel's text boxes and table grid. It then writes, in order,
' the control mode, single/repeat flag, time value, frequency (channels 3 and 5 only) and the
' table block, stopping at the first failed step. ReadChannel reads the same registers in the same
' order and fills the controls. Both choose RTU or ASCII framing from g_sProtocol and judge each
' request by the shared g_strErrMessage; a disconnected port removes the module nodes of
' g_SelectedNode and ends the call.
Option Strict Off
Option Explicit On

Partial Public Class frmMotorSettings
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Writes channel iIndex (1 to 6) from its controls. Any failed check or write returns at once,
	''' and registers written before that point keep their new values, so a device can end up partly
	''' updated.
	''' </summary>
	Private Sub UpdateChannel(ByVal iIndex As Integer)
		Dim Grid As DataGridView
		Dim intRegAddress, Value As Integer
		' These start as the channel-1 controls; the Select Case blocks below swap in the controls
		' of the requested channel before each write uses them.
		Dim optButtonMode As RadioButton = optButtonMode1
		Dim optTableMode As RadioButton = optTableMode1
		Dim optSingle As RadioButton = optSingle1
		Dim optRepeat As RadioButton = optRepeat1
		Dim strData, strRegValue, strCommand, strReply, strDataList As String
		Dim txtButtonMode As TextBox = txtButtonMode1
		Dim txtFrequency As TextBox = txtFrequency3
		Dim i, j As Integer
		Grid = Grid1
		Dim strResponse As String = ""
		Dim strBuffer As String = ""
		'--- Check input range
		On Error GoTo InputOverflow

		' The rules differ by channel. Channels 1 and 2 accept a time of 1 to 65535 and grid
		' values of 0 to 65535. Channels 3 to 6 accept a time of 20 to 80, grid column 2 as 0 or
		' 20 to 80, and grid column 3 as 0 or 100 to 65535. Channels 3 and 5 also need a frequency
		' of 1 to 200.
		Select Case iIndex
			Case 1
				' Val reads only the leading number, so text such as "abc" gives 0 and fails the
				' lower bound of 1.
				If Val(txtButtonMode1.Text) < 1 Or Val(txtButtonMode1.Text) > 65535 Then
					Call txtButtonMode1.Focus()
					txtButtonMode1.SelectionStart = 0
					txtButtonMode1.SelectionLength = Len(txtButtonMode1.Text)
					' The range shown in the message is the same one tested above; after the
					' message the sub returns without writing anything.
					MsgBox(LoadLangString("9034") & " 1 ~ 65535" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
					Exit Sub
				End If
				With Grid1
					For i = 0 To .RowCount - 1
						' Writing the Val result back into the cell normalises the grid, so
						' "12abc" becomes 12. The table write further down reads these cleaned
						' cells.
						.Rows(i).Cells(2).Value = Val(.Rows(i).Cells(2).Value)
						' Storing into the Integer rounds to even, so 2.5 becomes 2 and 3.5
						' becomes 4. A number too large for Integer jumps to InputOverflow.
						Value = .Rows(i).Cells(2).Value
						If Value < 0 Or Value > 65535 Then
							' Scrolls the grid down until the rejected row i is on screen,
							' stopping at once if it is already displayed.
							For j = 0 To .RowCount - 1
								If .Rows(i).Displayed Then Exit For
								j += 1
								.FirstDisplayedScrollingRowIndex = j
							Next
							ClearSelectedRow(Grid1, i)
							MsgBox(LoadLangString("9034") & " 0 ~ 65535" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
							Exit Sub
						End If
						.Rows(i).Cells(3).Value = Val(.Rows(i).Cells(3).Value)
						Value = .Rows(i).Cells(3).Value
						If Value < 0 Or Value > 65535 Then
							For j = 0 To .RowCount - 1
								If .Rows(i).Displayed Then Exit For
								j += 1
								.FirstDisplayedScrollingRowIndex = j
							Next
							ClearSelectedRow(Grid1, i)
							MsgBox(LoadLangString("9034") & " 0 ~ 65535" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
							Exit Sub
						End If
					Next i
					' Selects which pair of radio buttons decides the control-mode value written
					' below.
					optButtonMode = optButtonMode1 : optTableMode = optTableMode1
				End With
			Case 2
				If Val(txtButtonMode2.Text) < 1 Or Val(txtButtonMode2.Text) > 65535 Then
					Call txtButtonMode2.Focus()
					txtButtonMode2.SelectionStart = 0
					txtButtonMode2.SelectionLength = Len(txtButtonMode2.Text)
					MsgBox(LoadLangString("9034") & " 1 ~ 65535" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
					Exit Sub
				End If
				With Grid2
					For i = 0 To .RowCount - 1
						.Rows(i).Cells(2).Value = Val(.Rows(i).Cells(2).Value)
						Value = .Rows(i).Cells(2).Value
						If Value < 0 Or Value > 65535 Then
							For j = 0 To .RowCount - 1
								If .Rows(i).Displayed Then Exit For
								j += 1
								.FirstDisplayedScrollingRowIndex = j
							Next
							ClearSelectedRow(Grid2, i)
							MsgBox(LoadLangString("9034") & " 0 ~ 65535" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
							Exit Sub
						End If
						.Rows(i).Cells(3).Value = Val(.Rows(i).Cells(3).Value)
						Value = .Rows(i).Cells(3).Value
						If Value < 0 Or Value > 65535 Then
							For j = 0 To .RowCount - 1
								If .Rows(i).Displayed Then Exit For
								j += 1
								.FirstDisplayedScrollingRowIndex = j
							Next
							ClearSelectedRow(Grid2, i)
							MsgBox(LoadLangString("9034") & " 0 ~ 65535" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
							Exit Sub
						End If
					Next i
					optButtonMode = optButtonMode2 : optTableMode = optTableMode2
				End With
			Case 3
				' The time limits for channels 3 to 6 are 20 to 80, narrower than the 1 to 65535
				' allowed on channels 1 and 2.
				If Val(txtButtonMode3.Text) < 20 Or Val(txtButtonMode3.Text) > 80 Then
					Call txtButtonMode3.Focus()
					txtButtonMode3.SelectionStart = 0
					txtButtonMode3.SelectionLength = Len(txtButtonMode3.Text)
					MsgBox(LoadLangString("9034") & " 20 ~ 80" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
					Exit Sub
				End If
				' Only channels 3 and 5 have a frequency box, matching the two frequency registers
				' written later.
				If Val(txtFrequency3.Text) < 1 Or Val(txtFrequency3.Text) > 200 Then
					Call txtFrequency3.Focus()
					txtFrequency3.SelectionStart = 0
					txtFrequency3.SelectionLength = Len(txtFrequency3.Text)
					MsgBox(LoadLangString("9034") & " 1 ~ 200" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
					Exit Sub
				End If
				With Grid3
					For i = 0 To .RowCount - 1
						.Rows(i).Cells(2).Value = Val(.Rows(i).Cells(2).Value)
						Value = .Rows(i).Cells(2).Value
						' Zero is exempt from the range. For example, 0 and 50 pass, while 15 and
						' 90 fail.
						If Value <> 0 And (Value < 20 Or Value > 80) Then
							For j = 0 To .RowCount - 1
								If .Rows(i).Displayed Then Exit For
								j += 1
								.FirstDisplayedScrollingRowIndex = j
							Next
							ClearSelectedRow(Grid3, i)
							' The message is built as two language strings around "0", followed by
							' the allowed range.
							MsgBox(LoadLangString("9067") & "0" & LoadLangString("9068") & "20 ~ 80" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
							Exit Sub
						End If
						.Rows(i).Cells(3).Value = Val(.Rows(i).Cells(3).Value)
						Value = .Rows(i).Cells(3).Value
						' Column 3 on these channels is either 0 or at least 100. For example, 99
						' fails and 100 passes.
						If Value <> 0 And (Value < 100 Or Value > 65535) Then
							For j = 0 To .RowCount - 1
								If .Rows(i).Displayed Then Exit For
								j += 1
								.FirstDisplayedScrollingRowIndex = j
							Next
							ClearSelectedRow(Grid3, i)
							MsgBox(LoadLangString("9067") & "0" & LoadLangString("9068") & "100 ~ 65535" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
							Exit Sub
						End If
					Next i
					optButtonMode = optButtonMode3 : optTableMode = optTableMode3
				End With
			Case 4
				If Val(txtButtonMode4.Text) < 20 Or Val(txtButtonMode4.Text) > 80 Then
					Call txtButtonMode4.Focus()
					txtButtonMode4.SelectionStart = 0
					txtButtonMode4.SelectionLength = Len(txtButtonMode4.Text)
					MsgBox(LoadLangString("9034") & " 20 ~ 80" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
					Exit Sub
				End If
				With Grid4
					For i = 0 To .RowCount - 1
						.Rows(i).Cells(2).Value = Val(.Rows(i).Cells(2).Value)
						Value = .Rows(i).Cells(2).Value
						If Value <> 0 And (Value < 20 Or Value > 80) Then
							For j = 0 To .RowCount - 1
								If .Rows(i).Displayed Then Exit For
								j += 1
								.FirstDisplayedScrollingRowIndex = j
							Next
							ClearSelectedRow(Grid4, i)
							MsgBox(LoadLangString("9067") & "0" & LoadLangString("9068") & "20 ~ 80" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
							Exit Sub
						End If
						.Rows(i).Cells(3).Value = Val(.Rows(i).Cells(3).Value)
						Value = .Rows(i).Cells(3).Value
						If Value <> 0 And (Value < 100 Or Value > 65535) Then
							For j = 0 To .RowCount - 1
								If .Rows(i).Displayed Then Exit For
								j += 1
								.FirstDisplayedScrollingRowIndex = j
							Next
							ClearSelectedRow(Grid4, i)
							MsgBox(LoadLangString("9067") & "0" & LoadLangString("9068") & "100 ~ 65535" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
							Exit Sub
						End If
					Next i
					optButtonMode = optButtonMode4 : optTableMode = optTableMode4
				End With
			Case 5
				If Val(txtButtonMode5.Text) < 20 Or Val(txtButtonMode5.Text) > 80 Then
					Call txtButtonMode5.Focus()
					txtButtonMode5.SelectionStart = 0
					txtButtonMode5.SelectionLength = Len(txtButtonMode5.Text)
					MsgBox(LoadLangString("9034") & " 20 ~ 80" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
					Exit Sub
				End If
				If Val(txtFrequency5.Text) < 1 Or Val(txtFrequency5.Text) > 200 Then
					Call txtFrequency5.Focus()
					txtFrequency5.SelectionStart = 0
					txtFrequency5.SelectionLength = Len(txtFrequency5.Text)
					MsgBox(LoadLangString("9034") & " 1 ~ 200" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
					Exit Sub
				End If
				With Grid5
					For i = 0 To .RowCount - 1
						.Rows(i).Cells(2).Value = Val(.Rows(i).Cells(2).Value)
						Value = .Rows(i).Cells(2).Value
						If Value <> 0 And (Value < 20 Or Value > 80) Then
							For j = 0 To .RowCount - 1
								If .Rows(i).Displayed Then Exit For
								j += 1
								.FirstDisplayedScrollingRowIndex = j
							Next
							ClearSelectedRow(Grid5, i)
							MsgBox(LoadLangString("9067") & "0" & LoadLangString("9068") & "20 ~ 80" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
							Exit Sub
						End If
						.Rows(i).Cells(3).Value = Val(.Rows(i).Cells(3).Value)
						Value = .Rows(i).Cells(3).Value
						If Value <> 0 And (Value < 100 Or Value > 65535) Then
							For j = 0 To .RowCount - 1
								If .Rows(i).Displayed Then Exit For
								j += 1
								.FirstDisplayedScrollingRowIndex = j
							Next
							ClearSelectedRow(Grid5, i)
							MsgBox(LoadLangString("9067") & "0" & LoadLangString("9068") & "100 ~ 65535" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
							Exit Sub
						End If
					Next i
					optButtonMode = optButtonMode5 : optTableMode = optTableMode5
				End With
			Case 6
				If Val(txtButtonMode6.Text) < 20 Or Val(txtButtonMode6.Text) > 80 Then
					Call txtButtonMode6.Focus()
					txtButtonMode6.SelectionStart = 0
					txtButtonMode6.SelectionLength = Len(txtButtonMode6.Text)
					MsgBox(LoadLangString("9034") & " 20 ~ 80" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
					Exit Sub
				End If
				With Grid6
					For i = 0 To .RowCount - 1
						.Rows(i).Cells(2).Value = Val(.Rows(i).Cells(2).Value)
						Value = .Rows(i).Cells(2).Value
						If Value <> 0 And (Value < 20 Or Value > 80) Then
							For j = 0 To .RowCount - 1
								If .Rows(i).Displayed Then Exit For
								j += 1
								.FirstDisplayedScrollingRowIndex = j
							Next
							ClearSelectedRow(Grid6, i)
							MsgBox(LoadLangString("9067") & "0" & LoadLangString("9068") & "20 ~ 80" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
							Exit Sub
						End If
						.Rows(i).Cells(3).Value = Val(.Rows(i).Cells(3).Value)
						Value = .Rows(i).Cells(3).Value
						If Value <> 0 And (Value < 100 Or Value > 65535) Then
							For j = 0 To .RowCount - 1
								If .Rows(i).Displayed Then Exit For
								j += 1
								.FirstDisplayedScrollingRowIndex = j
							Next
							ClearSelectedRow(Grid6, i)
							MsgBox(LoadLangString("9067") & "0" & LoadLangString("9068") & "100 ~ 65535" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
							Exit Sub
						End If
					Next i
					optButtonMode = optButtonMode6 : optTableMode = optTableMode6
				End With
		End Select
		' From here on, a runtime error skips only the failing statement, so the variable it would
		' have set keeps its previous value.
		On Error Resume Next
		'--- Update Control Mode
		intRegAddress = iIndex
		' The control mode is sent as four hex digits: "0000" for button mode and "0001" for table
		' mode.
		If optButtonMode.Checked = True Then
			strBuffer = "0000"
		ElseIf optTableMode.Checked = True Then
			strBuffer = "0001"
		End If

		' Any protocol value other than "RTU" sends the request in ASCII framing.
		Select Case (g_sProtocol)
			Case "RTU"
				strResponse = Modbus06H_RTU(g_iStation, intRegAddress, strBuffer, False)
			Case Else
				strResponse = Modbus06H_ASCII(g_iStation, intRegAddress, strBuffer, False)
		End Select

		' The disconnect check is an exact match on the text "COM", the port number, a space and
		' g_strIsDisconnected. On a match, nothing further is written.
		If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
			Call RemoveModuleNodes(g_SelectedNode)
			Exit Sub
		End If
		' A write counts as good only when g_strErrMessage is "OK" and the response equals the
		' four hex digits that were sent.
		If g_strErrMessage = "OK" And strResponse = strBuffer Then
		Else
			MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
			Exit Sub
		End If

		Select Case iIndex
			' The single/repeat registers are 15 to 20, that is 14 plus the channel number.
			Case 1 : intRegAddress = 15 : optSingle = optSingle1 : optRepeat = optRepeat1
			Case 2 : intRegAddress = 16 : optSingle = optSingle2 : optRepeat = optRepeat2
			Case 3 : intRegAddress = 17 : optSingle = optSingle3 : optRepeat = optRepeat3
			Case 4 : intRegAddress = 18 : optSingle = optSingle4 : optRepeat = optRepeat4
			Case 5 : intRegAddress = 19 : optSingle = optSingle5 : optRepeat = optRepeat5
			Case 6 : intRegAddress = 20 : optSingle = optSingle6 : optRepeat = optRepeat6
		End Select
		'--- Update Single/Repeat
		If optSingle.Checked = True Then
			strBuffer = "0000"
		ElseIf optRepeat.Checked = True Then
			strBuffer = "0001"
		End If

		Select Case (g_sProtocol)
			Case "RTU"
				strResponse = Modbus06H_RTU(g_iStation, intRegAddress, strBuffer, False)
			Case Else
				strResponse = Modbus06H_ASCII(g_iStation, intRegAddress, strBuffer, False)
		End Select

		If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
			Call RemoveModuleNodes(g_SelectedNode)
			Exit Sub
		End If
		If g_strErrMessage = "OK" And strResponse = strBuffer Then
		Else
			MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
			Exit Sub
		End If

		'--- Update Freq/Time
		Select Case iIndex
			' The time registers are 7 to 12, that is 6 plus the channel number.
			Case 1 : intRegAddress = 7 : txtButtonMode = txtButtonMode1
			Case 2 : intRegAddress = 8 : txtButtonMode = txtButtonMode2
			Case 3 : intRegAddress = 9 : txtButtonMode = txtButtonMode3
			Case 4 : intRegAddress = 10 : txtButtonMode = txtButtonMode4
			Case 5 : intRegAddress = 11 : txtButtonMode = txtButtonMode5
			Case 6 : intRegAddress = 12 : txtButtonMode = txtButtonMode6
		End Select

		' This builds the expected reply as the value in hex, padded to four digits. For example,
		' "50" becomes "32", then "00032", then "0032"; "65535" becomes "FFFF".
		strBuffer = Microsoft.VisualBasic.Right("000" & Hex(txtButtonMode.Text), 4)

		Select Case (g_sProtocol)
			Case "RTU"
				' This call passes the decimal text as typed, while the check below compares the
				' reply with the hex form held in strBuffer.
				strResponse = Modbus06H_RTU(0, intRegAddress, txtButtonMode.Text, False)
			Case Else
				strResponse = Modbus06H_ASCII(0, intRegAddress, txtButtonMode.Text, False)
		End Select

		If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
			Call RemoveModuleNodes(g_SelectedNode)
			Exit Sub
		End If
		If g_strErrMessage = "OK" And strResponse = strBuffer Then
		Else
			MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
			Exit Sub
		End If

		' The frequency register is 13 for channel 3 and 14 for channel 5; every other channel
		' jumps straight to the table write.
		Select Case iIndex
			Case 3
				intRegAddress = 13
				txtFrequency = txtFrequency3
			Case 5
				intRegAddress = 14
				txtFrequency = txtFrequency5
			Case Else
				GoTo SkipFrequency
		End Select

		' The frequency reply is checked the same way: for example, 200 becomes "00C8".
		strBuffer = Microsoft.VisualBasic.Right("000" & Hex(txtFrequency.Text), 4)

		Select Case (g_sProtocol)
			Case "RTU"
				strResponse = Modbus06H_RTU(0, intRegAddress, txtFrequency.Text, False)
			Case Else
				strResponse = Modbus06H_ASCII(0, intRegAddress, txtFrequency.Text, False)
		End Select

		If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
			Call RemoveModuleNodes(g_SelectedNode)
			Exit Sub
		End If
		If g_strErrMessage = "OK" And strResponse = strBuffer Then
		Else
			MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
			Exit Sub
		End If

SkipFrequency:
		' The working strings are reset so that nothing carries over from the earlier writes into
		' the table data list.
		strData = ""
		strRegValue = ""
		strCommand = ""
		strReply = ""
		strDataList = ""
		'--- Update Table Mode Data List
		Select Case iIndex
			' Each table block spans 96 registers (three writes of 32), and the bases sit 96
			' apart. Channel 3 uses 305 to 400, channel 4 uses 401 to 496, and so on up to channel
			' 2 at 785 to 880.
			Case 1 : intRegAddress = 689 : Grid = Grid1
			Case 2 : intRegAddress = 785 : Grid = Grid2
			Case 3 : intRegAddress = 305 : Grid = Grid3
			Case 4 : intRegAddress = 401 : Grid = Grid4
			Case 5 : intRegAddress = 497 : Grid = Grid5
			Case 6 : intRegAddress = 593 : Grid = Grid6
		End Select
		With Grid
			' Each grid row adds 12 hex characters to strDataList: a mode code, then column 2,
			' then column 3, four characters each.
			For i = 0 To .RowCount - 1
				strData = .Rows(i).Cells(1).Value
				' Each of the four mode texts maps to codes 0 to 3. Text that matches none of them
				' reuses the strRegValue left from the previous step.
				If strData = "0 : Forward Driver" Then
					strRegValue = "0000"
				ElseIf strData = "1 : Reverse Driver" Then
					strRegValue = "0001"
				ElseIf strData = "2 : Forward Speed Driver" Then
					strRegValue = "0002"
				ElseIf strData = "3 : Reverse Speed Driver" Then
					strRegValue = "0003"
				End If
				strDataList = strDataList & strRegValue

				' The cell is read as Integer and written as four hex digits. For example, 300
				' becomes "12C", then "012C".
				strData = CInt(.Rows(i).Cells(2).Value)
				strRegValue = Microsoft.VisualBasic.Right("000" & Hex(strData), 4)
				strDataList = strDataList & strRegValue
				strData = CInt(.Rows(i).Cells(3).Value)
				strRegValue = Microsoft.VisualBasic.Right("000" & Hex(strData), 4)
				strDataList = strDataList & strRegValue
			Next i
		End With

		' The list is sent as three slices of 128 characters, each 32 registers long. That covers
		' 384 characters, which is 32 rows. With fewer rows, the later slices are shorter.
		For j = 0 To 2
			strData = Mid(strDataList, j * 128 + 1, 128)
			Select Case (g_sProtocol)
				Case "RTU"
					strResponse = Modbus10H_RTU(g_iStation, intRegAddress, 32, strData)
				Case "ASCII"
					strResponse = Modbus10H_ASCII(g_iStation, intRegAddress, 32, strData)
			End Select
			If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
				Call RemoveModuleNodes(g_SelectedNode)
				Exit Sub
			End If
			' Unlike the single-register writes, these block writes are judged by g_strErrMessage
			' alone, with no comparison of the reply.
			If g_strErrMessage <> "OK" Then
				MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
				Exit Sub
			End If
			' Each block write starts 32 registers after the previous one, so for channel 1 the
			' writes go to 689, 721 and 753.
			intRegAddress = intRegAddress + 32
		Next j

		' This success message is reached only after every write above has passed its check.
		MsgBox(g_strUpdateSuccess & Space(6), MsgBoxStyle.Information, "DRADETO")
		Exit Sub

InputOverflow:
		' A grid value that does not fit in an Integer is marked out of range, so the range
		' check that follows rejects the row.
		Value = -1
		Resume Next
	End Sub

	''' <summary>
	''' The reverse of UpdateChannel: reads control mode (register = channel), single/repeat (14 +
	''' channel), time value (6 + channel), frequency (13 or 14, channels 3 and 5) and the 96
	''' register table block of channel iIndex into its controls. flgAlarm shows a failed read.
	''' </summary>
	Private Sub ReadChannel(ByVal iIndex As Integer, ByVal flgAlarm As Boolean)
		' The locals default to channel-1 controls and are replaced by the Select Case below.
		' txtFrequency stays Nothing except on channels 3 and 5, the only channels whose list has
		' a fourth entry that uses it.
		Dim Grid As DataGridView = Grid1
		Dim optButtonMode As RadioButton = optButtonMode1
		Dim optTableMode As RadioButton = optTableMode1
		Dim optSingle As RadioButton = optSingle1
		Dim optRepeat As RadioButton = optRepeat1
		Dim txtButtonMode As TextBox = txtButtonMode1
		Dim txtFrequency As TextBox = Nothing
		Dim intRegAddress, i, j As Integer
		Dim strResponse As String = ""
		Dim strDataList As String = ""
		Dim arrRegAddress() As Integer

		Select Case iIndex
			Case 1 : Grid = Grid1 : optButtonMode = optButtonMode1 : optTableMode = optTableMode1 : optSingle = optSingle1 : optRepeat = optRepeat1 : txtButtonMode = txtButtonMode1 : intRegAddress = 689
			Case 2 : Grid = Grid2 : optButtonMode = optButtonMode2 : optTableMode = optTableMode2 : optSingle = optSingle2 : optRepeat = optRepeat2 : txtButtonMode = txtButtonMode2 : intRegAddress = 785
			Case 3 : Grid = Grid3 : optButtonMode = optButtonMode3 : optTableMode = optTableMode3 : optSingle = optSingle3 : optRepeat = optRepeat3 : txtButtonMode = txtButtonMode3 : intRegAddress = 305 : txtFrequency = txtFrequency3
			Case 4 : Grid = Grid4 : optButtonMode = optButtonMode4 : optTableMode = optTableMode4 : optSingle = optSingle4 : optRepeat = optRepeat4 : txtButtonMode = txtButtonMode4 : intRegAddress = 401
			Case 5 : Grid = Grid5 : optButtonMode = optButtonMode5 : optTableMode = optTableMode5 : optSingle = optSingle5 : optRepeat = optRepeat5 : txtButtonMode = txtButtonMode5 : intRegAddress = 497 : txtFrequency = txtFrequency5
			Case 6 : Grid = Grid6 : optButtonMode = optButtonMode6 : optTableMode = optTableMode6 : optSingle = optSingle6 : optRepeat = optRepeat6 : txtButtonMode = txtButtonMode6 : intRegAddress = 593
		End Select

		' Control mode, single/repeat, time value and (channels 3 and 5) frequency, one register
		' each, in the order UpdateChannel writes them.
		If iIndex = 3 Then
			' For channel 3 the list is {3, 17, 9, 13}: control mode, single/repeat, time and
			' frequency.
			arrRegAddress = New Integer() {iIndex, 14 + iIndex, 6 + iIndex, 13}
		ElseIf iIndex = 5 Then
			arrRegAddress = New Integer() {iIndex, 14 + iIndex, 6 + iIndex, 14}
		Else
			arrRegAddress = New Integer() {iIndex, 14 + iIndex, 6 + iIndex}
		End If
		For i = 0 To UBound(arrRegAddress)
			Select Case (g_sProtocol)
				Case "RTU"
					' Each request reads one register, whose value comes back as at least four hex
					' characters.
					strResponse = Modbus03H_RTU(g_iStation, arrRegAddress(i), 1, False)
				Case Else
					strResponse = Modbus03H_ASCII(g_iStation, arrRegAddress(i), 1, False)
			End Select
			If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
				Call RemoveModuleNodes(g_SelectedNode)
				Exit Sub
			End If
			' A reply shorter than four characters counts as a failure. With flgAlarm False the
			' sub returns silently, and controls filled in earlier passes keep their new values.
			If g_strErrMessage <> "OK" Or Len(strResponse) < 4 Then
				If flgAlarm = True Then MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
				Exit Sub
			End If
			' Only the first four hex characters of the reply are used.
			strResponse = Mid(strResponse, 1, 4)
			Select Case i
				Case 0
					' Any value other than "0000" or "0001" leaves both radio buttons unchecked.
					optButtonMode.Checked = (strResponse = "0000")
					optTableMode.Checked = (strResponse = "0001")
				Case 1
					optSingle.Checked = (strResponse = "0000")
					optRepeat.Checked = (strResponse = "0001")
				Case 2
					' The four hex digits go through GetHexValue, and the result is shown as text
					' in the time box.
					txtButtonMode.Text = CStr(GetHexValue(strResponse))
				Case 3
					txtFrequency.Text = CStr(GetHexValue(strResponse))
			End Select
		Next i

		' The table block: three reads of 32 registers, three registers per row (mode, column 2,
		' column 3), 12 hex characters a row.
		For j = 0 To 2
			Select Case (g_sProtocol)
				Case "RTU"
					' The three reads start at the base, the base plus 32 and the base plus 64,
					' mirroring the three block writes in UpdateChannel.
					strResponse = Modbus03H_RTU(g_iStation, intRegAddress + j * 32, 32, False)
				Case Else
					strResponse = Modbus03H_ASCII(g_iStation, intRegAddress + j * 32, 32, False)
			End Select
			If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
				Call RemoveModuleNodes(g_SelectedNode)
				Exit Sub
			End If
			' Each block must return at least 128 characters; otherwise the sub returns and the
			' grid is not touched.
			If g_strErrMessage <> "OK" Or Len(strResponse) < 128 Then
				If flgAlarm = True Then MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
				Exit Sub
			End If
			strDataList = strDataList & Mid(strResponse, 1, 128)
		Next j

		With Grid
			For i = 0 To .RowCount - 1
				' Row i starts at character i*12+1. For example, row 2 reads its mode from
				' characters 25 to 28, column 2 from 29 to 32 and column 3 from 33 to 36. A mode
				' code outside 0000 to 0003 leaves the cell unchanged.
				Select Case Mid(strDataList, i * 12 + 1, 4)
					Case "0000" : .Rows(i).Cells(1).Value = "0 : Forward Driver"
					Case "0001" : .Rows(i).Cells(1).Value = "1 : Reverse Driver"
					Case "0002" : .Rows(i).Cells(1).Value = "2 : Forward Speed Driver"
					Case "0003" : .Rows(i).Cells(1).Value = "3 : Reverse Speed Driver"
				End Select
				' Columns 2 and 3 are filled through GetHexValue, the reverse of the hex padding
				' used when the table is written.
				.Rows(i).Cells(2).Value = CStr(GetHexValue(Mid(strDataList, i * 12 + 5, 4)))
				.Rows(i).Cells(3).Value = CStr(GetHexValue(Mid(strDataList, i * 12 + 9, 4)))
			Next i
		End With
	End Sub

End Class
