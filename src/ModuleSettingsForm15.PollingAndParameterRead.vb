' Polls a serial-connected module on a timer, reads its parameter block through Modbus03H_RTU and
' unpacks the returned hex string into the form's text boxes and combo boxes. Each tick checks the
' global g_strErrMessage state, may reload the form, calls ReadParameters while the main window's
' status is not "Polling", then retunes its own interval from how long the tick took. A failed
' read or an error state blanks every field through ClearDIDOForTimeout and sets that status to
' "Disconnected", so the next good tick reads again. Key handlers restrict what can be typed and
' let arrow keys move between the remote IP octet boxes.
Partial Public Class ModuleSettingsForm15
    Inherits System.Windows.Forms.Form

#Region "globle routine"
    ''' <summary>
    ''' Order matters: a pending reload runs first, and a failed reload blanks the fields before the
    ''' disconnect check. A disconnect stops the timer for good, while other errors only clear the
    ''' fields and leave it running. Once a read succeeds and the status reads "Polling", later
    ''' ticks skip ReadParameters until ClearDIDOForTimeout resets the status.
    ''' </summary>
    Private Sub TimerSearch_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerSearch.Tick
        Dim PreviousTime As Long
        Dim CurrentTime As Long 'miliseconds
        Dim Temp As Long

        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub

        If g_flgReloadFrom = True Then
            frm3289_Load(sender, e)
            g_flgReloadFrom = False
            If g_strErrMessage <> "OK" Then
                ClearDIDOForTimeout()
                Exit Sub
            End If
        End If

        ' The disconnect message is rebuilt from the current port number, so it only matches if
        ' g_iCOMPort has not changed since the message was set.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            TimerSearch.Enabled = False
            ComIsDisconnected()
            Exit Sub
        End If

        ' DateTime ticks are 100 ns each, so dividing by 10000 gives milliseconds.
        PreviousTime = Now.Ticks / 10000

        If g_flgQueryDIDO = True Then
        End If

        If TimerSearch.Enabled = False Then Exit Sub

        ' This message is consumed once: it is reset to "OK" and this tick does nothing, so
        ' polling resumes on the next tick.
        If g_strErrMessage = g_str0921 Then
            g_strErrMessage = "OK"
            Exit Sub
        End If

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Exit Sub
        End If

        If g_strErrMessage = "OK" Then
            If frmMainMDI.Status4.Text <> "Polling" Then
                ' Waits for the time Delay gives for the current baud rate before reading, then
                ' reads and shows all parameters.
                Threading.Thread.Sleep(Delay(g_iBaudRate))
                ReadParameters(True)
            End If
            If g_strErrMessage = "OK" Then
                frmMainMDI.Status4.Text = "Polling"
            End If
        ElseIf g_strErrMessage = "Mismatched module" Then
            ClearDIDOForTimeout()
        Else
            ClearDIDOForTimeout()
        End If

        ' Error suppression covers only the interval retune below.
        On Error Resume Next

        CurrentTime = Now.Ticks / 10000
        ' Elapsed time plus 50 ms. Example: a tick taking 300 ms gives Temp = 350; with Interval
        ' 1000 the gap 650 exceeds 50, so Interval becomes 450. Gaps of 50 or less leave Interval
        ' alone.
        Temp = CurrentTime - PreviousTime + 50
        If Math.Abs(TimerSearch.Interval - Temp) > 50 Then TimerSearch.Interval = Temp + 100

    End Sub

    ''' <summary>
    ''' Builds a module type from the reply: the first four characters as they are, then characters
    ''' 5-6 and 7-8 read as hex byte values and turned into characters, with zero bytes dropped.
    ''' Example: "32904400" gives "3290" &amp; Chr(&amp;H44) = "3290D"; the result is compared with
    ''' g_sModuleType.
    ''' </summary>
    Private Function IsModuleMatched(ByVal sRet As String) As Boolean
        Dim iHI As Integer
        Dim iLO As Integer
        Dim sHI As String
        Dim sLO As String

        Dim sModuleType As String
        sModuleType = Mid(sRet, 1, 4)
        sHI = Mid(sRet, 5, 2)
        sLO = Mid(sRet, 7, 2)

        iHI = Val("&H" & sHI)
        iLO = Val("&H" & sLO)

        If iHI = 0 Then sHI = "" Else sHI = Chr(iHI)
        If iLO = 0 Then sLO = "" Else sLO = Chr(iLO)

        sModuleType = sModuleType & sHI & sLO
        If g_sModuleType = sModuleType Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Blanks every parameter field and shows the "Disconnected" status with image 3; clearing the
    ''' "Polling" text is what makes the timer read again on its next good tick.
    ''' </summary>
    Private Sub ClearDIDOForTimeout()
        txtSSID.Text = ""
        txtPassword.Text = ""
        cboPower.Text = ""
        txtMAC.Text = ""
        txtID.Text = ""
        txtOnTime.Text = ""
        txtOffTime.Text = ""
        cboSleep.Text = ""
        txtWiFiKey.Text = ""
        txtIPR1.Text = ""
        txtIPR2.Text = ""
        txtIPR3.Text = ""
        txtIPR4.Text = ""
        txtRPort.Text = ""
        txtAddress2.Text = ""
        txtIPL1.Text = ""
        txtIPL2.Text = ""
        txtIPL3.Text = ""
        txtIPL4.Text = ""
        txtMask1.Text = ""
        txtMask2.Text = ""
        txtMask3.Text = ""
        txtMask4.Text = ""
        txtGway1.Text = ""
        txtGway2.Text = ""
        txtGway3.Text = ""
        txtGway4.Text = ""
        txtLPort.Text = ""
        frmMainMDI.Status4.Text = "Disconnected"
        frmMainMDI.Status4.Image = frmMainMDI.Image16.Images(3)

    End Sub

    ''' <summary>
    ''' Reads the module's parameters and, when flgDisplay is True, decodes them into the fields.
    ''' The reply is a hex string in which every 16-bit word takes four characters, high byte first,
    ''' so each offset below is a character position.
    ''' </summary>
    Private Sub ReadParameters(ByVal flgDisplay As Boolean)
        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub
        Dim iAddress As Integer
        Dim sSend As String = ""
        Dim sRet As String
        Dim sData As String
        Dim sStr As String
        Dim sHI As String
        Dim sLO As String

        On Error Resume Next

        ' An error while clearing the port buffers is treated as a lost connection.
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()
        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            Exit Sub
        End If
        '---------------------------------
        If m_sModuleType = "3289" Then
            ' Module type 3289 requests &H4A; any other type requests &H60.
            iAddress = &H4A
        Else
            iAddress = &H60
        End If

        sSend = Modbus03H_RTU(g_iStation, 0, iAddress, False)
        ' An empty reply or any error message blanks the fields and stops here; with flgDisplay
        ' False only this check is made.
        If g_strErrMessage = "OK" AndAlso sSend <> "" Then
        Else
            ClearDIDOForTimeout()
            Exit Sub
        End If
        If flgDisplay = False Then Exit Sub
        ' SSID: 16 words. Characters come low byte first, so word "6261" gives "ab". Byte 0A ends
        ' the text: "0A63" appends "c" then stops, "640A" appends "d" then stops, "000A" stops
        ' with nothing added.
        sData = Mid(sSend, 1, 64)
        sRet = ""
        Dim i As Integer
        For i = 0 To 15
            '00A4 03A4 04A4 06A4 36A4 32A4 313A 32A4 3233 0A97 7430 0000 0000 0000 0000 0000
            sStr = Mid(sData, i * 4 + 1, 4)
            sHI = Mid(sStr, 1, 2)
            sLO = Mid(sStr, 3, 2)
            If sHI = "0A" Then
                sRet = sRet & Chr(Val("&H" & sLO))
                Exit For
            ElseIf sLO = "0A" Then
                If sHI = "00" Then
                    Exit For
                Else
                    sRet = sRet & Chr(Val("&H" & sHI))
                    Exit For
                End If
            Else
                sRet = sRet & Chr(Val("&H" & sLO)) & Chr(Val("&H" & sHI))
            End If
        Next
        txtSSID.Text = sRet
        '-----------Password
        sData = Mid(sSend, 65, 132)
        sRet = ""
        Dim j As Integer
        For j = 0 To 32
            '00A4 03A4 04A4 06A4 36A4 32A4 313A 32A4 3233 0A97 7430 0000 0000 0000 0000 0000
            sStr = Mid(sData, j * 4 + 1, 4)
            sHI = Mid(sStr, 1, 2)
            sLO = Mid(sStr, 3, 2)
            If j = 0 Then
                sRet = sRet & Chr(Val("&H" & sHI))
            Else
                If sHI = "0A" Then
                    sRet = sRet & Chr(Val("&H" & sLO))
                    Exit For
                ElseIf sLO = "0A" Then
                    If sHI = "00" Then
                        Exit For
                    Else
                        sRet = sRet & Chr(Val("&H" & sHI))
                        Exit For
                    End If
                Else
                    sRet = sRet & Chr(Val("&H" & sLO)) & Chr(Val("&H" & sHI))
                End If
            End If
        Next
        txtPassword.Text = sRet

        ' Characters 197-200 are one word: its low byte is the ID and its high byte is the power
        ' value.
        sData = Mid(sSend, 199, 2)
        txtID.Text = Val("&H" & sData)

        sData = Mid(sSend, 197, 2)
        cboPower.Text = Val("&H" & sData)

        ' MAC: six words, each giving two characters low byte first, with "-" after the first
        ' five.
        sData = Mid(sSend, 201, 24)
        sRet = ""
        For i = 0 To 5
            sStr = Mid(sData, i * 4 + 1, 4)
            sHI = Mid(sStr, 1, 2)
            sLO = Mid(sStr, 3, 2)
            If i < 5 Then
                sRet = sRet & Chr(Val("&H" & sLO)) & Chr(Val("&H" & sHI)) & "-"
            Else
                sRet = sRet & Chr(Val("&H" & sLO)) & Chr(Val("&H" & sHI))
            End If

        Next
        txtMAC.Text = sRet

        '-----------ON OFF
        sData = Mid(sSend, 229, 4)
        txtOnTime.Text = Val("&H" & sData)
        sData = Mid(sSend, 233, 4)
        txtOffTime.Text = Val("&H" & sData)

        '-----------PowerSave
        sData = Mid(sSend, 237, 4)
        ' Codes are consistent with tenths of a second (300 = 30 sec, 6000 = 10 min); any other
        ' value leaves cboSleep's text unchanged.
        Select Case Val("&H" & sData)
            Case 0
                cboSleep.Text = "Disable"
            Case 300
                cboSleep.Text = "30 sec"
            Case 600
                cboSleep.Text = "1 min"
            Case 1200
                cboSleep.Text = "2 min"
            Case 3000
                cboSleep.Text = "5 min"
            Case 6000
                cboSleep.Text = "10 min"
        End Select

        ' &H30 is 48 characters, six 8-character channel entries; &H38 is 56, seven entries. For
        ' any other module type both stay 0, the Mid returns "", the loop never runs and the field
        ' ends up empty.
        Dim iWifiStart, iWiFiEnd As Integer
        If m_sModuleType = "3289" Then
            iWifiStart = &H30
            iWiFiEnd = 6
        ElseIf m_sModuleType = "3290" Then
            iWifiStart = &H38
            iWiFiEnd = 7
        End If
        '-----------WiFi Channels
        sData = Mid(sSend, 241, iWifiStart)
        sStr = ""
        Dim sTmp As String = ""
        ' A first word of "000A" means no channels are stored.
        If Mid(sData, 1, 4) = "000A" Then
        Else
            For i = 0 To iWiFiEnd - 1
                ' Each entry is two words but only the first is read: a single set bit maps to its
                ' position plus one, so 0004 gives 3. Example: entries 0004…, 0001…, 000A… give
                ' "31".
                sHI = Mid(sData, i * 8 + 1, 8)
                sLO = Mid(sHI, 1, 4)
                If sLO <> "000A" Then
                    Select Case sLO
                        Case "0001"
                            sTmp = 1
                        Case "0002"
                            sTmp = 2
                        Case "0004"
                            sTmp = 3
                        Case "0008"
                            sTmp = 4
                        Case "0010"
                            sTmp = 5
                        Case "0020"
                            sTmp = 6
                    End Select
                    sStr = sStr & sTmp
                Else
                    Exit For
                End If
            Next
        End If
        txtWiFiKey.Text = sStr

        '------------ 3290
        If m_sModuleType = "3290" Then

            Dim iNum1, iNum2, iNum3, iNum4 As Integer
            ' Each IP octet is a whole word, so "00C000A8…" gives 192 and 168.
            sStr = Mid(sSend, 305, 16)
            sHI = Mid(sStr, 1, 4)
            iNum1 = Val("&H" & sHI)
            sLO = Mid(sStr, 5, 4)
            iNum2 = Val("&H" & sLO)
            sTmp = Mid(sStr, 9, 4)
            iNum3 = Val("&H" & sTmp)
            sTmp = Mid(sStr, 13, 4)
            iNum4 = Val("&H" & sTmp)
            txtIPR1.Text = iNum1
            txtIPR2.Text = iNum2
            txtIPR3.Text = iNum3
            txtIPR4.Text = iNum4

            sStr = Mid(sSend, 321, 4)
            iNum1 = GetHexValue(sStr)
            txtRPort.Text = iNum1

            sStr = Mid(sSend, 325, 4)
            iNum1 = GetHexValue(sStr)
            txtAddress2.Text = iNum1

            sStr = Mid(sSend, 329, 4)
            ' A zero word selects DHCP; any other value selects the fixed-address option.
            If sStr = "0000" Then 'DHCP
                DhcpRadioButton.Checked = True
            Else
                optUseIP.Checked = True
            End If

            sStr = Mid(sSend, 333, 4)
            iNum1 = GetHexValue(sStr)
            txtLPort.Text = iNum1

            sStr = Mid(sSend, 337, 16)
            sHI = Mid(sStr, 1, 4)
            iNum1 = Val("&H" & sHI)
            sLO = Mid(sStr, 5, 4)
            iNum2 = Val("&H" & sLO)
            sTmp = Mid(sStr, 9, 4)
            iNum3 = Val("&H" & sTmp)
            sTmp = Mid(sStr, 13, 4)
            iNum4 = Val("&H" & sTmp)
            txtIPL1.Text = iNum1
            txtIPL2.Text = iNum2
            txtIPL3.Text = iNum3
            txtIPL4.Text = iNum4

            sStr = Mid(sSend, 353, 16)
            sHI = Mid(sStr, 1, 4)
            iNum1 = Val("&H" & sHI)
            sLO = Mid(sStr, 5, 4)
            iNum2 = Val("&H" & sLO)
            sTmp = Mid(sStr, 9, 4)
            iNum3 = Val("&H" & sTmp)
            sTmp = Mid(sStr, 13, 4)
            iNum4 = Val("&H" & sTmp)
            txtGway1.Text = iNum1
            txtGway2.Text = iNum2
            txtGway3.Text = iNum3
            txtGway4.Text = iNum4

            sStr = Mid(sSend, 369, 16)
            sHI = Mid(sStr, 1, 4)
            iNum1 = Val("&H" & sHI)
            sLO = Mid(sStr, 5, 4)
            iNum2 = Val("&H" & sLO)
            sTmp = Mid(sStr, 9, 4)
            iNum3 = Val("&H" & sTmp)
            sTmp = Mid(sStr, 13, 4)
            iNum4 = Val("&H" & sTmp)
            txtMask1.Text = iNum1
            txtMask2.Text = iNum2
            txtMask3.Text = iNum3
            txtMask4.Text = iNum4

        End If


    End Sub

    Private Sub txtSSID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSSID.KeyPress
        ' Letters, digits and backspace pass; any other key has its character overwritten.
        If (Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57) Then Exit Sub
        If (Asc(e.KeyChar) >= 65 AndAlso Asc(e.KeyChar) <= 90) Then Exit Sub
        If (Asc(e.KeyChar) >= 97 AndAlso Asc(e.KeyChar) <= 122) Then Exit Sub
        If Asc(e.KeyChar) = 8 Then Exit Sub
        e.KeyChar = ""
    End Sub

    Private Sub txtPassword_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPassword.KeyPress
        If (Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57) Then Exit Sub
        If (Asc(e.KeyChar) >= 65 AndAlso Asc(e.KeyChar) <= 90) Then Exit Sub
        If (Asc(e.KeyChar) >= 97 AndAlso Asc(e.KeyChar) <= 122) Then Exit Sub
        If Asc(e.KeyChar) = 8 Then Exit Sub
        e.KeyChar = ""
    End Sub

    Private Sub cboPower_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboPower.KeyPress
        ' Every typed character is overwritten, so the text can only be set by selection or by
        ' code.
        e.KeyChar = ""
    End Sub

    Private Sub txtID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtID.KeyPress
        ' Only digits and backspace pass.
        If Not (Asc(e.KeyChar) = 8 OrElse (Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57)) Then
            e.KeyChar = ""
        End If
    End Sub

    Private Sub txtOnTime_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtOnTime.KeyPress
        If Not (Asc(e.KeyChar) = 8 OrElse (Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57)) Then
            e.KeyChar = ""
        End If
    End Sub

    Private Sub txtOffTime_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtOffTime.KeyPress
        If Not (Asc(e.KeyChar) = 8 OrElse (Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57)) Then
            e.KeyChar = ""
        End If
    End Sub

    Private Sub cboSleep_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboSleep.KeyPress
        e.KeyChar = ""
    End Sub


    Private Sub txtWiFiKey_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtWiFiKey.KeyPress
        If m_sModuleType = "3289" Then
            ' Only '1' to '6' and backspace pass, the same range that ReadParameters writes for
            ' channels.
            If Not (Asc(e.KeyChar) = 8 OrElse (Asc(e.KeyChar) >= 49 AndAlso Asc(e.KeyChar) <= 54)) Then
                e.KeyChar = ""
            End If
        ElseIf m_sModuleType = "3290" Then
            If Not (Asc(e.KeyChar) = 8 OrElse (Asc(e.KeyChar) >= 49 AndAlso Asc(e.KeyChar) <= 54)) Then
                e.KeyChar = ""
            End If
        End If
    End Sub


    Private Sub txtIPR1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIPR1.KeyDown
        If e.KeyCode = Keys.Right Then
            ' Right arrow at the end of the text jumps to the start of the next octet box.
            If Len(sender.Text) = sender.SelectionStart Then
                txtIPR2.Focus()
                txtIPR2.SelectionStart = 0
            End If
        End If
    End Sub

    Private Sub txtIPR2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIPR2.KeyDown
        If e.KeyCode = Keys.Left Then
            ' Left arrow at the start of the text jumps back to the end of the previous octet box.
            If sender.SelectionStart = 0 Then
                txtIPR1.Focus()
                txtIPR1.SelectionStart = Len(txtIPR1.Text)
            End If
        ElseIf e.KeyCode = Keys.Right Then
            If Len(sender.Text) = sender.SelectionStart Then
                txtIPR3.Focus()
                txtIPR3.SelectionStart = 0
            End If
        End If

    End Sub

#End Region

End Class
