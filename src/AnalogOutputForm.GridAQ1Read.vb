' Polls six blocks of holding registers from the station g_iStation with Modbus function 03 and
' writes the decoded values into the eight rows of GridAQ1. g_sProtocol picks the RTU or ASCII
' request helper, and each reply is read as a string of hex digits, four per register. Register
' bases 0x60 through 0x90 fill columns 0, 2, 4 and 6 with plain or scaled integers. Bases 0x260
' and 0x280 fill columns 8 and 10 from pairs of registers passed to HexToBin and GetIEEE. Only
' even columns are written.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.Win32
Imports Microsoft.Office.Interop.Owc11
Partial Public Class AnalogOutputForm
	Inherits System.Windows.Forms.Form

#Region "Read Setting"

	''' <summary>
	''' Runs its reads in a fixed order and can stop after any of them, so later columns may still
	''' hold values from an earlier pass. Six reads of eight rows each write 48 cells per complete
	''' pass.
	''' </summary>
	Private Sub ReadGridAQ1()
		Dim iTmp As Integer
		Dim tmpByte3 As String
		Dim sDecodedFloat As String
		Dim tmpByte2 As String

		Dim i As Integer, j As Integer
		Dim MsgTmp$

		' When g_sGartatiaKey holds the literal text shown, nothing is read and the grid is left
		' as it is.
		If g_sGartatiaKey = "GartatiaKey" Then Exit Sub
		' Any status in g_strErrMessage other than "OK" blanks every even-indexed column,
		' including 0, 2, 4, 6, 8 and 10. It then returns without polling, so odd columns keep
		' their contents.
		If g_strErrMessage <> "OK" Then
			With GridAQ1
				For i = 0 To .RowCount - 1
					For j = 0 To .ColumnCount - 1
						If j Mod 2 = 0 Then
							.Rows(i).Cells(j).Value = ""
						End If
					Next j
				Next i
			End With
			Exit Sub
		End If

		MsgTmp = ""

		' The same TimerSearch check comes before every later request, so turning the timer off
		' cancels the rest of the pass between reads.
		If TimerSearch.Enabled = False Then Exit Sub

		' Builds g_sLog from characters 2 to 5 of the grpARModules caption plus "Grid2". This
		' shared global is set before any request is sent.
		g_sLog = Mid(grpARModules.Text, 2, 4) & "Grid2"

		' If g_sProtocol is neither "RTU" nor "ASCII", MsgTmp stays empty from the reset above,
		' and the next check ends the routine.
		If g_sProtocol = "RTU" Then
            MsgTmp = Modbus03H_RTU(g_iStation, &H60, &H8, False)
		ElseIf g_sProtocol = "ASCII" Then
            MsgTmp = Modbus03H_ASCII(g_iStation, &H60, &H8, False)
		End If
		' An empty reply stops the pass here. The same check follows each later request.
		If MsgTmp = "" Then Exit Sub


		With GridAQ1
			' Register k of the block starts at character 4*k+1 of the reply. For example, row 3
			' reads characters 13 to 16.
			tmpByte2 = Mid(MsgTmp, 1, 4)
			' Column 0 gets the register as an unscaled number. For example, "01F4" becomes
			' Val("&H01F4") = 500.
			.Rows(0).Cells(0).Value = Val("&H" & tmpByte2)
			tmpByte2 = Mid(MsgTmp, 5, 4)
			.Rows(1).Cells(0).Value = Val("&H" & tmpByte2)
			tmpByte2 = Mid(MsgTmp, 9, 4)
			.Rows(2).Cells(0).Value = Val("&H" & tmpByte2)
			tmpByte2 = Mid(MsgTmp, 13, 4)
			.Rows(3).Cells(0).Value = Val("&H" & tmpByte2)
			tmpByte2 = Mid(MsgTmp, 17, 4)
			.Rows(4).Cells(0).Value = Val("&H" & tmpByte2)
			tmpByte2 = Mid(MsgTmp, 21, 4)
			.Rows(5).Cells(0).Value = Val("&H" & tmpByte2)
			tmpByte2 = Mid(MsgTmp, 25, 4)
			.Rows(6).Cells(0).Value = Val("&H" & tmpByte2)
			tmpByte2 = Mid(MsgTmp, 29, 4)
			.Rows(7).Cells(0).Value = Val("&H" & tmpByte2)
		End With

		' The second block begins at 0x70, right after the eight registers at 0x60 to 0x67, and
		' fills column 2.
		If TimerSearch.Enabled = False Then Exit Sub
		If g_sProtocol = "RTU" Then
            MsgTmp = Modbus03H_RTU(g_iStation, &H70, &H8, False)
		ElseIf g_sProtocol = "ASCII" Then
            MsgTmp = Modbus03H_ASCII(g_iStation, &H70, &H8, False)
		End If
		If MsgTmp = "" Then Exit Sub
		With GridAQ1
			tmpByte2 = Mid(MsgTmp, 1, 4)
			iTmp = Val("&H" & tmpByte2)
			' Divides the raw count by 10 and formats it with one decimal digit, with
			' g_sDecimalSeparator placed between the two parts. For example, "00FA" gives 250, so
			' 25.0 is shown with "." as the separator.
			tmpByte2 = Format(iTmp / (10 ^ 1), "#0" & g_sDecimalSeparator & "0")
			.Rows(0).Cells(2).Value = tmpByte2
			tmpByte2 = Mid(MsgTmp, 5, 4)
			iTmp = Val("&H" & tmpByte2)
			tmpByte2 = Format(iTmp / (10 ^ 1), "#0" & g_sDecimalSeparator & "0")
			.Rows(1).Cells(2).Value = tmpByte2
			tmpByte2 = Mid(MsgTmp, 9, 4)
			iTmp = Val("&H" & tmpByte2)
			tmpByte2 = Format(iTmp / (10 ^ 1), "#0" & g_sDecimalSeparator & "0")
			.Rows(2).Cells(2).Value = tmpByte2
			tmpByte2 = Mid(MsgTmp, 13, 4)
			iTmp = Val("&H" & tmpByte2)
			tmpByte2 = Format(iTmp / (10 ^ 1), "#0" & g_sDecimalSeparator & "0")
			.Rows(3).Cells(2).Value = tmpByte2
			tmpByte2 = Mid(MsgTmp, 17, 4)
			iTmp = Val("&H" & tmpByte2)
			tmpByte2 = Format(iTmp / (10 ^ 1), "#0" & g_sDecimalSeparator & "0")
			.Rows(4).Cells(2).Value = tmpByte2
			tmpByte2 = Mid(MsgTmp, 21, 4)
			iTmp = Val("&H" & tmpByte2)
			tmpByte2 = Format(iTmp / (10 ^ 1), "#0" & g_sDecimalSeparator & "0")
			.Rows(5).Cells(2).Value = tmpByte2
			tmpByte2 = Mid(MsgTmp, 25, 4)
			iTmp = Val("&H" & tmpByte2)
			tmpByte2 = Format(iTmp / (10 ^ 1), "#0" & g_sDecimalSeparator & "0")
			.Rows(6).Cells(2).Value = tmpByte2
			tmpByte2 = Mid(MsgTmp, 29, 4)
			iTmp = Val("&H" & tmpByte2)
			tmpByte2 = Format(iTmp / (10 ^ 1), "#0" & g_sDecimalSeparator & "0")
			.Rows(7).Cells(2).Value = tmpByte2
		End With

		' The third block at 0x80 goes into column 4 using a scale of 100.
		If TimerSearch.Enabled = False Then Exit Sub
		If g_sProtocol = "RTU" Then
            MsgTmp = Modbus03H_RTU(g_iStation, &H80, &H8, False)
		ElseIf g_sProtocol = "ASCII" Then
            MsgTmp = Modbus03H_ASCII(g_iStation, &H80, &H8, False)
		End If
		If MsgTmp = "" Then Exit Sub
		With GridAQ1
			tmpByte2 = Mid(MsgTmp, 1, 4)
			iTmp = Val("&H" & tmpByte2)
			' Divides by 100 and keeps two decimal digits. For example, "04D2" gives 1234, so
			' 12.34 is shown with "." as the separator.
			tmpByte2 = Format(iTmp / (10 ^ 2), "#0" & g_sDecimalSeparator & "00")
			.Rows(0).Cells(4).Value = tmpByte2
			tmpByte2 = Mid(MsgTmp, 5, 4)
			iTmp = Val("&H" & tmpByte2)
			tmpByte2 = Format(iTmp / (10 ^ 2), "#0" & g_sDecimalSeparator & "00")
			.Rows(1).Cells(4).Value = tmpByte2
			tmpByte2 = Mid(MsgTmp, 9, 4)
			iTmp = Val("&H" & tmpByte2)
			tmpByte2 = Format(iTmp / (10 ^ 2), "#0" & g_sDecimalSeparator & "00")
			.Rows(2).Cells(4).Value = tmpByte2
			tmpByte2 = Mid(MsgTmp, 13, 4)
			iTmp = Val("&H" & tmpByte2)
			tmpByte2 = Format(iTmp / (10 ^ 2), "#0" & g_sDecimalSeparator & "00")
			.Rows(3).Cells(4).Value = tmpByte2
			tmpByte2 = Mid(MsgTmp, 17, 4)
			iTmp = Val("&H" & tmpByte2)
			tmpByte2 = Format(iTmp / (10 ^ 2), "#0" & g_sDecimalSeparator & "00")
			.Rows(4).Cells(4).Value = tmpByte2
			tmpByte2 = Mid(MsgTmp, 21, 4)
			iTmp = Val("&H" & tmpByte2)
			tmpByte2 = Format(iTmp / (10 ^ 2), "#0" & g_sDecimalSeparator & "00")
			.Rows(5).Cells(4).Value = tmpByte2
			tmpByte2 = Mid(MsgTmp, 25, 4)
			iTmp = Val("&H" & tmpByte2)
			tmpByte2 = Format(iTmp / (10 ^ 2), "#0" & g_sDecimalSeparator & "00")
			.Rows(6).Cells(4).Value = tmpByte2
			tmpByte2 = Mid(MsgTmp, 29, 4)
			iTmp = Val("&H" & tmpByte2)
			tmpByte2 = Format(iTmp / (10 ^ 2), "#0" & g_sDecimalSeparator & "00")
			.Rows(7).Cells(4).Value = tmpByte2
		End With

		' The fourth block at 0x90 fills column 6 with the same divide-by-100, two-digit
		' formatting as column 4.
		If TimerSearch.Enabled = False Then Exit Sub
		If g_sProtocol = "RTU" Then
            MsgTmp = Modbus03H_RTU(g_iStation, &H90, &H8, False)
		ElseIf g_sProtocol = "ASCII" Then
            MsgTmp = Modbus03H_ASCII(g_iStation, &H90, &H8, False)
		End If
		If MsgTmp = "" Then Exit Sub
		With GridAQ1
			tmpByte2 = Mid(MsgTmp, 1, 4)
			iTmp = Val("&H" & tmpByte2)
			tmpByte2 = Format(iTmp / (10 ^ 2), "#0" & g_sDecimalSeparator & "00")
			.Rows(0).Cells(6).Value = tmpByte2
			tmpByte2 = Mid(MsgTmp, 5, 4)
			iTmp = Val("&H" & tmpByte2)
			tmpByte2 = Format(iTmp / (10 ^ 2), "#0" & g_sDecimalSeparator & "00")
			.Rows(1).Cells(6).Value = tmpByte2
			tmpByte2 = Mid(MsgTmp, 9, 4)
			iTmp = Val("&H" & tmpByte2)
			tmpByte2 = Format(iTmp / (10 ^ 2), "#0" & g_sDecimalSeparator & "00")
			.Rows(2).Cells(6).Value = tmpByte2
			tmpByte2 = Mid(MsgTmp, 13, 4)
			iTmp = Val("&H" & tmpByte2)
			tmpByte2 = Format(iTmp / (10 ^ 2), "#0" & g_sDecimalSeparator & "00")
			.Rows(3).Cells(6).Value = tmpByte2
			tmpByte2 = Mid(MsgTmp, 17, 4)
			iTmp = Val("&H" & tmpByte2)
			tmpByte2 = Format(iTmp / (10 ^ 2), "#0" & g_sDecimalSeparator & "00")
			.Rows(4).Cells(6).Value = tmpByte2
			tmpByte2 = Mid(MsgTmp, 21, 4)
			iTmp = Val("&H" & tmpByte2)
			tmpByte2 = Format(iTmp / (10 ^ 2), "#0" & g_sDecimalSeparator & "00")
			.Rows(5).Cells(6).Value = tmpByte2
			tmpByte2 = Mid(MsgTmp, 25, 4)
			iTmp = Val("&H" & tmpByte2)
			tmpByte2 = Format(iTmp / (10 ^ 2), "#0" & g_sDecimalSeparator & "00")
			.Rows(6).Cells(6).Value = tmpByte2
			tmpByte2 = Mid(MsgTmp, 29, 4)
			iTmp = Val("&H" & tmpByte2)
			tmpByte2 = Format(iTmp / (10 ^ 2), "#0" & g_sDecimalSeparator & "00")
			.Rows(7).Cells(6).Value = tmpByte2
		End With

		' From here on, each row needs two registers. The count of 0x10 asks for 16 registers, so
		' the reply holds 64 hex characters for the eight rows.
		If TimerSearch.Enabled = False Then Exit Sub
		If g_sProtocol = "RTU" Then
            MsgTmp = Modbus03H_RTU(g_iStation, &H260, &H10, False)
		ElseIf g_sProtocol = "ASCII" Then
            MsgTmp = Modbus03H_ASCII(g_iStation, &H260, &H10, False)
		End If
		If MsgTmp = "" Then Exit Sub

		With GridAQ1
			Dim tmpByte1 As String
			' Row k uses the eight characters from 8*k+1. The first register's four hex digits go
			' into tmpByte1 and the second register's into tmpByte3.
			tmpByte2 = Mid(MsgTmp, 1, 8)
			tmpByte1 = Mid(tmpByte2, 1, 4)
			tmpByte3 = Mid(tmpByte2, 5, 4)

			' Both halves are converted separately by HexToBin before they are joined.
			tmpByte1 = HexToBin(tmpByte1)
			tmpByte3 = HexToBin(tmpByte3)
			' The second register's bits are placed ahead of the first register's. Reversing this
			' order would give GetIEEE the words swapped and change every value in the column.
			sDecodedFloat = GetIEEE(tmpByte3 + tmpByte1)
			' The string from GetIEEE is stored as is, with no further scaling or formatting.
			.Rows(0).Cells(8).Value = sDecodedFloat
			tmpByte2 = Mid(MsgTmp, 9, 8)
			tmpByte1 = Mid(tmpByte2, 1, 4)
			tmpByte3 = Mid(tmpByte2, 5, 4)
			tmpByte1 = HexToBin(tmpByte1)
			tmpByte3 = HexToBin(tmpByte3)
			sDecodedFloat = GetIEEE(tmpByte3 + tmpByte1)
			.Rows(1).Cells(8).Value = sDecodedFloat
			tmpByte2 = Mid(MsgTmp, 17, 8)
			tmpByte1 = Mid(tmpByte2, 1, 4)
			tmpByte3 = Mid(tmpByte2, 5, 4)
			tmpByte1 = HexToBin(tmpByte1)
			tmpByte3 = HexToBin(tmpByte3)
			sDecodedFloat = GetIEEE(tmpByte3 + tmpByte1)
			.Rows(2).Cells(8).Value = sDecodedFloat
			tmpByte2 = Mid(MsgTmp, 25, 8)
			tmpByte1 = Mid(tmpByte2, 1, 4)
			tmpByte3 = Mid(tmpByte2, 5, 4)
			tmpByte1 = HexToBin(tmpByte1)
			tmpByte3 = HexToBin(tmpByte3)
			sDecodedFloat = GetIEEE(tmpByte3 + tmpByte1)
			.Rows(3).Cells(8).Value = sDecodedFloat
			tmpByte2 = Mid(MsgTmp, 33, 8)
			tmpByte1 = Mid(tmpByte2, 1, 4)
			tmpByte3 = Mid(tmpByte2, 5, 4)
			tmpByte1 = HexToBin(tmpByte1)
			tmpByte3 = HexToBin(tmpByte3)
			sDecodedFloat = GetIEEE(tmpByte3 + tmpByte1)
			.Rows(4).Cells(8).Value = sDecodedFloat
			tmpByte2 = Mid(MsgTmp, 41, 8)
			tmpByte1 = Mid(tmpByte2, 1, 4)
			tmpByte3 = Mid(tmpByte2, 5, 4)
			tmpByte1 = HexToBin(tmpByte1)
			tmpByte3 = HexToBin(tmpByte3)
			sDecodedFloat = GetIEEE(tmpByte3 + tmpByte1)
			.Rows(5).Cells(8).Value = sDecodedFloat
			tmpByte2 = Mid(MsgTmp, 49, 8)
			tmpByte1 = Mid(tmpByte2, 1, 4)
			tmpByte3 = Mid(tmpByte2, 5, 4)
			tmpByte1 = HexToBin(tmpByte1)
			tmpByte3 = HexToBin(tmpByte3)
			sDecodedFloat = GetIEEE(tmpByte3 + tmpByte1)
			.Rows(6).Cells(8).Value = sDecodedFloat
			tmpByte2 = Mid(MsgTmp, 57, 8)
			tmpByte1 = Mid(tmpByte2, 1, 4)
			tmpByte3 = Mid(tmpByte2, 5, 4)
			tmpByte1 = HexToBin(tmpByte1)
			tmpByte3 = HexToBin(tmpByte3)
			sDecodedFloat = GetIEEE(tmpByte3 + tmpByte1)
			.Rows(7).Cells(8).Value = sDecodedFloat
		End With

		' The last block at 0x280 is another 16-register read. It goes through the same
		' TimerSearch and protocol checks and fills column 10.
		If TimerSearch.Enabled = False Then Exit Sub
        If g_sProtocol = "RTU" Then
            MsgTmp = Modbus03H_RTU(g_iStation, &H280, &H10, False)
        ElseIf g_sProtocol = "ASCII" Then
            MsgTmp = Modbus03H_ASCII(g_iStation, &H280, &H10, False)
        End If
		If MsgTmp = "" Then Exit Sub

		With GridAQ1
			Dim tmpByte1 As String
			' The slicing and word order match the 0x260 block exactly. A change to one block's
			' decoding must be made in the other as well, or columns 8 and 10 will disagree.
			tmpByte2 = Mid(MsgTmp, 1, 8)
			tmpByte1 = Mid(tmpByte2, 1, 4)
			tmpByte3 = Mid(tmpByte2, 5, 4)

			tmpByte1 = HexToBin(tmpByte1)
			tmpByte3 = HexToBin(tmpByte3)
			sDecodedFloat = GetIEEE(tmpByte3 + tmpByte1)
			.Rows(0).Cells(10).Value = sDecodedFloat
			tmpByte2 = Mid(MsgTmp, 9, 8)
			tmpByte1 = Mid(tmpByte2, 1, 4)
			tmpByte3 = Mid(tmpByte2, 5, 4)
			tmpByte1 = HexToBin(tmpByte1)
			tmpByte3 = HexToBin(tmpByte3)
			sDecodedFloat = GetIEEE(tmpByte3 + tmpByte1)
			.Rows(1).Cells(10).Value = sDecodedFloat
			tmpByte2 = Mid(MsgTmp, 17, 8)
			tmpByte1 = Mid(tmpByte2, 1, 4)
			tmpByte3 = Mid(tmpByte2, 5, 4)
			tmpByte1 = HexToBin(tmpByte1)
			tmpByte3 = HexToBin(tmpByte3)
			sDecodedFloat = GetIEEE(tmpByte3 + tmpByte1)
			.Rows(2).Cells(10).Value = sDecodedFloat
			tmpByte2 = Mid(MsgTmp, 25, 8)
			tmpByte1 = Mid(tmpByte2, 1, 4)
			tmpByte3 = Mid(tmpByte2, 5, 4)
			tmpByte1 = HexToBin(tmpByte1)
			tmpByte3 = HexToBin(tmpByte3)
			sDecodedFloat = GetIEEE(tmpByte3 + tmpByte1)
			.Rows(3).Cells(10).Value = sDecodedFloat
			tmpByte2 = Mid(MsgTmp, 33, 8)
			tmpByte1 = Mid(tmpByte2, 1, 4)
			tmpByte3 = Mid(tmpByte2, 5, 4)
			tmpByte1 = HexToBin(tmpByte1)
			tmpByte3 = HexToBin(tmpByte3)
			sDecodedFloat = GetIEEE(tmpByte3 + tmpByte1)
			.Rows(4).Cells(10).Value = sDecodedFloat
			tmpByte2 = Mid(MsgTmp, 41, 8)
			tmpByte1 = Mid(tmpByte2, 1, 4)
			tmpByte3 = Mid(tmpByte2, 5, 4)
			tmpByte1 = HexToBin(tmpByte1)
			tmpByte3 = HexToBin(tmpByte3)
			sDecodedFloat = GetIEEE(tmpByte3 + tmpByte1)
			.Rows(5).Cells(10).Value = sDecodedFloat
			tmpByte2 = Mid(MsgTmp, 49, 8)
			tmpByte1 = Mid(tmpByte2, 1, 4)
			tmpByte3 = Mid(tmpByte2, 5, 4)
			tmpByte1 = HexToBin(tmpByte1)
			tmpByte3 = HexToBin(tmpByte3)
			sDecodedFloat = GetIEEE(tmpByte3 + tmpByte1)
			.Rows(6).Cells(10).Value = sDecodedFloat
			tmpByte2 = Mid(MsgTmp, 57, 8)
			tmpByte1 = Mid(tmpByte2, 1, 4)
			tmpByte3 = Mid(tmpByte2, 5, 4)
			tmpByte1 = HexToBin(tmpByte1)
			tmpByte3 = HexToBin(tmpByte3)
			sDecodedFloat = GetIEEE(tmpByte3 + tmpByte1)
			' Row 7 is the last cell written. A pass that reaches this line has refreshed all six
			' target columns.
			.Rows(7).Cells(10).Value = sDecodedFloat
		End With


	End Sub

#End Region
End Class
