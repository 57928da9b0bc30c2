' Lays out and scrolls the module panel, writes a module's serial communication settings as a
' chain of Modbus single-register writes, and keeps the CFS input boxes to digits. The update
' click checks the timeout text, takes the m_flgExitUpdate re-entry guard, clears the serial
' buffers when not on Ethernet, then writes registers 299 through 304 in order, checking each echo
' before going on. A failed write ends the chain: a lost port goes to DisconnectedHandle and a
' missing or mismatched echo goes to ErrHandle, and both release the guard. On success it sets
' m_flgByPass and stores a millisecond tick in m_dwTimeOutTick. Each KeyPress handler lets only
' backspace and digits through, and each Leave handler turns the text into its Val numeric value.
Partial Public Class AnalogOutputForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns at once until m_flgLoaded is set. Otherwise picModule stays 8 pixels smaller than
    ''' the form on each side, and the scrollbar sits at its right edge: a 600-wide form gives
    ''' picModule 592, and a 17-wide bar gets Left 592 - 17 - 8 + 5 = 572.
    ''' </summary>
    Private Sub frm1038_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        If m_flgLoaded = False Then Exit Sub
        picModule.Height = Me.Height - 8
        picModule.Width = Me.Width - 8
        VScrollBar1.Left = picModule.Width - VScrollBar1.Width - 8 + 5
        VScrollBar1.Top = 0
        VScrollBar1.Height = picModule.Height - 3

    End Sub
    ''' <summary>
    ''' Each group is placed from its stored starting top minus the scroll value, so repeated events
    ''' do not add up. For example, iTop2 = 120 and Value = 50 give SSTabModule.Top = 70.
    ''' </summary>
    Private Sub VScrollBar1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles VScrollBar1.ValueChanged
        grpARModules.Top = iTop1 - VScrollBar1.Value
        SSTabModule.Top = iTop2 - VScrollBar1.Value
        SSTabAQ.Top = iTop6 - VScrollBar1.Value
        SSTabAnalog.Top = iTop7 - VScrollBar1.Value

    End Sub
    ''' <summary>
    ''' Writes the address, protocol, baud rate, parity, stop bits and timeout as registers 299 to
    ''' 304 in that fixed order. A later register is never written once an earlier one fails.
    ''' </summary>
    Private Sub cmdUpdateModuleCommParameter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdateModuleCommParameter.Click
        Dim sTmp As String
        Dim sData As String
        Dim strHEX As String

        ' Nothing is sent unless CommandButtonPreHandle, given the search timer, returns True. The
        ' validation exits below re-enable TimerSearch before returning.
        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub

        ' Val keeps only the leading number and writes it back, so " 15x" becomes "15" and an
        ' empty box becomes "0". The range check then holds the value to 0..32767, the positive
        ' range of a signed 16-bit word.
        txtTimeout.Text = Val(txtTimeout.Text)
        If Not IsNumeric(txtTimeout.Text) Then
            txtTimeout.Focus()
            MsgBox(LoadLangString("9033") & Space(6), vbExclamation + vbOKOnly, "DRADETO")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        ElseIf (Val(txtTimeout.Text) < 0) Or (Val(txtTimeout.Text) > 32767) Then
            txtTimeout.Focus()
            MsgBox(LoadLangString("9034") & " 0 ~ 32767" & Space(6), vbExclamation + vbOKOnly, "DRADETO")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        ' From here on, runtime errors set Err instead of throwing. That is why Err.Number is read
        ' after the buffer discards, and why failures are found through g_strErrMessage and the
        ' echo checks.
        On Error Resume Next
        ' The guard ignores a second click while an update is running. Every exit path from here
        ' down sets it back to False.
        If m_flgExitUpdate = True Then Exit Sub
        m_flgExitUpdate = True
        ' Buffers are discarded only on the serial path. An error there is reported with the same
        ' message text that the later disconnect checks compare against.
        If g_isEthernetConnected = False Then
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()
            If Err.Number > 0 Then
                g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
                ComIsDisconnected()
                m_flgExitUpdate = False
                Exit Sub
            End If
        End If

        sData = ""
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        ' txtDec holds the decimal value for register 299. Non-numeric text stops the update
        ' before anything is written.
        sData = txtDec.Text
        If Not IsNumeric(sData) Then
            txtDec.Focus()
            MsgBox(LoadLangString("9033") & Space(6), vbExclamation + vbOKOnly, "DRADETO")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            TimerSearch.Enabled = True
            m_flgExitUpdate = False
            Exit Sub
        End If
        ' The expected echo is the value in hex, padded to four digits: "26" gives Hex "1A", then
        ' "0001A", and Right keeps "001A". An exact string compare follows, so the echo must be
        ' four uppercase hex digits.
        strHEX = Strings.Right("000" & Hex(sData), 4)
        ' Function 06 is the Modbus single-register write. The returned string is treated as the
        ' register value read back, and each write is followed by a 10 ms sleep on this thread.
        sTmp = Modbus06H_RTU(0, 299, sData, False)
        System.Threading.Thread.Sleep(10)
        ' A lost port is detected only when g_strErrMessage equals exactly "COM", the port number,
        ' a space and g_strIsDisconnected. Any other wording falls through to the echo check
        ' instead.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            DisconnectedHandle()
            Exit Sub
        End If
        If sTmp <> strHEX Then
            ErrHandle()
            Exit Sub
        End If
        ' Shows "*" plus the last two hex digits of the echo, so "001A" is shown as "*1A".
        txtHex.Text = "*" & Strings.Right(sTmp, 2)

        ' Protocol codes: Modbus-RTU is 0, Modbus-ASCII is 1, and any other text is 2. A plain
        ' string compare of the echo works here because 0 to 2 read the same in hex and in
        ' decimal.
        If cboProtocol.Text = "Modbus-RTU" Then
            sData = "0000"
        ElseIf cboProtocol.Text = "Modbus-ASCII" Then
            sData = "0001"
        Else
            sData = "0002"
        End If

        sTmp = Modbus06H_RTU(0, 300, sData, False)
        System.Threading.Thread.Sleep(10)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            DisconnectedHandle()
            Exit Sub
        End If
        If sTmp <> sData Then
            ErrHandle()
            Exit Sub
        End If
        ' Baud rates map to indexes 0 to 15. The indexes are written as decimal-looking strings,
        ' so "0010" means ten, not sixteen.
        If cboBaudRate.Text = "1200" Then
            sData = "0000"
        ElseIf cboBaudRate.Text = "2400" Then
            sData = "0001"
        ElseIf cboBaudRate.Text = "4800" Then
            sData = "0002"
        ElseIf cboBaudRate.Text = "9600" Then
            sData = "0003"
        ElseIf cboBaudRate.Text = "14400" Then
            sData = "0004"
        ElseIf cboBaudRate.Text = "19200" Then
            sData = "0005"
        ElseIf cboBaudRate.Text = "28800" Then
            sData = "0006"
        ElseIf cboBaudRate.Text = "38400" Then
            sData = "0007"
        ElseIf cboBaudRate.Text = "57600" Then
            sData = "0008"
        ElseIf cboBaudRate.Text = "115200" Then
            sData = "0009"
        ElseIf cboBaudRate.Text = "230400" Then
            sData = "0010"
        ElseIf cboBaudRate.Text = "460800" Then
            sData = "0011"
        ElseIf cboBaudRate.Text = "921600" Then
            sData = "0012"
        ElseIf cboBaudRate.Text = "1843200" Then
            sData = "0013"
        ElseIf cboBaudRate.Text = "3686400" Then
            sData = "0014"
        ElseIf cboBaudRate.Text = "4500000" Then
            sData = "0015"
        End If

        sTmp = Modbus06H_RTU(0, 301, sData, False)
        System.Threading.Thread.Sleep(10)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            DisconnectedHandle()
            Exit Sub
        End If
        ' The echo is decoded as hex and compared with the decimal value sent. For 230400, "0010"
        ' gives 10, the echo "000A" decodes to 10, and they match. An empty echo is rejected on
        ' its own, because Val("&H") is 0 and would match the 1200 code.
        If sTmp = "" Or Val("&H" & sTmp) <> Val(sData) Then
            ErrHandle()
            Exit Sub
        End If

        ' Parity codes are None 0, Odd 1 and Even 2. As with the protocol, a direct string compare
        ' is enough for these small values.
        If cboParity.Text = "None" Then
            sData = "0000"
        ElseIf cboParity.Text = "Odd" Then
            sData = "0001"
        ElseIf cboParity.Text = "Even" Then
            sData = "0002"
        End If
        sTmp = Modbus06H_RTU(0, 302, sData, False)
        System.Threading.Thread.Sleep(10)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            DisconnectedHandle()
            Exit Sub
        End If
        If sTmp <> sData Then
            ErrHandle()
            Exit Sub
        End If


        ' Stop bits map to 0 for "1" and 1 for "2", and register 303 is checked the same way.
        If cboStopBits.Text = "1" Then
            sData = "0000"
        ElseIf cboStopBits.Text = "2" Then
            sData = "0001"
        End If
        sTmp = Modbus06H_RTU(0, 303, sData, False)
        System.Threading.Thread.Sleep(10)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            DisconnectedHandle()
            Exit Sub
        End If
        If sTmp <> sData Then
            ErrHandle()
            Exit Sub
        End If

        ' The timeout was already normalized and range-checked above. Its echo is decoded from hex
        ' and compared with the decimal text, so 1000 passes when "03E8" comes back.
        sData = txtTimeout.Text
        sTmp = Modbus06H_RTU(0, 304, sData, False)
        System.Threading.Thread.Sleep(10)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            DisconnectedHandle()
            Exit Sub
        End If
        If Val("&H" & sTmp) <> sData Then
            ErrHandle()
            Exit Sub
        End If

        ' A .NET tick is 100 ns, so Ticks / 10000 is milliseconds. The success path also releases
        ' the guard before reporting through SettingForUpdateOK.
        Me.Cursor = System.Windows.Forms.Cursors.Default
        m_flgExitUpdate = False
        m_flgByPass = True
        m_dwTimeOutTick = Int(Now.Ticks / 10000)
        SettingForUpdateOK(g_strUpdateSuccess, vbInformation + vbOKOnly, TimerSearch, True)

    End Sub
    ''' <summary>
    ''' Reports every missing or mismatched echo as a timeout. It clears the form with
    ''' "Disconnected", shows the message with the search timer, restores the cursor and releases
    ''' the update guard.
    ''' </summary>
    Private Sub ErrHandle()

        g_strErrMessage = g_strTimeout
        ClearFormForTimeout("Disconnected")
        SettingForTimeout(g_strErrMessage, vbExclamation + vbOKOnly, TimerSearch, True)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        m_flgExitUpdate = False

    End Sub
    ''' <summary>
    ''' Used when the port is lost mid-update. It removes the selected node's module entries, shows
    ''' the stored disconnect message and releases the update guard.
    ''' </summary>
    Private Sub DisconnectedHandle()

        RemoveModuleNodes(g_SelectedNode)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        MsgBox(g_strErrMessage & Space(6), vbExclamation + vbOKOnly, "DRADETO")
        Me.Cursor = System.Windows.Forms.Cursors.Default
        m_flgExitUpdate = False

    End Sub
    ''' <summary>
    ''' Code 8 is backspace and 48 to 57 are the digits 0 to 9. Any other key is replaced with
    ''' Chr(0), which the box does not insert, so signs and decimal points cannot be typed.
    ''' </summary>
    Private Sub txtTimeoutCFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTimeoutCFS.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If (KeyAscii = 8) Or (KeyAscii >= 48 And KeyAscii <= 57) Then
        Else
            KeyAscii = 0
        End If
        If KeyAscii = 0 Then e.KeyChar = Chr(0)
    End Sub
    ''' <summary>
    ''' Pasted text does not pass through KeyPress, so leaving the box converts it with Val. Leading
    ''' zeros and trailing junk go away ("007x" becomes "7"), and an empty box becomes "0".
    ''' </summary>
    Private Sub txtTimeoutCFS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTimeoutCFS.Leave
        sender.Text = Val(sender.Text)
    End Sub
    ''' <summary>
    ''' The AQ0 to AQ7 CFS boxes repeat the same digit filter, each paired with a Leave handler that
    ''' normalizes the text.
    ''' </summary>
    Private Sub txtAQ0CFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ0CFS.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If (KeyAscii = 8) Or (KeyAscii >= 48 And KeyAscii <= 57) Then
        Else
            KeyAscii = 0
        End If
        If KeyAscii = 0 Then e.KeyChar = Chr(0)
    End Sub
    Private Sub txtAQ0CFS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ0CFS.Leave
        sender.Text = Val(sender.Text)
    End Sub
    Private Sub txtAQ1CFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ1CFS.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If (KeyAscii = 8) Or (KeyAscii >= 48 And KeyAscii <= 57) Then
        Else
            KeyAscii = 0
        End If
        If KeyAscii = 0 Then e.KeyChar = Chr(0)
    End Sub
    Private Sub txtAQ1CFS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ1CFS.Leave
        sender.Text = Val(sender.Text)
    End Sub
    Private Sub txtAQ2CFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ2CFS.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If (KeyAscii = 8) Or (KeyAscii >= 48 And KeyAscii <= 57) Then
        Else
            KeyAscii = 0
        End If
        If KeyAscii = 0 Then e.KeyChar = Chr(0)
    End Sub
    Private Sub txtAQ2CFS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ2CFS.Leave
        sender.Text = Val(sender.Text)
    End Sub
    Private Sub txtAQ3CFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ3CFS.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If (KeyAscii = 8) Or (KeyAscii >= 48 And KeyAscii <= 57) Then
        Else
            KeyAscii = 0
        End If
        If KeyAscii = 0 Then e.KeyChar = Chr(0)
    End Sub
    Private Sub txtAQ3CFS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ3CFS.Leave
        sender.Text = Val(sender.Text)
    End Sub
    Private Sub txtAQ4CFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ4CFS.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If (KeyAscii = 8) Or (KeyAscii >= 48 And KeyAscii <= 57) Then
        Else
            KeyAscii = 0
        End If
        If KeyAscii = 0 Then e.KeyChar = Chr(0)
    End Sub
    Private Sub txtAQ4CFS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ4CFS.Leave
        sender.Text = Val(sender.Text)
    End Sub
    Private Sub txtAQ5CFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ5CFS.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If (KeyAscii = 8) Or (KeyAscii >= 48 And KeyAscii <= 57) Then
        Else
            KeyAscii = 0
        End If
        If KeyAscii = 0 Then e.KeyChar = Chr(0)
    End Sub
    Private Sub txtAQ5CFS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ5CFS.Leave
        sender.Text = Val(sender.Text)
    End Sub
    Private Sub txtAQ6CFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ6CFS.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If (KeyAscii = 8) Or (KeyAscii >= 48 And KeyAscii <= 57) Then
        Else
            KeyAscii = 0
        End If
        If KeyAscii = 0 Then e.KeyChar = Chr(0)
    End Sub
    Private Sub txtAQ6CFS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ6CFS.Leave
        sender.Text = Val(sender.Text)
    End Sub
    Private Sub txtAQ7CFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ7CFS.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If (KeyAscii = 8) Or (KeyAscii >= 48 And KeyAscii <= 57) Then
        Else
            KeyAscii = 0
        End If
        If KeyAscii = 0 Then e.KeyChar = Chr(0)
    End Sub
    Private Sub txtAQ7CFS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ7CFS.Leave
        sender.Text = Val(sender.Text)
    End Sub
    ''' <summary>
    ''' The PA variants of the AQ CFS boxes use the same filter and Leave normalization as the boxes
    ''' above.
    ''' </summary>
    Private Sub txtAQ0PACFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ0PACFS.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If (KeyAscii = 8) Or (KeyAscii >= 48 And KeyAscii <= 57) Then
        Else
            KeyAscii = 0
        End If
        If KeyAscii = 0 Then e.KeyChar = Chr(0)
    End Sub
    Private Sub txtAQ0PACFS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ0PACFS.Leave
        sender.Text = Val(sender.Text)
    End Sub
    Private Sub txtAQ1PACFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ1PACFS.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If (KeyAscii = 8) Or (KeyAscii >= 48 And KeyAscii <= 57) Then
        Else
            KeyAscii = 0
        End If
        If KeyAscii = 0 Then e.KeyChar = Chr(0)
    End Sub
    Private Sub txtAQ1PACFS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ1PACFS.Leave
        sender.Text = Val(sender.Text)
    End Sub
    Private Sub txtAQ2PACFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ2PACFS.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If (KeyAscii = 8) Or (KeyAscii >= 48 And KeyAscii <= 57) Then
        Else
            KeyAscii = 0
        End If
        If KeyAscii = 0 Then e.KeyChar = Chr(0)
    End Sub
    Private Sub txtAQ2PACFS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ2PACFS.Leave
        sender.Text = Val(sender.Text)
    End Sub
    Private Sub txtAQ3PACFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ3PACFS.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If (KeyAscii = 8) Or (KeyAscii >= 48 And KeyAscii <= 57) Then
        Else
            KeyAscii = 0
        End If
        If KeyAscii = 0 Then e.KeyChar = Chr(0)
    End Sub
    Private Sub txtAQ3PACFS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ3PACFS.Leave
        sender.Text = Val(sender.Text)
    End Sub
    Private Sub txtAQ4PACFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ4PACFS.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If (KeyAscii = 8) Or (KeyAscii >= 48 And KeyAscii <= 57) Then
        Else
            KeyAscii = 0
        End If
        If KeyAscii = 0 Then e.KeyChar = Chr(0)
    End Sub
    Private Sub txtAQ4PACFS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ4PACFS.Leave
        sender.Text = Val(sender.Text)
    End Sub
    Private Sub txtAQ5PACFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ5PACFS.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If (KeyAscii = 8) Or (KeyAscii >= 48 And KeyAscii <= 57) Then
        Else
            KeyAscii = 0
        End If
        If KeyAscii = 0 Then e.KeyChar = Chr(0)
    End Sub
    Private Sub txtAQ5PACFS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ5PACFS.Leave
        sender.Text = Val(sender.Text)
    End Sub
    Private Sub txtAQ6PACFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ6PACFS.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If (KeyAscii = 8) Or (KeyAscii >= 48 And KeyAscii <= 57) Then
        Else
            KeyAscii = 0
        End If
        If KeyAscii = 0 Then e.KeyChar = Chr(0)
    End Sub
    Private Sub txtAQ6PACFS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ6PACFS.Leave
        sender.Text = Val(sender.Text)
    End Sub
    ''' <summary>
    ''' This is the last box in the set, with the same filter: only backspace and digits are passed
    ''' to the box.
    ''' </summary>
    Private Sub txtAQ7PACFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ7PACFS.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If (KeyAscii = 8) Or (KeyAscii >= 48 And KeyAscii <= 57) Then
        Else
            KeyAscii = 0
        End If
        If KeyAscii = 0 Then e.KeyChar = Chr(0)
    End Sub
End Class
