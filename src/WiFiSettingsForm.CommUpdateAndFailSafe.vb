' Keeps the WiFi settings form's scrolled layout in step with its size and scroll bar, and handles
' the buttons and text boxes that talk to a module over Modbus through either a serial port or
' TCP. Resizing fits picModule and VScrollBar1 to the form; the mouse wheel moves the scroll bar;
' each scroll value change moves seven control groups up from the base positions stored in the
' iTop fields. The comm-parameter update writes registers 299 to 304 to station 0 in a fixed
' order, checks each echoed reply, and stops at the first failure through ErrHandle or
' DisconnectedHandle. The digital-output and fail-safe buttons share indexed handlers that treat
' each button's Tag, "0" or "1", as its current state. Work is coordinated through shared state
' such as m_flgExitUpdate, g_strErrMessage and TimerSearch.
Partial Public Class WiFiSettingsForm
    Inherits System.Windows.Forms.Form

#Region "General Declarations"

    ''' <summary>
    ''' Unscrolled Top positions of the seven scrolled groups, in the order VScrollBar1_ValueChanged
    ''' uses them; they must hold those positions before scrolling, or the controls are placed at
    ''' minus the scroll value.
    ''' </summary>
    Private iTop1 As Integer, iTop2 As Integer, iTop3 As Integer, _
            iTop4 As Integer, iTop5 As Integer, iTop6 As Integer, iTop7 As Integer

#End Region

#Region "Frm_Resize"

    Private Sub frm1213_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles Me.Resize

        ' Resize events raised before m_flgLoaded is set are ignored, so layout is only adjusted
        ' once the form has finished loading.
        If m_flgLoaded = False Then Exit Sub

        picModule.Height = Me.Height - 8
        picModule.Width = Me.Width - 8

        ' Keeps the scroll bar against the right edge of picModule, 3 pixels inside it, and
        ' running almost its full height.
        VScrollBar1.Left = picModule.Width - VScrollBar1.Width - 3
        VScrollBar1.Top = 0
        VScrollBar1.Height = picModule.Height - 3

    End Sub
#End Region

#Region "Frm_MouseWheel"
    ''' <summary>
    ''' Wheel up (positive Delta) steps back by SmallChange without passing Minimum; wheel down
    ''' steps forward but is capped at 141 rather than Maximum, e.g. Value 135 with SmallChange 10
    ''' gives 141, not 145.
    ''' </summary>
    Private Sub frm1213_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseWheel

        If e.Delta > 0 Then
            If VScrollBar1.Value > VScrollBar1.Minimum Then
                If (VScrollBar1.Value - VScrollBar1.SmallChange) < VScrollBar1.Minimum Then
                    VScrollBar1.Value = VScrollBar1.Minimum
                Else
                    VScrollBar1.Value = VScrollBar1.Value - VScrollBar1.SmallChange
                End If
            End If
        Else
            If VScrollBar1.Value < VScrollBar1.Maximum Then
                If (VScrollBar1.Value + VScrollBar1.SmallChange) > 141 Then
                    VScrollBar1.Value = 141
                Else
                    VScrollBar1.Value = VScrollBar1.Value + VScrollBar1.SmallChange
                End If
            End If
        End If

    End Sub
#End Region

#Region "VScrollBar1_ValueChanged"

    ''' <summary>
    ''' Each group is shifted up by the scroll value from its base position, e.g. iTop1 = 100 and
    ''' Value 20 put grpARModules at Top 80.
    ''' </summary>
    Private Sub VScrollBar1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles VScrollBar1.ValueChanged
        grpARModules.Top = iTop1 - VScrollBar1.Value
        SSTabModule.Top = iTop2 - VScrollBar1.Value
        DigitalOutputGroup.Top = iTop3 - VScrollBar1.Value
        DigitalInputGroup.Top = iTop4 - VScrollBar1.Value
        grpBurnoutSignal.Top = iTop5 - VScrollBar1.Value
        AOGroupBox.Top = iTop6 - VScrollBar1.Value
        SSTabAnalog.Top = iTop7 - VScrollBar1.Value
    End Sub
