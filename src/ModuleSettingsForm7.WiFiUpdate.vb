' Writes the WiFi settings entered on the form to the connected module register by register, and
' separately switches a group of communication controls on or off together. The click handler
' first validates the inputs. It then issues a fixed sequence of Modbus writes from register 400
' up to 516, choosing TCP or RTU framing for each write from _useTcp and addressing each one to
' g_iStation. After every write it checks g_strErrMessage, and any value other than "OK" jumps to
' the shared exit label, so later registers are not written. In Remote mode the entered addresses,
' ports and ID are also kept in the form's m_ fields.
Partial Public Class ModuleSettingsForm7
    Inherits System.Windows.Forms.Form

    Private Sub cmdUpdateWiFi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdateWiFi.Click
        Dim X As Integer
        Dim B As Integer
        Dim C As Integer
        Dim D As Integer

        Dim s As String
        Dim S1 As String
        Dim S2 As String
        Dim S3 As String

        Dim strSendBuffer As String = ""
        Dim strReceiveBuffer As String = ""

        Dim i As Integer
        Dim k As Integer


        ' The scan-bypass flag is cleared at the start of every click, before any guard can exit.
        m_flgBypassScanIP = False

        ' Either guard returning False ends the click before any validation or write takes place.
        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub
        If Not isInitMode() Then Exit Sub

        ' From here on, runtime errors do not throw; each risky step is followed by a check of
        ' Err.Number or of g_strErrMessage instead.
        On Error Resume Next
        ' Only the serial path is probed: if clearing both port buffers raises an error, it is
        ' reported as a disconnected COM port and the click ends.
        If g_isEthernetConnected = False Then
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()
            If Err.Number > 0 Then
                g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected

                ComIsDisconnected()

                Me.Cursor = Cursors.Default

                Exit Sub
            End If
        End If

        strSendBuffer = ""
        strReceiveBuffer = ""

        ' The passphrase length is checked only when encryption is ticked; otherwise a short or
        ' empty password is accepted and padded with zero registers.
        If chkEncryption.Checked = True Then
            If Len(txtPassword.Text) < 8 Then
                txtPassword.Focus()
                Me.Cursor = Cursors.Default
                MsgBox("Enter 8 numerics or characters at least" _
                       & Space(6), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DRADETO")
                Exit Sub
            End If
        End If

        ' The ID range of 1 to 255 is enforced here only in Remote mode.
        If cboMode.Text = "Remote" Then
            If Val(txtID.Text) < 1 Or Val(txtID.Text) > 255 Then
                txtID.Focus()
                Me.Cursor = Cursors.Default
                MsgBox(LoadLangString("9034") & " 1 ~ 255" _
                       & Space(6), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DRADETO")
                Exit Sub
            End If
        End If

        If Len(txtSSID.Text) < 1 Then
            txtSSID.Focus()
            Me.Cursor = Cursors.Default
            MsgBox("Enter 1 numeric or character at least" _
                   & Space(6), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DRADETO")
            Exit Sub
        End If

        ' Each octet box in textIP, textMask and textGway above 255 is overwritten with 255 rather
        ' than rejected; only the upper bound is applied.
        For i = 1 To 4
            If Val(textIP(i).Text) > 255 Then textIP(i).Text = 255
            If Val(textMask(i).Text) > 255 Then textMask(i).Text = 255
            If Val(textGway(i).Text) > 255 Then textGway(i).Text = 255
        Next

        ' Both port boxes must lie in 1 to 65535; Val of non-numeric text gives 0, so such text
        ' fails this check.
        If Val(txtLPort.Text) < 1 Or Val(txtLPort.Text) > 65535 Then
            txtLPort.Focus()
            Me.Cursor = Cursors.Default
            MsgBox(LoadLangString("9034") & " 1 ~ 65535" _
                   & Space(6), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DRADETO")
            Exit Sub
        End If

        If Val(txtRPort.Text) < 1 Or Val(txtRPort.Text) > 65535 Then
            txtRPort.Focus()
            Me.Cursor = Cursors.Default
            MsgBox(LoadLangString("9034") & " 1 ~ 65535" _
                   & Space(6), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DRADETO")
            Exit Sub
        End If

        ' Register 400 takes the mode, with AP sent as 0 and Remote as 1.
        Select Case cboMode.Text
            Case "AP"
                X = 0
            Case "Remote"
                X = 1
            Case "Slave"
        End Select

        ' Each setting below follows the same pattern: a single-register write (function 06) or a
        ' multi-register write (function 10) in TCP or RTU framing, followed by a check of
        ' g_strErrMessage.
        If _useTcp Then
            strSendBuffer = Modbus06H_TCP(g_iStation, 400, X, False)
        Else
            strSendBuffer = Modbus06H_RTU(g_iStation, 400, X, False)
        End If

        If g_strErrMessage <> "OK" Then
            GoTo UpdatePart13NotOK
        End If

        'Encryption
        If chkEncryption.Checked = True Then
            X = 1
        Else
            X = 0
        End If

        If _useTcp Then
            strSendBuffer = Modbus06H_TCP(g_iStation, 401, X, False)
        Else
            strSendBuffer = Modbus06H_RTU(g_iStation, 401, X, False)
        End If

        If g_strErrMessage <> "OK" Then
            GoTo UpdatePart13NotOK
        End If

        'SSID Name
        k = Len(txtSSID.Text)

        strReceiveBuffer = ""

        ' The SSID fills 32 registers, 402 to 433, one character per register as four hex digits,
        ' padded with 0000. For example, "A" gives Asc 65, Hex "41", then "00041", then the right
        ' four digits "0041". Characters past the 32nd are not sent.
        For i = 1 To 32
            If i <= k Then
                S1 = Mid(txtSSID.Text, i, 1)
                X = Asc(S1)
                S1 = Microsoft.VisualBasic.Right("000" & Hex(X), 4)

                strReceiveBuffer = strReceiveBuffer & S1
            Else
                strReceiveBuffer = strReceiveBuffer & "0000"
            End If
        Next i

        If _useTcp Then
            strSendBuffer = Modbus10H_TCP(g_iStation, 402, 32, strReceiveBuffer)
        Else
            strSendBuffer = Modbus10H_RTU(g_iStation, 402, 32, strReceiveBuffer)
        End If

        If g_strErrMessage <> "OK" Then
            GoTo UpdatePart13NotOK
        End If

        'Password
        k = Len(txtPassword.Text)

        strReceiveBuffer = ""

        ' The password is encoded the same way into 64 registers, giving 256 hex digits.
        For i = 1 To 64
            If i <= k Then
                S1 = Mid(txtPassword.Text, i, 1)
                X = Asc(S1)
                S1 = Microsoft.VisualBasic.Right("000" & Hex(X), 4)

                strReceiveBuffer = strReceiveBuffer & S1
            Else
                strReceiveBuffer = strReceiveBuffer & "0000"
            End If
        Next i

        ' The 256 digits are split into two 128-digit halves of 32 registers each, written
        ' separately to 434 and 466, which together cover 434 to 497.
        S1 = Mid(strReceiveBuffer, 1, 128)
        S2 = Mid(strReceiveBuffer, 129, 128)

        If _useTcp Then
            strSendBuffer = Modbus10H_TCP(g_iStation, 434, 32, S1)

            If g_strErrMessage <> "OK" Then
                GoTo UpdatePart13NotOK
            End If

            strSendBuffer = Modbus10H_TCP(g_iStation, 466, 32, S2)

            If g_strErrMessage <> "OK" Then
                GoTo UpdatePart13NotOK
            End If

        Else
            strSendBuffer = Modbus10H_RTU(g_iStation, 434, 32, S1)

            If g_strErrMessage <> "OK" Then
                GoTo UpdatePart13NotOK
            End If

            strSendBuffer = Modbus10H_RTU(g_iStation, 466, 32, S2)

            If g_strErrMessage <> "OK" Then
                GoTo UpdatePart13NotOK
            End If
        End If
        'Channel
        If cboChannel.Text = "Auto" Then
            X = 0
        Else
            Err.Clear()
            X = CInt(cboChannel.Text)
            If Err.Number <> 0 Then g_strErrMessage = Err.Description : GoTo UpdatePart13NotOK
        End If

        If _useTcp Then
            strSendBuffer = Modbus06H_TCP(g_iStation, 498, X, False)
        Else
            strSendBuffer = Modbus06H_RTU(g_iStation, 498, X, False)
        End If

        If g_strErrMessage <> "OK" Then
            GoTo UpdatePart13NotOK
        End If

        'WiFi IP
        X = Val(txtIP1.Text)

        S1 = Microsoft.VisualBasic.Right("000" & Hex(X), 4)

        B = Val(txtIP2.Text)
        S2 = Microsoft.VisualBasic.Right("000" & Hex(B), 4)

        C = Val(txtIP3.Text)
        S3 = Microsoft.VisualBasic.Right("000" & Hex(C), 4)

        D = Val(txtIP4.Text)
        s = Microsoft.VisualBasic.Right("000" & Hex(D), 4)

        strReceiveBuffer = S1 & S2 & S3 & s
        ' Only in Remote mode are the written values also kept in the form's fields, here and for
        ' the mask, gateway, ID and ports below.
        If cboMode.Text = "Remote" Then
            m_iIP1 = X
            m_iIP2 = B
            m_iIP3 = C
            m_iIP4 = D
        End If

        If _useTcp Then
            strSendBuffer = Modbus10H_TCP(g_iStation, 499, 4, strReceiveBuffer)
        Else
            strSendBuffer = Modbus10H_RTU(g_iStation, 499, 4, strReceiveBuffer)
        End If

        If g_strErrMessage <> "OK" Then
            GoTo UpdatePart13NotOK
        End If

        'wifi mask
        X = Val(txtMask1.Text)
        ' The mask goes to registers 503 to 506 in the same four-digit encoding.
        S1 = Microsoft.VisualBasic.Right("000" & Hex(X), 4)

        B = Val(txtMask2.Text)
        S2 = Microsoft.VisualBasic.Right("000" & Hex(B), 4)

        C = Val(txtMask3.Text)
        S3 = Microsoft.VisualBasic.Right("000" & Hex(C), 4)

        D = Val(txtMask4.Text)
        s = Microsoft.VisualBasic.Right("000" & Hex(D), 4)

        strReceiveBuffer = S1 & S2 & S3 & s
        If cboMode.Text = "Remote" Then
            m_iMask1 = X
            m_iMask2 = B
            m_iMask3 = C
            m_iMask4 = D
        End If

        If _useTcp Then
            strSendBuffer = Modbus10H_TCP(g_iStation, 503, 4, strReceiveBuffer)
        Else
            strSendBuffer = Modbus10H_RTU(g_iStation, 503, 4, strReceiveBuffer)
        End If

        If g_strErrMessage <> "OK" Then
            GoTo UpdatePart13NotOK
        End If

        'WiFi Gway
        X = Val(txtGway1.Text)

        ' The gateway goes to registers 507 to 510 in the same encoding.
        S1 = Microsoft.VisualBasic.Right("000" & Hex(X), 4)

        B = Val(txtGway2.Text)
        S2 = Microsoft.VisualBasic.Right("000" & Hex(B), 4)

        C = Val(txtGway3.Text)
        S3 = Microsoft.VisualBasic.Right("000" & Hex(C), 4)

        D = Val(txtGway4.Text)
        s = Microsoft.VisualBasic.Right("000" & Hex(D), 4)

        strReceiveBuffer = S1 & S2 & S3 & s
        If cboMode.Text = "Remote" Then
            m_iGway1 = X
            m_iGway2 = B
            m_iGway3 = C
            m_iGway4 = D
        End If
        If _useTcp Then

            strSendBuffer = Modbus10H_TCP(g_iStation, 507, 4, strReceiveBuffer)
        Else
            strSendBuffer = Modbus10H_RTU(g_iStation, 507, 4, strReceiveBuffer)
        End If

        If g_strErrMessage <> "OK" Then
            GoTo UpdatePart13NotOK
        End If

        'WiFi ID
        Err.Clear()
        ' CInt runs in every mode, but the 1 to 255 check above ran only in Remote mode, so a
        ' non-numeric ID in another mode stops the sequence here with the conversion error.
        X = CInt(txtID.Text)
        If Err.Number <> 0 Then g_strErrMessage = Err.Description : GoTo UpdatePart13NotOK
        If cboMode.Text = "Remote" Then
            m_iID = X
        End If
        If _useTcp Then
            strSendBuffer = Modbus06H_TCP(g_iStation, 511, X, False)
        Else
            strSendBuffer = Modbus06H_RTU(g_iStation, 511, X, False)
        End If
        If g_strErrMessage <> "OK" Then
            GoTo UpdatePart13NotOK
        End If

        'Local port
        Err.Clear()
        ' Registers 512 and 513 receive the local and remote ports, which were already checked to
        ' lie in 1 to 65535.
        X = CInt(txtLPort.Text)
        If Err.Number <> 0 Then g_strErrMessage = Err.Description : GoTo UpdatePart13NotOK
        If cboMode.Text = "Remote" Then
            m_iLPort = X
        End If
        If _useTcp Then
            strSendBuffer = Modbus06H_TCP(g_iStation, 512, X, False)
        Else
            strSendBuffer = Modbus06H_RTU(g_iStation, 512, X, False)
        End If
        If g_strErrMessage <> "OK" Then
            GoTo UpdatePart13NotOK
        End If

        'Port of Remote Unit
        Err.Clear()
        X = CInt(txtRPort.Text)
        If Err.Number <> 0 Then g_strErrMessage = Err.Description : GoTo UpdatePart13NotOK
        If cboMode.Text = "Remote" Then
            m_iRPort = X
        End If

        If _useTcp Then

            strSendBuffer = Modbus06H_TCP(g_iStation, 513, X, False)
        Else
            strSendBuffer = Modbus06H_RTU(g_iStation, 513, X, False)
        End If
        If g_strErrMessage <> "OK" Then
            GoTo UpdatePart13NotOK
        End If

        'DHCP
        If optDHCP.Checked = True Then
            X = 0
            m_flgDHCP = True
            m_flgUseIP = False
        Else
            X = 1
            m_flgDHCP = False
            m_flgUseIP = True
        End If

        If _useTcp Then
            strSendBuffer = Modbus06H_TCP(g_iStation, 514, X, False)
        Else
            strSendBuffer = Modbus06H_RTU(g_iStation, 514, X, False)
        End If

        If g_strErrMessage <> "OK" Then
            GoTo UpdatePart13NotOK
        End If

        ' Register 515 takes the protocol as 0 to 3, in the order the four choices are listed.
        If cboProtocolWiFi.Text = "Modbus TCP/IP" Then
            X = 0
        ElseIf cboProtocolWiFi.Text = "Modbus UDP/IP" Then
            X = 1
        ElseIf cboProtocolWiFi.Text = "Modbus RTU Over TCP/IP" Then
            X = 2
        ElseIf cboProtocolWiFi.Text = "Modbus RTU Over UDP/IP" Then
            X = 3
        End If

        If _useTcp Then
            strSendBuffer = Modbus06H_TCP(g_iStation, 515, X, False)
        Else
            strSendBuffer = Modbus06H_RTU(g_iStation, 515, X, False)
        End If

        If g_strErrMessage <> "OK" Then
            GoTo UpdatePart13NotOK
        End If

        ' Register 516 takes the transmit power, with Auto sent as 0 and any other text converted
        ' with CInt.
        If cboPower.Text = "Auto" Then
            X = 0
        Else
            Err.Clear()
            X = CInt(cboPower.Text)
            If Err.Number <> 0 Then g_strErrMessage = Err.Description : GoTo UpdatePart13NotOK
        End If

        If _useTcp Then
            strSendBuffer = Modbus06H_TCP(g_iStation, 516, X, False)
        Else
            strSendBuffer = Modbus06H_RTU(g_iStation, 516, X, False)
        End If

' This point is reached either by a jump after a failed write or conversion or by falling
' through after the power write. In both cases g_strErrMessage alone decides which message is shown.
UpdatePart13NotOK:
        If g_strErrMessage <> "OK" Then
            ' On failure, SettingParams is called with the search timer before the error text is
            ' shown; on success, SettingForUpdateOK receives the success text and the timer
            ' instead.
            SettingParams(TimerSearch)
            MsgBox(g_strErrMessage & Space(10), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "DRADETO")
        Else
            SettingForUpdateOK(g_strUpdateSuccess & Space(6), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, TimerSearch, True)
        End If
    End Sub


    ''' <summary>
    ''' Applies one enabled state to the decimal entry and its up and down buttons, the serial line
    ''' settings, the timeout and their update button, so callers can lock or unlock them all
    ''' together.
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
