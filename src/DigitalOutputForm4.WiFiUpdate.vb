' Writes a device's WiFi settings over Modbus. cmdUpdateWiFi_Click first validates the form, then
' writes a fixed series of holding registers from 400 to 516. It uses single-register writes (06H)
' for flags and numbers and multi-register writes (10H) for the SSID, password and addresses. Each
' call goes over TCP or RTU depending on _usesTcp, and its outcome is read back from
' g_strErrMessage, so every step checks for "OK" before going on. The first failure jumps to
' ExitRoutine; in Remote mode the values written are also cached in the m_ fields.
Imports WindowsApplication1.modOperation
Imports WindowsApplication1.modOperationMDI
Imports WindowsApplication1.modModbusRTU
Imports WindowsApplication1.modModbusTCP
Imports System.Math

Partial Public Class DigitalOutputForm4
    Inherits System.Windows.Forms.Form

    Private Sub cmdUpdateWiFi_Click(sender As Object, e As EventArgs) Handles cmdUpdateWiFi.Click
        Dim i As Integer, iHigh As Integer, iLow As Integer, lSend As Integer
        Dim intTemp1 As Integer, intTemp2 As Integer, intTemp3 As Integer, intTemp4 As Integer
        Dim strHex1 As String, strHex2 As String, strHex3 As String, strHex4 As String
        Dim strValueHex As String, strSendData As String, strRevData As String
        Dim iTxtLen As Integer
        Dim ii As Integer

        ' Cleared before any check, so even an early exit leaves the bypass flag off.
        m_flgBypassScanIP = False

        If Not CommandButtonPreHandle(TimerSearch) Then
            Exit Sub
        End If

        If Not isInitMode() Then
            Exit Sub
        End If

        ' From here on, runtime errors do not throw; instead Err is inspected after the calls that
        ' can fail, such as the buffer discards below and the CInt conversions further down.
        On Error Resume Next
        If Not g_isEthernetConnected Then
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()

            ' If discarding the buffers failed, the serial link is treated as gone and the routine
            ' stops before any Modbus traffic.
            If Err.Number > 0 Then
                g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
                ComIsDisconnected()
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
        End If

        strRevData = ""
        strValueHex = ""

        ' The password length rule applies only when encryption is on; otherwise an empty password
        ' is accepted and written as all-zero registers.
        If chkEncryption.Checked Then
            If Len(txtPassword.Text) < 8 Then
                txtPassword.Focus()
                Me.Cursor = Cursors.Default
                MsgBox("Enter 8 numerics or characters at least" & Space(6), vbExclamation, "Vexon")
                Exit Sub
            End If
        End If

        ' The ID range is checked only in Remote mode; in other modes any text that CInt accepts
        ' later is written to register 511.
        If cboMode.Text = "Remote" Then
            If Val(txtID.Text) < 1 Or Val(txtID.Text) > 255 Then
                txtID.Focus()
                Me.Cursor = Cursors.Default
                MsgBox(LoadLangString("9034") & " 1 ~ 255" & Space(6), vbExclamation, "Vexon")
                Exit Sub
            End If
        End If


        If Len(txtSSID.Text) < 1 Then
            txtSSID.Focus()
            Me.Cursor = Cursors.Default
            MsgBox("Enter 1 numeric or character at least" & Space(6), vbExclamation, "Vexon")
            Exit Sub
        End If

        ' Only the upper bound is applied: any octet above 255 is replaced by 255 in place.
        For i = 1 To 4
            If Val(textIP(i).Text) > 255 Then
                textIP(i).Text = 255
            End If
            If Val(textMask(i).Text) > 255 Then
                textMask(i).Text = 255
            End If
            If Val(textGway(i).Text) > 255 Then
                textGway(i).Text = 255
            End If
        Next

        ' Val reads the leading number only, so "80abc" passes as 80 here but makes CInt fail
        ' later, and that failure ends the update with the conversion's error text.
        If Val(txtLPort.Text) < 1 Or Val(txtLPort.Text) > 65535 Then
            txtLPort.Focus()
            Me.Cursor = Cursors.Default
            MsgBox(LoadLangString("9034") & " 1 ~ 65535" & Space(6), vbExclamation, "Vexon")
            Exit Sub
        End If
        If Val(txtRPort.Text) < 1 Or Val(txtRPort.Text) > 65535 Then
            txtRPort.Focus()
            Me.Cursor = Cursors.Default
            MsgBox(LoadLangString("9034") & " 1 ~ 65535" & Space(6), vbExclamation, "Vexon")
            Exit Sub
        End If


        ' "Slave", or any other text, leaves lSend at its initial 0, so register 400 then gets the
        ' same value as "AP".
        Select Case cboMode.Text
        Case "AP"
            lSend = 0
        Case "Remote"
            lSend = 1
        Case "Slave"
        End Select


        ' netmode WiFi AP
        If _usesTcp Then
            strRevData = Modbus06H_TCP(g_iStation, 400, lSend, False)
        Else
            strRevData = Modbus06H_RTU(g_iStation, 400, lSend, False)
        End If

        If Not g_strErrMessage = "OK" Then
            GoTo ExitRoutine
            End If

        If chkEncryption.Checked Then
            lSend = 1
        Else
            lSend = 0
        End If

        If _usesTcp Then
            strRevData = Modbus06H_TCP(g_iStation, 401, lSend, False)
        Else
            strRevData = Modbus06H_RTU(g_iStation, 401, lSend, False)
        End If

        If Not g_strErrMessage = "OK" Then
            GoTo ExitRoutine
            End If

        ' Each SSID character becomes one register holding its Asc code as four hex digits, and
        ' the result is padded with "0000" to 32 registers (128 hex characters). For example, "AB"
        ' gives "0041" "0042" followed by 30 × "0000"; characters past the 32nd are dropped.
        iTxtLen = Len(txtSSID.Text)


        strValueHex = ""
        For ii = 1 To 32
            If ii <= iTxtLen Then
                strHex1 = Mid(txtSSID.Text, ii, 1)
                i = Asc(strHex1)
                strHex1 = Strings.Right("000" & Hex(i), 4)
                strValueHex = strValueHex & strHex1
            Else
                strValueHex = strValueHex & "0000"
            End If
        Next ii

        If _usesTcp Then
            ' The 32 registers start at 402, so the SSID fills 402 to 433, ending just before the
            ' password block.
            strRevData = Modbus10H_TCP(g_iStation, 402, 32, strValueHex)
        Else
            strRevData = Modbus10H_RTU(g_iStation, 402, 32, strValueHex)
        End If

        If Not g_strErrMessage = "OK" Then
            GoTo ExitRoutine
            End If


        ' The password is encoded the same way but padded to 64 registers (256 hex characters), so
        ' at most 64 characters are sent.
        iTxtLen = Len(txtPassword.Text)
        strValueHex = ""
        For ii = 1 To 64
            If ii <= iTxtLen Then
                strHex1 = Mid(txtPassword.Text, ii, 1)
                i = Asc(strHex1)
                strHex1 = Strings.Right("000" & Hex(i), 4)
                strValueHex = strValueHex & strHex1
            Else
                strValueHex = strValueHex & "0000"
            End If
        Next ii

        ' The hex text is split into two 128-character halves of 32 registers each. The first half
        ' goes to 434 to 465 and the second to 466 to 497, keeping each write at the same size as
        ' the SSID write.
        strHex2 = Mid(strValueHex, 1, 64 * 2)
        strHex1 = Mid(strValueHex, 64 * 2 + 1, 64 * 2)

        If _usesTcp Then
            strRevData = Modbus10H_TCP(g_iStation, 434, 32, strHex2)
            If Not g_strErrMessage = "OK" Then
                GoTo ExitRoutine
                End If

            strRevData = Modbus10H_TCP(g_iStation, 466, 32, strHex1)
            If Not g_strErrMessage = "OK" Then
                GoTo ExitRoutine
                End If
        Else
            strRevData = Modbus10H_RTU(g_iStation, 434, 32, strHex2)
            If Not g_strErrMessage = "OK" Then
                GoTo ExitRoutine
                End If
            strRevData = Modbus10H_RTU(g_iStation, 466, 32, strHex1)
            If Not g_strErrMessage = "OK" Then
                GoTo ExitRoutine
                End If
        End If

        ' "Auto" is sent as 0. Any other text must convert to an integer; if it does not, the
        ' conversion's error text becomes the failure message.
        If cboChannel.Text = "Auto" Then
            lSend = 0
        Else
            Err.Clear()
            lSend = CInt(cboChannel.Text)
            If Err.Number <> 0 Then g_strErrMessage = Err.Description : GoTo ExitRoutine
        End If


        If _usesTcp Then
            strRevData = Modbus06H_TCP(g_iStation, 498, lSend, False)
        Else
            strRevData = Modbus06H_RTU(g_iStation, 498, lSend, False)
        End If
        If Not g_strErrMessage = "OK" Then
            GoTo ExitRoutine
            End If


        ' Each octet is sent as its own register; 4 - 2 + 2 is simply 4 hex digits. For example,
        ' 192 becomes "00C0", so an address uses four registers, 499 to 502.
        intTemp1 = CInt(Val(txtIP1.Text))
        strHex1 = Strings.Right("000" & Hex(intTemp1), 4 - 2 + 2)

        intTemp2 = CInt(Val(txtIP2.Text))
        strHex2 = Strings.Right("000" & Hex(intTemp2), 4 - 2 + 2)

        intTemp3 = CInt(Val(txtIP3.Text))
        strHex3 = Strings.Right("000" & Hex(intTemp3), 4 - 2 + 2)

        intTemp4 = CInt(Val(txtIP4.Text))
        strHex4 = Strings.Right("000" & Hex(intTemp4), 4 - 2 + 2)
        strValueHex = strHex1 & strHex2 & strHex3 & strHex4

        ' The cached address is refreshed only in Remote mode; in other modes the m_ fields keep
        ' their earlier values.
        If cboMode.Text = "Remote" Then
            m_iIP1 = intTemp1
            m_iIP2 = intTemp2
            m_iIP3 = intTemp3
            m_iIP4 = intTemp4
        End If

        If _usesTcp Then
            ' IP, mask and gateway occupy three back-to-back blocks of four registers: 499, 503
            ' and 507.
            strRevData = Modbus10H_TCP(g_iStation, 499, 4, strValueHex)
        Else
            strRevData = Modbus10H_RTU(g_iStation, 499, 4, strValueHex)
        End If

        If Not g_strErrMessage = "OK" Then
            GoTo ExitRoutine
            End If

        intTemp1 = CInt(Val(txtMask1.Text))
        strHex1 = Strings.Right("000" & Hex(intTemp1), 4 - 2 + 2)

        intTemp2 = CInt(Val(txtMask2.Text))
        strHex2 = Strings.Right("000" & Hex(intTemp2), 4 - 2 + 2)

        intTemp3 = CInt(Val(txtMask3.Text))
        strHex3 = Strings.Right("000" & Hex(intTemp3), 4 - 2 + 2)

        intTemp4 = CInt(Val(txtMask4.Text))
        strHex4 = Strings.Right("000" & Hex(intTemp4), 4 - 2 + 2)
        strValueHex = strHex1 & strHex2 & strHex3 & strHex4

        If cboMode.Text = "Remote" Then
            m_iMask1 = intTemp1
            m_iMask2 = intTemp2
            m_iMask3 = intTemp3
            m_iMask4 = intTemp4
        End If

        If _usesTcp Then
            strRevData = Modbus10H_TCP(g_iStation, 503, 4, strValueHex)
        Else
            strRevData = Modbus10H_RTU(g_iStation, 503, 4, strValueHex)
        End If

        If Not g_strErrMessage = "OK" Then
            GoTo ExitRoutine
            End If

        intTemp1 = CInt(Val(txtGway1.Text))
        strHex1 = Strings.Right("000" & Hex(intTemp1), 4 - 2 + 2)

        intTemp2 = CInt(Val(txtGway2.Text))
        strHex2 = Strings.Right("000" & Hex(intTemp2), 4 - 2 + 2)

        intTemp3 = CInt(Val(txtGway3.Text))
        strHex3 = Strings.Right("000" & Hex(intTemp3), 4 - 2 + 2)

        intTemp4 = CInt(Val(txtGway4.Text))
        strHex4 = Strings.Right("000" & Hex(intTemp4), 4 - 2 + 2)
        strValueHex = strHex1 & strHex2 & strHex3 & strHex4

        If cboMode.Text = "Remote" Then
            m_iGway1 = intTemp1
            m_iGway2 = intTemp2
            m_iGway3 = intTemp3
            m_iGway4 = intTemp4
        End If

        If _usesTcp Then
            strRevData = Modbus10H_TCP(g_iStation, 507, 4, strValueHex)
        Else
            strRevData = Modbus10H_RTU(g_iStation, 507, 4, strValueHex)
        End If

        If Not g_strErrMessage = "OK" Then
            GoTo ExitRoutine
            End If

        Err.Clear()
        ' CInt is used on the raw text rather than Val, so non-numeric input sets Err instead of
        ' quietly becoming 0.
        lSend = CInt(txtID.Text)
        If Err.Number <> 0 Then g_strErrMessage = Err.Description : GoTo ExitRoutine

        If cboMode.Text = "Remote" Then
            m_iID = lSend
        End If

        If _usesTcp Then
            ' Register 511 takes the ID, and registers 512 and 513 take the local and remote ports
            ' written next.
            strRevData = Modbus06H_TCP(g_iStation, 511, lSend, False)
        Else
            strRevData = Modbus06H_RTU(g_iStation, 511, lSend, False)
        End If


        If Not g_strErrMessage = "OK" Then
            GoTo ExitRoutine
            End If


        Err.Clear()
        lSend = CInt(txtLPort.Text)
        If Err.Number <> 0 Then g_strErrMessage = Err.Description : GoTo ExitRoutine

        If cboMode.Text = "Remote" Then
            m_iLPort = lSend
        End If

        If _usesTcp Then
            strRevData = Modbus06H_TCP(g_iStation, 512, lSend, False)
        Else
            strRevData = Modbus06H_RTU(g_iStation, 512, lSend, False)
        End If

        If Not g_strErrMessage = "OK" Then
            GoTo ExitRoutine
            End If

        Err.Clear()
        lSend = CInt(txtRPort.Text)
        If Err.Number <> 0 Then g_strErrMessage = Err.Description : GoTo ExitRoutine

        If cboMode.Text = "Remote" Then
            m_iRPort = lSend
        End If

        If _usesTcp Then
            strRevData = Modbus06H_TCP(g_iStation, 513, lSend, False)
        Else
            strRevData = Modbus06H_RTU(g_iStation, 513, lSend, False)
        End If

        If Not g_strErrMessage = "OK" Then
            GoTo ExitRoutine
            End If


        ' The register value is the reverse of the checkbox: 0 selects DHCP and 1 a fixed address.
        ' The two flags are set as opposites either way.
        If DhcpOption.Checked = True Then
            lSend = 0
            m_flgDHCP = True
            m_flgUseIP = False
        Else
            lSend = 1
            m_flgDHCP = False
            m_flgUseIP = True
        End If

        If _usesTcp Then
            strRevData = Modbus06H_TCP(g_iStation, 514, lSend, False)
        Else
            strRevData = Modbus06H_RTU(g_iStation, 514, lSend, False)
        End If


        If Not g_strErrMessage = "OK" Then
            GoTo ExitRoutine
            End If


        ' The four protocol names map to 0 to 3. Unmatched text leaves lSend at the DHCP value
        ' just written, 0 or 1.
        Select Case cboProtocolWiFi.Text
        Case "Modbus TCP/IP"
            lSend = 0
        Case "Modbus UDP/IP"
            lSend = 1
        Case "Modbus RTU Over TCP/IP"
            lSend = 2
        Case "Modbus RTU Over UDP/IP"
            lSend = 3
        End Select

        If _usesTcp Then
            strRevData = Modbus06H_TCP(g_iStation, 515, lSend, False)
        Else
            strRevData = Modbus06H_RTU(g_iStation, 515, lSend, False)
        End If

        If Not g_strErrMessage = "OK" Then
            GoTo ExitRoutine
            End If


        ' As with the channel, "Auto" maps to 0 and any other text must convert to an integer for
        ' register 516.
        If cboPower.Text = "Auto" Then
            lSend = 0
        Else
            Err.Clear()
            lSend = CInt(cboPower.Text)
            If Err.Number <> 0 Then g_strErrMessage = Err.Description : GoTo ExitRoutine
        End If

        If _usesTcp Then
            strRevData = Modbus06H_TCP(g_iStation, 516, lSend, False)
        Else
            strRevData = Modbus06H_RTU(g_iStation, 516, lSend, False)
        End If

' Reached either by a jump from a failed step or by falling through after the register 516 write,
' so this single test also covers that last write. A failure calls SettingParams and shows the
' message; success hands over to SettingForUpdateOK.
ExitRoutine:
        If Not g_strErrMessage = "OK" Then
            SettingParams(TimerSearch)
            MsgBox(g_strErrMessage & Space(10), vbInformation, "Vexon")
            Exit Sub
        End If
        SettingForUpdateOK(g_strUpdateSuccess & Space(6), vbInformation, TimerSearch, True)

    End Sub
#Region "Comm Parameter Controls"
    ''' <summary>
    ''' Sets the enabled state of every serial communication control as a group, including the
    ''' button that applies them. The controls therefore never end up half enabled.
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
#End Region

End Class