#End Region

#Region "cmdUpdateModuleCommParameter_Click"
    Private Sub cmdUpdateModuleCommParameter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdateModuleCommParameter.Click
        Dim respon As String, sHex As String, sValue As String

        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub

        ' Both checks come before the re-entry flag is set, so leaving here needs no flag reset.
        If Not isInitMode() Then Exit Sub

        ' From here on, runtime errors do not throw; Err.Number is read after discarding the
        ' serial buffers to detect a port that can no longer be used.
        On Error Resume Next

        ' Blocks a second update while one is running; every exit after this point clears the
        ' flag, either directly, at the end, or through ErrHandle or DisconnectedHandle.
        If m_flgExitUpdate = True Then Exit Sub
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

        sValue = ""

        Cursor = Cursors.WaitCursor

        sValue = txtDec.Text
        ' Expected echo for register 299: the decimal text in hex, padded and cut to 4 digits,
        ' e.g. "18" gives "0012".
        sHex = Strings.Right("000" & Hex(sValue), 4)
        If _useTcp Then
            respon = Modbus06H_TCP(0, 299, sValue, False)
        Else
            respon = Modbus06H_RTU(0, 299, sValue, False)
        End If
        ' A lost connection is detected by matching the exact message text built when the port was
        ' reported disconnected.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then DisconnectedHandle() : Exit Sub
        If respon <> sHex Then ErrHandle() : Exit Sub

        ' Shows only the low two hex digits of the echo, e.g. "0012" becomes "*12".
        txtHex.Text = "*" & Strings.Right(respon, 2)

        Threading.Thread.Sleep(50)
        ' Any protocol text other than the two Modbus serial names, including an empty box, is
        ' written as code 0002.
        If cboProtocol.Text = "Modbus-RTU" Then
            sValue = "0000"
        ElseIf cboProtocol.Text = "Modbus-ASCII" Then
            sValue = "0001"
        Else
            sValue = "0002"
        End If
        If _useTcp Then
            respon = Modbus06H_TCP(0, 300, sValue, False)
        Else
            respon = Modbus06H_RTU(0, 300, sValue, False)
        End If
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then DisconnectedHandle() : Exit Sub
        If respon <> sValue Then ErrHandle() : Exit Sub

        Threading.Thread.Sleep(50)
        ' Baud rates map to codes 0 to 15 in list order; text outside this list leaves sValue
        ' holding the protocol code written above.
        If cboBaudRate.Text = "1200" Then
            sValue = "0000"
        ElseIf cboBaudRate.Text = "2400" Then
            sValue = "0001"
        ElseIf cboBaudRate.Text = "4800" Then
            sValue = "0002"
        ElseIf cboBaudRate.Text = "9600" Then
            sValue = "0003"
        ElseIf cboBaudRate.Text = "14400" Then
            sValue = "0004"
        ElseIf cboBaudRate.Text = "19200" Then
            sValue = "0005"
        ElseIf cboBaudRate.Text = "28800" Then
            sValue = "0006"
        ElseIf cboBaudRate.Text = "38400" Then
            sValue = "0007"
        ElseIf cboBaudRate.Text = "57600" Then
            sValue = "0008"
        ElseIf cboBaudRate.Text = "115200" Then
            sValue = "0009"
        ElseIf cboBaudRate.Text = "230400" Then
            sValue = "0010"
        ElseIf cboBaudRate.Text = "460800" Then
            sValue = "0011"
        ElseIf cboBaudRate.Text = "921600" Then
            sValue = "0012"
        ElseIf cboBaudRate.Text = "1843200" Then
            sValue = "0013"
        ElseIf cboBaudRate.Text = "3686400" Then
            sValue = "0014"
        ElseIf cboBaudRate.Text = "4500000" Then
            sValue = "0015"
        End If
        If _useTcp Then
            respon = Modbus06H_TCP(0, 301, sValue, False)
        Else
            respon = Modbus06H_RTU(0, 301, sValue, False)
        End If
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then DisconnectedHandle() : Exit Sub
        ' The reply is read as hex and sValue as decimal, so for 230400 ("0010", that is 10) the
        ' device must echo "000A". An empty reply is rejected first, because Val("&H") is 0 and
        ' would match the 1200 code.
        If respon = "" Or Val("&H" & respon) <> Val(sValue) Then ErrHandle() : Exit Sub

        Threading.Thread.Sleep(50)
        ' Parity text outside these three leaves sValue holding the baud code from the previous
        ' step.
        If cboParity.Text = "None" Then
            sValue = "0000"
        ElseIf cboParity.Text = "Odd" Then
            sValue = "0001"
        ElseIf cboParity.Text = "Even" Then
            sValue = "0002"
        End If
        If _useTcp Then
            respon = Modbus06H_TCP(0, 302, sValue, False)
        Else
            respon = Modbus06H_RTU(0, 302, sValue, False)
        End If
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then DisconnectedHandle() : Exit Sub
        If respon <> sValue Then ErrHandle() : Exit Sub

        Threading.Thread.Sleep(50)
        If cboStopBits.Text = "1" Then
            sValue = "0000"
        ElseIf cboStopBits.Text = "2" Then
            sValue = "0001"
        End If
        If _useTcp Then
            respon = Modbus06H_TCP(0, 303, sValue, False)
        Else
            respon = Modbus06H_RTU(0, 303, sValue, False)
        End If
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then DisconnectedHandle() : Exit Sub
        If respon <> sValue Then ErrHandle() : Exit Sub

        Threading.Thread.Sleep(50)

        ' The timeout text is sent as typed; the check below needs the echo to equal it read as
        ' hex, e.g. "100" must come back as "0064".
        sValue = txtTimeout.Text

        If _useTcp Then
            respon = Modbus06H_TCP(0, 304, sValue, False)
        Else
            respon = Modbus06H_RTU(0, 304, sValue, False)
        End If
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then DisconnectedHandle() : Exit Sub
        If Val("&H" & respon) <> sValue Then ErrHandle() : Exit Sub

        Cursor = Cursors.Default

        m_flgExitUpdate = False

        ' Reached only when all six writes were echoed as expected.
        SettingForUpdateOK(g_strUpdateSuccess, 64, TimerSearch, True)

    End Sub
