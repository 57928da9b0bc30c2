' Writes the WiFi settings entered on the form to the connected module as a fixed sequence of
' register writes from 400 to 516, using the TCP or RTU variant of each write depending on
' _useTcp. The click handler first checks its preconditions and the form input, then writes mode,
' encryption, SSID, password, channel, IP, mask, gateway, ID, ports, DHCP, protocol and power in
' ascending register order. It stops at the first failure reported through g_strErrMessage. Text
' and address values are sent as four hex digits per register, and in Remote mode the addressing
' values are also kept in the form's m_ fields.
Option Strict Off
Option Explicit On

Partial Public Class ModuleSettingsForm8
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Each write depends on the one before it having returned "OK", so a failure partway leaves
    ''' the earlier registers already written on the module and the later ones unchanged.
    ''' </summary>
    Private Sub cmdUpdateWiFi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdateWiFi.Click
        Dim strBuf As String

        Dim strValue As String
        Dim iLen As Integer

        Dim strResponse As String
        Dim strReqValue As String
        Dim iValue As Integer
        Dim iIndex As Integer
        Dim iIP1 As Integer
        Dim iIP2 As Integer
        Dim iIP3 As Integer
        Dim iIP4 As Integer

        Dim strIP1 As String
        Dim strIP2 As String
        Dim strIP3 As String
        Dim strIP4 As String

        Dim strPassword1 As String
        Dim strPassword2 As String

        Dim i As Integer

        ' The flag is reset on every click, including clicks that return early at one of the
        ' checks below.
        m_flgBypassScanIP = False

        ' Nothing is sent unless both CommandButtonPreHandle and isInitMode return True.
        If CommandButtonPreHandle(TimerSearch) = False Then
            Exit Sub
        End If
        If isInitMode() = False Then
            Exit Sub
        End If

        ' From here on, runtime errors set Err instead of throwing, which is why each CInt
        ' conversion below is wrapped in Err.Clear and an Err.Number check.
        On Error Resume Next
        If g_isEthernetConnected = False Then
            ' Discarding the buffers fails on a port that cannot be used, which is how a lost
            ' serial connection is detected before any write is sent.
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()
            If Err.Number > 0 Then
                g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
                Call ComIsDisconnected()
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
        End If

        strResponse = ""
        strReqValue = ""

        If chkEncryption.Checked = True Then
            ' The 8-character minimum applies only when encryption is on, so with encryption off
            ' an empty password is accepted and sent as all zero registers.
            If Len(txtPassword.Text) < 8 Then
                txtPassword.Focus()
                Me.Cursor = Cursors.Default
                MsgBox("Enter 8 numerics or characters at least" & Space(6), MsgBoxStyle.Exclamation, "Fabrikam")
                Exit Sub
            End If
        End If
        If cboMode.Text = "Remote" Then
            ' Val returns 0 for non-numeric text, so a blank or non-numeric ID fails this range
            ' check in Remote mode.
            If Val(txtID.Text) < 1 Or Val(txtID.Text) > 255 Then
                txtID.Focus()
                Me.Cursor = Cursors.Default
                MsgBox(LoadLangString("9034") & " 1 ~ 255" & Space(6), MsgBoxStyle.Exclamation, "Fabrikam")
                Exit Sub
            End If
        End If

        If Len(txtSSID.Text) < 1 Then
            txtSSID.Focus()
            Me.Cursor = Cursors.Default
            MsgBox("Enter 1 numeric or character at least" & Space(6), MsgBoxStyle.Exclamation, "Fabrikam")
            Exit Sub
        End If


        ' Values above 255 are lowered to 255 rather than rejected, and only in the textIP,
        ' textMask and textGway control arrays, not in the txtIP, txtMask and txtGway boxes read
        ' further down.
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

        ' Both ports must be within 1 to 65535, the range of a single 16-bit register.
        If Val(txtLPort.Text) < 1 Or Val(txtLPort.Text) > 65535 Then
            txtLPort.Focus()
            Me.Cursor = Cursors.Default
            MsgBox(LoadLangString("9034") & " 1 ~ 65535" & Space(6), MsgBoxStyle.Exclamation, "Fabrikam")
            Exit Sub
        End If
        If Val(txtRPort.Text) < 1 Or Val(txtRPort.Text) > 65535 Then
            txtRPort.Focus()
            Me.Cursor = Cursors.Default
            MsgBox(LoadLangString("9034") & " 1 ~ 65535" & Space(6), MsgBoxStyle.Exclamation, "Fabrikam")
            Exit Sub
        End If

        Select Case cboMode.Text
            Case "AP"
                iValue = 0
            Case "Remote"
                iValue = 1
            Case "Slave"
        End Select

        ' Register 400 holds the mode: "AP" is written as 0 and "Remote" as 1.
        If _useTcp = True Then
            strResponse = Modbus06H_TCP(g_iStation, 400, CStr(iValue), False)
        Else
            strResponse = Modbus06H_RTU(g_iStation, 400, CStr(iValue), False)
        End If
        ' The write routines report their outcome through g_strErrMessage, and any value other
        ' than "OK" jumps straight to the result message.
        If g_strErrMessage <> "OK" Then
            GoTo ShowResult
        End If

        '============================================================================================
        If chkEncryption.Checked = True Then
            iValue = 1
        Else
            iValue = 0
        End If
        If _useTcp = True Then
            strResponse = Modbus06H_TCP(g_iStation, 401, CStr(iValue), False)
        Else
            strResponse = Modbus06H_RTU(g_iStation, 401, CStr(iValue), False)
        End If
        If g_strErrMessage <> "OK" Then
            GoTo ShowResult
        End If

        '============================================================================================
        iLen = Len(txtSSID.Text)
        strReqValue = ""
        ' The SSID occupies registers 402 to 433, one character per register. Characters past the
        ' 32nd are not sent, and shorter names are padded with "0000" so all 32 registers are
        ' always written.
        For i = 1 To 32
            If i <= iLen Then
                strBuf = Mid(txtSSID.Text, i, 1)
                iIndex = Asc(strBuf)
                ' Each character code becomes four hex digits: "A" gives Asc 65, Hex "41",
                ' "00041", and Right keeps "0041".
                strValue = Microsoft.VisualBasic.Right("000" & Hex(iIndex), 4)
                strReqValue = strReqValue & strValue
            Else
                strReqValue = strReqValue & "0000"
            End If
        Next i
        If _useTcp = True Then
            strResponse = Modbus10H_TCP(g_iStation, 402, 32, strReqValue)
        Else
            strResponse = Modbus10H_RTU(g_iStation, 402, 32, strReqValue)
        End If
        If g_strErrMessage <> "OK" Then
            GoTo ShowResult
        End If

        '============================================================================================

        iLen = Len(txtPassword.Text)
        strReqValue = ""
        ' The password is encoded the same way over 64 registers, so characters past the 64th are
        ' not sent.
        For i = 1 To 64
            If i <= iLen Then
                strBuf = Mid(txtPassword.Text, i, 1)
                iIndex = Asc(strBuf)
                strValue = Microsoft.VisualBasic.Right("000" & Hex(iIndex), 4)
                strReqValue = strReqValue & strValue
            Else
                strReqValue = strReqValue & "0000"
            End If
        Next i
        ' The resulting 256 hex digits are split into two halves of 128 digits each, one per
        ' 32-register write. The first half goes to 434 to 465 and the second to 466 to 497.
        strPassword1 = Mid(strReqValue, 1, 128)
        strPassword2 = Mid(strReqValue, 129, 128)

        'This is password
        If _useTcp = True Then
            strResponse = Modbus10H_TCP(g_iStation, 434, 32, strPassword1)
            If g_strErrMessage <> "OK" Then
                GoTo ShowResult
            End If
            strResponse = Modbus10H_TCP(g_iStation, 466, 32, strPassword2)
            If g_strErrMessage <> "OK" Then
                GoTo ShowResult
            End If
        Else
            strResponse = Modbus10H_RTU(g_iStation, 434, 32, strPassword1)
            If g_strErrMessage <> "OK" Then
                GoTo ShowResult
            End If
            strResponse = Modbus10H_RTU(g_iStation, 466, 32, strPassword2)
            If g_strErrMessage <> "OK" Then
                GoTo ShowResult
            End If
        End If

        '============================================================================================

        If cboChannel.Text = "Auto" Then
            iValue = 0
        Else
            ' Clearing first keeps an earlier error from being taken as a failure of this
            ' conversion. Channel text that is not "Auto" and not a number stops the update with
            ' the conversion's error description.
            Err.Clear()
            iValue = CInt(cboChannel.Text)
            If Err.Number <> 0 Then g_strErrMessage = Err.Description : GoTo ShowResult
        End If
        If _useTcp = True Then
            strResponse = Modbus06H_TCP(g_iStation, 498, CStr(iValue), False)
        Else
            strResponse = Modbus06H_RTU(g_iStation, 498, CStr(iValue), False)
        End If
        If g_strErrMessage <> "OK" Then
            GoTo ShowResult
        End If

        'Start to update IP Parameters---------------------------------------------------------------

        iIP1 = CInt(Val(txtIP1.Text))
        ' Each octet takes one register: 192 gives Hex "C0", "000C0", then "00C0". So the four
        ' octets form a 16-digit string for registers 499 to 502.
        strIP1 = Microsoft.VisualBasic.Right("000" & Hex(iIP1), 4)
        iIP2 = CInt(Val(txtIP2.Text))
        strIP2 = Microsoft.VisualBasic.Right("000" & Hex(iIP2), 4)
        iIP3 = CInt(Val(txtIP3.Text))
        strIP3 = Microsoft.VisualBasic.Right("000" & Hex(iIP3), 4)
        iIP4 = CInt(Val(txtIP4.Text))
        strIP4 = Microsoft.VisualBasic.Right("000" & Hex(iIP4), 4)
        strReqValue = strIP1 & strIP2 & strIP3 & strIP4

        ' Only in Remote mode are the sent values copied into the m_ fields. In AP mode those
        ' fields keep their previous contents.
        If cboMode.Text = "Remote" Then
            m_iIP1 = iIP1
            m_iIP2 = iIP2
            m_iIP3 = iIP3
            m_iIP4 = iIP4
        End If

        If _useTcp = True Then
            strResponse = Modbus10H_TCP(g_iStation, 499, 4, strReqValue)
        Else
            strResponse = Modbus10H_RTU(g_iStation, 499, 4, strReqValue)
        End If
        If g_strErrMessage <> "OK" Then
            GoTo ShowResult
        End If

        '============================================================================================
        iIP1 = CInt(Val(txtMask1.Text))
        ' The subnet mask is encoded the same way and goes to registers 503 to 506, directly after
        ' the IP address.
        strIP1 = Microsoft.VisualBasic.Right("000" & Hex(iIP1), 4)
        iIP2 = CInt(Val(txtMask2.Text))
        strIP2 = Microsoft.VisualBasic.Right("000" & Hex(iIP2), 4)
        iIP3 = CInt(Val(txtMask3.Text))
        strIP3 = Microsoft.VisualBasic.Right("000" & Hex(iIP3), 4)
        iIP4 = CInt(Val(txtMask4.Text))
        strIP4 = Microsoft.VisualBasic.Right("000" & Hex(iIP4), 4)
        strReqValue = strIP1 & strIP2 & strIP3 & strIP4

        If cboMode.Text = "Remote" Then
            m_iMask1 = iIP1
            m_iMask2 = iIP2
            m_iMask3 = iIP3
            m_iMask4 = iIP4
        End If

        If _useTcp = True Then
            strResponse = Modbus10H_TCP(g_iStation, 503, 4, strReqValue)
        Else
            strResponse = Modbus10H_RTU(g_iStation, 503, 4, strReqValue)
        End If
        If g_strErrMessage <> "OK" Then
            GoTo ShowResult
        End If

        '============================================================================================
        iIP1 = CInt(Val(txtGway1.Text))
        ' The gateway follows the mask in registers 507 to 510.
        strIP1 = Microsoft.VisualBasic.Right("000" & Hex(iIP1), 4)
        iIP2 = CInt(Val(txtGway2.Text))
        strIP2 = Microsoft.VisualBasic.Right("000" & Hex(iIP2), 4)
        iIP3 = CInt(Val(txtGway3.Text))
        strIP3 = Microsoft.VisualBasic.Right("000" & Hex(iIP3), 4)
        iIP4 = CInt(Val(txtGway4.Text))
        strIP4 = Microsoft.VisualBasic.Right("000" & Hex(iIP4), 4)
        strReqValue = strIP1 & strIP2 & strIP3 & strIP4

        If cboMode.Text = "Remote" Then
            m_iGway1 = iIP1
            m_iGway2 = iIP2
            m_iGway3 = iIP3
            m_iGway4 = iIP4
        End If

        If _useTcp = True Then
            strResponse = Modbus10H_TCP(g_iStation, 507, 4, strReqValue)
        Else
            strResponse = Modbus10H_RTU(g_iStation, 507, 4, strReqValue)
        End If
        If g_strErrMessage <> "OK" Then
            GoTo ShowResult
        End If

        '============================================================================================

        Err.Clear()
        ' The ID is converted again with CInt, even though it was range-checked only in Remote
        ' mode. In other modes any numeric text is sent as it stands.
        iValue = CInt(txtID.Text)
        If Err.Number <> 0 Then g_strErrMessage = Err.Description : GoTo ShowResult
        If cboMode.Text = "Remote" Then
            m_iID = iValue
        End If

        If _useTcp = True Then
            strResponse = Modbus06H_TCP(g_iStation, 511, CStr(iValue), False)
        Else
            strResponse = Modbus06H_RTU(g_iStation, 511, CStr(iValue), False)
        End If
        If g_strErrMessage <> "OK" Then
            GoTo ShowResult
        End If

        '============================================================================================
        Err.Clear()
        iValue = CInt(txtLPort.Text)
        If Err.Number <> 0 Then g_strErrMessage = Err.Description : GoTo ShowResult
        If cboMode.Text = "Remote" Then
            m_iLPort = iValue
        End If

        If _useTcp = True Then
            strResponse = Modbus06H_TCP(g_iStation, 512, CStr(iValue), False)
        Else
            strResponse = Modbus06H_RTU(g_iStation, 512, CStr(iValue), False)
        End If
        If g_strErrMessage <> "OK" Then
            GoTo ShowResult
        End If

        '============================================================================================
        Err.Clear()
        iValue = CInt(txtRPort.Text)
        If Err.Number <> 0 Then g_strErrMessage = Err.Description : GoTo ShowResult
        If cboMode.Text = "Remote" Then
            m_iRPort = iValue
        End If

        If _useTcp = True Then
            strResponse = Modbus06H_TCP(g_iStation, 513, CStr(iValue), False)
        Else
            strResponse = Modbus06H_RTU(g_iStation, 513, CStr(iValue), False)
        End If
        If g_strErrMessage <> "OK" Then
            GoTo ShowResult
        End If

        '============================================================================================
        If optDHCP.Checked = True Then
            ' Register 514 stores 0 for DHCP and 1 for a fixed address, and the two form flags are
            ' set to match before the write result is known.
            iValue = 0
            m_flgDHCP = True
            m_flgUseIP = False
        Else
            iValue = 1
            m_flgDHCP = False
            m_flgUseIP = True
        End If

        If _useTcp = True Then
            'TCP IP
            strResponse = Modbus06H_TCP(g_iStation, 514, CStr(iValue), False)
        Else
            'Serial
            strResponse = Modbus06H_RTU(g_iStation, 514, CStr(iValue), False)
        End If
        If g_strErrMessage <> "OK" Then
            GoTo ShowResult
        End If

        '============================================================================================
        Select Case cboProtocolWiFi.Text
            ' The protocol is mapped to 0 to 3 in the order of the four listed names and written
            ' to register 515.
            Case "Modbus TCP/IP"
                iValue = 0
            Case "Modbus UDP/IP"
                iValue = 1
            Case "Modbus RTU Over TCP/IP"
                iValue = 2
            Case "Modbus RTU Over UDP/IP"
                iValue = 3
        End Select
        If _useTcp = True Then
            strResponse = Modbus06H_TCP(g_iStation, 515, CStr(iValue), False)
        Else
            strResponse = Modbus06H_RTU(g_iStation, 515, CStr(iValue), False)
        End If
        If g_strErrMessage <> "OK" Then
            GoTo ShowResult
        End If
        '============================================================================================

        If cboPower.Text = "Auto" Then
            ' "Auto" transmit power is written as 0. Any other text must convert to an integer, or
            ' the update stops with the conversion error.
            iValue = 0
        Else
            Err.Clear()
            iValue = CInt(cboPower.Text)
            If Err.Number <> 0 Then g_strErrMessage = Err.Description : GoTo ShowResult
        End If
        If _useTcp = True Then
            strResponse = Modbus06H_TCP(g_iStation, 516, CStr(iValue), False)
        Else
            strResponse = Modbus06H_RTU(g_iStation, 516, CStr(iValue), False)
        End If

