' Writes the Wi-Fi settings entered on the form to the connected module's holding registers over
' Modbus, choosing TCP or RTU framing for each write from _useTcp. The click handler first
' validates the form, then writes registers 400 through 516 in a fixed order. Single values use
' function 06 and blocks use function 10 hex, and the handler stops at the first write that leaves
' g_strErrMessage other than "OK". Every step shares g_iStation and the global error text with the
' Modbus helpers, and in Remote mode the network values are also cached in the form's m_ fields.
' SetComponents enables or disables the serial settings controls as one group.
Partial Public Class ModuleSettingsForm10
    Inherits System.Windows.Forms.Form

    Private Sub cmdUpdateWiFi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdateWiFi.Click
        Dim l_iData As Integer
        Dim l_iData1 As Integer
        Dim l_iData2 As Integer
        Dim l_iData3 As Integer
        Dim l_iData4 As Integer
        Dim l_strData1 As String
        Dim l_strData2 As String
        Dim l_strData3 As String
        Dim l_strData4 As String
        Dim l_strR As String
        Dim l_strData As String
        Dim l_ch As String
        Dim l_ii As Integer
        Dim l_jj As Integer
        Dim l_kk As Integer
        Dim i As Integer

        ' Cleared on every click, before any validation can end the handler, so it is False even
        ' when nothing gets written.
        m_flgBypassScanIP = False

        If CommandButtonPreHandle(TimerSearch) = False Then
            Exit Sub
        End If

        If isInitMode() = False Then
            Exit Sub
        End If

        ' From here on a runtime error does not throw; execution continues at the next statement
        ' and Err holds the error, which is how the buffer discards below detect a lost serial
        ' port.
        On Error Resume Next
        ' Only the serial path needs this check. Discarding both buffers also drops stale bytes,
        ' so the replies the Modbus calls read belong to these requests.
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

        l_strR = ""
        l_strData = ""

        ' The 8-character minimum applies only when encryption is on. Without encryption the
        ' password may be empty, and it is then sent as 64 zero registers.
        If chkEncryption.Checked = True Then
            If Len(txtPassword.Text) < 8 Then
                txtPassword.Focus()
                Me.Cursor = Cursors.Default
                MsgBox("Enter 8 numerics or characters at least" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
                Exit Sub
            End If
        End If

        ' The 1 to 255 range is enforced only in Remote mode, though register 511 is written from
        ' txtID in every mode.
        If cboMode.Text = "Remote" Then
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

        ' Octet fields above 255 are clamped to 255 rather than rejected, so 300, for example, is
        ' written as 255.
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
        Next i

        ' Each port must fit 1 to 65535 because it goes into a single 16-bit register (512 or
        ' 513).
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
        ' Only these four names map to the protocol codes 0 to 3 written to register 515 below.
        ' Any other text is rejected here, and TimerSearch is re-enabled before the message.
        Select Case cboProtocolWiFi.Text
            Case "Modbus TCP/IP", "Modbus UDP/IP", "Modbus RTU Over TCP/IP", "Modbus RTU Over UDP/IP"
            Case Else
                cboProtocolWiFi.Focus()
                Me.Cursor = Cursors.Default
                TimerSearch.Enabled = True
                MsgBox(LoadLangString("9034") & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
                Exit Sub
        End Select

        ' Register 400 holds the mode, with AP as 0 and Remote as 1.
        Select Case cboMode.Text
            Case "AP"
                l_iData = 0
            Case "Remote"
                l_iData = 1
            Case "Slave"
        End Select

        ' Each register write below picks its framing from _useTcp. The helpers report the outcome
        ' through g_strErrMessage, which must read "OK" before the next write proceeds.
        If _useTcp = True Then
            l_strR = Modbus06H_TCP(g_iStation, 400, l_iData, False)
        Else
            l_strR = Modbus06H_RTU(g_iStation, 400, l_iData, False)
        End If

        If g_strErrMessage <> "OK" Then
            GoTo ExitSub
        End If

        ' Register 401 holds the encryption flag, which is 1 when the box is checked.
        If chkEncryption.Checked = True Then
            l_iData = 1
        Else
            l_iData = 0
        End If

        If _useTcp = True Then
            l_strR = Modbus06H_TCP(g_iStation, 401, l_iData, False)
        Else
            l_strR = Modbus06H_RTU(g_iStation, 401, l_iData, False)
        End If

        ' The SSID and password writes and everything after them sit inside this success check, so
        ' a failed 401 write falls straight through to ExitSub.
        If g_strErrMessage = "OK" Then
            ' Builds 32 SSID registers, one character per register as 4 hex digits. For example,
            ' "AB" gives "0041" and "0042" followed by 30 "0000" registers. Characters past the
            ' 32nd are not sent.
            l_kk = Len(txtSSID.Text)
            l_strData = ""
            For l_jj = 1 To 32
                If l_jj <= l_kk Then
                    l_ch = Mid(txtSSID.Text, l_jj, 1)
                    l_ii = Asc(l_ch)
                    l_ch = Microsoft.VisualBasic.Right("000" & Hex(l_ii), 4)
                    l_strData = l_strData & l_ch
                Else
                    l_strData = l_strData & "0000"
                End If
            Next l_jj

            If _useTcp = True Then
                ' Function 10 hex writes the 32 registers from 402 to 433.
                l_strR = Modbus10H_TCP(g_iStation, 402, 32, l_strData)
            Else
                l_strR = Modbus10H_RTU(g_iStation, 402, 32, l_strData)
            End If

            If g_strErrMessage = "OK" Then
                ' The password takes 64 registers, one per character, padded with zeros, which
                ' gives 256 hex digits.
                l_kk = Len(txtPassword.Text)
                l_strData = ""
                For l_jj = 1 To 64
                    If l_jj <= l_kk Then
                        l_ch = Mid(txtPassword.Text, l_jj, 1)
                        l_ii = Asc(l_ch)
                        l_ch = Microsoft.VisualBasic.Right("000" & Hex(l_ii), 4)
                        l_strData = l_strData & l_ch
                    Else
                        l_strData = l_strData & "0000"
                    End If
                Next l_jj

                ' The digits are split into two 128-digit halves of 32 registers each, written at
                ' 434 and 466. The password therefore fills 434 to 497, directly after the SSID
                ' block.
                l_strData1 = Mid(l_strData, 1, 128)
                l_strData2 = Mid(l_strData, 129, 128)

                If _useTcp = True Then
                    l_strR = Modbus10H_TCP(g_iStation, 434, 32, l_strData1)
                    If g_strErrMessage <> "OK" Then
                        GoTo ExitSub
                    End If
                    l_strR = Modbus10H_TCP(g_iStation, 466, 32, l_strData2)
                    If g_strErrMessage <> "OK" Then
                        GoTo ExitSub
                    End If
                Else
                    l_strR = Modbus10H_RTU(g_iStation, 434, 32, l_strData1)
                    If g_strErrMessage <> "OK" Then
                        GoTo ExitSub
                    End If
                    l_strR = Modbus10H_RTU(g_iStation, 466, 32, l_strData2)
                    If g_strErrMessage <> "OK" Then
                        GoTo ExitSub
                    End If
                End If

                ' Register 498 takes the channel number, with Auto sent as 0.
                If cboChannel.Text = "Auto" Then
                    l_iData = 0
                Else
                    l_iData = cboChannel.Text
                End If

                If _useTcp = True Then
                    l_strR = Modbus06H_TCP(g_iStation, 498, l_iData, False)
                Else
                    l_strR = Modbus06H_RTU(g_iStation, 498, l_iData, False)
                End If
                If g_strErrMessage <> "OK" Then
                    GoTo ExitSub
                End If

                ' Each octet becomes one 4-hex-digit register. For example, 192 gives Hex "C0",
                ' padded to "000C0", and Right keeps "00C0". Registers 499 to 502 hold the four IP
                ' octets.
                l_iData1 = Val(txtIP1.Text)
                l_strData1 = Microsoft.VisualBasic.Right("000" & Hex(l_iData1), 4)
                l_iData2 = Val(txtIP2.Text)
                l_strData2 = Microsoft.VisualBasic.Right("000" & Hex(l_iData2), 4)
                l_iData3 = Val(txtIP3.Text)
                l_strData3 = Microsoft.VisualBasic.Right("000" & Hex(l_iData3), 4)
                l_iData4 = Val(txtIP4.Text)
                l_strData4 = Microsoft.VisualBasic.Right("000" & Hex(l_iData4), 4)
                l_strData = l_strData1 & l_strData2 & l_strData3 & l_strData4

                ' Remote mode also keeps these octets in form fields, and the mask, gateway, ID
                ' and ports below are cached the same way.
                If cboMode.Text = "Remote" Then
                    m_iIP1 = l_iData1
                    m_iIP2 = l_iData2
                    m_iIP3 = l_iData3
                    m_iIP4 = l_iData4
                End If

                If _useTcp = True Then
                    l_strR = Modbus10H_TCP(g_iStation, 499, 4, l_strData)
                Else
                    l_strR = Modbus10H_RTU(g_iStation, 499, 4, l_strData)
                End If
                If g_strErrMessage <> "OK" Then
                    GoTo ExitSub
                End If

                ' The subnet mask uses the same encoding and goes into 503 to 506; for example,
                ' 255 becomes "00FF".
                l_iData1 = Val(txtMask1.Text)
                l_strData1 = Microsoft.VisualBasic.Right("000" & Hex(l_iData1), 4)
                l_iData2 = Val(txtMask2.Text)
                l_strData2 = Microsoft.VisualBasic.Right("000" & Hex(l_iData2), 4)
                l_iData3 = Val(txtMask3.Text)
                l_strData3 = Microsoft.VisualBasic.Right("000" & Hex(l_iData3), 4)
                l_iData4 = Val(txtMask4.Text)
                l_strData4 = Microsoft.VisualBasic.Right("000" & Hex(l_iData4), 4)
                l_strData = l_strData1 & l_strData2 & l_strData3 & l_strData4

                If cboMode.Text = "Remote" Then
                    m_iMask1 = l_iData1
                    m_iMask2 = l_iData2
                    m_iMask3 = l_iData3
                    m_iMask4 = l_iData4
                End If

                If _useTcp = True Then
                    l_strR = Modbus10H_TCP(g_iStation, 503, 4, l_strData)
                Else
                    l_strR = Modbus10H_RTU(g_iStation, 503, 4, l_strData)
                End If
                If g_strErrMessage <> "OK" Then
                    GoTo ExitSub
                End If

                ' The gateway octets go into 507 to 510, the last of the contiguous four-register
                ' groups.
                l_iData1 = Val(txtGway1.Text)
                l_strData1 = Microsoft.VisualBasic.Right("000" & Hex(l_iData1), 4)
                l_iData2 = Val(txtGway2.Text)
                l_strData2 = Microsoft.VisualBasic.Right("000" & Hex(l_iData2), 4)
                l_iData3 = Val(txtGway3.Text)
                l_strData3 = Microsoft.VisualBasic.Right("000" & Hex(l_iData3), 4)
                l_iData4 = Val(txtGway4.Text)
                l_strData4 = Microsoft.VisualBasic.Right("000" & Hex(l_iData4), 4)
                l_strData = l_strData1 & l_strData2 & l_strData3 & l_strData4

                If cboMode.Text = "Remote" Then
                    m_iGway1 = l_iData1
                    m_iGway2 = l_iData2
                    m_iGway3 = l_iData3
                    m_iGway4 = l_iData4
                End If

                If _useTcp = True Then
                    l_strR = Modbus10H_TCP(g_iStation, 507, 4, l_strData)
                Else
                    l_strR = Modbus10H_RTU(g_iStation, 507, 4, l_strData)
                End If
                If g_strErrMessage <> "OK" Then
                    GoTo ExitSub
                End If

                l_iData = Val(txtID.Text)
                If cboMode.Text = "Remote" Then
                    m_iID = l_iData
                End If
                If _useTcp = True Then
                    l_strR = Modbus06H_TCP(g_iStation, 511, l_iData, False)
                Else
                    l_strR = Modbus06H_RTU(g_iStation, 511, l_iData, False)
                End If
                If g_strErrMessage <> "OK" Then
                    GoTo ExitSub
                End If

                l_iData = Val(txtLPort.Text)
                If cboMode.Text = "Remote" Then
                    m_iLPort = l_iData
                End If
                If _useTcp = True Then
                    l_strR = Modbus06H_TCP(g_iStation, 512, l_iData, False)
                Else
                    l_strR = Modbus06H_RTU(g_iStation, 512, l_iData, False)
                End If
                If g_strErrMessage <> "OK" Then
                    GoTo ExitSub
                End If

                l_iData = Val(txtRPort.Text)
                If cboMode.Text = "Remote" Then
                    m_iRPort = l_iData
                End If
                If _useTcp = True Then
                    l_strR = Modbus06H_TCP(g_iStation, 513, l_iData, False)
                Else
                    l_strR = Modbus06H_RTU(g_iStation, 513, l_iData, False)
                End If
                If g_strErrMessage <> "OK" Then
                    GoTo ExitSub
                End If

                ' Register 514 is 0 for DHCP and 1 for a fixed address. The m_flgDHCP and
                ' m_flgUseIP fields are set in every mode, before the result of the write is
                ' known.
                If optDHCP.Checked = True Then
                    l_iData = 0
                    m_flgDHCP = True
                    m_flgUseIP = False
                Else
                    l_iData = 1
                    m_flgDHCP = False
                    m_flgUseIP = True
                End If

                If _useTcp = True Then
                    l_strR = Modbus06H_TCP(g_iStation, 514, l_iData, False)
                Else
                    l_strR = Modbus06H_RTU(g_iStation, 514, l_iData, False)
                End If
                If g_strErrMessage <> "OK" Then
                    GoTo ExitSub
                End If

                ' The codes 0 to 3 follow the same order as the list validated above.
                Select Case cboProtocolWiFi.Text
                    Case "Modbus TCP/IP"
                        l_iData = 0
                    Case "Modbus UDP/IP"
                        l_iData = 1
                    Case "Modbus RTU Over TCP/IP"
                        l_iData = 2
                    Case "Modbus RTU Over UDP/IP"
                        l_iData = 3
                End Select

                If _useTcp = True Then
                    l_strR = Modbus06H_TCP(g_iStation, 515, l_iData, False)
                Else
                    l_strR = Modbus06H_RTU(g_iStation, 515, l_iData, False)
                End If
                If g_strErrMessage <> "OK" Then
                    GoTo ExitSub
                End If

                ' Register 516 takes the power value, with Auto sent as 0. This write's result is
                ' not checked here; the check at ExitSub covers it.
                If cboPower.Text = "Auto" Then
                    l_iData = 0
                Else
                    l_iData = cboPower.Text
                End If
                If _useTcp = True Then
                    l_strR = Modbus06H_TCP(g_iStation, 516, l_iData, False)
                Else
                    l_strR = Modbus06H_RTU(g_iStation, 516, l_iData, False)
                End If
            End If
        End If

' Reached by GoTo after a failure or by falling through after the last write; g_strErrMessage
' alone decides which message is shown.
ExitSub:
        If g_strErrMessage <> "OK" Then
            ' On failure, SettingParams is called with TimerSearch before the error text is shown,
            ' and the success message is skipped.
            SettingParams(TimerSearch)
            MsgBox(g_strErrMessage & Space(10), MsgBoxStyle.Information, "DRADETO")
            Exit Sub
        End If

        ' Reached only when every write reported "OK".
        SettingForUpdateOK(g_strUpdateSuccess & Space(6), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, TimerSearch, True)

    End Sub

    ''' <summary>
    ''' Sets the Enabled state of txtDec with cmdUp and cmdDown, the baud rate, parity, stop bits,
    ''' protocol and timeout settings, and cmdUpdateModuleCommParameter, all from the one flag so
    ''' they never differ.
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
