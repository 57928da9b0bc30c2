' This form part lays out a scrollable settings view and runs the buttons that read and write a
' module's settings over Modbus. The communication update writes registers 299 to 304 at address 0
' one at a time with function 06. Each register's echo must match before the next one is written.
' The input-type buttons read registers 64 to 71 with function 03 and write them with function 10,
' and the Wi-Fi button re-reads Wi-Fi settings. Every handler first passes CommandButtonPreHandle
' with TimerSearch and clears the serial buffers when not on Ethernet. After each call it checks
' g_strErrMessage, and an exact "COM<port> <disconnected text>" value means the port is lost.
Partial Public Class ModuleSettingsForm7
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Resizes are ignored until m_flgLoaded is set. After that, the picture box fills the form
    ''' less 8 pixels and the scroll bar is pinned 3 pixels inside its right edge.
    ''' </summary>
    Private Sub frm1219_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        If m_flgLoaded = False Then
            Exit Sub
        End If
        picModule.Height = Me.Height - 8
        picModule.Width = Me.Width - 8
        VScrollBar1.Left = picModule.Width - VScrollBar1.Width - 3
        VScrollBar1.Top = 0
        VScrollBar1.Height = picModule.Height - 3
    End Sub


    ''' <summary>
    ''' Each group's top is its stored base position minus the scroll value, so all five move
    ''' together and keep their spacing; with iTop1 = 120 and Value = 40, grpARModules sits at 80.
    ''' </summary>
    Private Sub VScrollBar1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles VScrollBar1.ValueChanged
        grpARModules.Top = iTop1 - VScrollBar1.Value
        SSTabModule.Top = iTop2 - VScrollBar1.Value
        grpDI.Top = iTop3 - VScrollBar1.Value
        grpBurnoutSignal.Top = iTop4 - VScrollBar1.Value
        SSTabAnalog.Top = iTop5 - VScrollBar1.Value
    End Sub

    ''' <summary>
    ''' Registers are written in a fixed order: 299 (address), 300 (protocol), 301 (baud), 302
    ''' (parity), 303 (stop bits), 304 (timeout). The first failed echo stops the sequence, and the
    ''' registers after it keep their old values.
    ''' </summary>
    Private Sub cmdUpdateModuleCommParameter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdateModuleCommParameter.Click
        Dim strOrg As String
        Dim strRet As String
        Dim strVal As String

        If modOperation.CommandButtonPreHandle(TimerSearch) = False Then
            Exit Sub
        End If

        If isInitMode() = False Then
            Exit Sub
        End If

        ' With Resume Next, a failing DiscardInBuffer on a closed port is caught by the Err.Number
        ' check that follows instead of being thrown.
        On Error Resume Next
        ' Re-entry guard: once the flag is set, every later exit must clear it, either directly or
        ' through ErrHandle or DisconnectedHandle, or the button stops responding.
        If m_flgExitUpdate = True Then
            Exit Sub
        End If
        m_flgExitUpdate = True

        If g_isEthernetConnected = False Then
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()

            If (Err.Number > 0) Then
                g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
                modOperation.ComIsDisconnected()
                m_flgExitUpdate = False
                Exit Sub
            End If
        End If

        strVal = ""

        Me.Cursor = Cursors.WaitCursor

        ''*Hex string format
        strVal = txtDec.Text

        ' Err is cleared so that only this conversion's failure is seen; Hex raises on non-numeric
        ' text. For "18", Hex gives "12", padding gives "00012", and Right keeps "0012".
        Err.Clear()
        strOrg = Strings.Right("000" & Hex(strVal), 4)
        If Err.Number <> 0 Then
            Me.Cursor = Cursors.Default
            m_flgExitUpdate = False
            MsgBox(Err.Description & Space(6), vbExclamation, "Contoso")
            modOperation.SettingParams(TimerSearch)
            Exit Sub
        End If

        If _useTcp Then
            strRet = modModbusTCP.Modbus06H_TCP(0, 299, strVal, False)
        Else
            strRet = modModbusRTU.Modbus06H_RTU(0, 299, strVal, False)
        End If
        ' Each write is followed by a 10 ms pause before its result is checked.
        Threading.Thread.Sleep(10)
        If (g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected) Then
            DisconnectedHandle()
            Exit Sub
        End If

        ' The reply is compared with the four-digit hex form, and txtHex shows "*" plus its last
        ' two digits, so "0012" becomes "*12".
        If strRet <> strOrg Then
            ErrHandle()
            Exit Sub
        Else
            txtHex.Text = "*" & Strings.Right(strRet, 2)
        End If


        'Module Protocol
        If cboProtocol.Text = "Modbus-RTU" Then
            ' Any protocol text other than the two named ones is written as code 2.
            strVal = "0000"
        ElseIf cboProtocol.Text = "Modbus-ASCII" Then
            strVal = "0001"
        Else
            strVal = "0002"
        End If

        If _useTcp Then
            strRet = modModbusTCP.Modbus06H_TCP(0, 300, strVal, False)
        Else
            strRet = modModbusRTU.Modbus06H_RTU(0, 300, strVal, False)
        End If
        Threading.Thread.Sleep(10)
        If (g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected) Then
            DisconnectedHandle()
            Exit Sub
        End If
        ' Here the reply must equal the sent code string exactly.
        If strRet <> strVal Then
            ErrHandle()
            Exit Sub
        End If

        ''Begin update module parameters
        'Module baud rate
        If cboBaudRate.Text = "1200" Then
            ' If no entry matches the baud text, strVal still holds the protocol code from the
            ' step before, and that code is written to 301.
            strVal = "0000"
        ElseIf cboBaudRate.Text = "2400" Then
            strVal = "0001"
        ElseIf cboBaudRate.Text = "4800" Then
            strVal = "0002"
        ElseIf cboBaudRate.Text = "9600" Then
            strVal = "0003"
        ElseIf cboBaudRate.Text = "14400" Then
            strVal = "0004"
        ElseIf cboBaudRate.Text = "19200" Then
            strVal = "0005"
        ElseIf cboBaudRate.Text = "28800" Then
            strVal = "0006"
        ElseIf cboBaudRate.Text = "38400" Then
            strVal = "0007"
        ElseIf cboBaudRate.Text = "57600" Then
            strVal = "0008"
        ElseIf cboBaudRate.Text = "115200" Then
            strVal = "0009"
        ElseIf cboBaudRate.Text = "230400" Then
            strVal = "0010"
        ElseIf cboBaudRate.Text = "460800" Then
            strVal = "0011"
        ElseIf cboBaudRate.Text = "921600" Then
            strVal = "0012"
        ElseIf cboBaudRate.Text = "1843200" Then
            strVal = "0013"
        ElseIf cboBaudRate.Text = "3686400" Then
            strVal = "0014"
        ElseIf cboBaudRate.Text = "4500000" Then
            strVal = "0015"
        End If

        If _useTcp Then
            strRet = modModbusTCP.Modbus06H_TCP(0, 301, strVal, False)
        Else
            strRet = modModbusRTU.Modbus06H_RTU(0, 301, strVal, False)
        End If
        Threading.Thread.Sleep(10)
        If (g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected) Then
            DisconnectedHandle()
            Exit Sub
        End If
        ' The reply is parsed as hex and the sent code as decimal, so "0010" expects a reply of
        ' "000A" (both 10). An empty reply is rejected first.
        If strRet = "" Or Val("&H" & strRet) <> Val(strVal) Then
            ErrHandle()
            Exit Sub
        End If


        'Module parity
        If cboParity.Text = "None" Then
            ' If no parity entry matches, the baud code from the step before is written.
            strVal = "0000"
        ElseIf cboParity.Text = "Odd" Then
            strVal = "0001"
        ElseIf cboParity.Text = "Even" Then
            strVal = "0002"
        End If

        If _useTcp Then
            strRet = modModbusTCP.Modbus06H_TCP(0, 302, strVal, False)
        Else
            strRet = modModbusRTU.Modbus06H_RTU(0, 302, strVal, False)
        End If
        Threading.Thread.Sleep(10)
        If (g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected) Then
            DisconnectedHandle()
            Exit Sub
        End If
        If strRet <> strVal Then
            ErrHandle()
            Exit Sub
        End If


        'Module stop bits
        If cboStopBits.Text = "1" Then
            ' If no stop-bit entry matches, the parity code is written.
            strVal = "0000"
        ElseIf cboStopBits.Text = "2" Then
            strVal = "0001"
        End If

        If _useTcp Then
            strRet = modModbusTCP.Modbus06H_TCP(0, 303, strVal, False)
        Else
            strRet = modModbusRTU.Modbus06H_RTU(0, 303, strVal, False)
        End If
        Threading.Thread.Sleep(10)
        If (g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected) Then
            DisconnectedHandle()
            Exit Sub
        End If
        If strRet <> strVal Then
            ErrHandle()
            Exit Sub
        End If


        'Module parameter : timeout
        strVal = txtTimeout.Text

        If _useTcp Then
            strRet = modModbusTCP.Modbus06H_TCP(0, 304, strVal, False)
        Else
            strRet = modModbusRTU.Modbus06H_RTU(0, 304, strVal, False)
        End If
        Threading.Thread.Sleep(10)
        If (g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected) Then
            DisconnectedHandle()
            Exit Sub
        End If
        ' The timeout text is compared as a number against the hex-parsed reply; "100" expects the
        ' reply "0064".
        If Val("&H" & strRet) <> strVal Then
            ErrHandle()
            Exit Sub
        End If

        Me.Cursor = Cursors.Default

        m_flgExitUpdate = False

        m_flgByPass = True

        ' Ticks are 100 ns units, so dividing by 10000 stores the success time in milliseconds.
        m_dwTimeOutTick = Int(Now.Ticks / 10000)

        modOperation.SettingForUpdateOK(modOperation.g_strUpdateSuccess, vbOKOnly + vbInformation, TimerSearch, True)
    End Sub
    ''' <summary>
    ''' Every echo mismatch is reported as a timeout. The DI/DO display is cleared, the timeout
    ''' message is shown through SettingForTimeout, and the cursor and re-entry flag are reset.
    ''' </summary>
    Private Sub ErrHandle()
        g_strErrMessage = g_strTimeout
        ClearDIDOForTimeout("Disconnected")
        modOperation.SettingForTimeout(g_strErrMessage, vbExclamation + vbOKOnly, TimerSearch, True)
        Me.Cursor = Cursors.Default
        m_flgExitUpdate = False

    End Sub
    ''' <summary>
    ''' On disconnection the selected module node is removed before the message is shown, so the
    ''' tree no longer lists the module.
    ''' </summary>
    Private Sub DisconnectedHandle()
        modOperation.RemoveModuleNodes(modOperationMDI.g_SelectedNode)
        Me.Cursor = Cursors.Default
        MsgBox(g_strErrMessage & Space(6), vbExclamation, "Contoso")
        Me.Cursor = Cursors.Default
        m_flgExitUpdate = False
    End Sub

    ''' <summary>
    ''' Reads one register, 212, trying TCP, then RTU, then ASCII in that order. The first two reply
    ''' characters and the next two become "aa.bb" in the module's sVer entry. txtPass always shows
    ''' the stored sVer, so a failed read leaves the earlier value on screen.
    ''' </summary>
    Private Sub ReadVersion(ByRef txtPass As System.Windows.Forms.TextBox)
        Dim strRet As String
        Dim strVer1 As String
        Dim strVer2 As String
        strVer1 = ""
        strVer2 = ""

        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadVersion"

        If _useTcp = True Then
            strRet = modModbusTCP.Modbus03H_TCP(g_iStation, 212, 1, False)
        ElseIf g_sProtocol = "RTU" Then
            strRet = modModbusRTU.Modbus03H_RTU(g_iStation, 212, 1, False)
        Else
            strRet = modModbusASCII.Modbus03H_ASCII(g_iStation, 212, 1, False)
        End If
        If (g_strErrMessage = "OK" AndAlso strRet <> "") Then
            strVer1 = Mid(strRet, 1, 2)
            strVer2 = Mid(strRet, 3, 2)
            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer = strVer1 & "." & strVer2
        ElseIf (g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected) Then
            modOperation.ComIsDisconnected()
        End If

        txtPass.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer

    End Sub

    ''' <summary>
    ''' Unlike the update buttons, this one does not check isInitMode before reading.
    ''' </summary>
    Private Sub cmdRestoreCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestoreCode.Click
        Dim bIsOK As Boolean

        If modOperation.CommandButtonPreHandle(TimerSearch) = False Then
            Exit Sub
        End If

        On Error Resume Next
        If g_isEthernetConnected = False Then
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()

            If (Err.Number > 0) Then
                g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
                modOperation.ComIsDisconnected()
                Exit Sub
            End If
        End If


        ' The read shows its own failure message, so only success produces a message here.
        bIsOK = ReadAIType(True)

        modOperation.SettingParams(TimerSearch)

        If bIsOK = True Then
            MsgBox(LoadLangString("0512") & Space(10), vbInformation, "Contoso")
        End If
    End Sub

    ''' <summary>
    ''' Builds one four-hex-digit code per input channel from the start of its combo text and writes
    ''' them all in a single function 10 request. For example, "4~20 mA" then "K..." gives
    ''' "00000003...".
    ''' </summary>
    Private Sub cmdUpdateCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdateCode.Click
        Dim strRet As String
        Dim strCT() As String
        Dim strVal As String
        Dim strOld As String
        Dim strSeq As String
        Dim iLoop As Integer
        Dim iDelay As Integer
        Dim i As Integer

        If modOperation.CommandButtonPreHandle(TimerSearch) = False Then
            Exit Sub
        End If

        If isInitMode() = False Then
            Exit Sub
        End If

        strOld = ""
        strVal = ""
        ReDim strCT(10)

        strSeq = ""
        ' The baud-dependent delay is raised to at least 10 steps; it is used only after a
        ' successful write.
        iDelay = Delay(g_iBaudRate)
        If iDelay < 10 Then iDelay = 10

        On Error Resume Next
        If g_isEthernetConnected = False Then
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()

            If (Err.Number > 0) Then
                g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
                modOperation.ComIsDisconnected()
                Exit Sub
            End If
        End If

        'Begin update input code for measure temperature
        For iLoop = 0 To UBound(cboInputCode)
            ' A text matching none of the prefixes adds nothing, which shifts every later
            ' channel's code left by one register.
            If cboInputCode(iLoop).Text = "4~20 mA" Then
                strSeq = strSeq & "0000"
            ElseIf cboInputCode(iLoop).Text = "0~20 mA" Then
                strSeq = strSeq & "0001"
            ElseIf (Mid(cboInputCode(iLoop).Text, 1, 1)) = "J" Then
                strSeq = strSeq & "0002"
            ElseIf (Mid(cboInputCode(iLoop).Text, 1, 1)) = "K" Then
                strSeq = strSeq & "0003"
            ElseIf (Mid(cboInputCode(iLoop).Text, 1, 3)) = "T (" Then
                strSeq = strSeq & "0004"
            ElseIf (Mid(cboInputCode(iLoop).Text, 1, 1)) = "E" Then
                strSeq = strSeq & "0005"
            ElseIf (Mid(cboInputCode(iLoop).Text, 1, 1)) = "R" Then
                strSeq = strSeq & "0006"
            ElseIf (Mid(cboInputCode(iLoop).Text, 1, 1)) = "S" Then
                strSeq = strSeq & "0007"
            ElseIf (Mid(cboInputCode(iLoop).Text, 1, 1)) = "B" Then
                strSeq = strSeq & "0008"
            ElseIf (Mid(cboInputCode(iLoop).Text, 1, 5)) = "10K-2" Then
                strSeq = strSeq & "0009"
            ElseIf (Mid(cboInputCode(iLoop).Text, 1, 5)) = "10K-3" Then
                strSeq = strSeq & "000A"
            ElseIf (Mid(cboInputCode(iLoop).Text, 1, 4)) = "6.8K" Then
                strSeq = strSeq & "000B"
            ElseIf (Mid(cboInputCode(iLoop).Text, 1, 4)) = "4.7K" Then
                strSeq = strSeq & "000C"
            ElseIf (Mid(cboInputCode(iLoop).Text, 1, 4)) = "3.3K" Then
                strSeq = strSeq & "000D"
            ElseIf (Mid(cboInputCode(iLoop).Text, 1, 2)) = "3K" Then
                strSeq = strSeq & "000E"
            ElseIf (Mid(cboInputCode(iLoop).Text, 1, 4)) = "2.7K" Then
                strSeq = strSeq & "000F"
            ElseIf (Mid(cboInputCode(iLoop).Text, 1, 6)) = "2.252K" Then
                strSeq = strSeq & "0010"
            ElseIf (Mid(cboInputCode(iLoop).Text, 1, 4)) = "2.1K" Then
                strSeq = strSeq & "0011"
            ElseIf (Mid(cboInputCode(iLoop).Text, 1, 2)) = "2K" Then
                strSeq = strSeq & "0012"
            ElseIf (Mid(cboInputCode(iLoop).Text, 1, 4)) = "1.5K" Then
                strSeq = strSeq & "0013"
            ElseIf (Mid(cboInputCode(iLoop).Text, 1, 2)) = "1K" Then
                strSeq = strSeq & "0014"
            End If

            ' The channel's grid unit is updated whether or not its text matched a code.
            ChangeGridAIUnit(iLoop)
        Next


        If _useTcp Then
            ' The register count is fixed at 8 from register 64, whatever the length of
            ' cboInputCode.
            strRet = modModbusTCP.Modbus10H_TCP(g_iStation, 64, 8, strSeq)
        ElseIf (g_sProtocol = "RTU") Then
            strRet = modModbusRTU.Modbus10H_RTU(g_iStation, 64, 8, strSeq)
        Else
            strRet = modModbusASCII.Modbus10H_ASCII(g_iStation, 64, 8, strSeq)
        End If
        ' The reply has three outcomes: a lost port removes the module node; "OK" with data falls
        ' through; anything else is handled as a timeout.
        If (g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected) Then
            modOperation.RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        ElseIf (g_strErrMessage = "OK" AndAlso strRet <> "") Then
        Else
            ClearDIDOForTimeout("Disconnected")
            modOperation.SettingForTimeout(g_strErrMessage, vbExclamation + vbOKOnly, TimerSearch, True)
            Exit Sub
        End If

        ' Each delay step collects garbage, waits for finalizers and sleeps 1 ms before success is
        ' reported.
        For i = 1 To iDelay
            GC.Collect()
            GC.WaitForPendingFinalizers()
            Threading.Thread.Sleep(1)
        Next i
        modOperation.SettingForUpdateOK(g_strUpdateSuccess & Space(6), vbOKOnly + vbInformation, TimerSearch, True)
    End Sub

    ''' <summary>
    ''' When g_sGartatiaKey equals the literal shown, nothing is read and the function returns its
    ''' default False. Any error message already set also returns False, with no message. Otherwise
    ''' the eight type registers from 64 are read and each channel's combo is set from its four hex
    ''' characters.
    ''' </summary>
    Private Function ReadAIType(ByVal flgAlarm As Boolean) As Boolean
        Dim strRet As String
        Dim strTemp As String
        Dim iStartRegister As Integer
        Dim iRegisterOffset As Integer
        Dim iLoop As Integer

        If g_sGartatiaKey = "GartatiaKey" Then

        ElseIf g_strErrMessage <> "OK" Then
            Return False
        Else

            strRet = ""

            iStartRegister = 64
            iRegisterOffset = 8

            g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadAI"

            If _useTcp Then
                strRet = modModbusTCP.Modbus03H_TCP(g_iStation, iStartRegister, iRegisterOffset, False)
            ElseIf (g_sProtocol = "RTU") Then
                strRet = modModbusRTU.Modbus03H_RTU(g_iStation, iStartRegister, iRegisterOffset, False)
            ElseIf (g_sProtocol = "ASCII") Then
                ' If the protocol is neither TCP, RTU nor ASCII, strRet stays empty and the error
                ' branch below handles it.
                strRet = modModbusASCII.Modbus03H_ASCII(g_iStation, iStartRegister, iRegisterOffset, False)
            End If

            If (g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected) Then
                modOperation.RemoveModuleNodes(g_SelectedNode)
                Return False
            ElseIf (g_strErrMessage = "OK" AndAlso strRet <> "") Then
            Else
                ClearDIDOForTimeout(g_strErrMessage)
                ' flgAlarm decides whether the failure is shown to the user; the DI/DO display is
                ' cleared either way.
                If flgAlarm = True Then
                    MsgBox(g_strErrMessage & Space(6), vbExclamation, "Contoso")
                End If
                Return False
            End If

            For iLoop = 0 To UBound(cboInputCode)
                strTemp = Mid(strRet, iLoop * 4 + 1, 4)
                ' Each register's value is used directly as the combo index, so "0003" selects the
                ' fourth entry; the text is then copied from that item.
                cboInputCode(iLoop).SelectedIndex = Val("&H" & strTemp)
                cboInputCode(iLoop).Text = cboInputCode(iLoop).Items.Item(cboInputCode(iLoop).SelectedIndex)
            Next
            Return True
        End If

    End Function

    Private Sub cmdRestoreWiFi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestoreWiFi.Click
        Dim bIsOK As Boolean

        ' The scan bypass is cleared before the pre-check, so it is cleared even when the
        ' pre-check stops the click.
        m_flgBypassScanIP = False
        If modOperation.CommandButtonPreHandle(TimerSearch) = False Then
            Exit Sub
        End If

        On Error Resume Next
        If g_isEthernetConnected = False Then
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()

            If (Err.Number > 0) Then
                g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
                modOperation.ComIsDisconnected()
                Exit Sub
            End If
        End If

        ' Err is cleared so that any error raised during ReadWiFi, which Resume Next swallows, is
        ' reported after SettingParams runs.
        Err.Clear()
        bIsOK = ReadWiFi(True)

        modOperation.SettingParams(TimerSearch)
        If Err.Number <> 0 Then MsgBox(Err.Description & Space(6), vbExclamation, "Contoso")

        If bIsOK = True Then
            MsgBox(LoadLangString("0512") & Space(10), vbInformation, "Contoso")
        End If

    End Sub

End Class