' Reached either from a failed write or conversion or after all writes. g_strErrMessage
' therefore holds that failure or the result of the last write.
ShowResult:
        ' On failure SettingParams is called before the error text is shown. On success only
        ' SettingForUpdateOK is called, with the success text.
        If g_strErrMessage <> "OK" Then
            SettingParams(TimerSearch)
            MsgBox(g_strErrMessage & Space(10), MsgBoxStyle.Information, "Fabrikam")
        Else
            SettingForUpdateOK(g_strUpdateSuccess & Space(6), MsgBoxStyle.Information, TimerSearch, True)
        End If


    End Sub


    ''' <summary>
    ''' Sets every serial communication control, the up/down buttons and its update button to the
    ''' same enabled state, so they are always switched on or off together.
    ''' </summary>
    Private Sub SetComponents(ByVal IsEnabled As Boolean)
        Me.txtDec.Enabled = IsEnabled
        Me.cmdUp.Enabled = IsEnabled
        Me.cmdDown.Enabled = IsEnabled
        Me.cboBaudRate.Enabled = IsEnabled
        Me.cboParity.Enabled = IsEnabled
        Me.cboStopBits.Enabled = IsEnabled
        Me.cboProtocol.Enabled = IsEnabled
        Me.txtTimeout.Enabled = IsEnabled
        Me.cmdUpdateModuleCommParameter.Enabled = IsEnabled
    End Sub

End Class
