' Polls six register blocks over Modbus function 03 and writes one decoded value per cell into the
' even-numbered columns of GridAI3, eight rows per block. ReadGridAI3 checks the shared error
' state, rebuilds g_TcpClient for TCP client types when it is disconnected, then reads each block
' through Modbus03H_TCP or Modbus03H_RTU, chosen by _useTcp. Each hex response is cut into eight
' 8-character chunks, byte-swapped per half, rejoined and passed to GetIEEE. Reads stop as soon as
' TimerSearch is disabled or a read returns an empty string, so the grid can be left partly
' refreshed.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Printing
Imports System.Management


Partial Public Class ModuleSettingsForm11
	Inherits System.Windows.Forms.Form
	
	
	''' <summary>
	''' Reads start addresses 800, 832, 864, 896, 928 and 960 in that order and fills columns 0, 2,
	''' 4, 6, 8 and 10 respectively, so block n (counting from 0) starts at 800 + 32n and lands in
	''' column 2n. The grid must have at least eight rows and eleven columns, because rows 0 to 7
	''' and column 10 are addressed directly.
	''' </summary>
	Private Sub ReadGridAI3()
		
		' When g_sJasonKey holds this exact literal, nothing is read and the grid is left exactly
		' as it was, not cleared.
		If g_sJasonKey = "JasonKey" Then Exit Sub
		
		' Any shared error text other than "OK" blanks the value columns instead of polling, so
		' stale numbers are not left on screen after a failure.
		If g_strErrMessage <> "OK" Then
			Dim x, y As Integer
			With GridAI3
				For x = 0 To .RowCount - 1
					For y = 0 To .ColumnCount - 1
						' Only even column indexes are blanked (0, 2, 4, and so on), which are the
						' columns this method writes; odd columns keep their contents.
						If y Mod 2 = 0 Then .Rows.Item(x).Cells(y).Value = ""
					Next
				Next
			End With
			' Returning here means no reconnect and no reads are tried while the error state is
			' set.
			Exit Sub
		End If
		
		
		Dim strResultX As String
		Dim strResult As String
		
		strResult = ""
		
		' Past the earlier exit g_strErrMessage is always "OK", so this block reconnects only when
		' the Ethernet flag is set, the client type is TCP_RTU or TCP, and g_TcpClient reports it
		' is not connected.
		If g_isEthernetConnected = True Then
			If g_strClientType = "TCP_RTU" OrElse g_strClientType = "TCP" Then
				If g_strErrMessage = "OK" AndAlso g_TcpClient.Connected Then
				Else
					
					' The old client is closed and dropped before ConnectTcpClient is called,
					' using the parent node's text of the selected tree node and g_sServerIP. The
					' returned text is kept in strResultX.
					g_TcpClient.Close()
					g_TcpClient = Nothing
					
					strResultX = ConnectTcpClient(g_SelectedNode.Parent.Text, g_sServerIP, False)
				End If
			End If
		End If
		
		
		' TimerSearch is checked again before every block, so disabling the timer stops polling
		' between reads; blocks already written keep their new values while later columns keep
		' older ones.
		If TimerSearch.Enabled = False Then Exit Sub
		
		' _useTcp alone picks the transport for the reads, independent of g_isEthernetConnected
		' and g_strClientType used for the reconnect above.
		If _useTcp = True Then '지능형표준
			' Each call passes the station number, a start address and 16. The parsing below reads
			' characters 1 to 64 of the response, eight values of eight hex characters each.
			strResult = Modbus03H_TCP(g_iStation, 800, 16, False)
		Else '지능형표준
			strResult = Modbus03H_RTU(g_iStation, 800, 16, False)
		End If '지능형표준
		
		' An empty response ends the whole poll, not only this block, so columns 0 to 10 are left
		' unchanged.
		If strResult = "" Then Exit Sub
		
		
		Dim strA As String
		Dim strByte1, strByte2, strByte3, strByte4 As String
		Dim strReal, strImag, strXX As String
		With GridAI3
			' Chunk k (k from 0 to 7) starts at character 1 + 8k, so row 0 uses characters 1 to 8
			' and row 5 starts at 41; VB.Mid returns a shorter or empty string if the response is
			' shorter.
			strA = VB.Mid(strResult, 1, 8)
			strByte1 = Mid(strA, 1, 2)
			strByte2 = Mid(strA, 3, 2)
			strByte3 = Mid(strA, 5, 2)
			strByte4 = Mid(strA, 7, 2)
			' For a chunk "AABBCCDD", byte1 to byte4 are "AA", "BB", "CC" and "DD", so strImag
			' gets HexToBin("BBAA") and strReal gets HexToBin("DDCC"): the two bytes inside each
			' 16-bit half are swapped.
			strImag = HexToBin(strByte2 & strByte1)
			strReal = HexToBin(strByte4 & strByte3)
			' In the blocks for columns 0, 2 and 4, the first half of the chunk (strImag) goes in
			' front, so "AABBCCDD" reaches GetIEEE as the bits of BBAA followed by those of DDCC.
			strXX = GetIEEE(strImag & strReal)
			' The text GetIEEE returns is stored as the cell value; row index equals chunk index,
			' so chunk k always goes to row k.
			.Rows.Item(0).Cells(0).Value = strXX
			
			' Same steps for the second chunk; only the Mid start position (9) and the target row
			' change from one chunk to the next.
			strA = VB.Mid(strResult, 9, 8)
			strByte1 = Mid(strA, 1, 2)
			strByte2 = Mid(strA, 3, 2)
			strByte3 = Mid(strA, 5, 2)
			strByte4 = Mid(strA, 7, 2)
			strImag = HexToBin(strByte2 & strByte1)
			strReal = HexToBin(strByte4 & strByte3)
			strXX = GetIEEE(strImag & strReal)
			.Rows.Item(1).Cells(0).Value = strXX
			
			strA = VB.Mid(strResult, 17, 8)
			strByte1 = Mid(strA, 1, 2)
			strByte2 = Mid(strA, 3, 2)
			strByte3 = Mid(strA, 5, 2)
			strByte4 = Mid(strA, 7, 2)
			strImag = HexToBin(strByte2 & strByte1)
			strReal = HexToBin(strByte4 & strByte3)
			strXX = GetIEEE(strImag & strReal)
			.Rows.Item(2).Cells(0).Value = strXX
			
			strA = VB.Mid(strResult, 25, 8)
			strByte1 = Mid(strA, 1, 2)
			strByte2 = Mid(strA, 3, 2)
			strByte3 = Mid(strA, 5, 2)
			strByte4 = Mid(strA, 7, 2)
			strImag = HexToBin(strByte2 & strByte1)
			strReal = HexToBin(strByte4 & strByte3)
			strXX = GetIEEE(strImag & strReal)
			.Rows.Item(3).Cells(0).Value = strXX
			
			strA = VB.Mid(strResult, 33, 8)
			strByte1 = Mid(strA, 1, 2)
			strByte2 = Mid(strA, 3, 2)
			strByte3 = Mid(strA, 5, 2)
			strByte4 = Mid(strA, 7, 2)
			strImag = HexToBin(strByte2 & strByte1)
			strReal = HexToBin(strByte4 & strByte3)
			strXX = GetIEEE(strImag & strReal)
			.Rows.Item(4).Cells(0).Value = strXX
			
			strA = VB.Mid(strResult, 41, 8)
			strByte1 = Mid(strA, 1, 2)
			strByte2 = Mid(strA, 3, 2)
			strByte3 = Mid(strA, 5, 2)
			strByte4 = Mid(strA, 7, 2)
			strImag = HexToBin(strByte2 & strByte1)
			strReal = HexToBin(strByte4 & strByte3)
			strXX = GetIEEE(strImag & strReal)
			.Rows.Item(5).Cells(0).Value = strXX
			
			strA = VB.Mid(strResult, 49, 8)
			strByte1 = Mid(strA, 1, 2)
			strByte2 = Mid(strA, 3, 2)
			strByte3 = Mid(strA, 5, 2)
			strByte4 = Mid(strA, 7, 2)
			strImag = HexToBin(strByte2 & strByte1)
			strReal = HexToBin(strByte4 & strByte3)
			strXX = GetIEEE(strImag & strReal)
			.Rows.Item(6).Cells(0).Value = strXX
			
			strA = VB.Mid(strResult, 57, 8)
			strByte1 = Mid(strA, 1, 2)
			strByte2 = Mid(strA, 3, 2)
			strByte3 = Mid(strA, 5, 2)
			strByte4 = Mid(strA, 7, 2)
			strImag = HexToBin(strByte2 & strByte1)
			strReal = HexToBin(strByte4 & strByte3)
			strXX = GetIEEE(strImag & strReal)
			.Rows.Item(7).Cells(0).Value = strXX
			
		End With
		
		
		' Start of the second block; it runs only if the first block was fully written and the
		' timer is still enabled.
		If TimerSearch.Enabled = False Then Exit Sub
		
		If _useTcp = True Then '지능형표준
			' Start address 832 is 32 above the previous block, and its eight values go to column
			' 2.
			strResult = Modbus03H_TCP(g_iStation, 832, 16, False)
		Else '지능형표준
			strResult = Modbus03H_RTU(g_iStation, 832, 16, False)
		End If '지능형표준
		
		' An empty reply here leaves column 0 already refreshed, while columns 2 to 10 keep their
		' previous contents.
		If strResult = "" Then Exit Sub
		
		
		With GridAI3
			strA = VB.Mid(strResult, 1, 8)
			strByte1 = Mid(strA, 1, 2)
			strByte2 = Mid(strA, 3, 2)
			strByte3 = Mid(strA, 5, 2)
			strByte4 = Mid(strA, 7, 2)
			strImag = HexToBin(strByte2 & strByte1)
			strReal = HexToBin(strByte4 & strByte3)
			strXX = GetIEEE(strImag & strReal)
			.Rows.Item(0).Cells(2).Value = strXX
			
			strA = VB.Mid(strResult, 9, 8)
			strByte1 = Mid(strA, 1, 2)
			strByte2 = Mid(strA, 3, 2)
			strByte3 = Mid(strA, 5, 2)
			strByte4 = Mid(strA, 7, 2)
			strImag = HexToBin(strByte2 & strByte1)
			strReal = HexToBin(strByte4 & strByte3)
			strXX = GetIEEE(strImag & strReal)
			.Rows.Item(1).Cells(2).Value = strXX
			
			strA = VB.Mid(strResult, 17, 8)
			strByte1 = Mid(strA, 1, 2)
			strByte2 = Mid(strA, 3, 2)
			strByte3 = Mid(strA, 5, 2)
			strByte4 = Mid(strA, 7, 2)
			strImag = HexToBin(strByte2 & strByte1)
			strReal = HexToBin(strByte4 & strByte3)
			strXX = GetIEEE(strImag & strReal)
			.Rows.Item(2).Cells(2).Value = strXX
			
			strA = VB.Mid(strResult, 25, 8)
			strByte1 = Mid(strA, 1, 2)
			strByte2 = Mid(strA, 3, 2)
			strByte3 = Mid(strA, 5, 2)
			strByte4 = Mid(strA, 7, 2)
			strImag = HexToBin(strByte2 & strByte1)
			strReal = HexToBin(strByte4 & strByte3)
			strXX = GetIEEE(strImag & strReal)
			.Rows.Item(3).Cells(2).Value = strXX
			
			strA = VB.Mid(strResult, 33, 8)
			strByte1 = Mid(strA, 1, 2)
			strByte2 = Mid(strA, 3, 2)
			strByte3 = Mid(strA, 5, 2)
			strByte4 = Mid(strA, 7, 2)
			strImag = HexToBin(strByte2 & strByte1)
			strReal = HexToBin(strByte4 & strByte3)
			strXX = GetIEEE(strImag & strReal)
			.Rows.Item(4).Cells(2).Value = strXX
			
			strA = VB.Mid(strResult, 41, 8)
			strByte1 = Mid(strA, 1, 2)
			strByte2 = Mid(strA, 3, 2)
			strByte3 = Mid(strA, 5, 2)
			strByte4 = Mid(strA, 7, 2)
			strImag = HexToBin(strByte2 & strByte1)
			strReal = HexToBin(strByte4 & strByte3)
			strXX = GetIEEE(strImag & strReal)
			.Rows.Item(5).Cells(2).Value = strXX
			
			strA = VB.Mid(strResult, 49, 8)
			strByte1 = Mid(strA, 1, 2)
			strByte2 = Mid(strA, 3, 2)
			strByte3 = Mid(strA, 5, 2)
			strByte4 = Mid(strA, 7, 2)
			strImag = HexToBin(strByte2 & strByte1)
			strReal = HexToBin(strByte4 & strByte3)
			strXX = GetIEEE(strImag & strReal)
			.Rows.Item(6).Cells(2).Value = strXX
			
			strA = VB.Mid(strResult, 57, 8)
			strByte1 = Mid(strA, 1, 2)
			strByte2 = Mid(strA, 3, 2)
			strByte3 = Mid(strA, 5, 2)
			strByte4 = Mid(strA, 7, 2)
			strImag = HexToBin(strByte2 & strByte1)
			strReal = HexToBin(strByte4 & strByte3)
			strXX = GetIEEE(strImag & strReal)
			.Rows.Item(7).Cells(2).Value = strXX
			
		End With
		
		
		If TimerSearch.Enabled = False Then Exit Sub
		
		If _useTcp = True Then '지능형표준
			' Start address 864 fills column 4, still with the first half placed in front.
			strResult = Modbus03H_TCP(g_iStation, 864, 16, False)
		Else '지능형표준
			strResult = Modbus03H_RTU(g_iStation, 864, 16, False)
		End If '지능형표준
		
		If strResult = "" Then Exit Sub
		
		
		With GridAI3
			strA = VB.Mid(strResult, 1, 8)
			strByte1 = Mid(strA, 1, 2)
			strByte2 = Mid(strA, 3, 2)
			strByte3 = Mid(strA, 5, 2)
			strByte4 = Mid(strA, 7, 2)
			strImag = HexToBin(strByte2 & strByte1)
			strReal = HexToBin(strByte4 & strByte3)
			strXX = GetIEEE(strImag & strReal)
			.Rows.Item(0).Cells(4).Value = strXX
			
			strA = VB.Mid(strResult, 9, 8)
			strByte1 = Mid(strA, 1, 2)
			strByte2 = Mid(strA, 3, 2)
			strByte3 = Mid(strA, 5, 2)
			strByte4 = Mid(strA, 7, 2)
			strImag = HexToBin(strByte2 & strByte1)
			strReal = HexToBin(strByte4 & strByte3)
			strXX = GetIEEE(strImag & strReal)
			.Rows.Item(1).Cells(4).Value = strXX
			
			strA = VB.Mid(strResult, 17, 8)
			strByte1 = Mid(strA, 1, 2)
			strByte2 = Mid(strA, 3, 2)
			strByte3 = Mid(strA, 5, 2)
			strByte4 = Mid(strA, 7, 2)
			strImag = HexToBin(strByte2 & strByte1)
			strReal = HexToBin(strByte4 & strByte3)
			strXX = GetIEEE(strImag & strReal)
			.Rows.Item(2).Cells(4).Value = strXX
			
			strA = VB.Mid(strResult, 25, 8)
			strByte1 = Mid(strA, 1, 2)
			strByte2 = Mid(strA, 3, 2)
			strByte3 = Mid(strA, 5, 2)
			strByte4 = Mid(strA, 7, 2)
			strImag = HexToBin(strByte2 & strByte1)
			strReal = HexToBin(strByte4 & strByte3)
			strXX = GetIEEE(strImag & strReal)
			.Rows.Item(3).Cells(4).Value = strXX
			
			strA = VB.Mid(strResult, 33, 8)
			strByte1 = Mid(strA, 1, 2)
			strByte2 = Mid(strA, 3, 2)
			strByte3 = Mid(strA, 5, 2)
			strByte4 = Mid(strA, 7, 2)
			strImag = HexToBin(strByte2 & strByte1)
			strReal = HexToBin(strByte4 & strByte3)
			strXX = GetIEEE(strImag & strReal)
			.Rows.Item(4).Cells(4).Value = strXX
			
			strA = VB.Mid(strResult, 41, 8)
			strByte1 = Mid(strA, 1, 2)
			strByte2 = Mid(strA, 3, 2)
			strByte3 = Mid(strA, 5, 2)
			strByte4 = Mid(strA, 7, 2)
			strImag = HexToBin(strByte2 & strByte1)
			strReal = HexToBin(strByte4 & strByte3)
			strXX = GetIEEE(strImag & strReal)
			.Rows.Item(5).Cells(4).Value = strXX
			
			strA = VB.Mid(strResult, 49, 8)
			strByte1 = Mid(strA, 1, 2)
			strByte2 = Mid(strA, 3, 2)
			strByte3 = Mid(strA, 5, 2)
			strByte4 = Mid(strA, 7, 2)
			strImag = HexToBin(strByte2 & strByte1)
			strReal = HexToBin(strByte4 & strByte3)
			strXX = GetIEEE(strImag & strReal)
			.Rows.Item(6).Cells(4).Value = strXX
			
			strA = VB.Mid(strResult, 57, 8)
			strByte1 = Mid(strA, 1, 2)
			strByte2 = Mid(strA, 3, 2)
			strByte3 = Mid(strA, 5, 2)
			strByte4 = Mid(strA, 7, 2)
			strImag = HexToBin(strByte2 & strByte1)
			strReal = HexToBin(strByte4 & strByte3)
			strXX = GetIEEE(strImag & strReal)
			.Rows.Item(7).Cells(4).Value = strXX
			
		End With
		
		
		If TimerSearch.Enabled = False Then Exit Sub
		
		If _useTcp = True Then '지능형표준
			' Start address 896 fills column 6, the first of the three blocks that join the halves
			' in the opposite order.
			strResult = Modbus03H_TCP(g_iStation, 896, 16, False)
		Else '지능형표준
			strResult = Modbus03H_RTU(g_iStation, 896, 16, False)
		End If '지능형표준
		
		If strResult = "" Then Exit Sub
		
		
		With GridAI3
			strA = VB.Mid(strResult, 1, 8)
			strByte1 = Mid(strA, 1, 2)
			strByte2 = Mid(strA, 3, 2)
			strByte3 = Mid(strA, 5, 2)
			strByte4 = Mid(strA, 7, 2)
			strImag = HexToBin(strByte2 & strByte1)
			strReal = HexToBin(strByte4 & strByte3)
			' Here strReal goes in front, so "AABBCCDD" reaches GetIEEE as the bits of DDCC
			' followed by those of BBAA. The same register bytes therefore give a different value
			' than they would in columns 0 to 4.
			strXX = GetIEEE(strReal & strImag)
			.Rows.Item(0).Cells(6).Value = strXX
			
			strA = VB.Mid(strResult, 9, 8)
			strByte1 = Mid(strA, 1, 2)
			strByte2 = Mid(strA, 3, 2)
			strByte3 = Mid(strA, 5, 2)
			strByte4 = Mid(strA, 7, 2)
			strImag = HexToBin(strByte2 & strByte1)
			strReal = HexToBin(strByte4 & strByte3)
			strXX = GetIEEE(strReal & strImag)
			.Rows.Item(1).Cells(6).Value = strXX
			
			strA = VB.Mid(strResult, 17, 8)
			strByte1 = Mid(strA, 1, 2)
			strByte2 = Mid(strA, 3, 2)
			strByte3 = Mid(strA, 5, 2)
			strByte4 = Mid(strA, 7, 2)
			strImag = HexToBin(strByte2 & strByte1)
			strReal = HexToBin(strByte4 & strByte3)
			strXX = GetIEEE(strReal & strImag)
			.Rows.Item(2).Cells(6).Value = strXX
			
			strA = VB.Mid(strResult, 25, 8)
			strByte1 = Mid(strA, 1, 2)
			strByte2 = Mid(strA, 3, 2)
			strByte3 = Mid(strA, 5, 2)
			strByte4 = Mid(strA, 7, 2)
			strImag = HexToBin(strByte2 & strByte1)
			strReal = HexToBin(strByte4 & strByte3)
			strXX = GetIEEE(strReal & strImag)
			.Rows.Item(3).Cells(6).Value = strXX
			
			strA = VB.Mid(strResult, 33, 8)
			strByte1 = Mid(strA, 1, 2)
			strByte2 = Mid(strA, 3, 2)
			strByte3 = Mid(strA, 5, 2)
			strByte4 = Mid(strA, 7, 2)
			strImag = HexToBin(strByte2 & strByte1)
			strReal = HexToBin(strByte4 & strByte3)
			strXX = GetIEEE(strReal & strImag)
			.Rows.Item(4).Cells(6).Value = strXX
			
			strA = VB.Mid(strResult, 41, 8)
			strByte1 = Mid(strA, 1, 2)
			strByte2 = Mid(strA, 3, 2)
			strByte3 = Mid(strA, 5, 2)
			strByte4 = Mid(strA, 7, 2)
			strImag = HexToBin(strByte2 & strByte1)
			strReal = HexToBin(strByte4 & strByte3)
			strXX = GetIEEE(strReal & strImag)
			.Rows.Item(5).Cells(6).Value = strXX
			
			strA = VB.Mid(strResult, 49, 8)
			strByte1 = Mid(strA, 1, 2)
			strByte2 = Mid(strA, 3, 2)
			strByte3 = Mid(strA, 5, 2)
			strByte4 = Mid(strA, 7, 2)
			strImag = HexToBin(strByte2 & strByte1)
			strReal = HexToBin(strByte4 & strByte3)
			strXX = GetIEEE(strReal & strImag)
			.Rows.Item(6).Cells(6).Value = strXX
			
			strA = VB.Mid(strResult, 57, 8)
			strByte1 = Mid(strA, 1, 2)
			strByte2 = Mid(strA, 3, 2)
			strByte3 = Mid(strA, 5, 2)
			strByte4 = Mid(strA, 7, 2)
			strImag = HexToBin(strByte2 & strByte1)
			strReal = HexToBin(strByte4 & strByte3)
			strXX = GetIEEE(strReal & strImag)
			.Rows.Item(7).Cells(6).Value = strXX
			
		End With
		
		
		If TimerSearch.Enabled = False Then Exit Sub
		
		If _useTcp = True Then '지능형표준
			' Start address 928 fills column 8 with the same reversed half order as the 896 block.
			strResult = Modbus03H_TCP(g_iStation, 928, 16, False)
		Else '지능형표준
			strResult = Modbus03H_RTU(g_iStation, 928, 16, False)
		End If '지능형표준
		
		If strResult = "" Then Exit Sub
		
		
		With GridAI3
			strA = VB.Mid(strResult, 1, 8)
			strByte1 = Mid(strA, 1, 2)
			strByte2 = Mid(strA, 3, 2)
			strByte3 = Mid(strA, 5, 2)
			strByte4 = Mid(strA, 7, 2)
			strImag = HexToBin(strByte2 & strByte1)
			strReal = HexToBin(strByte4 & strByte3)
			' strReal in front again; changing this order in only some of the columns 6 to 10
			' would make those columns disagree with their neighbours.
			strXX = GetIEEE(strReal & strImag)
			.Rows.Item(0).Cells(8).Value = strXX
			
			strA = VB.Mid(strResult, 9, 8)
			strByte1 = Mid(strA, 1, 2)
			strByte2 = Mid(strA, 3, 2)
			strByte3 = Mid(strA, 5, 2)
			strByte4 = Mid(strA, 7, 2)
			strImag = HexToBin(strByte2 & strByte1)
			strReal = HexToBin(strByte4 & strByte3)
			strXX = GetIEEE(strReal & strImag)
			.Rows.Item(1).Cells(8).Value = strXX
			
			strA = VB.Mid(strResult, 17, 8)
			strByte1 = Mid(strA, 1, 2)
			strByte2 = Mid(strA, 3, 2)
			strByte3 = Mid(strA, 5, 2)
			strByte4 = Mid(strA, 7, 2)
			strImag = HexToBin(strByte2 & strByte1)
			strReal = HexToBin(strByte4 & strByte3)
			strXX = GetIEEE(strReal & strImag)
			.Rows.Item(2).Cells(8).Value = strXX
			
			strA = VB.Mid(strResult, 25, 8)
			strByte1 = Mid(strA, 1, 2)
			strByte2 = Mid(strA, 3, 2)
			strByte3 = Mid(strA, 5, 2)
			strByte4 = Mid(strA, 7, 2)
			strImag = HexToBin(strByte2 & strByte1)
			strReal = HexToBin(strByte4 & strByte3)
			strXX = GetIEEE(strReal & strImag)
			.Rows.Item(3).Cells(8).Value = strXX
			
			strA = VB.Mid(strResult, 33, 8)
			strByte1 = Mid(strA, 1, 2)
			strByte2 = Mid(strA, 3, 2)
			strByte3 = Mid(strA, 5, 2)
			strByte4 = Mid(strA, 7, 2)
			strImag = HexToBin(strByte2 & strByte1)
			strReal = HexToBin(strByte4 & strByte3)
			strXX = GetIEEE(strReal & strImag)
			.Rows.Item(4).Cells(8).Value = strXX
			
			strA = VB.Mid(strResult, 41, 8)
			strByte1 = Mid(strA, 1, 2)
			strByte2 = Mid(strA, 3, 2)
			strByte3 = Mid(strA, 5, 2)
			strByte4 = Mid(strA, 7, 2)
			strImag = HexToBin(strByte2 & strByte1)
			strReal = HexToBin(strByte4 & strByte3)
			strXX = GetIEEE(strReal & strImag)
			.Rows.Item(5).Cells(8).Value = strXX
			
			strA = VB.Mid(strResult, 49, 8)
			strByte1 = Mid(strA, 1, 2)
			strByte2 = Mid(strA, 3, 2)
			strByte3 = Mid(strA, 5, 2)
			strByte4 = Mid(strA, 7, 2)
			strImag = HexToBin(strByte2 & strByte1)
			strReal = HexToBin(strByte4 & strByte3)
			strXX = GetIEEE(strReal & strImag)
			.Rows.Item(6).Cells(8).Value = strXX
			
			strA = VB.Mid(strResult, 57, 8)
			strByte1 = Mid(strA, 1, 2)
			strByte2 = Mid(strA, 3, 2)
			strByte3 = Mid(strA, 5, 2)
			strByte4 = Mid(strA, 7, 2)
			strImag = HexToBin(strByte2 & strByte1)
			strReal = HexToBin(strByte4 & strByte3)
			strXX = GetIEEE(strReal & strImag)
			.Rows.Item(7).Cells(8).Value = strXX
			
		End With
		
		
		If TimerSearch.Enabled = False Then Exit Sub
		
		If _useTcp = True Then '지능형표준
			' Start address 960, the last block, fills column 10; after it returns successfully
			' every value column has been refreshed in this pass.
			strResult = Modbus03H_TCP(g_iStation, 960, 16, False)
		Else '지능형표준
			strResult = Modbus03H_RTU(g_iStation, 960, 16, False)
		End If '지능형표준
		
		If strResult = "" Then Exit Sub
		
		
		With GridAI3
			strA = VB.Mid(strResult, 1, 8)
			strByte1 = Mid(strA, 1, 2)
			strByte2 = Mid(strA, 3, 2)
			strByte3 = Mid(strA, 5, 2)
			strByte4 = Mid(strA, 7, 2)
			strImag = HexToBin(strByte2 & strByte1)
			strReal = HexToBin(strByte4 & strByte3)
			strXX = GetIEEE(strReal & strImag)
			' Uses the same byte swap and reversed half order as columns 6 and 8.
			.Rows.Item(0).Cells(10).Value = strXX
			
			strA = VB.Mid(strResult, 9, 8)
			strByte1 = Mid(strA, 1, 2)
			strByte2 = Mid(strA, 3, 2)
			strByte3 = Mid(strA, 5, 2)
			strByte4 = Mid(strA, 7, 2)
			strImag = HexToBin(strByte2 & strByte1)
			strReal = HexToBin(strByte4 & strByte3)
			strXX = GetIEEE(strReal & strImag)
			.Rows.Item(1).Cells(10).Value = strXX
			
			strA = VB.Mid(strResult, 17, 8)
			strByte1 = Mid(strA, 1, 2)
			strByte2 = Mid(strA, 3, 2)
			strByte3 = Mid(strA, 5, 2)
			strByte4 = Mid(strA, 7, 2)
			strImag = HexToBin(strByte2 & strByte1)
			strReal = HexToBin(strByte4 & strByte3)
			strXX = GetIEEE(strReal & strImag)
			.Rows.Item(2).Cells(10).Value = strXX
			
			strA = VB.Mid(strResult, 25, 8)
			strByte1 = Mid(strA, 1, 2)
			strByte2 = Mid(strA, 3, 2)
			strByte3 = Mid(strA, 5, 2)
			strByte4 = Mid(strA, 7, 2)
			strImag = HexToBin(strByte2 & strByte1)
			strReal = HexToBin(strByte4 & strByte3)
			strXX = GetIEEE(strReal & strImag)
			.Rows.Item(3).Cells(10).Value = strXX
			
			strA = VB.Mid(strResult, 33, 8)
			strByte1 = Mid(strA, 1, 2)
			strByte2 = Mid(strA, 3, 2)
			strByte3 = Mid(strA, 5, 2)
			strByte4 = Mid(strA, 7, 2)
			strImag = HexToBin(strByte2 & strByte1)
			strReal = HexToBin(strByte4 & strByte3)
			strXX = GetIEEE(strReal & strImag)
			.Rows.Item(4).Cells(10).Value = strXX
			
			strA = VB.Mid(strResult, 41, 8)
			strByte1 = Mid(strA, 1, 2)
			strByte2 = Mid(strA, 3, 2)
			strByte3 = Mid(strA, 5, 2)
			strByte4 = Mid(strA, 7, 2)
			strImag = HexToBin(strByte2 & strByte1)
			strReal = HexToBin(strByte4 & strByte3)
			strXX = GetIEEE(strReal & strImag)
			.Rows.Item(5).Cells(10).Value = strXX
			
			strA = VB.Mid(strResult, 49, 8)
			strByte1 = Mid(strA, 1, 2)
			strByte2 = Mid(strA, 3, 2)
			strByte3 = Mid(strA, 5, 2)
			strByte4 = Mid(strA, 7, 2)
			strImag = HexToBin(strByte2 & strByte1)
			strReal = HexToBin(strByte4 & strByte3)
			strXX = GetIEEE(strReal & strImag)
			.Rows.Item(6).Cells(10).Value = strXX
			
			strA = VB.Mid(strResult, 57, 8)
			strByte1 = Mid(strA, 1, 2)
			strByte2 = Mid(strA, 3, 2)
			strByte3 = Mid(strA, 5, 2)
			strByte4 = Mid(strA, 7, 2)
			strImag = HexToBin(strByte2 & strByte1)
			strReal = HexToBin(strByte4 & strByte3)
			strXX = GetIEEE(strReal & strImag)
			' Chunk 7 (characters 57 to 64) goes to row 7, the last cell written; the method then
			' ends without further checks.
			.Rows.Item(7).Cells(10).Value = strXX
			
		End With
		
	End Sub
End Class