#End Region

#Region "Error Handle"
    ''' <summary>
    ''' Used when a reply is missing or does not match: it reports a timeout, clears the DI/DO
    ''' display, and releases the cursor and the re-entry flag.
    ''' </summary>
    Private Sub ErrHandle()
        g_strErrMessage = g_strTimeout
        ClearDIDOForTimeout("Disconnected")
        SettingForTimeout(g_strErrMessage, 48, TimerSearch, True)
        Cursor = Cursors.Default
        m_flgExitUpdate = False
    End Sub
    ''' <summary>
    ''' Used when the serial link drops mid-update: it removes the selected module's node from the
    ''' tree and shows the disconnection message before freeing the re-entry flag.
    ''' </summary>
    Private Sub DisconnectedHandle()
        RemoveModuleNodes(g_SelectedNode)
        Cursor = Cursors.Default
        MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
        Cursor = Cursors.Default
        m_flgExitUpdate = False
    End Sub
#End Region

#Region "cmdDO_Click"

    ''' <summary>
    ''' Toggles one digital output coil at address 16 + Index. Tag "0" sends FF (on) and Tag "1"
    ''' sends 00 (off); the Tag and image change only after the device replies.
    ''' </summary>
    Private Sub cmdDO_Click(ByVal Index As Integer)
        Dim respon As String, sDO16 As String, i As Integer

        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub

        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub

        respon = ""
        sDO16 = ""
        If cmdDO(Index).Tag = "0" Then
            sDO16 = "FF"
        ElseIf cmdDO(Index).Tag = "1" Then
            sDO16 = "00"
        End If

        ' In update mode the command is sent to station 0.
        If g_flgUpdate Then
            g_iStation = 0
        End If

        Dim sHexCode As String, sDO8 As String
        sHexCode = sDO16 & "00"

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
            respon = Modbus05H_TCP(g_iStation, 16 + Index, sDO16)
        Else
            ' Station 0 always uses the RTU framing, whatever g_sProtocol says; with a station
            ' other than 0 and a protocol that is neither RTU nor ASCII, respon stays "" and the
            ' timeout branch below is taken.
            If g_sProtocol = "RTU" OrElse g_iStation = 0 Then
                respon = Modbus05H_RTU(g_iStation, 16 + Index, sDO16)
            ElseIf g_sProtocol = "ASCII" Then
                respon = Modbus05H_ASCII(g_iStation, 16 + Index, sDO16)
            End If
        End If

        If g_isEthernetConnected = False Then

            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                ComIsDisconnected()
                Exit Sub
            End If

        End If

        ' Success needs both an "OK" status and a non-empty reply; the pause that follows depends
        ' on the baud rate through Delay.
        If g_strErrMessage = "OK" AndAlso respon <> "" Then
            Threading.Thread.Sleep(Delay(g_iBaudRate))
        Else
            ClearDIDOForTimeout("Disconnected")
            SettingForTimeout(g_strErrMessage, 48, TimerSearch, False)
            Exit Sub
        End If

        If cmdDO(Index).Tag = "0" Then
            cmdDO(Index).Image = frmMainMDI.Image16.Images(4)
            cmdDO(Index).Tag = "1"
        ElseIf cmdDO(Index).Tag = "1" Then
            cmdDO(Index).Image = frmMainMDI.Image16.Images(5)
            cmdDO(Index).Tag = "0"
        End If

        sDO8 = ""
        ' Builds the bit string from the highest channel down to channel 0, e.g. two channels with
        ' DO1 on and DO0 off give "10", then "0010" is passed to BinToHex.
        For i = DoChannelCount - 1 To 0 Step -1
            sDO8 = sDO8 & cmdDO(i).Tag
        Next i

        sDO8 = "0" & BinToHex("00" & sDO8)

        txtDO.Text = "0x" & sDO8

        Cursor = Cursors.Default

        ' Hands control back to the polling timer, which is restarted only on this success path.
        g_iSignalFrom = 1
        g_flgCmdPressing = False
        TimerSearch.Enabled = True

    End Sub
    Private Sub cmdDO0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDO0.Click
        cmdDO_Click(0)
    End Sub

    Private Sub cmdDO1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDO1.Click
        cmdDO_Click(1)
    End Sub

