' Sends the WiFi settings entered on the form to a device over Modbus, one register group at a
' time, using the TCP or RTU version of each write according to _useTcp. The click handler checks
' the inputs first, then writes mode, encryption, SSID, password, channel, IP, mask, gateway,
' station ID, ports, DHCP, protocol and power to registers 400 through 516 in that order. Each
' write reports through the shared g_strErrMessage, which must read "OK" before the next write
' runs. The first failure jumps to one exit point, which shows that message instead of the success
' notice. A small helper turns the serial communication controls on or off together.
Partial Public Class ModuleSettingsForm9
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Writes are not rolled back: a failure partway through leaves the earlier registers on the
    ''' device holding the new values while the later ones keep their old values.
    ''' </summary>
    Private Sub cmdUpdateWiFi_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdUpdateWiFi.Click
        Dim strResult As String
        Dim strAnalogInput As String
        Dim strAnalogInput1 As String
        Dim strAnalogInput2 As String
        Dim strAnalogInput3 As String
        Dim strAnalogInput4 As String

        Dim strTmp As String
        Dim iAscChar As Integer
        Dim iTmp As Integer
        Dim iIndexLB As Integer
        Dim iIndexUB As Integer

        ' Cleared before the early-return checks below, so it is reset even when the handler exits
        ' without writing anything.
        m_flgBypassScanIP = False

        If CommandButtonPreHandle(TimerSearch) = False Then Return

        If isInitMode() = False Then Return

        ' From here on, runtime errors do not throw. Each risky call is followed by a check of
        ' Err.Number, and a failed conversion is turned into g_strErrMessage so that it reaches
        ' the common exit at L0.
        On Error Resume Next

        If g_isEthernetConnected = False Then
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()
            ' Any error from discarding the serial buffers is treated as a lost COM port, and the
            ' handler stops before any validation or write.
            If Err.Number > 0 Then
                g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
                ComIsDisconnected()
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
        End If

        strResult = ""
        strAnalogInput = ""

        If chkEncryption.Checked Then
            ' The password length is enforced only when encryption is checked. Without it, an
            ' empty or short password is still padded and written below.
            If Len(txtPassword.Text) < 8 Then
                txtPassword.Focus()
                Me.Cursor = Cursors.Default
                MsgBox("Enter 8 numerics or characters at least" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
                Exit Sub
            End If
        End If
        If cboMode.Text = "Remote" Then
            ' Val gives 0 for non-numeric text, so empty or non-numeric input fails this check.
            ' The 1~255 station ID range is checked only in Remote mode, yet the ID is still
            ' converted and written in every mode.
            If Val(txtID.Text) < 1 Or Val(txtID.Text) > 255 Then
                txtID.Focus()
                Me.Cursor = Cursors.Default
                MsgBox(LoadLangString("9034") & " 1 ~ 255" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
                Exit Sub
            End If
        End If
        If Len(txtSSID.Text) < 1 Then
            txtSSID.Focus()
            Me.Cursor = Cursors.Default
            MsgBox("Enter 1 numeric or character at least" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Exit Sub
        End If

        ' Octets are only capped at 255 here and never rejected. Text such as "300" becomes "255"
        ' in the box.
        For iIndexLB = 1 To 4
            If Val(textIP(iIndexLB).Text) > 255 Then
                textIP(iIndexLB).Text = 255
            End If
            If Val(textMask(iIndexLB).Text) > 255 Then
                textMask(iIndexLB).Text = 255
            End If
            If Val(textGway(iIndexLB).Text) > 255 Then
                textGway(iIndexLB).Text = 255
            End If
        Next iIndexLB

        ' Both port boxes must hold 1~65535 in any mode. A blank box gives Val 0 and is rejected.
        If Val(txtLPort.Text) < 1 Or Val(txtLPort.Text) > 65535 Then
            txtLPort.Focus()
            Me.Cursor = Cursors.Default
            MsgBox(LoadLangString("9034") & " 1 ~ 65535" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Exit Sub
        End If
        If Val(txtRPort.Text) < 1 Or Val(txtRPort.Text) > 65535 Then
            txtRPort.Focus()
            Me.Cursor = Cursors.Default
            MsgBox(LoadLangString("9034") & " 1 ~ 65535" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Exit Sub
        End If

        Select Case cboMode.Text
            Case "AP"
                iTmp = 0
            Case "Remote"
                iTmp = 1
            Case "Slave"
        End Select
        ' Every write below follows the same pattern: choose the TCP or RTU function by _useTcp,
        ' then go to L0 unless g_strErrMessage is "OK". 06H writes a single register and 10H
        ' writes a block of registers.
        If _useTcp = True Then
            strResult = Modbus06H_TCP(g_iStation, 400, iTmp, False)
        Else
            strResult = Modbus06H_RTU(g_iStation, 400, iTmp, False)
        End If

        If g_strErrMessage = "OK" Then
        Else
            GoTo L0
        End If


        If chkEncryption.Checked = True Then
            iTmp = 1
        Else
            iTmp = 0
        End If
        If _useTcp = True Then
            strResult = Modbus06H_TCP(g_iStation, 401, iTmp, False)
        Else
            strResult = Modbus06H_RTU(g_iStation, 401, iTmp, False)
        End If

        If g_strErrMessage = "OK" Then
        Else
            GoTo L0
        End If


        ' The SSID is packed as 32 registers, one character per register, each as 4 hex digits.
        ' For example, "AB" becomes "0041" and "0042" followed by 30 "0000" groups, 128 hex
        ' characters in all. Characters after the 32nd are not sent.
        iIndexUB = Len(txtSSID.Text)
        strAnalogInput = ""
        For iIndexLB = 1 To 32
            If iIndexLB <= iIndexUB Then
                strTmp = Mid(txtSSID.Text, iIndexLB, 1)
                iAscChar = Asc(strTmp)
                strTmp = Microsoft.VisualBasic.Right("000" & Hex(iAscChar), 4)
                strAnalogInput = strAnalogInput & strTmp
            Else
                strAnalogInput = strAnalogInput & "0000"
            End If
        Next iIndexLB
        If _useTcp = True Then
            strResult = Modbus10H_TCP(g_iStation, 402, 32, strAnalogInput)
        Else
            strResult = Modbus10H_RTU(g_iStation, 402, 32, strAnalogInput)
        End If

        If g_strErrMessage = "OK" Then
        Else
            GoTo L0
        End If

        ' The password is packed the same way but into 64 registers, which gives 256 hex
        ' characters.
        iIndexUB = Len(txtPassword.Text)
        strAnalogInput = ""
        For iIndexLB = 1 To 64
            If iIndexLB <= iIndexUB Then
                strTmp = Mid(txtPassword.Text, iIndexLB, 1)
                iAscChar = Asc(strTmp)
                strTmp = Microsoft.VisualBasic.Right("000" & Hex(iAscChar), 4)
                strAnalogInput = strAnalogInput & strTmp
            Else
                strAnalogInput = strAnalogInput & "0000"
            End If
        Next iIndexLB
        ' The 256 characters are split into two 128-character halves of 32 registers each. They go
        ' to 434 and 466, so the password fills 434 through 497, right after the SSID block at 402
        ' through 433.
        strAnalogInput1 = Mid(strAnalogInput, 1, 128)
        strAnalogInput2 = Mid(strAnalogInput, 129, 128)
        If _useTcp = True Then
            strResult = Modbus10H_TCP(g_iStation, 434, 32, strAnalogInput1)
            If g_strErrMessage = "OK" Then
            Else
                GoTo L0
            End If
            strResult = Modbus10H_TCP(g_iStation, 466, 32, strAnalogInput2)
            If g_strErrMessage = "OK" Then
            Else
                GoTo L0
            End If
        Else
            strResult = Modbus10H_RTU(g_iStation, 434, 32, strAnalogInput1)
            If g_strErrMessage = "OK" Then
            Else
                GoTo L0
            End If
            strResult = Modbus10H_RTU(g_iStation, 466, 32, strAnalogInput2)
            If g_strErrMessage = "OK" Then
            Else
                GoTo L0
            End If
        End If

        ' "Auto" is sent as 0. Any other text must convert with CInt, or the conversion error
        ' becomes the message shown at L0.
        If cboChannel.Text = "Auto" Then
            iTmp = 0
        Else
            ' Clearing first keeps an earlier, unrelated error from being mistaken for a failed
            ' conversion.
            Err.Clear()
            iTmp = CInt(cboChannel.Text)
            If Err.Number <> 0 Then g_strErrMessage = Err.Description : GoTo L0
        End If
        If _useTcp = True Then
            strResult = Modbus06H_TCP(g_iStation, 498, iTmp, False)
        Else
            strResult = Modbus06H_RTU(g_iStation, 498, iTmp, False)
        End If

        If g_strErrMessage = "OK" Then
        Else
            GoTo L0
        End If

        ' Each IP octet takes one register as 4 hex digits; 192 becomes "00C0". The four registers
        ' go to 499 through 502. The mask and gateway below follow the same layout at 503 and 507.
        iTmp = Val(txtIP1.Text)
        strAnalogInput1 = Microsoft.VisualBasic.Right("000" & Hex(iTmp), 4)
        iTmp = Val(txtIP2.Text)
        strAnalogInput2 = Microsoft.VisualBasic.Right("000" & Hex(iTmp), 4)
        iTmp = Val(txtIP3.Text)
        strAnalogInput3 = Microsoft.VisualBasic.Right("000" & Hex(iTmp), 4)
        iTmp = Val(txtIP4.Text)
        strAnalogInput4 = Microsoft.VisualBasic.Right("000" & Hex(iTmp), 4)

        strAnalogInput = strAnalogInput1 & strAnalogInput2 & strAnalogInput3 & strAnalogInput4

        ' The form copies the new address values into its own fields only in Remote mode. In other
        ' modes those fields keep their previous values.
        If cboMode.Text = "Remote" Then
            _ip1 = Val(txtIP1.Text)
            _ip2 = Val(txtIP2.Text)
            _ip3 = Val(txtIP3.Text)
            _ip4 = Val(txtIP4.Text)
        End If
        If _useTcp = True Then
            strResult = Modbus10H_TCP(g_iStation, 499, 4, strAnalogInput)
        Else
            strResult = Modbus10H_RTU(g_iStation, 499, 4, strAnalogInput)
        End If

        If g_strErrMessage = "OK" Then
        Else
            GoTo L0
        End If

        iTmp = Val(txtMask1.Text)
        strAnalogInput1 = Microsoft.VisualBasic.Right("000" & Hex(iTmp), 4)
        iTmp = Val(txtMask2.Text)
        strAnalogInput2 = Microsoft.VisualBasic.Right("000" & Hex(iTmp), 4)
        iTmp = Val(txtMask3.Text)
        strAnalogInput3 = Microsoft.VisualBasic.Right("000" & Hex(iTmp), 4)
        iTmp = Val(txtMask4.Text)
        strAnalogInput4 = Microsoft.VisualBasic.Right("000" & Hex(iTmp), 4)

        strAnalogInput = strAnalogInput1 & strAnalogInput2 & strAnalogInput3 & strAnalogInput4

        If cboMode.Text = "Remote" Then
            m_iMask1 = Val(txtMask1.Text)
            m_iMask2 = Val(txtMask2.Text)
            m_iMask3 = Val(txtMask3.Text)
            m_iMask4 = Val(txtMask4.Text)
        End If
        If _useTcp = True Then
            strResult = Modbus10H_TCP(g_iStation, 503, 4, strAnalogInput)
        Else
            strResult = Modbus10H_RTU(g_iStation, 503, 4, strAnalogInput)
        End If

        If g_strErrMessage = "OK" Then
        Else
            GoTo L0
        End If

        iTmp = Val(txtGway1.Text)
        strAnalogInput1 = Microsoft.VisualBasic.Right("000" & Hex(iTmp), 4)
        iTmp = Val(txtGway2.Text)
        strAnalogInput2 = Microsoft.VisualBasic.Right("000" & Hex(iTmp), 4)
        iTmp = Val(txtGway3.Text)
        strAnalogInput3 = Microsoft.VisualBasic.Right("000" & Hex(iTmp), 4)
        iTmp = Val(txtGway4.Text)
        strAnalogInput4 = Microsoft.VisualBasic.Right("000" & Hex(iTmp), 4)

        strAnalogInput = strAnalogInput1 & strAnalogInput2 & strAnalogInput3 & strAnalogInput4

        If cboMode.Text = "Remote" Then
            m_iGway1 = Val(txtGway1.Text)
            m_iGway2 = Val(txtGway2.Text)
            m_iGway3 = Val(txtGway3.Text)
            m_iGway4 = Val(txtGway4.Text)
        End If
        If _useTcp = True Then
            strResult = Modbus10H_TCP(g_iStation, 507, 4, strAnalogInput)
        Else
            strResult = Modbus10H_RTU(g_iStation, 507, 4, strAnalogInput)
        End If

        If g_strErrMessage = "OK" Then
        Else
            GoTo L0
        End If


        ' CInt rejects empty or non-numeric text, so the ID is checked again here in every mode,
        ' not only in Remote.
        Err.Clear()
        iTmp = CInt(txtID.Text)
        If Err.Number <> 0 Then g_strErrMessage = Err.Description : GoTo L0
        If cboMode.Text = "Remote" Then
            _stationId = iTmp
        End If
        If _useTcp = True Then
            strResult = Modbus06H_TCP(g_iStation, 511, iTmp, False)
        Else
            strResult = Modbus06H_RTU(g_iStation, 511, iTmp, False)
        End If

        If g_strErrMessage = "OK" Then
        Else
            GoTo L0
        End If

        Err.Clear()
        iTmp = CInt(txtLPort.Text)
        If Err.Number <> 0 Then g_strErrMessage = Err.Description : GoTo L0
        If cboMode.Text = "Remote" Then
            m_iLPort = iTmp
        End If
        If _useTcp = True Then
            strResult = Modbus06H_TCP(g_iStation, 512, iTmp, False)
        Else
            strResult = Modbus06H_RTU(g_iStation, 512, iTmp, False)
        End If

        If g_strErrMessage = "OK" Then
        Else
            GoTo L0
        End If

        Err.Clear()
        iTmp = CInt(txtRPort.Text)
        If Err.Number <> 0 Then g_strErrMessage = Err.Description : GoTo L0
        If cboMode.Text = "Remote" Then
            m_iRPort = iTmp
        End If
        If _useTcp = True Then
            strResult = Modbus06H_TCP(g_iStation, 513, iTmp, False)
        Else
            strResult = Modbus06H_RTU(g_iStation, 513, iTmp, False)
        End If

        If g_strErrMessage = "OK" Then
        Else
            GoTo L0
        End If
        ' The register holds 0 for DHCP and 1 for a fixed IP. The two form flags are set before
        ' the write, so they change even if this write fails.
        If DhcpOption.Checked = True Then
            iTmp = 0
            _useDhcp = True
            m_flgUseIP = False
        Else
            iTmp = 1
            _useDhcp = False
            m_flgUseIP = True
        End If
        If _useTcp = True Then
            strResult = Modbus06H_TCP(g_iStation, 514, iTmp, False)
        Else
            strResult = Modbus06H_RTU(g_iStation, 514, iTmp, False)
        End If

        If g_strErrMessage = "OK" Then
        Else
            GoTo L0
        End If
        ' Each protocol choice maps to 0~3. Text not listed leaves iTmp at the
        ' power-of-previous-step value, the protocol code is whatever iTmp last held.
        Select Case cboProtocolWiFi.Text
            Case "Modbus TCP/IP"
                iTmp = 0
            Case "Modbus UDP/IP"
                iTmp = 1
            Case "Modbus RTU Over TCP/IP"
                iTmp = 2
            Case "Modbus RTU Over UDP/IP"
                iTmp = 3
        End Select
        If _useTcp = True Then
            strResult = Modbus06H_TCP(g_iStation, 515, iTmp, False)
        Else
            strResult = Modbus06H_RTU(g_iStation, 515, iTmp, False)
        End If

        If g_strErrMessage = "OK" Then
        Else
            GoTo L0
        End If
        ' Power follows the same rule as the channel: "Auto" is 0, otherwise the text must convert
        ' with CInt.
        If cboPower.Text = "Auto" Then
            iTmp = 0
        Else
            Err.Clear()
            iTmp = CInt(cboPower.Text)
            If Err.Number <> 0 Then g_strErrMessage = Err.Description : GoTo L0
        End If
        If _useTcp = True Then
            strResult = Modbus06H_TCP(g_iStation, 516, iTmp, False)
        Else
            strResult = Modbus06H_RTU(g_iStation, 516, iTmp, False)
        End If

' Reached through GoTo on the first failure, or by falling through after the power write, so that
' last write's result is judged here too.
L0:
        ' On failure SettingParams runs before the message box, and on success SettingForUpdateOK
        ' is used; TimerSearch is passed to both.
        If g_strErrMessage <> "OK" Then
            SettingParams(TimerSearch)
            MsgBox(g_strErrMessage & Space(10), MsgBoxStyle.Information, "DRADETO")
        Else
            SettingForUpdateOK(g_strUpdateSuccess & Space(6), MsgBoxStyle.Information, TimerSearch, True)
        End If


    End Sub

    ''' <summary>
    ''' Sets the enabled state of the station number, its up/down buttons, the serial line settings,
    ''' the timeout and their update button together, so none of them is left out of step with the
    ''' others.
    ''' </summary>
    Private Sub SetComponents(ByVal IsEnabled As Boolean)
        txtDec.Enabled = IsEnabled
        cmdUp.Enabled = IsEnabled
        cmdDown.Enabled = IsEnabled
        cboBaudRate.Enabled = IsEnabled
        cboParity.Enabled = IsEnabled
        cboStopBits.Enabled = IsEnabled
        cboProtocol.Enabled = IsEnabled
        txtTimeout.Enabled = IsEnabled
        cmdUpdateModuleCommParameter.Enabled = IsEnabled

    End Sub

End Class
