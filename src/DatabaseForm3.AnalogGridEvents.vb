' Handles mouse events on the analog I/O grid, whose layout depends on m_iAnalogOption: 1 shows
' analog inputs (AI) and 2 shows analog outputs (AQ). Both handlers turn a clicked or hovered
' column into a channel suffix with the same arithmetic. They take the address prefix from column
' 0, or from column 9 for the right half of an output row. A double-click copies m_sSNum, the tag
' name and the address into frmTagInformation and shows it modally, while mouse moves and leaves
' write or clear the status bar text.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Owc11 'Microsoft Office 11.0 Web Components
Imports System.Management

Partial Public Class DatabaseForm3
	Inherits System.Windows.Forms.Form
	
#Region "Update DB for each sample number"
	
	'check if record is updated
	
	'display I/O name at cell_doubleclick
	
	'for display new caption
	
#End Region
	
	'check for which option to display
	
#Region "Routine for Tag Information "
	
	'display the current tag information
	Private Sub GridAnalogDisplay_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridAnalogDisplay.CellDoubleClick
		
		Dim l_iColumnIndex As Integer
		Dim l_iRowIndex As Integer
		Dim l_iTagNo As Integer
		Dim l_sTagName As String
		
		' Header cells have index -1 and carry no tag or address.
		If e.RowIndex < 0 Or e.ColumnIndex < 0 Then
			Exit Sub
		End If
		
		' Column 0 holds the address prefix, not a channel.
		If e.ColumnIndex = 0 Then
			Exit Sub
		End If
		
		' In output mode column 9 is the second address prefix column, so it is not a channel
		' either.
		If m_iAnalogOption = 2 And e.ColumnIndex = 9 Then
			Exit Sub
		End If
		
		'ColumnIndex
		l_iColumnIndex = e.ColumnIndex
		l_iRowIndex = e.RowIndex
		
		'sn and special analog
		frmTagInformation.f_strNum = m_sSNum
		
		If m_iAnalogOption = 1 Then
			'analog input
			l_sTagName = "AI"
			'set the tag number
			If l_iColumnIndex < 8 Then
				' Only odd columns 1, 3, 5 and 7 are channels; the even columns between them exit
				' without opening the dialog.
				If (l_iColumnIndex - 1) Mod 2 = 0 Then
					' When the combo shows m_sTag the cell holds the stored tag name and is used
					' as it is; otherwise a default name is built from the cell position.
					If cboDisplayAIO.Text = m_sTag Then
						frmTagInformation.f_strTag = sender.Item(l_iColumnIndex, l_iRowIndex).Value
					Else
						'Without record in database
						l_iTagNo = CInt((l_iRowIndex) * 8 + ((l_iColumnIndex + 1) / 2) - 1)
						' Each row holds eight channels: row 2, column 3 gives 2*8 + (3+1)/2 - 1 =
						' 17, so AI17, with address suffix 1.
						frmTagInformation.f_strTag = l_sTagName & l_iTagNo
					End If
					
					'set the tag address
					frmTagInformation.txtAddress.Text = sender.Item(0, l_iRowIndex).Value & "." & ((l_iColumnIndex + 1) / 2 - 1)
				Else
					Exit Sub
				End If
			ElseIf l_iColumnIndex > 8 And l_iColumnIndex Mod 2 = 0 Then
				If cboDisplayAIO.Text = m_sTag Then
					frmTagInformation.f_strTag = sender.Item(l_iColumnIndex, l_iRowIndex).Value
				Else
					' After column 8, even columns are channels. Column 10 in row 1 gives
					' AI12 and suffix 4.
					l_iTagNo = CInt((l_iRowIndex) * 8 + ((l_iColumnIndex) / 2) - 1)
					frmTagInformation.f_strTag = l_sTagName & l_iTagNo
				End If
				
				'set the tag address
				frmTagInformation.txtAddress.Text = sender.Item(0, l_iRowIndex).Value & "." & ((l_iColumnIndex) / 2 - 1)
			Else
				' Column 8 and the odd columns past it are not channels.
				Exit Sub
			End If
			
		ElseIf m_iAnalogOption = 2 Then
			'set the tag name
			l_sTagName = "AQ"
			' Columns 1, 3, 5 and 7 give suffixes 0 to 3 after the column-0 prefix. Columns 10,
			' 12, 14 and 16 give tag numbers row*8+4 to row*8+7, but suffixes 0 to 3 after the
			' column-9 prefix.
			Select Case l_iColumnIndex - 1
				Case 0, 2, 4, 6
					If cboDisplayAIO.Text = m_sTag Then
						frmTagInformation.f_strTag = sender.Item(l_iColumnIndex, l_iRowIndex).Value
					Else
						'Without Record in database
						l_iTagNo = CInt((l_iRowIndex) * 8 + ((l_iColumnIndex + 1) / 2) - 1)
						frmTagInformation.f_strTag = l_sTagName & l_iTagNo
					End If
					frmTagInformation.txtAddress.Text = sender.Item(0, l_iRowIndex).Value & "." & ((l_iColumnIndex - 1) / 2)
				Case 9, 11, 13, 15
					If cboDisplayAIO.Text = m_sTag Then
						frmTagInformation.f_strTag = sender.Item(l_iColumnIndex, l_iRowIndex).Value
					Else
						'Without Record in database
						l_iTagNo = CInt((l_iRowIndex) * 8 + ((l_iColumnIndex) / 2) - 1)
						frmTagInformation.f_strTag = l_sTagName & l_iTagNo
					End If
					' Row 0, column 12 gives tag AQ5 and suffix (12-10)/2 = 1 after the column-9
					' value.
					frmTagInformation.txtAddress.Text = sender.Item(9, l_iRowIndex).Value & "." & ((l_iColumnIndex - 10) / 2)
				Case Else
					Exit Sub
			End Select
		End If
		
		' The dialog is modal, so the flag test below runs only after it closes and sees any
		' update made while it was open.
		frmTagInformation.ShowDialog()
		
		'update the status
		If f_flgIOUpdate = True Then
			' Asks for the analog grid to be refreshed once the tag edit has been saved.
			f_flgAnalogRefresh = True
		End If
		
	End Sub
	
	'display cursor leave
	Private Sub GridAnalogDisplay_CellMouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridAnalogDisplay.CellMouseLeave
		
		' Only leaving row 7 for inputs or row 3 for outputs clears the status bar; moving between
		' other cells overwrites the text in CellMouseMove instead.
		If (m_iAnalogOption = 1 And e.RowIndex = 7) Or (m_iAnalogOption = 2 And e.RowIndex = 3) Then
			StatusMessage.Text = ""
			Status2.Text = ""
		End If
		
	End Sub
	
	'display the I/O name
	Private Sub GridAnalogDisplay_CellMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles GridAnalogDisplay.CellMouseMove
		
		'The analog input and analog output
		'Column & Row Header e.ColumnIndex=-1
		'Analog input
		
		'encounter some prob in reading the cell value on mouse over
		Dim l_iColumnIndex As Integer
		Dim l_iRowIndex As Integer
		
		l_iColumnIndex = e.ColumnIndex
		l_iRowIndex = e.RowIndex
		' The column header row has no address, so the status bar is blanked.
		If l_iRowIndex = -1 Then
			StatusMessage.Text = ""
			Status2.Text = ""
			Exit Sub
		End If
		
		' Uses the same column rules as the double-click handler, so the hovered address matches
		' the one the dialog receives.
		If m_iAnalogOption = 1 Then
			'analog input
			If l_iColumnIndex < 8 Then
				If (l_iColumnIndex - 1) Mod 2 = 0 Then
					StatusMessage.Text = LoadLangString("0232") & " : " & sender.Item(0, l_iRowIndex).Value & "." & ((l_iColumnIndex + 1) / 2 - 1)
					Status2.Text = LoadLangString("0233")
					
				Else
					StatusMessage.Text = ""
					Status2.Text = ""
				End If
			ElseIf l_iColumnIndex > 8 And l_iColumnIndex Mod 2 = 0 Then
				StatusMessage.Text = LoadLangString("0232") & " : " & sender.Item(0, l_iRowIndex).Value & "." & ((l_iColumnIndex) / 2 - 1)
				Status2.Text = LoadLangString("0233")
			Else
				StatusMessage.Text = ""
				Status2.Text = ""
			End If
			
		ElseIf m_iAnalogOption = 2 Then
			'Analog Output
			Select Case l_iRowIndex
				' Rows 0 to 3 repeat the same column rules; on any other row the status text is
				' left unchanged.
				Case 0
					Select Case l_iColumnIndex - 1
						Case 0, 2, 4, 6
							StatusMessage.Text = LoadLangString("0232") & " : " & sender.Item(0, l_iRowIndex).Value & "." & ((l_iColumnIndex - 1) / 2)
							Status2.Text = LoadLangString("0233")
						Case 9, 11, 13, 15
							StatusMessage.Text = LoadLangString("0232") & " : " & sender.Item(9, l_iRowIndex).Value & "." & ((l_iColumnIndex - 10) / 2)
							Status2.Text = LoadLangString("0233")
						Case Else
							StatusMessage.Text = ""
							Status2.Text = ""
					End Select
					
				Case 1
					Select Case l_iColumnIndex - 1
						Case 0, 2, 4, 6
							StatusMessage.Text = LoadLangString("0232") & " : " & sender.Item(0, l_iRowIndex).Value & "." & ((l_iColumnIndex - 1) / 2)
							Status2.Text = LoadLangString("0233")
						Case 9, 11, 13, 15
							StatusMessage.Text = LoadLangString("0232") & " : " & sender.Item(9, l_iRowIndex).Value & "." & ((l_iColumnIndex - 10) / 2)
							Status2.Text = LoadLangString("0233")
						Case Else
							StatusMessage.Text = ""
							Status2.Text = ""
					End Select
					
				Case 2
					Select Case l_iColumnIndex - 1
						Case 0, 2, 4, 6
							StatusMessage.Text = LoadLangString("0232") & " : " & sender.Item(0, l_iRowIndex).Value & "." & ((l_iColumnIndex - 1) / 2)
							Status2.Text = LoadLangString("0233")
						Case 9, 11, 13, 15
							' Row 2, column 14 shows the column-9 prefix with suffix (14-10)/2 =
							' 2; column 9 itself falls to Case Else and clears the text.
							StatusMessage.Text = LoadLangString("0232") & " : " & sender.Item(9, l_iRowIndex).Value & "." & ((l_iColumnIndex - 10) / 2)
							Status2.Text = LoadLangString("0233")
						Case Else
							StatusMessage.Text = ""
							Status2.Text = ""
					End Select
					
				Case 3
					Select Case l_iColumnIndex - 1
						Case 0, 2, 4, 6
							StatusMessage.Text = LoadLangString("0232") & " : " & sender.Item(0, l_iRowIndex).Value & "." & ((l_iColumnIndex - 1) / 2)
							Status2.Text = LoadLangString("0233")
						Case 9, 11, 13, 15
							StatusMessage.Text = LoadLangString("0232") & " : " & sender.Item(9, l_iRowIndex).Value & "." & ((l_iColumnIndex - 10) / 2)
							Status2.Text = LoadLangString("0233")
						Case Else
							StatusMessage.Text = ""
							Status2.Text = ""
					End Select
			End Select
		End If
		
	End Sub
#End Region
End Class
