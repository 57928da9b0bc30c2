' Validates the Wi-Fi settings typed into the form and writes them to the connected device as a
' fixed series of Modbus register writes. Each write uses TCP or RTU framing according to _useTcp.
' Single-register writes (06H) carry the mode, encryption flag, channel, ID, ports, addressing
' mode, protocol and power. Multi-register writes (10H) carry the SSID, the password and three
' four-octet addresses, with each character or octet packed as one four-hex-digit word. Every
' write reports through the shared g_strErrMessage, and the first failure stops the rest; success
' or failure is then reported through SettingForUpdateOK or SettingParams. SetComponents switches
' a group of serial-communication controls on or off together.
Imports WindowsApplication1.modOperation
Imports WindowsApplication1.modOperationMDI
Imports WindowsApplication1.modModbusRTU
Imports WindowsApplication1.modModbusTCP

Partial Public Class ModuleSettingsForm6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs only when CommandButtonPreHandle and isInitMode both pass, and all input checks come
    ''' before any register is written, so a rejected value leaves the device untouched;
    ''' m_flgBypassScanIP is cleared even when the click is rejected.
    ''' </summary>
    Private Sub cmdUpdateWiFi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdateWiFi.Click
        m_flgBypassScanIP = False
        If Not modOperation.CommandButtonPreHandle(Me.TimerSearch) Then Exit Sub
        If Not isInitMode() Then Exit Sub
        Dim intI As Integer, intJ As Integer, intK As Integer, strTemp As String
        Dim strHex1 As String, strHex2 As String, strHex3 As String, strHex4 As String
        Dim strSent As String
        Dim intTemp As Integer, intA As Integer, intB As Integer, intC As Integer, intD As Integer
        Dim intDecimal As Integer
        ' Errors are not raised from here on, so the serial buffer discards are followed by a read
        ' of Err.Number to detect a port that can no longer be used.
        On Error Resume Next
        ' On a serial connection, a failed buffer discard marks the COM port as disconnected and
        ' ends the click before anything is sent.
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
        strSent = ""
        strTemp = ""
        ' The eight-character minimum applies only when encryption is checked; an empty password
        ' is accepted otherwise and sent as all-zero words.
        If Me.chkEncryption.Checked Then
            If Len(txtPassword.Text) < 8 Then
                txtPassword.Focus()
                Me.Cursor = Cursors.Default
                MsgBox("Enter 8 numerics or characters at least" & Space(6), vbExclamation + vbOKOnly, "DRADETO")
                Exit Sub
            End If
        End If
        ' The 1 to 255 ID range is enforced only in Remote mode, although register 511 is written
        ' from txtID in every mode.
        If Me.cboMode.Text = "Remote" Then
            If Val(txtID.Text) < 1 Or Val(txtID.Text) > 255 Then
                txtID.Focus()
                MsgBox(LoadLangString("9034") & " 1 ~ 255" & Space(6), vbExclamation + vbOKOnly, "DRADETO")
                Exit Sub
            End If
        End If
        If Len(txtSSID.Text) < 1 Then
            txtSSID.Focus()
            Me.Cursor = Cursors.Default
            MsgBox("Enter 1 numeric or character at least" & Space(6), vbExclamation + vbOKOnly, "DRADETO")
            Exit Sub
        End If
        ' Octet fields above 255 are clamped to 255; values below zero are not changed here.
        For intI = 1 To 4
            If Val(textIP(intI).Text) > 255 Then textIP(intI).Text = 255
            If Val(textMask(intI).Text) > 255 Then textMask(intI).Text = 255
            If Val(textGway(intI).Text) > 255 Then textGway(intI).Text = 255
        Next
        ' Both ports must be within 1 to 65535, checked before the write sequence starts.
        If Val(txtLPort.Text) < 1 Or Val(txtLPort.Text) > 65535 Then
            txtLPort.Focus()
            Me.Cursor = Cursors.Default
            MsgBox(LoadLangString("9034") & " 1 ~ 65535" & Space(6), vbExclamation + vbOKOnly, "DRADETO")
            Exit Sub
        End If
        If Val(txtRPort.Text) < 1 Or Val(txtRPort.Text) > 65535 Then
            txtRPort.Focus()
            Me.Cursor = Cursors.Default
            MsgBox(LoadLangString("9034") & " 1 ~ 65535" & Space(6), vbExclamation + vbOKOnly, "DRADETO")
            Exit Sub
        End If
        ' AP sends 0 and Remote sends 1; Slave, or any other text, leaves intDecimal at its
        ' initial 0.
        Select Case Me.cboMode.Text
            Case "AP"
                intDecimal = 0
            Case "Remote"
                intDecimal = 1
            Case "Slave"
        End Select
        ' The loop body runs exactly once, so that Exit Do can skip the remaining writes and fall
        ' through to the single error check after the loop.
        Do
            If _useTcp Then
                strSent = Modbus06H_TCP(g_iStation, 400, intDecimal, False)
            Else
                strSent = Modbus06H_RTU(g_iStation, 400, intDecimal, False)
            End If
            If g_strErrMessage <> "OK" Then
                Exit Do
            End If

            If Me.chkEncryption.Checked Then
                intDecimal = 1
            Else
                intDecimal = 0
            End If
            If _useTcp Then
                strSent = Modbus06H_TCP(g_iStation, 401, intDecimal, False)
            Else
                strSent = Modbus06H_RTU(g_iStation, 401, intDecimal, False)
            End If
            If g_strErrMessage <> "OK" Then
                Exit Do
            End If
            ' The SSID fills 32 registers starting at 402, one character code per word, padded
            ' with "0000"; for example, "AB" gives "0041" "0042" followed by thirty "0000" words,
            ' 128 hex digits in all. Characters after the 32nd are not sent.
            intK = Len(txtSSID.Text)
            strTemp = ""
            For intJ = 1 To 32
                If intJ <= intK Then
                    strHex1 = Mid(txtSSID.Text, intJ, 1)
                    intTemp = Asc(strHex1)
                    strHex1 = Microsoft.VisualBasic.Right("000" & Hex(intTemp), 4)
                    strTemp = strTemp & strHex1
                Else
                    strTemp = strTemp & "0000"
                End If
            Next
            If _useTcp Then
                strSent = Modbus10H_TCP(g_iStation, 402, 32, strTemp)
            Else
                strSent = Modbus10H_RTU(g_iStation, 402, 32, strTemp)
            End If
            If g_strErrMessage <> "OK" Then
                Exit Do
            End If
            ' The password is packed the same way into 64 words, which is 256 hex digits;
            ' characters after the 64th are dropped.
            intK = Len(txtPassword.Text)
            strTemp = ""
            For intJ = 1 To 64
                If intJ <= intK Then
                    strHex1 = Mid(txtPassword.Text, intJ, 1)
                    intTemp = Asc(strHex1)
                    strHex1 = Microsoft.VisualBasic.Right("000" & Hex(intTemp), 4)
                    strTemp = strTemp & strHex1
                Else
                    strTemp = strTemp & "0000"
                End If
            Next

            ' The 64 words are split into two 32-register writes, at 434 and at 466 (434 + 32), to
            ' keep each 10H request to 32 registers.
            strHex1 = Mid(strTemp, 1, 128)
            strHex2 = Mid(strTemp, 129, 128)

            If _useTcp Then
                strSent = Modbus10H_TCP(g_iStation, 434, 32, strHex1)
                If g_strErrMessage <> "OK" Then
                    Exit Do
                End If
                strSent = Modbus10H_TCP(g_iStation, 466, 32, strHex2)
                If g_strErrMessage <> "OK" Then
                    Exit Do
                End If
            Else
                strSent = Modbus10H_RTU(g_iStation, 434, 32, strHex1)
                If g_strErrMessage <> "OK" Then
                    Exit Do
                End If
                strSent = Modbus10H_RTU(g_iStation, 466, 32, strHex2)
                If g_strErrMessage <> "OK" Then
                    Exit Do
                End If
            End If

            ' Channel "Auto" is sent as 0; any other entry is sent as its numeric value to
            ' register 498.
            If Me.cboChannel.Text = "Auto" Then
                intDecimal = 0
            Else
                intDecimal = CInt(Me.cboChannel.Text)
            End If
            If _useTcp Then
                strSent = Modbus06H_TCP(g_iStation, 498, intDecimal, False)
            Else
                strSent = Modbus06H_RTU(g_iStation, 498, intDecimal, False)
            End If
            If g_strErrMessage <> "OK" Then
                Exit Do
            End If

            intA = Val(txtIP1.Text)
            strHex1 = Microsoft.VisualBasic.Right("000" & Hex(intA), 4)
            intB = Val(txtIP2.Text)
            strHex2 = Microsoft.VisualBasic.Right("000" & Hex(intB), 4)
            intC = Val(txtIP3.Text)
            strHex3 = Microsoft.VisualBasic.Right("000" & Hex(intC), 4)
            intD = Val(txtIP4.Text)
            strHex4 = Microsoft.VisualBasic.Right("000" & Hex(intD), 4)
            strTemp = strHex1 & strHex2 & strHex3 & strHex4
            ' In Remote mode the values sent are also kept in the form's address fields; in other
            ' modes those fields keep their previous values.
            If Me.cboMode.Text = "Remote" Then
                _ipAddress1 = intA
                _ipAddress2 = intB
                _ipAddress3 = intC
                _ipAddress4 = intD
            End If
            If _useTcp Then
                strSent = Modbus10H_TCP(g_iStation, 499, 4, strTemp)
            Else
                strSent = Modbus10H_RTU(g_iStation, 499, 4, strTemp)
            End If
            If g_strErrMessage <> "OK" Then
                Exit Do
            End If
            ' The subnet mask uses the same packing in registers 503 to 506, right after the IP
            ' block.
            intA = Val(txtMask1.Text)
            strHex1 = Microsoft.VisualBasic.Right("000" & Hex(intA), 4)
            intB = Val(txtMask2.Text)
            strHex2 = Microsoft.VisualBasic.Right("000" & Hex(intB), 4)
            intC = Val(txtMask3.Text)
            strHex3 = Microsoft.VisualBasic.Right("000" & Hex(intC), 4)
            intD = Val(txtMask4.Text)
            strHex4 = Microsoft.VisualBasic.Right("000" & Hex(intD), 4)
            strTemp = strHex1 & strHex2 & strHex3 & strHex4
            If Me.cboMode.Text = "Remote" Then
                m_iMask1 = intA
                m_iMask2 = intB
                m_iMask3 = intC
                m_iMask4 = intD
            End If
            If _useTcp Then
                strSent = Modbus10H_TCP(g_iStation, 503, 4, strTemp)
            Else
                strSent = Modbus10H_RTU(g_iStation, 503, 4, strTemp)
            End If
            If g_strErrMessage <> "OK" Then
                Exit Do
            End If
            ' The gateway follows in registers 507 to 510, so the three address blocks are
            ' contiguous up to the ID at 511.
            intA = Val(txtGway1.Text)
            strHex1 = Microsoft.VisualBasic.Right("000" & Hex(intA), 4)
            intB = Val(txtGway2.Text)
            strHex2 = Microsoft.VisualBasic.Right("000" & Hex(intB), 4)
            intC = Val(txtGway3.Text)
            strHex3 = Microsoft.VisualBasic.Right("000" & Hex(intC), 4)
            intD = Val(txtGway4.Text)
            strHex4 = Microsoft.VisualBasic.Right("000" & Hex(intD), 4)
            strTemp = strHex1 & strHex2 & strHex3 & strHex4
            If Me.cboMode.Text = "Remote" Then
                m_iGway1 = intA
                m_iGway2 = intB
                m_iGway3 = intC
                m_iGway4 = intD
            End If
            If _useTcp Then
                strSent = Modbus10H_TCP(g_iStation, 507, 4, strTemp)
            Else
                strSent = Modbus10H_RTU(g_iStation, 507, 4, strTemp)
            End If
            If g_strErrMessage <> "OK" Then
                Exit Do
            End If
            ' The ID is written in every mode, but it is stored in _deviceId only in Remote mode.
            intDecimal = Val(txtID.Text)
            If Me.cboMode.Text = "Remote" Then
                _deviceId = intDecimal
            End If
            If _useTcp Then
                strSent = Modbus06H_TCP(g_iStation, 511, intDecimal, False)
            Else
                strSent = Modbus06H_RTU(g_iStation, 511, intDecimal, False)
            End If
            If g_strErrMessage <> "OK" Then
                Exit Do
            End If
            ' The local port goes to register 512 and the remote port to 513; both were
            ' range-checked before the loop.
            intDecimal = CInt(txtLPort.Text)
            If Me.cboMode.Text = "Remote" Then
                m_iLPort = intDecimal
            End If
            If _useTcp Then
                strSent = Modbus06H_TCP(g_iStation, 512, intDecimal, False)
            Else
                strSent = Modbus06H_RTU(g_iStation, 512, intDecimal, False)
            End If
            If g_strErrMessage <> "OK" Then
                Exit Do
            End If
            intDecimal = CInt(txtRPort.Text)
            If Me.cboMode.Text = "Remote" Then
                m_iRPort = intDecimal
            End If
            If _useTcp Then
                strSent = Modbus06H_TCP(g_iStation, 513, intDecimal, False)
            Else
                strSent = Modbus06H_RTU(g_iStation, 513, intDecimal, False)
            End If
            If g_strErrMessage <> "OK" Then
                Exit Do
            End If


            ' DHCP is sent as 0 and static addressing as 1 to register 514; unlike the address
            ' fields, _useDhcp and m_flgUseIP are updated whatever the mode.
            If optDHCP.Checked Then
                intDecimal = 0
                _useDhcp = True
                m_flgUseIP = False
            Else
                intDecimal = 1
                _useDhcp = False
                m_flgUseIP = True
            End If
            If _useTcp Then
                strSent = Modbus06H_TCP(g_iStation, 514, intDecimal, False)
            Else
                strSent = Modbus06H_RTU(g_iStation, 514, intDecimal, False)
            End If
            If g_strErrMessage <> "OK" Then
                Exit Do
            End If

            ' The WiFi protocol choice is written to register 515 as 0 to 3, in the order listed.
            Select Case Me.cboProtocolWiFi.Text
                Case "Modbus TCP/IP"
                    intDecimal = 0
                Case "Modbus UDP/IP"
                    intDecimal = 1
                Case "Modbus RTU Over TCP/IP"
                    intDecimal = 2
                Case "Modbus RTU Over UDP/IP"
                    intDecimal = 3
            End Select
            If _useTcp Then
                strSent = Modbus06H_TCP(g_iStation, 515, intDecimal, False)
            Else
                strSent = Modbus06H_RTU(g_iStation, 515, intDecimal, False)
            End If
            If g_strErrMessage <> "OK" Then
                Exit Do
            End If
            ' Power "Auto" is sent as 0, otherwise the numeric entry, to register 516; this last
            ' write's result is checked by the test after the loop.
            If Me.cboPower.Text = "Auto" Then
                intDecimal = 0
            Else
                intDecimal = CInt(Me.cboPower.Text)
            End If
            If _useTcp Then
                strSent = Modbus06H_TCP(g_iStation, 516, intDecimal, False)
            Else
                strSent = Modbus06H_RTU(g_iStation, 516, intDecimal, False)
            End If
        Loop While False

        ' A failure at any step leaves every later register unwritten; SettingParams runs with the
        ' search timer before the stored error text is shown.
        If g_strErrMessage <> "OK" Then
            SettingParams(Me.TimerSearch)
            MsgBox(g_strErrMessage & Space(10), vbInformation + vbOKOnly, "DRADETO")
            Exit Sub
        End If
        ' Reached only when every write from 400 to 516 returned "OK".
        SettingForUpdateOK(g_strUpdateSuccess & Space(6), vbInformation + vbOKOnly, Me.TimerSearch, True)
    End Sub

    ''' <summary>
    ''' Enables or disables, as one group, the decimal field and its up/down buttons, the serial
    ''' framing and protocol choices, the timeout field and the button that updates those
    ''' communication parameters.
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
