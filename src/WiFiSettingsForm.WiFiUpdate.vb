' Checks the Wi-Fi settings entered on the form and writes them into consecutive device registers
' from 400 to 516. The writes go over Modbus TCP or Modbus RTU, chosen by _useTcp. The click
' handler first checks the serial link and the field values. It then sends mode, encryption, SSID,
' password, channel, IP, mask, gateway, ID, ports, DHCP, protocol and power, in that order, and
' stops at the first write that leaves g_strErrMessage other than "OK". In Remote mode it also
' copies the addresses, ID and ports into form fields, and SetComponents enables or disables the
' serial-parameter controls together.
Option Strict Off
Option Explicit On

Imports System.Windows.Forms

Partial Public Class WiFiSettingsForm
    Inherits System.Windows.Forms.Form

    Private Sub cmdUpdateWiFi_Click(sender As Object, e As EventArgs) Handles cmdUpdateWiFi.Click
        Dim iData1 As Integer
        Dim iData2 As Integer
        Dim iData3 As Integer
        Dim iData4 As Integer
        Dim iLen As Integer

        Dim sData As String
        Dim sData1 As String
        Dim sData2 As String
        Dim sRegData As String

        Dim sTemp1 As String
        Dim sTemp2 As String
        Dim sTemp3 As String
        Dim sTemp4 As String

        Dim i As Integer
        Dim k As Integer

        m_flgBypassScanIP = False 'False:將執行搜尋

        ' When CommandButtonPreHandle returns False, the handler does nothing more.
        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub

        'checking connection
        If isInitMode() = False Then Exit Sub 'AN EXTRA CHECKING
        ' This stays in force for the rest of the handler, so runtime errors do not throw. Where a
        ' failure matters, the handler reads Err.Number itself.
        On Error Resume Next
        If g_isEthernetConnected = False Then
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()
            ' Over serial only, a failure in either Discard call counts as a lost COM port. The
            ' user is told and the handler stops before any register is written.
            If Err.Number > 0 Then
                g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
                ComIsDisconnected()
                Me.Cursor() = Cursors.Default
                Exit Sub
            End If
        End If

        sData1 = "" : sData2 = ""

        'Check 8 or more characters/numerics
        If chkEncryption.Checked = True Then
            ' The minimum length applies only when encryption is ticked. An empty password is
            ' allowed without encryption and is then sent as 64 zero registers.
            If Len(txtPassword.Text) < 8 Then
                txtPassword.Focus()
                Me.Cursor() = Cursors.Default
                MsgBox("Enter 8 numerics or characters at least" & (Space(6)), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DRADETO")
                Exit Sub
            End If
        End If

        'Check ID
        If cboMode.Text = "Remote" Then
            ' The ID range is enforced only in Remote mode, yet the ID is written to register 511
            ' in every mode.
            If Val(txtID.Text) < 1 Or Val(txtID.Text) > 255 Then
                txtID.Focus()
                MsgBox(LoadLangString("9034") & " 1 ~ 255" & (Space(6)), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DRADETO")
                Exit Sub
            End If
        End If

        'Check 1 or more character 
        If Len(txtSSID.Text) < 1 Then
            txtSSID.Focus()
            Me.Cursor() = Cursors.Default
            MsgBox("Enter 1 numeric or character at least" & (Space(6)), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DRADETO")
            Exit Sub
        End If

        ' Values above 255 are forced to 255, but negative values are left as they are.
        For i = 1 To 4
            If Val(textIP(i).Text) > 255 Then textIP(i).Text = 255
            If Val(textMask(i).Text) > 255 Then textMask(i).Text = 255
            If Val(textGway(i).Text) > 255 Then textGway(i).Text = 255
        Next

        'Check Port number
        If Val(txtLPort.Text) < 1 Or Val(txtLPort.Text) > 65535 Then
            txtLPort.Focus()
            Me.Cursor() = Cursors.Default
            MsgBox(LoadLangString("9034") & " 1 ~ 65535" & (Space(6)), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DRADETO")
            Exit Sub
        End If

        If Val(txtRPort.Text) < 1 Or Val(txtRPort.Text) > 65535 Then
            txtRPort.Focus()
            Me.Cursor() = Cursors.Default
            MsgBox(LoadLangString("9034") & " 1 ~ 65535" & (Space(6)), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DRADETO")
            Exit Sub
        End If

        'UPDATE
        Select Case cboMode.Text
            ' "Slave", or any other text, leaves iData1 at its initial 0, so it is sent like "AP".
            Case "AP" : iData1 = 0
            Case "Remote" : iData1 = 1
            Case "Slave"
        End Select

        'Wi-Fi Mode
        If _useTcp = True Then
            ' Every setting follows this pattern. _useTcp picks the TCP or RTU helper, and both
            ' get the same station, register address and value.
            sData1 = Modbus06H_TCP(g_iStation, 400, iData1, False)
        Else
            sData1 = Modbus06H_RTU(g_iStation, 400, iData1, False)
        End If
        ' A failed write jumps to EXIT_HERE, so later registers are not written. Registers already
        ' written keep their new values.
        If g_strErrMessage <> "OK" Then GoTo EXIT_HERE

        'Check Encryption
        If chkEncryption.Checked = True Then iData1 = 1 Else iData1 = 0
        If _useTcp = True Then
            sData1 = Modbus06H_TCP(g_iStation, 401, iData1, False)
        Else
            sData1 = Modbus06H_RTU(g_iStation, 401, iData1, False)
        End If
        If g_strErrMessage <> "OK" Then GoTo EXIT_HERE

        'SSID data
        iLen = Len(txtSSID.Text) 'Length of text

        sData = ""
        ' The SSID fills 32 registers, one character per register, as four hex digits. For "AB",
        ' 'A' is Asc 65, Hex "41", then "00041", trimmed to "0041". 'B' gives "0042", and the
        ' other 30 slots get "0000". The result is 128 hex digits. Characters past the 32nd are
        ' dropped.
        For k = 1 To 32
            If k <= iLen Then
                sTemp1 = Mid(txtSSID.Text, k, 1)
                iData1 = Asc(sTemp1)
                sTemp2 = Microsoft.VisualBasic.Right("000" & Hex(iData1), 4)
                sData = sData & sTemp2
            Else
                sData = sData & "0000"
            End If
        Next
        If _useTcp = True Then
            sData1 = Modbus10H_TCP(g_iStation, 402, 32, sData)
        Else
            sData1 = Modbus10H_RTU(g_iStation, 402, 32, sData)
        End If
        If g_strErrMessage <> "OK" Then GoTo EXIT_HERE

        'Check Password
        iLen = Len(txtPassword.Text)
        sData = ""
        ' The password is encoded the same way, into 64 registers (256 hex digits). Characters
        ' past the 64th are dropped.
        For k = 1 To 64
            If k <= iLen Then
                sTemp1 = Mid(txtPassword.Text, k, 1)
                iData1 = Asc(sTemp1)
                sTemp2 = Microsoft.VisualBasic.Right("000" & Hex(iData1), 4)
                sData = sData & sTemp2
            Else
                sData = sData & "0000"
            End If
        Next

        ' The 256 hex digits are split into two 128-digit halves. Each half is 32 registers,
        ' written as two blocks at 434 and at 466. 466 + 32 = 498, which is where the channel
        ' register comes next.
        sData1 = Mid(sData, 1, 128) : sData2 = Mid(sData, 129, 128)
        If _useTcp = True Then
            sData = Modbus10H_TCP(g_iStation, 434, 32, sData1) 'Registered data length should be 32. Refer to Page 4 of VSD module register map.
            If g_strErrMessage <> "OK" Then GoTo EXIT_HERE
            sData = Modbus10H_TCP(g_iStation, 466, 32, sData2) 'Registered data length should be 32. Refer to Page 4 of VSD module register map.
            If g_strErrMessage <> "OK" Then GoTo EXIT_HERE
        Else
            sData = Modbus10H_RTU(g_iStation, 434, 32, sData1) 'Registered data length should be 32. Refer to Page 4 of VSD module register map.
            If g_strErrMessage <> "OK" Then GoTo EXIT_HERE
            sData = Modbus10H_RTU(g_iStation, 466, 32, sData2) 'Registered data length should be 32. Refer to Page 4 of VSD module register map.
            If g_strErrMessage <> "OK" Then GoTo EXIT_HERE
        End If

        'WiFi channel
        If cboChannel.Text = "Auto" Then iData1 = 0 Else iData1 = cboChannel.Text
        If _useTcp = True Then
            sData1 = Modbus06H_TCP(g_iStation, 498, iData1, False)
        Else
            sData1 = Modbus06H_RTU(g_iStation, 498, iData1, False)
        End If
        If g_strErrMessage <> "OK" Then GoTo EXIT_HERE

        'IP Address
        iData1 = Val(txtIP1.Text) : sTemp1 = Microsoft.VisualBasic.Right("000" & Hex(iData1), 4)
        iData2 = Val(txtIP2.Text) : sTemp2 = Microsoft.VisualBasic.Right("000" & Hex(iData2), 4)
        iData3 = Val(txtIP3.Text) : sTemp3 = Microsoft.VisualBasic.Right("000" & Hex(iData3), 4)
        iData4 = Val(txtIP4.Text) : sTemp4 = Microsoft.VisualBasic.Right("000" & Hex(iData4), 4)
        sRegData = sTemp1 & sTemp2 & sTemp3 & sTemp4

        ' The values are cached in Remote mode only, and before the write result is known.
        If cboMode.Text = "Remote" Then
            _ipOctet1 = iData1 : _ipOctet2 = iData2 : _ipOctet3 = iData3 : _ipOctet4 = iData4
        End If

        If _useTcp = True Then
            sData1 = Modbus10H_TCP(g_iStation, 499, 4, sRegData)
        Else
            sData1 = Modbus10H_RTU(g_iStation, 499, 4, sRegData)
        End If
        If g_strErrMessage <> "OK" Then GoTo EXIT_HERE

        'IP Mask
        iData1 = Val(txtMask1.Text) : sTemp1 = Microsoft.VisualBasic.Right("000" & Hex(iData1), 4)
        iData2 = Val(txtMask2.Text) : sTemp2 = Microsoft.VisualBasic.Right("000" & Hex(iData2), 4)
        iData3 = Val(txtMask3.Text) : sTemp3 = Microsoft.VisualBasic.Right("000" & Hex(iData3), 4)
        iData4 = Val(txtMask4.Text) : sTemp4 = Microsoft.VisualBasic.Right("000" & Hex(iData4), 4)
        sRegData = sTemp1 & sTemp2 & sTemp3 & sTemp4

        If cboMode.Text = "Remote" Then
            m_iMask1 = iData1 : m_iMask2 = iData2 : m_iMask3 = iData3 : m_iMask4 = iData4
        End If

        If _useTcp = True Then
            sData1 = Modbus10H_TCP(g_iStation, 503, 4, sRegData)
        Else
            sData1 = Modbus10H_RTU(g_iStation, 503, 4, sRegData)
        End If
        If g_strErrMessage <> "OK" Then GoTo EXIT_HERE

        'IP Gway(gateway)
        iData1 = Val(txtGway1.Text) : sTemp1 = Microsoft.VisualBasic.Right("000" & Hex(iData1), 4)
        iData2 = Val(txtGway2.Text) : sTemp2 = Microsoft.VisualBasic.Right("000" & Hex(iData2), 4)
        iData3 = Val(txtGway3.Text) : sTemp3 = Microsoft.VisualBasic.Right("000" & Hex(iData3), 4)
        iData4 = Val(txtGway4.Text) : sTemp4 = Microsoft.VisualBasic.Right("000" & Hex(iData4), 4)
        sRegData = sTemp1 & sTemp2 & sTemp3 & sTemp4

        If cboMode.Text = "Remote" Then
            m_iGway1 = iData1 : m_iGway2 = iData2 : m_iGway3 = iData3 : m_iGway4 = iData4
        End If

        If _useTcp = True Then
            sData1 = Modbus10H_TCP(g_iStation, 507, 4, sRegData)
        Else
            sData1 = Modbus10H_RTU(g_iStation, 507, 4, sRegData)
        End If
        If g_strErrMessage <> "OK" Then GoTo EXIT_HERE

        'ID
        Err.Clear()
        iData1 = CInt(txtID.Text)
        ' A non-numeric ID ends the handler here, after SettingParams and a message, without
        ' passing through EXIT_HERE.
        If Err.Number <> 0 Then SettingParams(TimerSearch) : MsgBox(Err.Description & (Space(10)), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DRADETO") : Exit Sub
        If cboMode.Text = "Remote" Then _moduleId = iData1
        If _useTcp = True Then
            sData1 = Modbus06H_TCP(g_iStation, 511, iData1, False)
        Else
            sData1 = Modbus06H_RTU(g_iStation, 511, iData1, False)
        End If
        If g_strErrMessage <> "OK" Then GoTo EXIT_HERE

        'Local Port
        iData1 = CInt(txtLPort.Text)
        If cboMode.Text = "Remote" Then m_iLPort = iData1
        If _useTcp = True Then
            sData1 = Modbus06H_TCP(g_iStation, 512, iData1, False)
        Else
            sData1 = Modbus06H_RTU(g_iStation, 512, iData1, False)
        End If
        If g_strErrMessage <> "OK" Then GoTo EXIT_HERE

        'Remote Port
        iData1 = CInt(txtRPort.Text)
        If cboMode.Text = "Remote" Then m_iRPort = iData1
        If _useTcp = True Then
            sData1 = Modbus06H_TCP(g_iStation, 513, iData1, False)
        Else
            sData1 = Modbus06H_RTU(g_iStation, 513, iData1, False)
        End If
        If g_strErrMessage <> "OK" Then GoTo EXIT_HERE

        'DHCP
        If optDHCP.Checked Then
            ' The register value is inverted relative to the option. DHCP sends 0 and a static
            ' address sends 1, and the two flags are set to match.
            iData1 = 0 : _useDhcp = True : m_flgUseIP = False
        Else
            iData1 = 1 : _useDhcp = False : m_flgUseIP = True
        End If
        If _useTcp = True Then
            sData1 = Modbus06H_TCP(g_iStation, 514, iData1, False)
        Else
            sData1 = Modbus06H_RTU(g_iStation, 514, iData1, False)
        End If
        If g_strErrMessage <> "OK" Then GoTo EXIT_HERE

        'Protocol
        Select Case cboProtocolWiFi.Text
            ' These four texts map to 0..3. Other text leaves iData1 holding the DHCP value just
            ' written.
            Case "Modbus TCP/IP" : iData1 = 0
            Case "Modbus UDP/IP" : iData1 = 1
            Case "Modbus RTU Over TCP/IP" : iData1 = 2
            Case "Modbus RTU Over UDP/IP" : iData1 = 3
        End Select
        If _useTcp = True Then
            sData1 = Modbus06H_TCP(g_iStation, 515, iData1, False)
        Else
            sData1 = Modbus06H_RTU(g_iStation, 515, iData1, False)
        End If
        If g_strErrMessage <> "OK" Then GoTo EXIT_HERE

        'Power
        If cboPower.Text = "Auto" Then iData1 = 0 Else iData1 = cboPower.Text
        If _useTcp = True Then
            sData1 = Modbus06H_TCP(g_iStation, 516, iData1, False)
        Else
            sData1 = Modbus06H_RTU(g_iStation, 516, iData1, False)
        End If

' EXIT_HERE is reached by a jump after a failed write, or by falling through after the power
' write. This is the only place the power write's result is checked.
EXIT_HERE:
        If g_strErrMessage <> "OK" Then
            ' On failure, SettingParams runs before the message is shown. On success,
            ' SettingForUpdateOK receives the success text.
            SettingParams(TimerSearch)
            MsgBox(g_strErrMessage & (Space(10)), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "DRADETO")
            Exit Sub
        End If

        SettingForUpdateOK((g_strUpdateSuccess & (Space(6))), MsgBoxStyle.OkOnly + MsgBoxStyle.Information, TimerSearch, True)
    End Sub

    ''' <summary>
    ''' The same flag drives the decimal field, the up/down buttons, the baud, parity, stop-bit,
    ''' protocol and timeout inputs, and the update button together.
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
