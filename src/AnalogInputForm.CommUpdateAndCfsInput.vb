' Handles the form's commands that write communication settings to the module, switch its digital
' outputs and restore the fail-safe values, plus the key filters for the fail-safe and power-on
' input boxes. The Update command sends six Modbus function 06 writes to registers 299 to 304 in a
' fixed order: slave ID, protocol, baud rate, parity, stop bits, timeout. It checks each reply and
' stops at the first one that fails, and ErrHandle and DisconnectedHandle share the cleanup of the
' cursor and m_flgExitUpdate. The DO buttons send a function 05 write, and only after a good reply
' do they flip their Tag and rebuild the output display from every button's Tag. The fail-safe
' buttons change only local Tags, and the restore command reads the values back through ReadCFS
' and then ReadPODO.
Partial Public Class AnalogInputForm
    Inherits System.Windows.Forms.Form

#Region "Common Form Code"
#End Region
#Region "Standard Code"
    ''' <summary>
    ''' Each step writes one register and compares the module's reply with what was sent. Any
    ''' mismatch calls ErrHandle and skips the remaining steps, so settings already written stay on
    ''' the module. After m_flgExitUpdate is set below, every way out of this method clears it
    ''' again, so the command can run next time.
    ''' </summary>
    Private Sub cmdUpdateModuleCommParameter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdateModuleCommParameter.Click
        If g_sGartatiaKey = "GartatiaKey" Then
            Return
        End If
        If CommandButtonPreHandle(TimerSearch) = False Then Return
        If isInitMode() = False Then Return
        On Error Resume Next    'add for PIO group command 
        If m_flgExitUpdate Then Exit Sub         'add to prevent "EXIT UPDATE" during "UPDATING"
        m_flgExitUpdate = True
        ' Clearing both buffers drops stale bytes so the next reply belongs to this request.
        ' Because On Error Resume Next is active, a failure here shows only through Err.Number
        ' below.
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()
        ''''''''''''''''''''''''''''''''''''''''''''''''''''
        If Err.Number > 0 Then
            ' This message is built from the same parts that each later step compares
            ' g_strErrMessage against, and that comparison is how a lost port is detected after
            ' every write.
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            m_flgExitUpdate = False
            Exit Sub
        End If
        ''''''''''''''''''''''''''''''''''''''''''''''''''''
        '[Modification 2007/03/21 For Communication Timeout]
        Dim strWriteAddr, strReadValue As String
        Dim strTemp As String

        strTemp = ""
        Cursor = Cursors.WaitCursor
        strTemp = txtDec.Text
        '1.Update Slave ID:
        strWriteAddr = Microsoft.VisualBasic.Right("000" & Hex(strTemp), 4)
        strReadValue = Modbus06H_RTU(0, 299, strTemp, False)       'add "0 for Station ID" and "NOT-USE-PASSWARD"
        System.Threading.Thread.Sleep(10)   ' 為了避免座號更改之後會馬上使用更改後的座號與模組溝通
        'add for ComIsDisconnected
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call DisconnectedHandle()
            Exit Sub
        End If
        If strReadValue <> strWriteAddr Then '<--[Modification 2007/03/21 For Communication Timeout]
            Call ErrHandle()
            Exit Sub
        End If
        ' Shows the last two hex digits of the echoed ID after an asterisk, so "000A" is displayed
        ' as "*0A".
        txtHex.Text = "*" & Microsoft.VisualBasic.Right(strReadValue, 2)
        '2.Update Protocol:
        If cboProtocol.Text = "Modbus-RTU" Then
            strTemp = "0000"
        ElseIf cboProtocol.Text = "Modbus-ASCII" Then
            strTemp = "0001"
        Else
            strTemp = "0002"
        End If
        strReadValue = Modbus06H_RTU(0, 300, strTemp, False)       'add "0 for Station ID" and "NOT-USE-PASSWARD"
        System.Threading.Thread.Sleep(10)   '避免通訊參數寫入後，會有來不及反應的問題
        'add for ComIsDisconnected
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call DisconnectedHandle()
            Exit Sub
        End If
        If strReadValue <> strTemp Then     '<--[Modification 2007/03/21 For Communication Timeout]
            Call ErrHandle()
            Exit Sub
        End If
        '3.Update BaudRate:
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
        ElseIf cboBaudRate.Text = "921600" Then '(2011/6/10) Add baud rate for COM-2K
            strTemp = "0012"
        ElseIf cboBaudRate.Text = "1843200" Then
            strTemp = "0013"
        ElseIf cboBaudRate.Text = "3686400" Then
            strTemp = "0014"
        ElseIf cboBaudRate.Text = "4500000" Then
            strTemp = "0015"
        End If
        strReadValue = Modbus06H_RTU(0, 301, strTemp, False)       'add "0 for Station ID" and "NOT-USE-PASSWARD"
        System.Threading.Thread.Sleep(10)   '避免通訊參數寫入後，會有來不及反應的問題
        'add for ComIsDisconnected
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call DisconnectedHandle()
            Exit Sub
        End If
        ' An empty reply is rejected first. Otherwise the reply is read as hex and the sent code
        ' as a plain number, so for 9600 "0003" on both sides gives 3 = 3.
        If strReadValue = "" Or Val("&H" & strReadValue) <> Val(strTemp) Then    '<--[Modification 2007/03/21 For Communication Timeout]
            Call ErrHandle()
            Exit Sub
        End If

        '4.Update Parity:
        If cboParity.Text = "None" Then
            strTemp = "0000"
        ElseIf cboParity.Text = "Odd" Then
            strTemp = "0001"
        ElseIf cboParity.Text = "Even" Then
            strTemp = "0002"
        End If
        strReadValue = Modbus06H_RTU(0, 302, strTemp, False)       'add "0 for Station ID" and "NOT-USE-PASSWARD"
        System.Threading.Thread.Sleep(10)
        'add for ComIsDisconnected
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call DisconnectedHandle()
            Exit Sub
        End If
        If strReadValue <> strTemp Then     '<--[Modification 2007/03/21 For Communication Timeout]
            Call ErrHandle()
            Exit Sub
        End If

        '5.Update StopBits:
        If cboStopBits.Text = "1" Then
            strTemp = "0000"
        ElseIf cboStopBits.Text = "2" Then
            strTemp = "0001"
        End If
        strReadValue = Modbus06H_RTU(0, 303, strTemp, False)       'add "0 for Station ID" and "NOT-USE-PASSWARD"
        System.Threading.Thread.Sleep(10)
        'add for ComIsDisconnected
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call DisconnectedHandle()
            Exit Sub
        End If
        If strReadValue <> strTemp Then     '<--[Modification 2007/03/21 For Communication Timeout]
            Call ErrHandle()
            Exit Sub
        End If

        '6.Update CommTimeout:
        strTemp = txtTimeout.Text
        strReadValue = Modbus06H_RTU(0, 304, strTemp, False)           'add "0 for Station ID" and "NOT-USE-PASSWARD"
        System.Threading.Thread.Sleep(10)
        'add for ComIsDisconnected
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call DisconnectedHandle()
            Exit Sub
        End If
        If Val("&H" & strReadValue) <> CDbl(strTemp) Then            '<--[Modification 2007/03/21 For Communication Timeout]
            Call ErrHandle()
            Exit Sub
        End If

        Cursor = Cursors.Default
        m_flgExitUpdate = False
        m_flgByPass = True      'add for "Timeout Checking"
        ' Ticks count 100-nanosecond units, so dividing by 10000 stores the current time in
        ' milliseconds. It is stored together with m_flgByPass for the timeout checking.
        m_dwTimeOutTick = Int(Now.Ticks / 10000) 'add for "Timeout Checking"
        SettingForUpdateOK(g_strUpdateSuccess, MsgBoxStyle.Information, TimerSearch, True)
    End Sub
    ''' <summary>
    ''' Treats a wrong or missing reply as a timeout. It clears the DI/DO display state, reports
    ''' through SettingForTimeout, restores the cursor and releases m_flgExitUpdate so Update can
    ''' run again.
    ''' </summary>
    Private Sub ErrHandle()
        g_strErrMessage = g_strTimeout      'Not Response
        Call ClearDIDOForTimeout("Disconnected")
        SettingForTimeout(g_strErrMessage, MsgBoxStyle.Exclamation, TimerSearch, True)
        Cursor = Cursors.Default
        m_flgExitUpdate = False

    End Sub
    ''' <summary>
    ''' Used when a step finds the port disconnected. It removes the selected module's tree nodes,
    ''' shows the message the caller already put in g_strErrMessage, and then resets the cursor and
    ''' the update flag.
    ''' </summary>
    Private Sub DisconnectedHandle()
        Call RemoveModuleNodes(g_SelectedNode)
        Cursor = Cursors.Default
        MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "ATC")
        Cursor = Cursors.Default
        m_flgExitUpdate = False
    End Sub
    ''' <summary>
    ''' Index picks the output. Tag "0" means off and sends FF to turn it on; Tag "1" sends 00. The
    ''' coil address is 16 + Index, so DO0 writes 16 and DO1 writes 17.
    ''' </summary>
    Private Sub cmdDO_Click(ByVal Index As Integer)
        If g_sGartatiaKey = "GartatiaKey" Then
            Return
        End If
        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub
        Dim iLoop As Integer
        Dim strByte, strTemp, strDO As String
        strDO = "" : strTemp = ""
        If cmdDO(Index).Tag = "0" Then
            strTemp = "FF"
        ElseIf cmdDO(Index).Tag = "1" Then
            strTemp = "00"
        End If
        ' While g_flgUpdate is set the module is addressed as station 0, which also forces the RTU
        ' path below.
        If g_flgUpdate Then
            g_iStation = 0
        End If
        strByte = strTemp & "00"

        ' As in the Update command, the buffer clearing runs under On Error Resume Next, so a
        ' closed port is detected through Err.Number.
        On Error Resume Next        'add for PIO group command
        '''''''''''''''''''''''''''''''''''
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()
        '''''''''''''''''''''''''''''''''''
        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            Exit Sub
        End If

        Dim modbusCode As String = ""

        ' ASCII framing is used only when the protocol is not RTU and the station is nonzero. Any
        ' other protocol name in that case leaves modbusCode empty, and that fails the success
        ' test below and is handled as no response.
        If (g_sProtocol <> "RTU") AndAlso g_iStation <> 0 Then
            If g_sProtocol = "ASCII" Then
                modbusCode = Modbus05H_ASCII(g_iStation, 16 + Index, strTemp)
            End If
        Else
            modbusCode = Modbus05H_RTU(g_iStation, 16 + Index, strTemp)                   'add for GetNewestValue
        End If


        ' There are three outcomes: a lost port, success ("OK" with a reply), or anything else,
        ' which clears the display and reports a timeout.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then     'add for Disconnected
            ComIsDisconnected()
            Exit Sub

        ElseIf g_strErrMessage = "OK" And Not (modbusCode = "") Then                        'Update DO Successfully

        Else                        'Not Response
            ClearDIDOForTimeout("Disconnected")
            SettingForTimeout(g_strErrMessage, MsgBoxStyle.Exclamation, TimerSearch, False)
            Exit Sub
        End If

        ' The Tag and image are flipped only after the module accepted the write, so the button
        ' keeps showing the state the device was last confirmed to have.
        If cmdDO(Index).Tag = "0" Then
            cmdDO(Index).Image = frmMainMDI.Image16.Images(4)
            cmdDO(Index).Tag = "1"
        ElseIf cmdDO(Index).Tag = "1" Then
            cmdDO(Index).Image = frmMainMDI.Image16.Images(5)
            cmdDO(Index).Tag = "0"
        End If
        ' Outputs are joined from the highest index down, so the leftmost bit is the highest
        ' output. For example, DO1 on and DO0 off gives "10", and "00" is added in front before
        ' the hex conversion.
        For iLoop = _doCount - 1 To 0 Step -1
            strDO = strDO & cmdDO(iLoop).Tag
        Next
        strTemp = BinToHex("00" & strDO)
        txtDO.Text = "0x" & "0" & strTemp
        Cursor = Cursors.Default
        ' Marks the command as finished and restarts the polling timer that CommandButtonPreHandle
        ' received.
        g_iSignalFrom = 1                               'update signal form : 1
        g_flgCmdPressing = False                         'update for command issued end
        TimerSearch.Enabled = True

    End Sub
    Private Sub cmdDO0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDO0.Click
        Call cmdDO_Click(0)
    End Sub
    Private Sub cmdDO1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDO1.Click
        Call cmdDO_Click(1)
    End Sub
    ''' <summary>
    ''' Works only in update mode and after the last exchange returned "OK". It changes just the
    ''' local Tag and image, and nothing is sent to the module here.
    ''' </summary>
    Private Sub cmdCommFailSafe_Click(ByVal Index As Integer)
        If g_isTreeProcessing Then Exit Sub
        If Not g_flgUpdate Then
            MsgBox(LoadLangString("9031") & Space(6), MsgBoxStyle.Information, "ATC")
            Exit Sub
        End If
        If g_strErrMessage <> "OK" Then
            Exit Sub
        End If
        If cmdCommFailSafe(Index).Tag = "0" Then
            cmdCommFailSafe(Index).Image = frmMainMDI.Image16.Images(4)
            cmdCommFailSafe(Index).Tag = "1"
        ElseIf cmdCommFailSafe(Index).Tag = "1" Then
            cmdCommFailSafe(Index).Image = frmMainMDI.Image16.Images(5)
            cmdCommFailSafe(Index).Tag = "0"

        End If
    End Sub
    Private Sub cmdCommFailSafe0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCommFailSafe0.Click
        Call cmdCommFailSafe_Click(0)
    End Sub
    Private Sub cmdCommFailSafe1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCommFailSafe1.Click
        Call cmdCommFailSafe_Click(1)
    End Sub
    Private Sub txtTimeoutCFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTimeoutCFS.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        ' The locale decimal separator is let through before the digit filter, so this timeout may
        ' hold a fraction. Backspace (8) and digits pass, and any other key is replaced with
        ' Chr(0).
        If KeyAscii = Asc(g_sDecimalSeparator) Then
            Exit Sub
        End If

        If Not (KeyAscii = 8) Then
            If (KeyAscii < Asc("0")) OrElse (KeyAscii > Asc("9")) Then
                KeyAscii = 0
            End If
        End If
        If KeyAscii = 0 Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    Private Sub txtTimeoutCFS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTimeoutCFS.Leave
        ' Val keeps only the leading number, so pasted "12ab" becomes 12 and an empty box becomes
        ' 0. Val reads only "." as a decimal point, so the locale separator is swapped for it first.
        sender.Text = Val(Replace(sender.Text, g_sDecimalSeparator, "."))
    End Sub

    ''' <summary>
    ''' Allows only digits and backspace, with no separator, so these analog boxes take whole
    ''' numbers only. Pasted text skips KeyPress, which is why the Leave handler runs Val.
    ''' </summary>
    Private Sub txtAQ0CFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ0CFS.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)

        If KeyAscii = 8 OrElse (KeyAscii >= 48 AndAlso KeyAscii <= 57) Then
        Else
            KeyAscii = 0
        End If

        If KeyAscii = 0 Then
            e.KeyChar = Chr(0)
        End If

    End Sub

    Private Sub txtAQ0CFS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ0CFS.Leave
        ' Val keeps the leading number, so "007" becomes 7.
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtAQ1CFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ1CFS.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)

        If KeyAscii = 8 OrElse (KeyAscii >= 48 AndAlso KeyAscii <= 57) Then
        Else
            KeyAscii = 0
        End If

        If KeyAscii = 0 Then
            e.KeyChar = Chr(0)
        End If
    End Sub
    Private Sub txtAQ1CFS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ1CFS.Leave
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtAQ0POAO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ0POAO.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)

        If KeyAscii = 8 OrElse (KeyAscii >= 48 AndAlso KeyAscii <= 57) Then
        Else
            KeyAscii = 0
        End If

        If KeyAscii = 0 Then
            e.KeyChar = Chr(0)
        End If
    End Sub
    Private Sub txtAQ0POAO_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ0POAO.Leave
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtAQ1POAO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ1POAO.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)

        If KeyAscii = 8 OrElse (KeyAscii >= 48 AndAlso KeyAscii <= 57) Then
        Else
            KeyAscii = 0
        End If

        If KeyAscii = 0 Then
            e.KeyChar = Chr(0)
        End If

    End Sub
    Private Sub txtAQ1POAO_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ1POAO.Leave
        sender.Text = Val(sender.Text)
    End Sub


    ''' <summary>
    ''' The restore reads the fail-safe values first, and it reads the power-on values only if that
    ''' read succeeded. SettingParams runs in either case, but the success message appears only when
    ''' both reads returned True.
    ''' </summary>
    Private Sub cmdRestoreCFS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestoreCFS.Click
        If g_sGartatiaKey = "GartatiaKey" Then
            Return
        End If
        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub
        On Error Resume Next    'add for PIO group command 
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()

        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            Return
        End If
        Dim bResult As Boolean
        bResult = ReadCFS(True)
        If bResult = True Then
            bResult = ReadPODO(True)
        End If
        SettingParams(TimerSearch)
        If bResult = False Then
            Exit Sub
        End If
        MsgBox(LoadLangString("0512") & Space(10), MsgBoxStyle.Information, "ATC")
    End Sub

#End Region
  
End Class
