' Handles the enabled and miscellaneous tabs of the form: it reads and writes two groups of enable
' flags as Modbus coils, reads eight offset registers into the txtAQOffset boxes, and filters what
' can be typed into those boxes. Each button handler first calls
' CommandButtonPreHandle(TimerSearch) and, on a serial link, empties the port buffers, then hands
' off to ReadEnabled, ReadMisc or a write loop. After every Modbus call the code checks the shared
' g_strErrMessage: the disconnect text removes the module node, and any text other than "OK", or
' an empty reply, clears the form for a timeout. g_sProtocol picks the RTU or ASCII form of each
' request and g_iStation gives the station address. GetIEEE and GetPow turn a string of sign,
' exponent and fraction bits into number text.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class AnalogOutputForm
	Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Expects a string of "0"/"1" characters laid out as 1 sign bit, 8 exponent bits and the rest
    ''' as fraction bits, and returns the number as text with its decimals cut to at most three
    ''' places.
    ''' </summary>
    Private Function GetIEEE(ByVal sPass As String) As String

        Dim i As Integer
        Dim Char1 As String
        Dim Char2 As String
        Dim sign As String
        Dim exp As String
        Dim fraction As String
        Dim dFraction As Single
        Dim value As Single
        Dim exponent As Integer
        Dim arrFraction() As String
        Dim strResult As String

        ' Mid is 1-based, so character 1 is the sign, characters 2 to 9 are the exponent, and
        ' everything from character 10 on is the fraction, whatever its length.
        sign = Mid(sPass, 1, 1)
        exp = Mid(sPass, 2, 8)
        fraction = Mid(sPass, 10)

        Char1 = BinToHex((Mid(exp, 1, 4)))
        Char2 = BinToHex(Mid(exp, 5, 4))
        ' The exponent is read as two 4-bit groups that are joined before conversion, and 127 is
        ' subtracted from the result.
        exponent = CInt(GetHexValue(Char1 & Char2) - 127)

        ' An exponent of -127 returns "0" at once and skips the fraction, even when fraction bits
        ' are set; the Integer 0 becomes the String "0".
        If exponent = -127 Then
            Return 0
        End If

        'Calculate fraction at first
        For i = 1 To Len(fraction) Step 1
            ' Fraction bit i is worth 1/2^i, so "101" adds 0.5 + 0.125 = 0.625; a character that
            ' is not a digit makes CDbl raise an error.
            If CDbl(Mid(fraction, i, 1)) = 1 Then
                dFraction = dFraction + (1 / GetPow(2, i))
            End If
        Next i

        ' The leading 1 is implied, so fraction bits "1000…" (0.5) with exponent 1 give (1 + 0.5)
        ' * 2 = 3, and a sign of "1" makes the result -3.
        value = (1 + dFraction) * GetPow(2, exponent)
        If CDbl(sign) = 1 Then
            value = value * (-1)
        End If

        ' ToString formats with the current culture, so the split uses the same decimal separator. The
        ' decimals are cut to three places, not rounded: 3.14159 shows as "3.141".
        strResult = value.ToString("0." & New String("#"c, 45))
        ' Whole numbers have no decimal separator in their text and are returned as they are, for
        ' example "3".
        If InStr(strResult, g_sDecimalSeparator) > 0 Then
            arrFraction = Split(strResult, g_sDecimalSeparator)
            If Len(arrFraction(1)) > 3 Then
                strResult = arrFraction(0) & g_sDecimalSeparator & Mid(arrFraction(1), 1, 3)
            Else
                strResult = arrFraction(0) & g_sDecimalSeparator & arrFraction(1)
            End If
        End If
        GetIEEE = strResult

    End Function

    ''' <summary>
    ''' Raises a to the whole-number power b by repeated Single multiplication: GetPow(2, 3) starts
    ''' from 2 and multiplies twice to reach 8, and b = 0 returns 1 for any a.
    ''' </summary>
    Private Function GetPow(ByVal a As Long, ByVal b As Long) As Single

        Dim i As Long
        Dim iTotal As Single

        If b = 0 Then
            GetPow = 1
        ElseIf b = 1 Then
            GetPow = a
        Else
            iTotal = a
            If b > 0 Then
                For i = 1 To b - 1
                    iTotal = iTotal * a
                Next i
            Else
                ' For a negative b the loop runs |b| - 1 times and the result is then inverted:
                ' GetPow(2, -3) gives 2 * 2 * 2 = 8 and then 1/8 = 0.125, while GetPow(2, -1)
                ' skips the loop and gives 0.5.
                For i = -1 To b + 1 Step -1
                    iTotal = iTotal * a
                Next i
                iTotal = 1 / iTotal
            End If
            GetPow = iTotal
        End If

    End Function

    ''' <summary>
    ''' Lets through "-", backspace (code 8) and the digits 0 to 9 (codes 48 to 57), and turns every
    ''' other key into Chr(0); "-" is allowed at any position, so the text can still be malformed
    ''' until the box loses focus.
    ''' </summary>
    Private Sub txtAIOffset0_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtAQOffset0.KeyPress
        If CStr(eventArgs.KeyChar) = "-" Then
            Exit Sub
        End If

        If Asc(eventArgs.KeyChar) <> 8 Then
            If (Asc(eventArgs.KeyChar) < 48 Or Asc(eventArgs.KeyChar) > 57) Then
                eventArgs.KeyChar = Chr(0)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Val reads only the leading number, so "12-3" becomes "12" and "-" or an empty box becomes
    ''' "0"; setting Text on an Object sender depends on the late binding that Option Strict Off
    ''' allows.
    ''' </summary>
    Private Sub txtAQOffset0_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAQOffset0.Leave
        eventSender.Text = Val(eventSender.Text)
    End Sub
    Private Sub txtAIOffset1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtAQOffset1.KeyPress
        If CStr(eventArgs.KeyChar) = "-" Then
            Exit Sub
        End If

        If Asc(eventArgs.KeyChar) <> 8 Then
            If (Asc(eventArgs.KeyChar) < 48 Or Asc(eventArgs.KeyChar) > 57) Then
                eventArgs.KeyChar = Chr(0)
            End If
        End If
    End Sub
    Private Sub txtAQOffset1_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAQOffset1.Leave
        eventSender.Text = Val(eventSender.Text)
    End Sub
    Private Sub txtAIOffset2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtAQOffset2.KeyPress
        If CStr(eventArgs.KeyChar) = "-" Then
            Exit Sub
        End If

        If Asc(eventArgs.KeyChar) <> 8 Then
            If (Asc(eventArgs.KeyChar) < 48 Or Asc(eventArgs.KeyChar) > 57) Then
                eventArgs.KeyChar = Chr(0)
            End If
        End If
    End Sub
    Private Sub txtAQOffset2_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAQOffset2.Leave
        eventSender.Text = Val(eventSender.Text)
    End Sub
    Private Sub txtAIOffset3_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtAQOffset3.KeyPress
        If CStr(eventArgs.KeyChar) = "-" Then
            Exit Sub
        End If

        If Asc(eventArgs.KeyChar) <> 8 Then
            If (Asc(eventArgs.KeyChar) < 48 Or Asc(eventArgs.KeyChar) > 57) Then
                eventArgs.KeyChar = Chr(0)
            End If
        End If
    End Sub
    Private Sub txtAQOffset3_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAQOffset3.Leave
        eventSender.Text = Val(eventSender.Text)
    End Sub
    Private Sub txtAIOffset4_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtAQOffset4.KeyPress
        If CStr(eventArgs.KeyChar) = "-" Then
            Exit Sub
        End If

        If Asc(eventArgs.KeyChar) <> 8 Then
            If (Asc(eventArgs.KeyChar) < 48 Or Asc(eventArgs.KeyChar) > 57) Then
                eventArgs.KeyChar = Chr(0)
            End If
        End If
    End Sub
    Private Sub txtAQOffset4_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAQOffset4.Leave
        eventSender.Text = Val(eventSender.Text)
    End Sub
    Private Sub txtAIOffset5_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtAQOffset5.KeyPress
        If CStr(eventArgs.KeyChar) = "-" Then
            Exit Sub
        End If

        If Asc(eventArgs.KeyChar) <> 8 Then
            If (Asc(eventArgs.KeyChar) < 48 Or Asc(eventArgs.KeyChar) > 57) Then
                eventArgs.KeyChar = Chr(0)
            End If
        End If
    End Sub
    Private Sub txtAQOffset5_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAQOffset5.Leave
        eventSender.Text = Val(eventSender.Text)
    End Sub
    Private Sub txtAIOffset6_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtAQOffset6.KeyPress
        If CStr(eventArgs.KeyChar) = "-" Then
            Exit Sub
        End If

        If Asc(eventArgs.KeyChar) <> 8 Then
            If (Asc(eventArgs.KeyChar) < 48 Or Asc(eventArgs.KeyChar) > 57) Then
                eventArgs.KeyChar = Chr(0)
            End If
        End If
    End Sub
    Private Sub txtAQOffset6_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAQOffset6.Leave
        eventSender.Text = Val(eventSender.Text)
    End Sub
    Private Sub txtAIOffset7_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtAQOffset7.KeyPress
        If CStr(eventArgs.KeyChar) = "-" Then
            Exit Sub
        End If

        If Asc(eventArgs.KeyChar) <> 8 Then
            If (Asc(eventArgs.KeyChar) < 48 Or Asc(eventArgs.KeyChar) > 57) Then
                eventArgs.KeyChar = Chr(0)
            End If
        End If
    End Sub
    Private Sub txtAQOffset7_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAQOffset7.Leave
        eventSender.Text = Val(eventSender.Text)
	End Sub

    ''' <summary>
    ''' Reloads the enabled tab from the device and reports success with language string "0512" only
    ''' when the read worked.
    ''' </summary>
    Private Sub cmdRestoreEnabled_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRestoreEnabled.Click
        Dim nReturn As Boolean

        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub
        ' On Error Resume Next lasts for the rest of this handler, so an error from the buffer
        ' calls, or from inside ReadEnabled, moves on to the next line; if ReadEnabled fails that
        ' way, nReturn keeps its default of False.
        On Error Resume Next
        If g_isEthernetConnected = False Then
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()
            ' A failure while emptying the serial buffers is reported with the same "COM<n>
            ' <disconnected>" text that the read functions compare against.
            If Err.Number > 0 Then
                g_strErrMessage = "COM" & CStr(g_iCOMPort) & " " & g_strIsDisconnected
                ComIsDisconnected()
                Exit Sub
            End If
        End If

        nReturn = ReadEnabled(False)
        ' SettingParams runs before the result is tested, so it runs after both a failed and a
        ' successful read.
        SettingParams(TimerSearch)
        If nReturn = False Then Exit Sub

        MsgBox(LoadLangString("0512") & Space(10), MsgBoxStyle.Information, "Vantrel")
    End Sub

    ' flgAlarm : True - show a message box on a read error; False - no message box
    Private Function ReadEnabled(ByVal flgAlarm As Boolean) As Boolean

        Dim i As Integer
        Dim arrPMWReturn(7) As String
        Dim arrABPhaseReturn(3) As String
        Dim sCounterReturn As String

        ' Leaving here skips every request and returns the Boolean default, False.
        If g_sGartatiaKey = "GartatiaKey" Then Exit Function

        sCounterReturn = ""

        If g_sProtocol = "RTU" Then
            ' Reads 8 coils starting at address 80 with function 01; an unknown g_sProtocol leaves
            ' the reply empty, which leads to the timeout branch below.
            sCounterReturn = Modbus01H_RTU(g_iStation, 80, 8, False)
        ElseIf g_sProtocol = "ASCII" Then
            sCounterReturn = Modbus01H_ASCII(g_iStation, 80, 8, False)
        End If
        ' The disconnect text removes the selected module node without clearing the form or
        ' showing a message; any other failure clears the form and shows the error only when
        ' flgAlarm is True.
        If g_strErrMessage = "COM" & CStr(g_iCOMPort) & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            ReadEnabled = False
            Exit Function
        ElseIf g_strErrMessage <> "OK" Or sCounterReturn = "" Then
            ClearFormForTimeout(g_strErrMessage)
            If flgAlarm Then
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "Vantrel")
            End If
            ReadEnabled = False
            Exit Function
        End If

        ' Character i+1 of the reversed bit string sets check box i; a character other than "0" or
        ' "1", or a reply too short to reach that position, leaves the box unchanged.
        sCounterReturn = HexToBin(sCounterReturn)
        sCounterReturn = Reverse(sCounterReturn)

        For i = 0 To 7
            arrPMWReturn(i) = Mid(sCounterReturn, i + 1, 1)
            If arrPMWReturn(i) = "0" Then
                _pmwCheckBoxes(i).Checked = False
            ElseIf arrPMWReturn(i) = "1" Then
                _pmwCheckBoxes(i).Checked = True
            End If
        Next i

        If g_sProtocol = "RTU" Then
            ' The second group is 4 coils starting at address 96, applied to chkABPhase(0) to
            ' chkABPhase(3) the same way.
            sCounterReturn = Modbus01H_RTU(g_iStation, 96, 4, False)
        ElseIf g_sProtocol = "ASCII" Then
            sCounterReturn = Modbus01H_ASCII(g_iStation, 96, 4, False)
        End If
        If g_strErrMessage = "COM" & CStr(g_iCOMPort) & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            ReadEnabled = False
            Exit Function
        ElseIf g_strErrMessage <> "OK" Or sCounterReturn = "" Then
            ClearFormForTimeout(g_strErrMessage)
            If flgAlarm Then
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "Vantrel")
            End If
            ReadEnabled = False
            Exit Function
        End If

        sCounterReturn = HexToBin(sCounterReturn)
        sCounterReturn = Reverse(sCounterReturn)

        For i = 0 To 3
            arrABPhaseReturn(i) = Mid(sCounterReturn, i + 1, 1)
            If arrABPhaseReturn(i) = "0" Then
                chkABPhase(i).Checked = False
            ElseIf arrABPhaseReturn(i) = "1" Then
                chkABPhase(i).Checked = True
            End If
        Next i

        ReadEnabled = True
    End Function

	''' <summary>
	''' Writes each check box to its own coil with function 05, "FF" for checked and "00" for
	''' cleared: the eight _pmwCheckBoxes go to addresses 80 to 87 and the four chkABPhase boxes to
	''' 96 to 99.
	''' </summary>
	Private Sub cmdUpdateEnabled_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUpdateEnabled.Click
        Dim i As Integer
        Dim sCounter01, sCounter02 As String

        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub
        sCounter01 = ""
        sCounter02 = ""

        On Error Resume Next
        If g_isEthernetConnected = False Then
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()
            If Err.Number > 0 Then
                g_strErrMessage = "COM" & CStr(g_iCOMPort) & " " & g_strIsDisconnected
                ComIsDisconnected()
                Exit Sub
            End If
        End If

        For i = 0 To 7
            If _pmwCheckBoxes(i).Checked = True Then sCounter02 = "FF"
            If _pmwCheckBoxes(i).Checked = False Then sCounter02 = "00"

            ' Station 0 always goes through the RTU writer, even when the protocol is ASCII.
            If g_sProtocol = "RTU" Or g_iStation = 0 Then
                sCounter01 = Modbus05H_RTU(g_iStation, 80 + i, sCounter02)
            ElseIf g_sProtocol = "ASCII" Then
                sCounter01 = Modbus05H_ASCII(g_iStation, 80 + i, sCounter02)
            End If
        Next i
        ' The status is checked once after all eight writes, using the last reply and the
        ' g_strErrMessage left by the last call; the second group is written only if this check
        ' passes.
        If g_strErrMessage = "COM" & CStr(g_iCOMPort) & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        ElseIf g_strErrMessage <> "OK" Or sCounter01 = "" Then
            ClearFormForTimeout("Disconnected")
            SettingForTimeout(g_strErrMessage, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, TimerSearch, True)
            Exit Sub
        End If

        For i = 0 To 3
            If chkABPhase(i).Checked = True Then sCounter02 = "FF"
            If chkABPhase(i).Checked = False Then sCounter02 = "00"

            If g_sProtocol = "RTU" Or g_iStation = 0 Then
                sCounter01 = Modbus05H_RTU(g_iStation, 96 + i, sCounter02)
            ElseIf g_sProtocol = "ASCII" Then
                sCounter01 = Modbus05H_ASCII(g_iStation, 96 + i, sCounter02)
            End If
        Next i
        If g_strErrMessage = "COM" & CStr(g_iCOMPort) & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        ElseIf g_strErrMessage <> "OK" Or sCounter01 = "" Then
            ClearFormForTimeout("Disconnected")
            SettingForTimeout(g_strErrMessage, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, TimerSearch, True)
            Exit Sub
        End If
        ' Reading the coils back after the writes puts the device's values into the check boxes
        ' before the success message is shown.
        ReadEnabled(False)
        SettingForUpdateOK(g_strUpdateSuccess & Space(6), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, TimerSearch, True)

    End Sub

    ''' <summary>
    ''' Works like cmdRestoreEnabled_Click, but reloads the offset boxes through ReadMisc.
    ''' </summary>
    Private Sub cmdRestoreMisc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRestoreMisc.Click
        Dim nReturn As Boolean

        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub
        On Error Resume Next
        If g_isEthernetConnected = False Then
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()
            If Err.Number > 0 Then
                g_strErrMessage = "COM" & CStr(g_iCOMPort) & " " & g_strIsDisconnected
                ComIsDisconnected()
                Exit Sub
            End If
        End If

        nReturn = ReadMisc(False)
        SettingParams(TimerSearch)
        If nReturn = False Then Exit Sub

        MsgBox(LoadLangString("0512") & Space(10), MsgBoxStyle.Information, "Vantrel")
    End Sub

    ' flgAlarm : True - show a message box on a read error; False - no message box
    Private Function ReadMisc(ByVal flgAlarm As Boolean) As Boolean

        Dim iReturn As String
        Dim sCounterReturn As String
        Dim i As Integer

        ' Leaving here returns False without reading anything.
        If g_sGartatiaKey = "GartatiaKey" Then Exit Function

		' Unlike ReadEnabled, this refuses to read at all while an earlier error is still held in
		' g_strErrMessage.
		If g_strErrMessage <> "OK" Then
			ReadMisc = False
			Exit Function
		End If

        sCounterReturn = ""
        If g_sProtocol = "RTU" Then
            ' Reads 8 holding registers starting at 1274 with function 03; each register takes 4
            ' hex characters of the reply.
            sCounterReturn = Modbus03H_RTU(g_iStation, 1274, 8, False)
        ElseIf g_sProtocol = "ASCII" Then
            sCounterReturn = Modbus03H_ASCII(g_iStation, 1274, 8, False)
        End If
        If g_strErrMessage = "COM" & CStr(g_iCOMPort) & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            ReadMisc = False
            Exit Function
        ElseIf g_strErrMessage <> "OK" Or sCounterReturn = "" Then
            ClearFormForTimeout(g_strErrMessage)
            If flgAlarm Then
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "Vantrel")
            End If
            ReadMisc = False
            Exit Function
        End If

        For i = 0 To UBound(txtAQOffset)
            ' Box i takes characters i*4+1 to i*4+4, so box 2 reads characters 9 to 12.
            iReturn = Mid(sCounterReturn, (i * 4) + 1, 4)
            txtAQOffset(i).Text = GetReadValue(iReturn)
        Next i

        ReadMisc = True
    End Function

' iReturn value: 0 to 65535, e.g: 65461
    Private Function GetReadValue(ByVal sHex As String) As String
        Dim iReturn As Integer
        Dim sReturn As String

        iReturn = GetHexValue(sHex)

        ' Values up to 64535 are shown unchanged, and 64536 to 65535 are shown as negatives by
        ' subtracting from 65536: 65535 gives "-1" and 64536 gives "-1000", so negatives go down
        ' only to -1000.
        If iReturn < (65535 - 999) Then
            GetReadValue = CStr(iReturn)
        Else
            iReturn = 65536 - iReturn
            sReturn = CStr(iReturn)

            GetReadValue = "-" & sReturn
        End If
    End Function
End Class
