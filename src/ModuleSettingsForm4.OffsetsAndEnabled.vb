' Keeps the offset text boxes limited to digits, minus and backspace while typing, and rewrites
' each box as its parsed number when focus leaves. The enabled settings are Modbus coils: six
' coils from address 80 map onto PwmCheckBoxes and three from address 96 map onto chkABPhase, sent
' through the RTU or ASCII routine that g_sProtocol selects. Both restore buttons follow the same
' order. CommandButtonPreHandle must pass, the serial buffers are flushed when not on Ethernet,
' the read runs, SettingParams is called whether or not the read succeeded, and the success
' message appears only after a good read. The update button writes each coil in turn and then
' calls ReadEnabled so the boxes show what the device holds.
Imports System.Threading
Imports System.Net.Sockets
Imports System.Text
Imports System.Security
Partial Public Class ModuleSettingsForm4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Val parses the leading number and stops at the first character it cannot use, so "12-3"
    ''' becomes 12 and an empty box or a lone "-" becomes 0. The resulting Double is written back as
    ''' text, so "007" becomes "7". Because sender is typed Object, Text is reached by late binding.
    ''' </summary>
    Private Sub txtAQOffset1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQOffset1.Leave
        sender.Text = Val(sender.Text)
    End Sub

    ''' <summary>
    ''' Minus passes untouched, and so does backspace (code 8). Any other key outside the digit
    ''' codes 48 to 57 is overwritten with an empty character so it is not typed. Minus is accepted
    ''' at any position and any number of times, so the Leave handler is what reduces the text to
    ''' one number.
    ''' </summary>
    Private Sub txtAQOffset2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQOffset2.KeyPress
        If e.KeyChar = "-" Then
        Else
            If (Asc(e.KeyChar) <> 8) Then
                If (Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57) Then e.KeyChar = ""
            End If
        End If
    End Sub

    Private Sub txtAQOffset2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQOffset2.Leave
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtAQOffset3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQOffset3.KeyPress
        If e.KeyChar = "-" Then
        Else
            If (Asc(e.KeyChar) <> 8) Then
                If (Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57) Then e.KeyChar = ""
            End If
        End If
    End Sub

    Private Sub txtAQOffset3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQOffset3.Leave
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtAQOffset4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQOffset4.KeyPress
        If e.KeyChar = "-" Then
        Else
            If (Asc(e.KeyChar) <> 8) Then
                If (Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57) Then e.KeyChar = ""
            End If
        End If
    End Sub

    Private Sub txtAQOffset4_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQOffset4.Leave
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtAQOffset5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQOffset5.KeyPress
        If e.KeyChar = "-" Then
        Else
            If (Asc(e.KeyChar) <> 8) Then
                If (Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57) Then e.KeyChar = ""
            End If
        End If
    End Sub

    Private Sub txtAQOffset5_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQOffset5.Leave
        sender.Text = Val(sender.Text)
    End Sub

    ''' <summary>
    ''' Uses the same filter as the boxes above it, and is paired with a Leave handler that
    ''' normalises the text with Val.
    ''' </summary>
    Private Sub txtAQOffset10_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQOffset10.KeyPress
        If e.KeyChar = "-" Then
        Else
            If (Asc(e.KeyChar) <> 8) Then
                If (Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57) Then e.KeyChar = ""
            End If
        End If

    End Sub

    Private Sub txtAQOffset10_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQOffset10.Leave
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtAQOffset11_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQOffset11.KeyPress
        If e.KeyChar = "-" Then
        Else
            If (Asc(e.KeyChar) <> 8) Then
                If (Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57) Then e.KeyChar = ""
            End If
        End If

    End Sub

    Private Sub txtAQOffset11_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQOffset11.Leave
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtAQOffset12_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQOffset12.KeyPress
        If e.KeyChar = "-" Then
        Else
            If (Asc(e.KeyChar) <> 8) Then
                If (Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57) Then e.KeyChar = ""
            End If
        End If

    End Sub

    Private Sub txtAQOffset12_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQOffset12.Leave
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtAQOffset13_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQOffset13.KeyPress
        If e.KeyChar = "-" Then
        Else
            If (Asc(e.KeyChar) <> 8) Then
                If (Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57) Then e.KeyChar = ""
            End If
        End If

    End Sub

    Private Sub txtAQOffset13_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQOffset13.Leave
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtAQOffset14_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQOffset14.KeyPress
        If e.KeyChar = "-" Then
        Else
            If (Asc(e.KeyChar) <> 8) Then
                If (Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57) Then e.KeyChar = ""
            End If
        End If

    End Sub

    Private Sub txtAQOffset14_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQOffset14.Leave
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtAQOffset15_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQOffset15.KeyPress
        If e.KeyChar = "-" Then
        Else
            If (Asc(e.KeyChar) <> 8) Then
                If (Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57) Then e.KeyChar = ""
            End If
        End If

    End Sub

    Private Sub txtAQOffset15_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQOffset15.Leave
        sender.Text = Val(sender.Text)
    End Sub

    ''' <summary>
    ''' Re-reads the enabled coils from the device into the check boxes without showing an error box
    ''' on failure.
    ''' </summary>
    Private Sub cmdRestoreEnabled_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestoreEnabled.Click

        Dim success As Boolean

        ' When the pre-handle step refuses, the handler returns before touching the port or
        ' calling SettingParams.
        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub

        On Error Resume Next

        If Not g_isEthernetConnected Then
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()

            ' Under On Error Resume Next, a failure in either Discard call, such as a closed port,
            ' shows up only through Err.Number.
            If Err.Number > 0 Then
                g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
                ComIsDisconnected()
                Exit Sub
            End If
        End If

        success = ReadEnabled(False)

        ' SettingParams runs whether the read succeeded or not, so it must stay ahead of the early
        ' exit below.
        Call SettingParams(TimerSearch)

        If success = False Then
            Exit Sub
        End If

        MsgBox(LoadLangString("0512") & Space(10), MsgBoxStyle.Information, "Fabrikam")

    End Sub

    ''' <summary>
    ''' Returns True only when both coil reads succeed. flgAlarm decides whether a failure also
    ''' shows a message box.
    ''' </summary>
    Private Function ReadEnabled(ByVal flgAlarm As Boolean) As Boolean

        Dim i, j As Integer
        Dim strhex_B, strArray_B() As String
        Dim strhex_A, strArray_A() As String
        Dim strResponse As String

        ' When g_sGartatiaKey holds the literal "GartatiaKey", the function exits before any
        ' request and returns the Boolean default False, so callers treat it as a failed read.
        If g_sGartatiaKey = "GartatiaKey" Then Exit Function

        ReDim strArray_B(5)
        ReDim strArray_A(2)
        strResponse = ""

        ' Function 01 reads six coils starting at address 80. If g_sProtocol is neither value,
        ' strResponse stays empty and the checks below treat the read as failed.
        If g_sProtocol = "RTU" Then
            strResponse = Modbus01H_RTU(g_iStation, 80, 6, False)
        ElseIf g_sProtocol = "ASCII" Then
            strResponse = Modbus01H_ASCII(g_iStation, 80, 6, False)
        End If

        ' A disconnect message takes priority: the module's nodes are removed and the form is not
        ' cleared. Any other non-OK message, or an empty reply, clears the form.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call RemoveModuleNodes(g_SelectedNode)
            ReadEnabled = False
            Exit Function
        ElseIf g_strErrMessage <> "OK" Or strResponse = "" Then
            Call ClearFormForTimeout(g_strErrMessage)
            If flgAlarm Then MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "Fabrikam")
            ReadEnabled = False
            Exit Function
        End If

        ' HexToBin turns the reply into a bit string and Reverse puts its last bit first, so
        ' character j+1 stands for coil 80+j, since Modbus packs the first coil into the lowest
        ' bit. For example, a byte shown as 00000101 reverses to 10100000, which checks boxes 0
        ' and 2.
        strhex_B = HexToBin(strResponse)
        strhex_B = Reverse(strhex_B)

        For j = 0 To 5
            strArray_B(j) = Mid(strhex_B, j + 1, 1)
            ' Any character other than 0 or 1, including the empty string Mid returns past the
            ' end, leaves that box as it was.
            If strArray_B(j) = "0" Then
                PwmCheckBoxes(j).Checked = False
            ElseIf strArray_B(j) = "1" Then
                PwmCheckBoxes(j).Checked = True
            End If
        Next

        ' The second read takes three coils from address 96 and is handled the same way. A failure
        ' here leaves the PWM boxes already updated from the first read.
        If g_sProtocol = "RTU" Then
            strResponse = Modbus01H_RTU(g_iStation, 96, 3, False)
        ElseIf g_sProtocol = "ASCII" Then
            strResponse = Modbus01H_ASCII(g_iStation, 96, 3, False)
        End If

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call RemoveModuleNodes(g_SelectedNode)
            ReadEnabled = False
            Exit Function
        ElseIf g_strErrMessage <> "OK" Or strResponse = "" Then
            Call ClearFormForTimeout(g_strErrMessage)
            If flgAlarm Then MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "Fabrikam")
            ReadEnabled = False
            Exit Function
        End If

        strhex_A = HexToBin(strResponse)
        strhex_A = Reverse(strhex_A)

        For i = 0 To 2
            strArray_A(i) = Mid(strhex_A, i + 1, 1)

            If strArray_A(i) = "0" Then
                chkABPhase(i).Checked = False
            ElseIf strArray_A(i) = "1" Then
                chkABPhase(i).Checked = True
            End If
        Next

        ' Reached only after both groups of boxes have been refreshed.
        ReadEnabled = True

    End Function

    ''' <summary>
    ''' Writes the nine coils one request at a time, stopping at the first failure, then reads them
    ''' back.
    ''' </summary>
    Private Sub cmdUpdateEnabled_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdUpdateEnabled.Click
        Dim strResponse As String
        Dim b, strData As String
        Dim i As Integer

        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub

        strResponse = ""
        b = ""

        On Error Resume Next

        If Not g_isEthernetConnected Then
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()

            If Err.Number > 0 Then
                g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
                ComIsDisconnected()
                Exit Sub
            End If
        End If

        ' Each box becomes one function 05 write to coil 80+i, with FF when checked and 00 when
        ' not. The two Ifs cover both states, so b is always set.
        For i = 0 To 5
            If PwmCheckBoxes(i).Checked Then
                b = "FF"
            End If
            If PwmCheckBoxes(i).Checked = False Then
                b = "00"
            End If

            ' Station 0 always goes through the RTU routine, even when the protocol is ASCII. With
            ' any other protocol value and a nonzero station, nothing is sent and the empty
            ' strResponse ends the loop.
            If g_sProtocol = "RTU" Or g_iStation = 0 Then
                strResponse = Modbus05H_RTU(g_iStation, 80 + i, b)
            ElseIf g_sProtocol = "ASCII" Then
                strResponse = Modbus05H_ASCII(g_iStation, 80 + i, b)
            End If

            If g_strErrMessage <> "OK" Or strResponse = "" Then Exit For
        Next

        ' The loop stops at the first failed write, so the check below sees that write's error
        ' and reply.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        ElseIf g_strErrMessage <> "OK" Or strResponse = "" Then
            ' Unlike ReadEnabled, the form is cleared with the fixed text "Disconnected", while
            ' SettingForTimeout receives the actual error message.
            Call ClearFormForTimeout("Disconnected")
            SettingForTimeout(g_strErrMessage, MsgBoxStyle.Exclamation, TimerSearch, True)
            Exit Sub
        End If

        ' Phase coils 96 to 98 are written only after all six PWM writes have succeeded, using the
        ' same per-coil pattern.
        For i = 0 To 2
            If chkABPhase(i).Checked Then
                b = "FF"
            End If
            If chkABPhase(i).Checked = False Then
                b = "00"
            End If

            If g_sProtocol = "RTU" Or g_iStation = 0 Then
                strResponse = Modbus05H_RTU(g_iStation, 96 + i, b)
            ElseIf g_sProtocol = "ASCII" Then
                strResponse = Modbus05H_ASCII(g_iStation, 96 + i, b)
            End If

            If g_strErrMessage <> "OK" Or strResponse = "" Then Exit For

        Next

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        ElseIf g_strErrMessage <> "OK" Or strResponse = "" Then
            Call ClearFormForTimeout("Disconnected")
            SettingForTimeout(g_strErrMessage, MsgBoxStyle.Exclamation, TimerSearch, True)
            Exit Sub
        End If

        ' The read-back refreshes both groups of boxes from the device. Its result is ignored, so
        ' the success message appears even if this read fails.
        Call ReadEnabled(False)

        SettingForUpdateOK(g_strUpdateSuccess & Space(6), MsgBoxStyle.Information, TimerSearch, True)

    End Sub

    ''' <summary>
    ''' Follows the same order as cmdRestoreEnabled_Click, but reads with ReadMisc.
    ''' </summary>
    Private Sub cmdRestoreMisc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestoreMisc.Click

        Dim success As Boolean

        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub

        On Error Resume Next

        If Not g_isEthernetConnected Then
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()

            If Err.Number > 0 Then
                g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
                ComIsDisconnected()
                Exit Sub
            End If
        End If

        success = ReadMisc(False)

        ' As in the enabled restore, SettingParams runs before success is checked, so it runs
        ' after a failed read too.
        Call SettingParams(TimerSearch)

        If success = False Then
            Exit Sub
        End If

        MsgBox(LoadLangString("0512") & Space(10), MsgBoxStyle.Information, "Fabrikam")

    End Sub

End Class
