' Keeps the module panels sized and scrolled with the form, writes the serial settings entered on
' the form to the connected module, and limits the fail-safe boxes to whole numbers. The update
' click checks the timeout, takes the m_flgExitUpdate guard and clears the serial buffers. It then
' calls Modbus06H_RTU for 299 through 304 in that fixed order, and after each call pauses, checks
' g_strErrMessage for the disconnected text, and compares the returned echo with what was sent.
' The first failure goes to DisconnectedHandle or ErrHandle, which restore the cursor and release
' the guard. The KeyPress handlers accept only digits and backspace, and the Leave handlers pass
' the text through Val.
Partial Public Class ModuleSettingsForm4
    Inherits System.Windows.Forms.Form

    Private Sub frm1026_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Resize can fire before m_flgLoaded is set; until then the layout is left untouched.
        If m_flgLoaded = False Then Exit Sub

        ' The panel fills the form less 8 pixels each way, and the scroll bar is then pinned
        ' inside it.
        picModule.Height = Me.Height - 8
        picModule.Width = Me.Width - 8

        ' The scroll bar sits 3 pixels in from the panel's right edge: a 600-pixel panel with a
        ' 17-pixel bar puts Left at 580.
        VScrollBar1.Left = picModule.Width - VScrollBar1.Width - 3
        VScrollBar1.Top = 0
        VScrollBar1.Height = picModule.Height - 3

    End Sub

    ''' <summary>
    ''' Each group is drawn at its stored unscrolled top minus the scroll value, so iTop2 = 120 with
    ''' Value = 40 puts SSTabModule at 80. The iTop fields must hold unscrolled positions because
    ''' they are not changed here.
    ''' </summary>
    Private Sub VScrollBar1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VScrollBar1.ValueChanged
        grpARModules.Top = iTop1 - VScrollBar1.Value
        SSTabModule.Top = iTop2 - VScrollBar1.Value
        SSTabAQ.Top = iTop6 - VScrollBar1.Value
        SSTabAnalog.Top = iTop7 - VScrollBar1.Value
    End Sub


    ''' <summary>
    ''' Changes nothing unless every step succeeds in order: unit ID, protocol, baud rate, parity,
    ''' stop bits, then timeout. A step that fails leaves the earlier writes in place on the module.
    ''' </summary>
    Private Sub cmdUpdateModuleCommParameter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdateModuleCommParameter.Click
        Dim strAUnitID As String
        Dim strTemp As String
        Dim strTempData As String

        ' If the shared pre-handling rejects the click, nothing is touched. The validation exits
        ' below set TimerSearch.Enabled back to True and restore the cursor themselves.
        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub

        ' Val keeps only the leading numeric part, so "12abc" becomes "12" and an empty box
        ' becomes "0" before the checks run.
        txtTimeout.Text = Val(txtTimeout.Text)
        If Not IsNumeric(txtTimeout.Text) Then
            txtTimeout.Focus()
            MsgBox(LoadLangString("9033") & Space(6), vbExclamation, "Contoso")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        ElseIf Val(txtTimeout.Text) > 32767 Or Val(txtTimeout.Text) < 0 Then
            txtTimeout.Focus()
            MsgBox(LoadLangString("9034") & " 0 ~ 32767" & Space(6), vbExclamation, "Contoso")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        ' From here on, runtime errors do not throw; Err.Number is read after the buffer discards,
        ' so a failure there, such as a closed port, is handled as a disconnection.
        On Error Resume Next

        ' Reentrancy guard: a second click while an update is running returns at once, and each
        ' exit below clears the flag again.
        If m_flgExitUpdate = True Then Exit Sub
        m_flgExitUpdate = True

        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()

        If Err.Number > 0 Then
            g_strErrMessage = "COM" & (g_iCOMPort) & " " & g_strIsDisconnected
            ComIsDisconnected()
            m_flgExitUpdate = False
            Exit Sub
        End If

        strTemp = ""

        Me.Cursor = Cursors.WaitCursor

        strTemp = txtDec.Text

        ' The decimal unit ID becomes four hex digits, which is the echo that is expected back.
        ' For example, "17" gives Hex "11", then "00011", and Right takes "0011".
        strAUnitID = "000" & Hex(strTemp)
        strAUnitID = Strings.Right(strAUnitID, 4)
        ' The decimal text goes to 299; whatever string comes back is compared below against the
        ' padded hex.
        strTempData = Modbus06H_RTU(0, 299, strTemp, False)

        ' After a 10 ms pause, a g_strErrMessage that now equals the disconnected text means the
        ' port was lost during the call.
        System.Threading.Thread.Sleep(10)
        If g_strErrMessage = "COM" & (g_iCOMPort) & " " & g_strIsDisconnected Then
            DisconnectedHandle()
            Exit Sub
        End If

        ' This comparison is exact text, so the echo must have the same four digits and letter
        ' case as strAUnitID.
        If strTempData <> strAUnitID Then
            ErrHandle()
            Exit Sub
        Else
            ' Only the low two hex digits are shown, marked with "*": "0011" displays as "*11".
            txtHex.Text = "*" & Strings.Right(strTempData, 2)
        End If

        ' Modbus-RTU is sent as 0, Modbus-ASCII as 1, and any other protocol text as 2.
        If cboProtocol.Text = "Modbus-RTU" Then
            strTemp = "0000"
        ElseIf cboProtocol.Text = "Modbus-ASCII" Then
            strTemp = "0001"
        Else
            strTemp = "0002"
        End If

        strTempData = Modbus06H_RTU(0, 300, strTemp, False)

        System.Threading.Thread.Sleep(10)
        If g_strErrMessage = "COM" & (g_iCOMPort) & " " & g_strIsDisconnected Then
            DisconnectedHandle()
            Exit Sub
        End If

        If strTempData <> strTemp Then
            ErrHandle()
            Exit Sub
        End If


        ' Baud rates map to codes in list order. From 230400 on, the code strings read like
        ' decimal numbers ("0010", "0011", …) and are not in hex form.
        If cboBaudRate.Text = "1200" Then
            strTemp = "0000"
        ElseIf cboBaudRate.Text = "2400" Then
            strTemp = "0001"
        ElseIf cboBaudRate.Text = "4800" Then
            strTemp = "0002"
        ElseIf cboBaudRate.Text = "9600" Then
            strTemp = "0003"
        ElseIf cboBaudRate.Text = "14400" Then
            strTemp = "0004"
        ElseIf cboBaudRate.Text = "19200" Then
            strTemp = "0005"
        ElseIf cboBaudRate.Text = "28800" Then
            strTemp = "0006"
        ElseIf cboBaudRate.Text = "38400" Then
            strTemp = "0007"
        ElseIf cboBaudRate.Text = "57600" Then
            strTemp = "0008"
        ElseIf cboBaudRate.Text = "115200" Then
            strTemp = "0009"
        ElseIf cboBaudRate.Text = "230400" Then
            strTemp = "0010"
        ElseIf cboBaudRate.Text = "460800" Then
            strTemp = "0011"
        ElseIf cboBaudRate.Text = "921600" Then
            strTemp = "0012"
        ElseIf cboBaudRate.Text = "1843200" Then
            strTemp = "0013"
        ElseIf cboBaudRate.Text = "3686400" Then
            strTemp = "0014"
        ElseIf cboBaudRate.Text = "4500000" Then
            strTemp = "0015"
        End If

        strTempData = Modbus06H_RTU(0, 301, strTemp, False)

        System.Threading.Thread.Sleep(10)
        If g_strErrMessage = "COM" & (g_iCOMPort) & " " & g_strIsDisconnected Then
            DisconnectedHandle()
            Exit Sub
        End If

        ' This check is numeric, not textual. The echo is read as hex and the sent code as
        ' decimal, so "0010" (10) passes only when the echo is "000A". An empty echo fails at
        ' once.
        If strTempData = "" Or Val("&H" & strTempData) <> Val(strTemp) Then
            ErrHandle()
            Exit Sub
        End If

        ' None, Odd and Even are sent as 0, 1 and 2. The echo must match the four-digit text
        ' exactly.
        If cboParity.Text = "None" Then
            strTemp = "0000"
        ElseIf cboParity.Text = "Odd" Then
            strTemp = "0001"
        ElseIf cboParity.Text = "Even" Then
            strTemp = "0002"
        End If

        strTempData = Modbus06H_RTU(0, 302, strTemp, False)

        System.Threading.Thread.Sleep(10)
        If g_strErrMessage = "COM" & (g_iCOMPort) & " " & g_strIsDisconnected Then
            DisconnectedHandle()
            Exit Sub
        End If

        If strTempData <> strTemp Then
            ErrHandle()
            Exit Sub
        End If


        ' One stop bit is sent as 0 and two as 1.
        If cboStopBits.Text = "1" Then
            strTemp = "0000"
        ElseIf cboStopBits.Text = "2" Then
            strTemp = "0001"
        End If

        strTempData = Modbus06H_RTU(0, 303, strTemp, False)

        System.Threading.Thread.Sleep(10)
        If g_strErrMessage = "COM" & (g_iCOMPort) & " " & g_strIsDisconnected Then
            DisconnectedHandle()
            Exit Sub
        End If

        If strTempData <> strTemp Then
            ErrHandle()
            Exit Sub
        End If


        ' The timeout is sent as plain decimal text that has already passed the 0 to 32767 check.
        strTemp = txtTimeout.Text

        strTempData = Modbus06H_RTU(0, 304, strTemp, False)

        System.Threading.Thread.Sleep(10)
        If g_strErrMessage = "COM" & (g_iCOMPort) & " " & g_strIsDisconnected Then
            DisconnectedHandle()
            Exit Sub
        End If

        ' The hex echo is compared numerically with the decimal timeout: a timeout of 100 passes
        ' when the echo is "0064".
        If Val("&H" & strTempData) <> strTemp Then
            ErrHandle()
            Exit Sub
        End If

        Me.Cursor = Cursors.Default
        m_flgExitUpdate = False


        ' Success releases the guard and records m_flgByPass and a millisecond stamp. Ticks count
        ' 100 ns units, so dividing by 10000 gives milliseconds, and Int drops the fraction.
        m_flgByPass = True
        m_dwTimeOutTick = Int(Now.Ticks / 10000)

        ' 64 and 48, passed here and in ErrHandle, equal the MsgBoxStyle Information and
        ' Exclamation values.
        SettingForUpdateOK(g_strUpdateSuccess, 64, TimerSearch, True)


    End Sub

    ''' <summary>
    ''' Used when a step gets back a missing or mismatched echo. It replaces the error text with the
    ''' timeout message, clears the form, reports, and releases the update guard.
    ''' </summary>
    Private Sub ErrHandle()
        g_strErrMessage = g_strTimeout

        ClearFormForTimeout("Disconnected")

        SettingForTimeout(g_strErrMessage, 48, TimerSearch, True)
        Me.Cursor = Cursors.Default
        m_flgExitUpdate = False
    End Sub

    ''' <summary>
    ''' Used when the port is lost. It removes the selected module's nodes, shows the disconnect
    ''' message, and releases the guard. It does not touch TimerSearch.
    ''' </summary>
    Private Sub DisconnectedHandle()
        RemoveModuleNodes(g_SelectedNode)

        Me.Cursor = Cursors.Default
        MsgBox(g_strErrMessage & Space(6), vbExclamation, "Contoso")
        Me.Cursor = Cursors.Default
        m_flgExitUpdate = False
    End Sub


    ''' <summary>
    ''' Key code 8 is backspace and 48 to 57 are the digits "0" to "9"; any other typed character is
    ''' replaced by Chr(0) and so is not entered.
    ''' </summary>
    Private Sub txtTimeoutCFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTimeoutCFS.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.KeyChar = Chr(0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Pasted text skips the key filter, so the value is reduced with Val on leaving: "12a" becomes
    ''' "12" and an empty box becomes "0".
    ''' </summary>
    Private Sub txtTimeoutCFS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTimeoutCFS.Leave
        sender.Text = Val(sender.Text)
    End Sub

    ''' <summary>
    ''' Same digit-and-backspace filter as the timeout box, repeated for each AQ fail-safe box.
    ''' </summary>
    Private Sub txtAQ0CFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ0CFS.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.KeyChar = Chr(0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' As with the other Leave handlers, the text is reduced to its leading number when focus moves
    ''' away.
    ''' </summary>
    Private Sub txtAQ0CFS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ0CFS.Leave
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtAQ1CFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ1CFS.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.KeyChar = Chr(0)
            End If
        End If
    End Sub

    Private Sub txtAQ1CFS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ1CFS.Leave
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtAQ2CFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ2CFS.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.KeyChar = Chr(0)
            End If
        End If
    End Sub

    Private Sub txtAQ2CFS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ2CFS.Leave
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtAQ3CFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ3CFS.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.KeyChar = Chr(0)
            End If
        End If
    End Sub

    Private Sub txtAQ3CFS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ3CFS.Leave
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtAQ4CFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ4CFS.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.KeyChar = Chr(0)
            End If
        End If
    End Sub

    Private Sub txtAQ4CFS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ4CFS.Leave
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtAQ5CFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ5CFS.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.KeyChar = Chr(0)
            End If
        End If
    End Sub

    Private Sub txtAQ5CFS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ5CFS.Leave
        sender.Text = Val(sender.Text)
    End Sub
    ''' <summary>
    ''' The PA boxes use the same key filter and Val normalization as the plain AQ boxes.
    ''' </summary>
    Private Sub txtAQ0PACFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ0PACFS.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.KeyChar = Chr(0)
            End If
        End If
    End Sub

    Private Sub txtAQ0PACFS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ0PACFS.Leave
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtAQ1PACFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ1PACFS.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.KeyChar = Chr(0)
            End If
        End If
    End Sub

    Private Sub txtAQ1PACFS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ1PACFS.Leave
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtAQ2PACFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ2PACFS.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.KeyChar = Chr(0)
            End If
        End If
    End Sub

    Private Sub txtAQ2PACFS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ2PACFS.Leave
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtAQ3PACFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ3PACFS.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.KeyChar = Chr(0)
            End If
        End If
    End Sub

    Private Sub txtAQ3PACFS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ3PACFS.Leave
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtAQ4PACFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ4PACFS.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.KeyChar = Chr(0)
            End If
        End If
    End Sub

    Private Sub txtAQ4PACFS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ4PACFS.Leave
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtAQ5PACFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ5PACFS.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.KeyChar = Chr(0)
            End If
        End If
    End Sub

    Private Sub txtAQ5PACFS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ5PACFS.Leave
        sender.Text = Val(sender.Text)
    End Sub
    ''' <summary>
    ''' The PF boxes follow the same pair pattern: the key filter while typing and Val on Leave.
    ''' </summary>
    Private Sub txtAQ0PFCFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ0PFCFS.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.KeyChar = Chr(0)
            End If
        End If
    End Sub

    Private Sub txtAQ0PFCFS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ0PFCFS.Leave
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtAQ1PFCFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ1PFCFS.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.KeyChar = Chr(0)
            End If
        End If
    End Sub

    Private Sub txtAQ1PFCFS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ1PFCFS.Leave
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtAQ2PFCFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ2PFCFS.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.KeyChar = Chr(0)
            End If
        End If
    End Sub

    Private Sub txtAQ2PFCFS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ2PFCFS.Leave
        sender.Text = Val(sender.Text)
    End Sub

    ''' <summary>
    ''' Only the key filter is handled here; this box has no Leave normalization in this class.
    ''' </summary>
    Private Sub txtAQ3PFCFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ3PFCFS.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.KeyChar = Chr(0)
            End If
        End If
    End Sub

End Class
