' Implements one settings form's scrolling, the write of the module's serial-port settings, the
' digital-output toggles, the fail-safe toggles, numeric text-box filtering and the fail-safe
' restore. The seven setting groups scroll together by subtracting the scroll-bar value from base
' tops held in iTop1 to iTop7. Each write handler first passes CommandButtonPreHandle with
' TimerSearch, then clears the serial buffers when no Ethernet link is up. Writes choose TCP or
' serial framing through _useTcp and detect a lost port by comparing the shared g_strErrMessage
' text. The DO handler re-enables TimerSearch itself, while the parameter update hands it to
' SettingForUpdateOK or the timeout helpers.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Threading

Partial Public Class ModuleSettingsForm6
	Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "
#End Region

    Private Sub ModuleSettingsForm6_Resize(sender As System.Object, e As System.EventArgs) Handles MyBase.Resize
        ' Resize can fire while the form is still being built, so layout waits until m_flgLoaded
        ' is set; the scroll bar is then kept 3 pixels inside the right and bottom edges of
        ' picModule.
        If m_flgLoaded = False Then Exit Sub
        Me.picModule.Height = Me.Height - 8
        Me.picModule.Width = Me.Width - 8
        Me.VScrollBar1.Left = Me.picModule.Width - Me.VScrollBar1.Width - 3
        Me.VScrollBar1.Top = 0
        Me.VScrollBar1.Height = Me.picModule.Height - 3

    End Sub
    Private Sub ModuleSettingsForm6_MouseWheel(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseWheel
        ' A positive Delta (wheel rolled away from the user) lowers Value by SmallChange, clamped
        ' at Minimum; the other direction raises it, clamped at 141 rather than at Maximum.
        If e.Delta > 0 Then
            If Me.VScrollBar1.Value > Me.VScrollBar1.Minimum Then
                If Me.VScrollBar1.Value - Me.VScrollBar1.SmallChange < Me.VScrollBar1.Minimum Then
                    Me.VScrollBar1.Value = Me.VScrollBar1.Minimum
                Else
                    Me.VScrollBar1.Value = Me.VScrollBar1.Value - Me.VScrollBar1.SmallChange
                End If
            End If
        Else
            If Me.VScrollBar1.Value < Me.VScrollBar1.Maximum Then
                If Me.VScrollBar1.Value + Me.VScrollBar1.SmallChange > 141 Then
                    Me.VScrollBar1.Value = 141
                Else
                    Me.VScrollBar1.Value = Me.VScrollBar1.Value + Me.VScrollBar1.SmallChange
                End If
            End If
        End If
    End Sub
    Private Sub VScrollBar1_ValueChanged(sender As System.Object, e As System.EventArgs) Handles VScrollBar1.ValueChanged
        ' Each group is drawn at its stored base top minus the scroll offset, so a Value of 40
        ' moves every group up 40 pixels together.
        Me.grpARModules.Top = Me.iTop1 - Me.VScrollBar1.Value
        Me.SSTabModule.Top = Me.iTop2 - Me.VScrollBar1.Value
        Me.DigitalOutputGroup.Top = Me.iTop3 - Me.VScrollBar1.Value
        Me.DigitalInputGroup.Top = Me.iTop4 - Me.VScrollBar1.Value
        Me.grpBurnoutSignal.Top = Me.iTop5 - Me.VScrollBar1.Value
        Me.AnalogOutputGroup.Top = Me.iTop6 - Me.VScrollBar1.Value
        Me.SSTabAnalog.Top = Me.iTop7 - Me.VScrollBar1.Value
    End Sub
    ''' <summary>
    ''' Writes station, protocol, baud rate, parity, stop bits and response timeout to registers 299
    ''' to 304 in that order, one write at a time with 50 ms pauses. The first failed echo check
    ''' stops the sequence, so later registers keep their old values on the device.
    ''' </summary>
    Private Sub cmdUpdateModuleCommParameter_Click(sender As System.Object, e As System.EventArgs) Handles cmdUpdateModuleCommParameter.Click
        Dim strHex, strResult, strCommand As String
        If CommandButtonPreHandle(Me.TimerSearch) = False Then Exit Sub
        If isInitMode() = False Then Exit Sub

        ' Errors are ignored from here on; the serial discard errors are caught only through the
        ' Err.Number check below.
        On Error Resume Next
        ' m_flgExitUpdate blocks a second run while one is in progress; every exit path after this
        ' point must clear it, which ErrHandle, DisconnectedHandle and the success path do.
        If m_flgExitUpdate Then Exit Sub
        m_flgExitUpdate = True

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
        strCommand = ""
        Me.Cursor = Cursors.WaitCursor
        '----------------------------------------------------------[Module COM Port Parameters]
        '---[Station]  0~255
        strCommand = Me.txtDec.Text
        ' The expected echo is the station as four hex digits: "255" gives Hex "FF", then "000FF",
        ' then "00FF".
        strHex = VB.Right("000" & Hex(strCommand), 4)
        If _useTcp Then
            strResult = Modbus06H_TCP(0, 299, strCommand, False)
        Else
            strResult = Modbus06H_RTU(0, 299, strCommand, False)
        End If
        ' A lost port is recognised only by this exact message text, so it is tested before the
        ' value check to route it to DisconnectedHandle instead of ErrHandle.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then DisconnectedHandle() : Exit Sub
        If strResult <> strHex Then ErrHandle() : Exit Sub
        ' Shows the echoed low byte with a "*" prefix, e.g. reply "00FF" displays "*FF".
        txtHex.Text = "*" & VB.Right(strResult, 2)
        Thread.Sleep(50)
        '---[Protocol]
        If Me.cboProtocol.Text = "Modbus-RTU" Then
            strCommand = "0000"
        ElseIf Me.cboProtocol.Text = "Modbus-ASCII" Then
            strCommand = "0001"
        Else
            strCommand = "0002"
        End If
        If _useTcp Then
            strResult = Modbus06H_TCP(0, 300, strCommand, False)
        Else
            strResult = Modbus06H_RTU(0, 300, strCommand, False)
        End If
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then DisconnectedHandle() : Exit Sub
        If strResult <> strCommand Then ErrHandle() : Exit Sub
        Thread.Sleep(50)
        '---[Baud rate]
        If Me.cboBaudRate.Text = "1200" Then
            strCommand = "0000"
        ElseIf Me.cboBaudRate.Text = "2400" Then
            strCommand = "0001"
        ElseIf Me.cboBaudRate.Text = "4800" Then
            strCommand = "0002"
        ElseIf Me.cboBaudRate.Text = "9600" Then
            strCommand = "0003"
        ElseIf Me.cboBaudRate.Text = "14400" Then
            strCommand = "0004"
        ElseIf Me.cboBaudRate.Text = "19200" Then
            strCommand = "0005"
        ElseIf Me.cboBaudRate.Text = "28800" Then
            strCommand = "0006"
        ElseIf Me.cboBaudRate.Text = "38400" Then
            strCommand = "0007"
        ElseIf Me.cboBaudRate.Text = "57600" Then
            strCommand = "0008"
        ElseIf Me.cboBaudRate.Text = "115200" Then
            strCommand = "0009"
        ElseIf Me.cboBaudRate.Text = "230400" Then
            strCommand = "0010"
        ElseIf Me.cboBaudRate.Text = "460800" Then
            strCommand = "0011"
        ElseIf Me.cboBaudRate.Text = "921600" Then
            strCommand = "0012"
        ElseIf Me.cboBaudRate.Text = "1843200" Then
            strCommand = "0013"
        ElseIf Me.cboBaudRate.Text = "3686400" Then
            strCommand = "0014"
        ElseIf Me.cboBaudRate.Text = "4500000" Then
            strCommand = "0015"
        End If
        If _useTcp Then
            strResult = Modbus06H_TCP(0, 301, strCommand, False)
        Else
            strResult = Modbus06H_RTU(0, 301, strCommand, False)
        End If
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then DisconnectedHandle() : Exit Sub
        ' The baud codes are written as decimal-looking text, so the reply is compared
        ' numerically: "0010" is Val 10 and a reply of "000A" is also 10, while a plain string
        ' compare would fail.
        If strResult = "" Or Val("&H" & strResult) <> Val(strCommand) Then ErrHandle() : Exit Sub
        Thread.Sleep(50)
        '---[Parity]  none (0), odd (1), even (2)
        If Me.cboParity.Text = "None" Then
            strCommand = "0000"
        ElseIf Me.cboParity.Text = "Odd" Then
            strCommand = "0001"
        ElseIf Me.cboParity.Text = "Even" Then
            strCommand = "0002"
        End If
        If _useTcp Then
            strResult = Modbus06H_TCP(0, 302, strCommand, False)
        Else
            strResult = Modbus06H_RTU(0, 302, strCommand, False)
        End If
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then DisconnectedHandle() : Exit Sub
        If strResult <> strCommand Then ErrHandle() : Exit Sub
        Thread.Sleep(50)
        '---[Stop bit]  0, 1
        If Me.cboStopBits.Text = "1" Then
            strCommand = "0000"
        ElseIf Me.cboStopBits.Text = "2" Then
            strCommand = "0001"
        End If
        If _useTcp Then
            strResult = Modbus06H_TCP(0, 303, strCommand, False)
        Else
            strResult = Modbus06H_RTU(0, 303, strCommand, False)
        End If
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then DisconnectedHandle() : Exit Sub
        If strResult <> strCommand Then ErrHandle() : Exit Sub
        Thread.Sleep(50)
        '---[Response timeout]
        strCommand = Me.txtTimeout.Text
        If _useTcp Then
            strResult = Modbus06H_TCP(0, 304, strCommand, False)
        Else
            strResult = Modbus06H_RTU(0, 304, strCommand, False)
        End If
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then DisconnectedHandle() : Exit Sub
        ' The timeout is sent as typed decimal text and the hex reply is converted back, e.g.
        ' "200" matches a reply of "00C8".
        If Val("&H" & strResult) <> CDbl(strCommand) Then ErrHandle() : Exit Sub
        Me.Cursor = Cursors.Default
        m_flgExitUpdate = False
        SettingForUpdateOK(g_strUpdateSuccess, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.TimerSearch, True)
    End Sub
    Private Sub ErrHandle()
        ' Reports a failed write as a timeout, clears the DI/DO display and releases the cursor
        ' and the re-entry flag so the button works again.
        g_strErrMessage = g_strTimeout
        Call ClearDIDOForTimeout("Disconnected")
        Call SettingForTimeout(g_strErrMessage, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.TimerSearch, True)
        Me.Cursor = Cursors.Default
        m_flgExitUpdate = False
    End Sub
    Private Sub DisconnectedHandle()
        ' The module is dropped from the tree before the message is shown.
        Call RemoveModuleNodes(g_SelectedNode)
        Me.Cursor = Cursors.Default
        VB.Interaction.MsgBox(g_strErrMessage & VB.Space(6), MsgBoxStyle.Exclamation, "Module Utility")
        Me.Cursor = Cursors.Default
        m_flgExitUpdate = False
    End Sub
    ''' <summary>
    ''' Index selects the output; the coil address is 16 plus Index, so DO0 is 16 and DO1 is 17.
    ''' </summary>
    Private Sub cmdDO_Click(ByVal Index As Integer)

        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub
        Dim strHex, strSendStr, strDO, strDOState As String
        Dim i As Integer

        If CommandButtonPreHandle(Me.TimerSearch) = False Then Exit Sub
        strSendStr = ""
        strDO = ""
        ' Tag "0" (off) sends "FF" to switch on and Tag "1" sends "00" to switch off; any other
        ' Tag leaves strDO empty.
        If Me.cmdDO(Index).Tag = "0" Then
            strDO = "FF"
        ElseIf Me.cmdDO(Index).Tag = "1" Then
            strDO = "00"
        End If


        ' Station 0 is used whenever g_flgUpdate is set.
        If g_flgUpdate = True Then g_iStation = 0

        strDOState = strDO & "00"

        On Error Resume Next
        If g_isEthernetConnected = False Then
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()
            If Err.Number > 0 Then
                g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
                ComIsDisconnected()
                Exit Sub
            End If
        End If
        If _useTcp Then
            strSendStr = Modbus05H_TCP(g_iStation, &H10 + Index, strDO)
        Else
            ' Station 0 is always sent as RTU on a serial link, whatever g_sProtocol says.
            If g_sProtocol = "RTU" OrElse g_iStation = 0 Then
                strSendStr = Modbus05H_RTU(g_iStation, &H10 + Index, strDO)
            ElseIf g_sProtocol = "ASCII" Then
                strSendStr = Modbus05H_ASCII(g_iStation, &H10 + Index, strDO)
            End If
        End If
        If g_isEthernetConnected = False Then
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                ComIsDisconnected()
                Exit Sub
            End If
        End If
        ' Success needs both an "OK" status and a non-empty reply; the pause before continuing
        ' comes from Delay for the current baud rate.
        If g_strErrMessage = "OK" AndAlso strSendStr <> "" Then
            System.Threading.Thread.Sleep(Delay(g_iBaudRate))
        Else
            ClearDIDOForTimeout("Disconnected")
            Call SettingForTimeout(g_strErrMessage, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.TimerSearch, False)
            Exit Sub
        End If

        ' The button's image and Tag change only after the write succeeded, so the display follows
        ' the device state.
        If Me.cmdDO(Index).Tag = "0" Then
            Me.cmdDO(Index).Image = frmMainMDI.Image16.Images.Item(4)
            Me.cmdDO(Index).Tag = "1"
        ElseIf Me.cmdDO(Index).Tag = "1" Then
            Me.cmdDO(Index).Image = frmMainMDI.Image16.Images.Item(5)
            Me.cmdDO(Index).Tag = "0"
        End If


        strSendStr = ""
        ' Tags are joined from the highest output down, so DO0 ends up as the rightmost bit; with
        ' DO1 on and DO0 off the string is "10", padded to "0010" before conversion.
        For i = _digitalOutputCount - 1 To 0 Step -1
            strSendStr = strSendStr & cmdDO(i).Tag
        Next i
        strHex = "0" & BinToHex("00" & strSendStr)
        Me.txtDO.Text = "0x" & strHex

        Me.Cursor = Cursors.Default
        ' The handler restarts polling itself instead of going through the shared settings
        ' helpers.
        g_iSignalFrom = 1
        g_flgCmdPressing = False
        TimerSearch.Enabled = True
    End Sub
    Private Sub cmdDO0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDO0.Click
        Call cmdDO_Click(0)
    End Sub
    Private Sub cmdDO1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDO1.Click
        Call cmdDO_Click(1)
    End Sub
    ''' <summary>
    ''' Flips the fail-safe Tag and image only on the form; nothing is written to the module here.
    ''' </summary>
    Private Sub cmdCommFailSafe_Click(ByVal Index As Integer)

        If g_isTreeProcessing Then Exit Sub
        ' Toggling needs g_flgUpdate set, otherwise message 9031 is shown.
        If Not g_flgUpdate Then MsgBox(LoadLangString("9031") & VB.Space(6), MsgBoxStyle.Information, "Module Utility") : Exit Sub
        If g_strErrMessage <> "OK" Then Exit Sub
        If Me.cmdCommFailSafe(Index).Tag = "0" Then
            Me.cmdCommFailSafe(Index).Image = frmMainMDI.Image16.Images.Item(4)
            Me.cmdCommFailSafe(Index).Tag = "1"
        ElseIf Me.cmdCommFailSafe(Index).Tag = "1" Then
            Me.cmdCommFailSafe(Index).Image = frmMainMDI.Image16.Images.Item(5)
            Me.cmdCommFailSafe(Index).Tag = "0"
        End If

    End Sub
    Private Sub cmdCommFailSafe0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCommFailSafe0.Click
        Call cmdCommFailSafe_Click(0)
    End Sub
    Private Sub cmdCommFailSafe1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCommFailSafe1.Click
        Call cmdCommFailSafe_Click(1)
    End Sub
    Private Sub txtTimeoutCFS_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTimeoutCFS.KeyPress
        ' The locale decimal separator is let through untouched; beyond that only digits 48 to 57
        ' and Backspace (8) are kept, and any other key is replaced by character 0 so it is not
        ' entered.
        If Asc(e.KeyChar) = Asc(g_sDecimalSeparator) Then Exit Sub
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then e.KeyChar = ChrW(0)
        End If
    End Sub
    Private Sub txtTimeoutCFS_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTimeoutCFS.Leave

        ' Val turns empty or partial text into a number, e.g. "" becomes "0" and "012" becomes
        ' "12". Val reads only a period as the decimal point, so the locale separator is swapped
        ' for it first: "1,5" becomes "1.5".
        sender.Text = Val(Replace(sender.Text, g_sDecimalSeparator, "."))

    End Sub
    Private Sub txtAQ0CFS_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ0CFS.KeyPress

        ' Same digit-and-Backspace filter without a separator, so this box accepts whole numbers
        ' only.
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then e.KeyChar = ChrW(0)
        End If

    End Sub
    Private Sub txtAQ0CFS_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAQ0CFS.Leave

        ' Val normalises what was typed, e.g. "" becomes 0 and "007" becomes 7.
        sender.Text = Val(sender.Text)

    End Sub
    Private Sub txtAQ1CFS_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ1CFS.KeyPress

        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then e.KeyChar = ChrW(0)
        End If

    End Sub
    Private Sub txtAQ1CFS_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAQ1CFS.Leave

        sender.Text = Val(sender.Text)

    End Sub
    Private Sub txtAQ0POAO_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ0POAO.KeyPress

        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then e.KeyChar = ChrW(0)
        End If

    End Sub
    Private Sub txtAQ0POAO_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAQ0POAO.Leave

        sender.Text = Val(sender.Text)

    End Sub
    Private Sub txtAQ1POAO_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ1POAO.KeyPress

        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then e.KeyChar = ChrW(0)
        End If

    End Sub
    Private Sub txtAQ1POAO_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAQ1POAO.Leave

        sender.Text = Val(sender.Text)

    End Sub
    ''' <summary>
    ''' Reads the fail-safe settings and then the power-on DO settings, skipping the second read if
    ''' the first fails.
    ''' </summary>
    Private Sub cmdRestoreCFS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestoreCFS.Click
        Dim flgOK As Boolean
        If CommandButtonPreHandle(Me.TimerSearch) = False Then Exit Sub
        On Error Resume Next
        If g_isEthernetConnected = False Then
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()
            If Err.Number > 0 Then
                g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
                ComIsDisconnected()
                Exit Sub
            End If
        End If
        flgOK = ReadCFS(True)
        If flgOK Then
            flgOK = ReadPODO(True)
        End If

        ' SettingParams runs whether or not the reads succeeded, but the confirmation message
        ' appears only when both did.
        Call SettingParams(Me.TimerSearch)
        If flgOK = False Then Exit Sub
        VB.Interaction.MsgBox(LoadLangString("0512") & VB.Space(10), MsgBoxStyle.Information, "Module Utility")
    End Sub
End Class