#End Region

#Region "cmdCommFailSafe"
    ''' <summary>
    ''' Only flips the button's Tag and image; nothing is sent to the device. It does nothing while
    ''' the tree is busy or after a failed exchange, and outside update mode it only shows a
    ''' message.
    ''' </summary>
    Private Sub cmdCommFailSafe_Click(ByVal Index As Integer)

        If g_isTreeProcessing Then Exit Sub

        If Not g_flgUpdate Then
            MsgBox(LoadLangString("9031") & Space(6), MsgBoxStyle.Information, "DRADETO")
            Exit Sub
        End If

        If Not g_strErrMessage = "OK" Then Exit Sub

        If cmdCommFailSafe(Index).Tag = "0" Then
            cmdCommFailSafe(Index).Image = frmMainMDI.Image16.Images(4)
            cmdCommFailSafe(Index).Tag = "1"
        ElseIf cmdCommFailSafe(Index).Tag = "1" Then
            cmdCommFailSafe(Index).Image = frmMainMDI.Image16.Images(5)
            cmdCommFailSafe(Index).Tag = "0"
        End If

    End Sub
    Private Sub cmdCommFailSafe0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCommFailSafe0.Click
        cmdCommFailSafe_Click(0)
    End Sub

    Private Sub cmdCommFailSafe1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCommFailSafe1.Click
        cmdCommFailSafe_Click(1)
    End Sub

#End Region

#Region "TimeoutCFS"
    ''' <summary>
    ''' Lets through the local decimal separator, backspace (8) and the digits 0 to 9; any other key
    ''' is replaced with ChrW(0) so it is not entered. More than one separator can still be typed.
    ''' </summary>
    Private Sub txtTimeoutCFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTimeoutCFS.KeyPress
        If Asc(e.KeyChar) = Asc(g_sDecimalSeparator) Then Exit Sub
        If Asc(e.KeyChar) <> 8 AndAlso (Asc(e.KeyChar) < 48 OrElse Asc(e.KeyChar) > 57) Then
            e.KeyChar = ChrW(0)
        End If
    End Sub

    Private Sub txtTimeoutCFS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTimeoutCFS.Leave
        ' Val only reads "." as a decimal point, so the local separator is swapped first, e.g.
        ' "2,5" with a comma separator is read as 2.5.
        sender.Text = Val(Replace(sender.Text, g_sDecimalSeparator, "."))
    End Sub
#End Region

#Region "AQ0CFS (AO0 Failsafe Value)"
    ''' <summary>
    ''' Only digits and backspace are accepted, so these fail-safe and power-on values can only be
    ''' typed as whole numbers.
    ''' </summary>
    Private Sub txtAQ0CFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ0CFS.KeyPress
        If Asc(e.KeyChar) <> 8 AndAlso (Asc(e.KeyChar) < 48 OrElse Asc(e.KeyChar) > 57) Then
            e.KeyChar = ChrW(0)
        End If
    End Sub

    Private Sub txtAQ0CFS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ0CFS.Leave
        ' Normalises the text to a number, e.g. "007" becomes "7" and an empty box becomes "0".
        sender.Text = Val(sender.Text)
    End Sub
#End Region

#Region "AQ1CFS (AO1 Failsafe Value)"
    Private Sub txtAQ1CFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ1CFS.KeyPress
        If Asc(e.KeyChar) <> 8 AndAlso (Asc(e.KeyChar) < 48 OrElse Asc(e.KeyChar) > 57) Then
            e.KeyChar = ChrW(0)
        End If
    End Sub

    Private Sub txtAQ1CFS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ1CFS.Leave
        sender.Text = Val(sender.Text)
    End Sub
#End Region

#Region "AQ0POAO (AO0 Power On AO Value)"
    Private Sub txtAQ0POAO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ0POAO.KeyPress
        If Asc(e.KeyChar) <> 8 AndAlso (Asc(e.KeyChar) < 48 OrElse Asc(e.KeyChar) > 57) Then
            e.KeyChar = ChrW(0)
        End If
    End Sub

    Private Sub txtAQ0POAO_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ0POAO.Leave
        sender.Text = Val(sender.Text)
    End Sub
#End Region

#Region "AQ1POAO (AO1 Power On AO Value)"

    Private Sub txtAQ1POAO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ1POAO.KeyPress
        If Asc(e.KeyChar) <> 8 AndAlso (Asc(e.KeyChar) < 48 OrElse Asc(e.KeyChar) > 57) Then
            e.KeyChar = ChrW(0)
        End If
    End Sub

    Private Sub txtAQ1POAO_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ1POAO.Leave
        sender.Text = Val(sender.Text)
    End Sub

#End Region

#Region "cmdRestoreCFS"

    ''' <summary>
    ''' Reads the fail-safe values back from the module, then the power-on DO values only if the
    ''' first read succeeded.
    ''' </summary>
    Private Sub cmdRestoreCFS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestoreCFS.Click
        Dim flgReadOK As Boolean

        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub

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

        flgReadOK = ReadCFS(True)
        If flgReadOK Then
            flgReadOK = ReadPODO(True)
        End If

        ' Runs whether or not the reads succeeded, so the form's controls are set back up after
        ' either outcome.
        SettingParams(TimerSearch)

        If Not flgReadOK Then Exit Sub

        ' The confirmation is shown only when both reads succeeded.
        MsgBox(LoadLangString("0512") & Space(10), MsgBoxStyle.Information, "DRADETO")

    End Sub

#End Region

End Class
