' Shows and edits four analog-input offsets that the device holds as signed 16-bit words scaled by
' 100. ReadMisc fetches the words over Modbus RTU or ASCII, and GetReadValue turns each hex word
' into decimal text for the txtAIOffset boxes. cmdUpdateMisc_Click goes the other way: it checks
' the boxes, encodes each with GetWriteValue, writes all four in one request, then calls ReadMisc
' so the boxes show what the device now holds. Both paths read the shared g_strErrMessage that the
' Modbus calls set, and a disconnected-port message removes the module's tree nodes.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Threading
Partial Public Class AnalogInputForm
	Inherits System.Windows.Forms.Form
	
	
	''' <summary>
	''' Returns False without touching the boxes when an earlier error is pending, the port dropped
	''' or the reply is empty. flgAlarm only decides whether that error is also shown in a message
	''' box. An unknown g_sProtocol leaves the reply empty, so it fails too.
	''' </summary>
	Private Function ReadMisc(ByVal flgAlarm As Boolean) As Boolean
		Dim strInReport, strValue As String
		Dim i As Integer
		
        If g_sGartatiaKey = "GartatiaKey" Then Return False
		If g_strErrMessage <> "OK" Then
			ReadMisc = False
			Exit Function
		End If
		
		strInReport = ""
		Select Case g_sProtocol
			Case "RTU"
                strInReport = Modbus03H_RTU(g_iStation, 225, 4, False)
			Case "ASCII"
                strInReport = Modbus03H_ASCII(g_iStation, 225, 4, False)
		End Select
		
		If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
			ReadMisc = False
			Exit Function
		End If
		
		If g_strErrMessage <> "OK" Or strInReport = "" Then
			ClearDIDOForTimeout(g_strErrMessage)
			If flgAlarm = True Then
				MsgBox(g_strErrMessage & Space(6), vbExclamation, "DRADETO")
			End If
			
			ReadMisc = False
			Exit Function
		End If
		
		' The reply is a run of four-character hex words, one per box in order, so box i takes
		' characters i*4+1 to i*4+4.
		For i = 0 To UBound(txtAIOffset)
			strValue = Mid(strInReport, i * 4 + 1, 4)
			txtAIOffset(i).Text = GetReadValue(strValue)
		Next 
		
		ReadMisc = True
	End Function
	
	''' <summary>
	''' Decodes a word as two's complement with two implied decimals, padding to at least two
	''' fraction digits. For example, 150 gives "1", the separator, then "50", and 5 gives "0", the
	''' separator, then "05".
	''' </summary>
	Private Function GetReadValue(ByVal sHex As String) As String
		Dim intTemp, nLen, hexValue As Integer
		Dim strTemp As String
		
		hexValue = GetHexValue(sHex)
		If hexValue <= 32767 Then
			strTemp = CStr(hexValue)
			nLen = Len(CStr(hexValue))
			If nLen = 1 Then
                strTemp = "0" & g_sDecimalSeparator & "0" & strTemp
            ElseIf nLen = 2 Then
                strTemp = "0" & g_sDecimalSeparator & strTemp
            Else
                strTemp = (hexValue \ 100) & g_sDecimalSeparator & VB.Right(strTemp, 2)
            End If
		Else
			' Values above 32767 are negative in 16 bits, so the magnitude is formatted and the
			' minus added afterward: 65386 becomes 150, then "-1" plus the separator and "50".
			hexValue = 65536 - hexValue
			strTemp = CStr(hexValue)
			nLen = Len(CStr(hexValue))
			If nLen = 1 Then
                strTemp = "0" & g_sDecimalSeparator & "0" & strTemp
            ElseIf nLen = 2 Then
                strTemp = "0" & g_sDecimalSeparator & strTemp
            Else
                strTemp = (hexValue \ 100) & g_sDecimalSeparator & VB.Right(strTemp, 2)
            End If
			strTemp = "-" & strTemp
		End If
		GetReadValue = strTemp
	End Function
	
	Private Sub cmdUpdateMisc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdateMisc.Click
		Dim strOutReport, strInReport As String
		Dim i, j, n As Integer
        Dim sString As String()

        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub
        If Not CommandButtonPreHandle(TimerSearch) Then Exit Sub

        ' Writing is refused while the device reports normal mode.
        If isInNormalMode() Then
            SettingForUpdateOK(LoadLangString("0922"), vbExclamation, TimerSearch, True)
            Exit Sub
        End If
		
		' Every box is checked as numeric before any is range-checked, so the CDbl calls below
		' cannot fail on text.
		For i = 0 To UBound(txtAIOffset)
            If Not IsNumeric(txtAIOffset(i).Text) Then
                txtAIOffset(i).Focus()
                MsgBox(LoadLangString("9033") & Space(6), vbExclamation, "DRADETO")

                Cursor = System.Windows.Forms.Cursors.Default
                TimerSearch.Enabled = True
                Exit Sub
            End If
        Next i
		
		For j = 0 To UBound(txtAIOffset)
            ' These limits are the signed 16-bit range divided by 100, so each accepted value fits
            ' GetWriteValue's encoding.
            If CDbl(txtAIOffset(j).Text) < -327.67 Or CDbl(txtAIOffset(j).Text) > 327.67 Then
                txtAIOffset(j).Focus()
                MsgBox(LoadLangString("9034") & " -327" & g_sDecimalSeparator & "67 ~ 327" & g_sDecimalSeparator & "67" & Space(6), vbExclamation, "DRADETO")
                Cursor = System.Windows.Forms.Cursors.Default
                TimerSearch.Enabled = True
                Exit Sub
            End If
        Next j
		
		strInReport = ""
		
		' Error trapping stays on for the rest of the handler. Any error while clearing the serial
		' buffers is treated as a lost port, and Ethernet connections skip the clearing.
		On Error Resume Next
        If Not g_isEthernetConnected Then
            'clear comport
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()
            'clear comport end
            If Err.Number > 0 Then
                g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
                ComIsDisconnected()
                Exit Sub
            End If
        End If

        For n = 0 To UBound(txtAIOffset)
            strInReport += GetWriteValue(CSng(txtAIOffset(n).Text))
        Next

		' The encoded words are joined in box order and written in one request starting at the
		' address ReadMisc reads.
		strOutReport = Modbus10H_RTU(0, 225, 4, strInReport)
		
		If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
			Exit Sub
		End If
		
		If g_strErrMessage <> "OK" Or strOutReport = "" Then
			ClearDIDOForTimeout("Disconnected")
			SettingForTimeout(g_strErrMessage, vbExclamation, TimerSearch, True)
			Exit Sub
		End If
		
		' The read-back refreshes the boxes, and its own failure does not stop the success
		' message.
		Thread.Sleep(100)
		ReadMisc(False)
		SettingForUpdateOK(g_strUpdateSuccess & Space(6), vbInformation, TimerSearch, True)
	End Sub
	
	''' <summary>
	''' Encodes hundredths as a four-digit two's-complement hex word. For example, 1.5 gives 150,
	''' then Hex "96", then "0096", while -1.5 gives 65536-150 = 65386, which is "FF6A". Rounding
	''' happens when the Single product is assigned to the Integer.
	''' </summary>
	Private Function GetWriteValue(ByVal sngWrite As Single) As String
		Dim intTemp As Integer
		Dim strValue As String
		
        If sngWrite >= 0 And sngWrite <= 327.67 Then
            intTemp = sngWrite * 100
        Else
            sngWrite = sngWrite * -1
            intTemp = sngWrite * 100
            intTemp = 65536 - intTemp
        End If
		strValue = VB.Right("000" & Hex(intTemp), 4)
		GetWriteValue = strValue
	End Function
	
	Private Function isInNormalMode() As Boolean
		Dim strRead As String
        If g_sProtocol = "RTU" Then
            strRead = Modbus03H_RTU(g_iStation, 223, 1, False)
        Else
            strRead = Modbus03H_ASCII(g_iStation, 223, 1, False)
        End If
        ' Only a reply of exactly 0001 counts as normal, so an empty reply from a failed read
        ' counts as not normal.
        isInNormalMode = IIf(strRead = "0001", True, False)
	End Function
	
	''' <summary>
	''' Works like isInNormalMode but tells the user why it fails. An empty reply shows the current
	''' error, 0001 shows the normal-mode message, and any other reply returns True.
	''' </summary>
	Private Function isInitMode() As Boolean
		Dim strRead As String
		
        If g_sProtocol = "RTU" Then
            strRead = Modbus03H_RTU(g_iStation, 223, 1, False)
        Else
            strRead = Modbus03H_ASCII(g_iStation, 223, 1, False)
        End If

        If strRead = "" Then
            SettingForUpdateOK(g_strErrMessage & Space(6), vbExclamation, TimerSearch, True)
            isInitMode = False
            Exit Function
        End If

        If strRead = "0001" Then
            SettingForUpdateOK(LoadLangString("0922") & Space(6), vbExclamation, TimerSearch, True)
            isInitMode = False
            Exit Function
        End If

        isInitMode = True
	End Function
	
	Private Sub SSTabAnalog_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SSTabAnalog.SelectedIndexChanged
		m_iSelectedTabIndex = SSTabAnalog.SelectedIndex
	End Sub
End Class
