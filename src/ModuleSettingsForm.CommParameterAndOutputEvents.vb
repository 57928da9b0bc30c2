' Handles the communication and output controls of the module settings form. It writes station,
' protocol, baud rate, parity, stop bits and timeout to the device, toggles digital outputs and
' fail-safe flags, filters keystrokes in numeric fields, and reloads fail-safe and power-on
' values. Each device exchange first clears the shared serial port buffers and then sends a Modbus
' write. The shared g_strErrMessage is checked for a lost port before the reply is trusted.
' ErrHandle and DisconnectedHandle end a failed update by restoring the cursor and clearing
' m_flgExitUpdate, so another update can start.
Imports System.Threading

Partial Public Class ModuleSettingsForm
    Inherits System.Windows.Forms.Form

    '------------------------------------------------------------------------
    'Communication tab page
    '------------------------------------------------------------------------
    'Station
    'Protocol
    'Baudrate
    'Parity
    'Stop Bit
    'Timeout
    '------------------------------------------------------------------------
    Private Sub cmdUpdateModuleCommParameter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdateModuleCommParameter.Click

        'If you click too fast for updating, it'll trigger
        ' the result to the second command.
        'Please make sure it's not the second click from a fast click.
        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub

        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub
        If isInitMode() = False Then Exit Sub

        ' From here on, a runtime error does not stop the method; execution moves to the next
        ' statement. Err.Number is inspected only right after the buffer discards.
        On Error Resume Next

        ' Blocks a second run while one is in progress. After it is set, every exit path clears
        ' it, either directly or through ErrHandle or DisconnectedHandle.
        If m_flgExitUpdate Then Exit Sub
        m_flgExitUpdate = True

        'Clear the serial buffers
        modOperationMDI.SerialPort1.DiscardInBuffer()
        modOperationMDI.SerialPort1.DiscardOutBuffer()

        ' A failed buffer discard is treated as a lost port. The message is built in the same form
        ' that the later checks compare against.
        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            m_flgExitUpdate = False
            Exit Sub
        End If


        'Update settings to device
        Dim strValue As String
        Dim strEcho As String
        Dim strCheckValue As String
        strValue = ""
        Cursor = Cursors.WaitCursor

        '-----------------------------------------
        'Module ID
        '-----------------------------------------
        strValue = txtDec.Text

        ' Builds the reply expected from the decimal ID, as at least four hex digits. For example,
        ' "10" gives "000A" and "255" gives "00FF". The reply must match this text exactly.
        strCheckValue = Microsoft.VisualBasic.Right(("000" & Hex(strValue)), 4)
        strEcho = Modbus06H_RTU(0, 299, strValue, False)
        Thread.Sleep(10)
        ' A lost port is reported only through g_strErrMessage, not through strEcho, so this
        ' test must run before the reply is compared.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            DisconnectedHandle()
            Exit Sub
        End If

        If strEcho <> strCheckValue Then
            ErrHandle()
            Exit Sub
        End If

        ' Shows the last two hex digits of the reply with a leading "*". For example, a reply of
        ' "00FF" shows "*FF".
        txtHex.Text = "*" & Microsoft.VisualBasic.Right(strEcho, 2)

        '-----------------------------------------
        'Protocol
        '-----------------------------------------
        If cboProtocol.Text = "Modbus-RTU" Then
            ' Protocol codes: "Modbus-RTU" sends 0, "Modbus-ASCII" sends 1, and any other text
            ' sends 2.
            strValue = "0000"
        ElseIf cboProtocol.Text = "Modbus-ASCII" Then
            strValue = "0001"
        Else
            strValue = "0002"
        End If

        strEcho = Modbus06H_RTU(0, 300, strValue, False)
        Thread.Sleep(10)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            DisconnectedHandle()
            Exit Sub
        End If

        ' Compared as text, so the reply must be the same four-digit string that was sent.
        If strEcho <> strValue Then
            ErrHandle()
            Exit Sub
        End If

        '-----------------------------------------
        'Baud rate
        '-----------------------------------------
        If cboBaudRate.Text = "1200" Then
            ' Each listed rate maps to a code written to register 301. If the text matches none of
            ' them, strValue keeps the protocol code set above.
            strValue = "0000"
        ElseIf cboBaudRate.Text = "2400" Then
            strValue = "0001"
        ElseIf cboBaudRate.Text = "4800" Then
            strValue = "0002"
        ElseIf cboBaudRate.Text = "9600" Then
            strValue = "0003"
        ElseIf cboBaudRate.Text = "14400" Then
            strValue = "0004"
        ElseIf cboBaudRate.Text = "19200" Then
            strValue = "0005"
        ElseIf cboBaudRate.Text = "28800" Then
            strValue = "0006"
        ElseIf cboBaudRate.Text = "38400" Then
            strValue = "0007"
        ElseIf cboBaudRate.Text = "57600" Then
            strValue = "0008"
        ElseIf cboBaudRate.Text = "115200" Then
            strValue = "0009"
        ElseIf cboBaudRate.Text = "230400" Then
            ' From 230400 upward the codes look decimal. The check below reads them with Val, so
            ' "0010" counts as 10. A hex reply of "000A" also parses to 10, so the two match.
            strValue = "0010"
        ElseIf cboBaudRate.Text = "460800" Then
            strValue = "0011"
        ElseIf cboBaudRate.Text = "921600" Then
            strValue = "0012"
        ElseIf cboBaudRate.Text = "1843200" Then
            strValue = "0013"
        ElseIf cboBaudRate.Text = "3686400" Then
            strValue = "0014"
        ElseIf cboBaudRate.Text = "4500000" Then
            strValue = "0015"
        End If

        strEcho = Modbus06H_RTU(0, 301, strValue, False)
        Thread.Sleep(10)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            DisconnectedHandle()
            Exit Sub
        End If

        ' The empty test must come first. Val("&H") is 0, so without it a missing reply would pass
        ' as "0000" for 1200 baud.
        If strEcho = "" Or Val("&H" & strEcho) <> Val(strValue) Then
            ErrHandle()
            Exit Sub
        End If

        '-----------------------------------------
        'Parity
        '-----------------------------------------
        If cboParity.Text = "None" Then
            strValue = "0000"
        ElseIf cboParity.Text = "Odd" Then
            strValue = "0001"
        ElseIf cboParity.Text = "Even" Then
            strValue = "0002"
        End If

        strEcho = Modbus06H_RTU(0, 302, strValue, False)
        Thread.Sleep(10)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            DisconnectedHandle()
            Exit Sub
        End If

        If strEcho <> strValue Then
            ErrHandle()
            Exit Sub
        End If


        '-----------------------------------------
        'Stop bits
        '-----------------------------------------
        If cboStopBits.Text = "1" Then
            strValue = "0000"
        ElseIf cboStopBits.Text = "2" Then
            strValue = "0001"
        End If

        strEcho = Modbus06H_RTU(0, 303, strValue, False)
        Thread.Sleep(10)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            DisconnectedHandle()
            Exit Sub
        End If

        If strEcho <> strValue Then
            ErrHandle()
            Exit Sub
        End If

        'Write timeout
        strValue = txtTimeout.Text
        strEcho = Modbus06H_RTU(0, 304, strValue, False)
        Thread.Sleep(10)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            DisconnectedHandle()
            Exit Sub
        End If

        ' The timeout text is sent as entered, and the reply is read as hex for the comparison.
        ' For example, text "20" passes with a reply of "0014", since hex 14 is 20.
        If Val("&H" & strEcho) <> CDbl(strValue) Then
            ErrHandle()
            Exit Sub
        End If

        Cursor = Cursors.Default
        m_flgExitUpdate = False
        m_flgByPass = True
        ' Now.Ticks counts 100-nanosecond units, so dividing by 10000 stamps the current time in
        ' milliseconds.
        m_dwTimeOutTick = Int(Now.Ticks / 10000)

        SettingForUpdateOK(g_strUpdateSuccess, MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, TimerSearch, True)

    End Sub

    ''' <summary>
    ''' Runs when a reply is missing or does not match. The message shown is replaced with
    ''' g_strTimeout, so the user sees a timeout rather than a mismatch.
    ''' </summary>
    Private Sub ErrHandle()
        g_strErrMessage = g_strTimeout
        ClearDIDOForTimeout("Disconnected")
        SettingForTimeout(g_strErrMessage, MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, TimerSearch, True)
        Cursor = Cursors.Default
        m_flgExitUpdate = False
    End Sub

    ''' <summary>
    ''' Runs on a lost port. It removes the selected module's node from the tree, shows
    ''' g_strErrMessage and clears m_flgExitUpdate.
    ''' </summary>
    Private Sub DisconnectedHandle()
        RemoveModuleNodes(g_SelectedNode)
        Cursor = Cursors.Default
        MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "Contoso")
        Cursor = Cursors.Default
        m_flgExitUpdate = False
    End Sub

    '------------------------------------------------------------------------
    'Pair operations(DO/CommFailSafe_AO0/CommFailSafe_AO1/AQ0/AQ1)
    '------------------------------------------------------------------------
    Private Sub cmdDO_Click(ByVal Index As Integer)
        ' Toggles one digital output. Tag "0" sends "FF" (on) and afterwards becomes "1"; Tag "1"
        ' sends "00" (off). The coil address is 16 plus the index, so DO1 writes coil 17.
        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub
        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub

        Dim i As Integer
        Dim strDOHex As String
        Dim strBit As String
        Dim strValue As String
        Dim strCheckValue As String
        strCheckValue = ""
        strValue = ""

        If cmdDO(Index).Tag = "0" Then
            strValue = "FF"         'ON
        ElseIf cmdDO(Index).Tag = "1" Then
            strValue = "00"         'OFF
        End If

        ' During an update the station is forced to 0. Station 0 always takes the RTU path below.
        If g_flgUpdate = True Then
            g_iStation = 0
        End If

        strBit = strValue & "00"

        On Error Resume Next
        modOperationMDI.SerialPort1.DiscardInBuffer()
        modOperationMDI.SerialPort1.DiscardOutBuffer()
        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            Exit Sub
        End If

        ' Station 0 uses RTU whatever g_sProtocol says. A nonzero station with a protocol that is
        ' neither RTU nor ASCII leaves strCheckValue empty, which leads to the timeout branch.
        If g_sProtocol = "RTU" OrElse g_iStation = 0 Then
            strCheckValue = Modbus05H_RTU(g_iStation, 16 + Index, strValue)
        ElseIf g_sProtocol = "ASCII" Then
            strCheckValue = Modbus05H_ASCII(g_iStation, 16 + Index, strValue)
        End If
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            ComIsDisconnected()
            Exit Sub
        Else
            ' Success needs both an "OK" message and a non-empty reply. Anything else is handled
            ' as a timeout.
            If g_strErrMessage = "OK" AndAlso strCheckValue <> "" Then
                'Keep going...
            Else
                ClearDIDOForTimeout("Disconnected")
                SettingForTimeout(g_strErrMessage, MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, TimerSearch, False)
                Exit Sub
            End If
        End If

        ' The button's image and Tag change only after the device has accepted the write, so the
        ' display follows the device state.
        If cmdDO(Index).Tag = "0" Then
            cmdDO(Index).Image = frmMainMDI.Image16.Images.Item(4)
            cmdDO(Index).Tag = "1"
        ElseIf cmdDO(Index).Tag = "1" Then
            cmdDO(Index).Image = frmMainMDI.Image16.Images.Item(5)
            cmdDO(Index).Tag = "0"
        End If

        'Refresh Hex/Dec value
        strBit = ""
        ' Collects the tags from the highest index down, so DO0 becomes the rightmost bit. The
        ' "00" prefix pads the string to four digits when m_iDO is 2.
        For i = m_iDO - 1 To 0 Step -1
            strBit = strBit & cmdDO(i).Tag
        Next
        strDOHex = "0" & BinToHex("00" & strBit)
        txtDO.Text = "0x" & strDOHex
        Cursor = Cursors.Default

        g_iSignalFrom = 1
        g_flgCmdPressing = False
        ' Restarts the polling timer once the output has been changed.
        TimerSearch.Enabled = True

    End Sub

    'Pair operations(DO/CommFailSafe_AO0/CommFailSafe_AO1/AQ0/AQ1)
    Private Sub cmdDO0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDO0.Click
        Dim Index As Integer
        Index = 0
        cmdDO_Click(Index)
    End Sub

    Private Sub cmdDO1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDO1.Click
        Dim Index As Integer
        Index = 1
        cmdDO_Click(Index)
    End Sub


    '------------------------------------------------------------------------
    'Toggle the communication fail-safe state of AO0 and AO1, used
    '  if this module doesn't communicate with the host for a time
    '  that exceeds the preset Timeout value
    '------------------------------------------------------------------------
    Private Sub cmdCommFailSafe_Click(ByVal Index As Integer)
        If g_isTreeProcessing Then Exit Sub
        ' Fail-safe flags can be changed only in update mode. Without it, a message is shown and
        ' nothing changes.
        If Not g_flgUpdate Then MsgBox(LoadLangString("9031") & Space(6), MsgBoxStyle.Information, "Contoso") : Exit Sub
        If g_strErrMessage <> "OK" Then Exit Sub

        ' Only the button's image and Tag change here. Nothing is sent to the device in this
        ' method.
        If cmdCommFailSafe(Index).Tag = "0" Then
            cmdCommFailSafe(Index).Image = frmMainMDI.Image16.Images.Item(4)
            cmdCommFailSafe(Index).Tag = "1"
        ElseIf cmdCommFailSafe(Index).Tag = "1" Then
            cmdCommFailSafe(Index).Image = frmMainMDI.Image16.Images.Item(5)
            cmdCommFailSafe(Index).Tag = "0"
        End If
    End Sub

    Private Sub cmdCommFailSafe0_Click(ByVal sender As System.Object, _
                                       ByVal e As System.EventArgs) _
                                       Handles cmdCommFailSafe0.Click
        Dim Index As Integer
        Index = 0
        cmdCommFailSafe_Click(Index)
    End Sub

    Private Sub cmdCommFailSafe1_Click(ByVal sender As System.Object, _
                                       ByVal e As System.EventArgs) _
                                       Handles cmdCommFailSafe1.Click
        Dim Index As Integer
        Index = 1
        cmdCommFailSafe_Click(Index)
    End Sub


    'Allow only numbers, backspace and the decimal separator
    Private Sub txtTimeoutCFS_KeyPress(ByVal sender As Object, _
                                       ByVal e As System.Windows.Forms.KeyPressEventArgs) _
                                       Handles txtTimeoutCFS.KeyPress

        ' The decimal separator is allowed only in this field. The AQ fields below take digits and
        ' backspace only.
        If Asc(e.KeyChar) = Asc(g_sDecimalSeparator) Then Exit Sub 'allow user to input the "decimal separator"

        ' Code 8 is backspace and codes 48 to 57 are the digits 0 to 9. Setting KeyChar to Chr(0)
        ' discards any other key.
        If Asc(e.KeyChar) = 8 OrElse _
            (Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57) Then  ' numbers

        Else
            e.KeyChar = Chr(0)
        End If
    End Sub


    Private Sub txtTimeoutCFS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTimeoutCFS.Leave
        ' Val reads only "." as a decimal point, so the locale separator is swapped first. For
        ' example, "1,5" with "," as separator becomes 1.5. Empty text becomes 0.
        sender.Text = Val(Replace(sender.Text, g_sDecimalSeparator, "."))
    End Sub


    Private Sub txtAQ0CFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ0CFS.KeyPress
        If Asc(e.KeyChar) = 8 OrElse _
            (Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57) Then  ' Numbers
        Else
            e.KeyChar = Chr(0)
        End If
    End Sub

    Private Sub txtAQ0CFS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ0CFS.Leave
        ' Normalizes the field on leaving. Empty text becomes 0 and leading zeros are dropped, so
        ' "007" becomes 7.
        sender.Text = Val(sender.Text)
    End Sub


    Private Sub txtAQ1CFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ1CFS.KeyPress
        If Asc(e.KeyChar) = 8 OrElse _
            (Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57) Then  ' Numbers

        Else
            e.KeyChar = Chr(0)
        End If
    End Sub

    Private Sub txtAQ1CFS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ1CFS.Leave
        sender.Text = Val(sender.Text)
    End Sub


    Private Sub txtAQ0POAO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ0POAO.KeyPress
        If Asc(e.KeyChar) = 8 OrElse _
            (Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57) Then  ' Numbers
        Else
            e.KeyChar = Chr(0)
        End If
    End Sub

    Private Sub txtAQ0POAO_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ0POAO.Leave
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtAQ1POAO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ1POAO.KeyPress
        If Asc(e.KeyChar) = 8 OrElse _
            (Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57) Then  ' Numbers

        Else
            e.KeyChar = Chr(0)
        End If
    End Sub

    Private Sub txtAQ1POAO_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ1POAO.Leave
        sender.Text = Val(sender.Text)
    End Sub


    Private Sub cmdRestoreCFS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestoreCFS.Click
        'Reload the fail-safe values and the power-on output values from the module.

        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub
        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub

        Dim flgTmp As Boolean
        On Error Resume Next
        modOperationMDI.SerialPort1.DiscardInBuffer()
        modOperationMDI.SerialPort1.DiscardOutBuffer()

        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            Exit Sub
        End If

        ' Power-on values are read only if the fail-safe read succeeded.
        flgTmp = ReadCFS(True)
        If flgTmp Then flgTmp = ReadPODO(True)

        ' SettingParams runs whether or not the reads succeeded. The success message below appears
        ' only when both reads succeeded.
        SettingParams(TimerSearch)

        If Not flgTmp Then Exit Sub

        MsgBox(LoadLangString("0512") & Space(10), MsgBoxStyle.Information, "Contoso")

    End Sub

End Class
