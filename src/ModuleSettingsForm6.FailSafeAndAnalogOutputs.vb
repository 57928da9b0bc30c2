' Writes and reads back the communication fail-safe settings of a Modbus I/O module and opens the
' dialog that forces its analog outputs. cmdUpdateCFS_Click first validates the text boxes and
' then packs the fail-safe button Tags into a coil mask. It writes the coils at 0x30 and then the
' holding registers 0x30, 0x31 and 0xB0 in that order, checking each echoed reply before moving
' on, and finally passes control to cmdUpdatePODO_Click. ReadCFS runs the reverse path, reading
' the same addresses to load the button images, the Tags and the text boxes. Every step shares the
' global error text g_strErrMessage, the _useTcp switch that picks TCP over the serial protocols,
' and _digitalOutputCount, which sizes the coil transfers.
Partial Public Class ModuleSettingsForm6
    Inherits System.Windows.Forms.Form

#Region "Fields"

#End Region

#Region "Event handlers"
    Private Sub cmdUpdateCFS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdateCFS.Click
        ' Each validation exit below resets the cursor and re-enables TimerSearch before leaving,
        ' so nothing is sent until every field passes.
        If modOperation.CommandButtonPreHandle(TimerSearch) = False Then Exit Sub
        If Not isInitMode() Then Exit Sub
        If Trim(txtTimeoutCFS.Text) = "" Then
            txtTimeoutCFS.Focus()
            MsgBox(modOperation.LoadLangString("9032") & Space(6), MsgBoxStyle.Exclamation, "IO Utility")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If
        If Not IsNumeric(txtTimeoutCFS.Text) Then
            txtTimeoutCFS.Focus()
            MsgBox(modOperation.LoadLangString("9033") & Space(6), MsgBoxStyle.Exclamation, "IO Utility")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If
        ' The timeout must fit one 16-bit register, 0 to 65535; Val also accepts exponent text, so
        ' "1e3" passes as 1000.
        If Val(txtTimeoutCFS.Text) < 0 OrElse Val(txtTimeoutCFS.Text) > 65535 Then
            txtTimeoutCFS.Focus()
            MsgBox(modOperation.LoadLangString("9034") & " 0 ~ 65535" & Space(6), MsgBoxStyle.Exclamation, "IO Utility")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        ' These fields are only range-checked; Val reads just the leading number, so "12ab" counts
        ' as 12 and plain text counts as 0.
        If Val(txtAQ0CFS.Text) < 0 OrElse Val(txtAQ0CFS.Text) > 4000 Then
            txtAQ0CFS.Focus()
            MsgBox(modOperation.LoadLangString("9034") & " 0 ~ 4000" & Space(6), MsgBoxStyle.Exclamation, "IO Utility")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If
        If Val(txtAQ1CFS.Text) < 0 OrElse Val(txtAQ1CFS.Text) > 4000 Then
            txtAQ1CFS.Focus()
            MsgBox(modOperation.LoadLangString("9034") & " 0 ~ 4000" & Space(6), MsgBoxStyle.Exclamation, "IO Utility")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        ' The power-on analog values are checked here although this method does not send them, so
        ' an invalid value blocks the whole update before anything is written.
        If Val(txtAQ0POAO.Text) < 0 OrElse Val(txtAQ0POAO.Text) > 4000 Then
            txtAQ0POAO.Focus()
            MsgBox(modOperation.LoadLangString("9034") & " 0 ~ 4000" & Space(6), MsgBoxStyle.Exclamation, "IO Utility")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If
        If Val(txtAQ1POAO.Text) < 0 OrElse Val(txtAQ1POAO.Text) > 4000 Then
            txtAQ1POAO.Focus()
            MsgBox(modOperation.LoadLangString("9034") & " 0 ~ 4000" & Space(6), MsgBoxStyle.Exclamation, "IO Utility")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        'All value is valid
        Dim strCmd As String = ""
        Dim strBin As String = ""
        Dim Temp(2) As String

        Dim iLoop As Integer
        Dim iCMDCnt As Integer

        Dim strReceive As String
        Dim strResult As String
        Dim iSetValue As Integer
        Dim strSetValue As String

        ' From here on, errors do not throw; Err.Number is tested after the buffer discard to
        ' detect a lost serial port.
        On Error Resume Next
        'Clear serial port buffers
        If Not g_isEthernetConnected Then
            modOperationMDI.SerialPort1.DiscardInBuffer()
            modOperationMDI.SerialPort1.DiscardOutBuffer()
            If Err.Number > 0 Then
                g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
                modOperation.ComIsDisconnected()
                Exit Sub
            End If
        End If
        '(1) DO0~DO15
        'BIT0 DO0
        'BIT1 DO1
        '....
        'BIT7 DO7
        iCMDCnt = 0
        ' Each output whose Tag is "0" or "1" is prepended, so DO0 ends up as the rightmost,
        ' lowest bit; with DO0 on and DO1 off the mask is "01". A button with any other Tag adds
        ' no digit.
        For iLoop = 0 To _digitalOutputCount - 1
            If cmdCommFailSafe(iLoop).Tag = "0" Then
                strBin = "0" & strBin
            ElseIf cmdCommFailSafe(iLoop).Tag = "1" Then
                strBin = "1" & strBin
            End If
        Next iLoop
        iCMDCnt = iCMDCnt + 1
        ' The mask is padded with "00" before BinToHex, so "01" becomes "0001", binary 1.
        Temp(iCMDCnt) = modOperation.BinToHex("00" & strBin)
        ' iCMDCnt is 1 at this point, so Temp(2) becomes "0" and the command is "0" followed by
        ' the hex of the mask; Temp(0) is not used.
        If (iCMDCnt Mod 2) = 1 Then
            Temp(iCMDCnt + 1) = "0"
        End If
        strCmd = Temp(2) & Temp(1)
        If _useTcp Then
            ' Function 0Fh writes _digitalOutputCount coils starting at 0x30, addressed to station
            ' 0.
            strReceive = modModbusTCP.Modbus0FH_TCP(0, &H30, _digitalOutputCount, strCmd)
        Else
            strReceive = modModbusRTU.Modbus0FH_RTU(0, &H30, _digitalOutputCount, strCmd)
        End If

        System.Threading.Thread.Sleep(50)
        ' The expected reply is the start address and the coil count as four hex digits each; for
        ' 2 coils this is "00300002". Any other reply goes to ErrHandle.
        strResult = Strings.Right("000" & Hex(&H30), 4) & Strings.Right("000" & Hex(_digitalOutputCount), 4)
        ' A disconnect recorded in g_strErrMessage removes the module's tree node instead of
        ' reporting a mismatch.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            modOperation.RemoveModuleNodes(modOperationMDI.g_SelectedNode)
            Exit Sub
        ElseIf strReceive <> strResult Then
            ErrHandle()
            Exit Sub
        End If

        ' Passing the text through Val normalises it, for example " 0250" becomes "250", before it
        ' is converted for sending.
        txtAQ0CFS.Text = Val(txtAQ0CFS.Text)
        txtAQ1CFS.Text = Val(txtAQ1CFS.Text)

        If Val(txtAQ0CFS.Text) > 4000 Then
            txtAQ0CFS.Text = "4000"
        End If
        If Val(txtAQ1CFS.Text) > 4000 Then
            txtAQ1CFS.Text = "4000"
        End If
        '(2) Analog Channel 0
        iSetValue = txtAQ0CFS.Text
        ' The text goes through implicit integer conversion, so it must be numeric by this point.
        strSetValue = iSetValue
        ' The expected echo is the written value as four hex digits; 4000 gives "0FA0".
        strResult = Strings.Right("000" & Hex(strSetValue), 4)
        If _useTcp Then
            ' Function 06h writes the single holding register 0x30 with the channel 0 fail-safe
            ' value.
            strReceive = modModbusTCP.Modbus06H_TCP(0, &H30, strSetValue, False)
        Else
            strReceive = modModbusRTU.Modbus06H_RTU(0, &H30, strSetValue, False)
        End If
        System.Threading.Thread.Sleep(50)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            modOperation.RemoveModuleNodes(modOperationMDI.g_SelectedNode)
            Exit Sub
        ElseIf strReceive <> strResult Then
            ErrHandle()
            Exit Sub
        End If

        '(3) Analog Channel 1
        iSetValue = txtAQ1CFS.Text
        strSetValue = iSetValue
        strResult = Strings.Right("000" & Hex(strSetValue), 4)
        If _useTcp Then
            ' Channel 1 uses register 0x31 with the same echo check as channel 0.
            strReceive = modModbusTCP.Modbus06H_TCP(0, &H31, strSetValue, False)
        Else
            strReceive = modModbusRTU.Modbus06H_RTU(0, &H31, strSetValue, False)
        End If
        System.Threading.Thread.Sleep(50)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            modOperation.RemoveModuleNodes(modOperationMDI.g_SelectedNode)
            Exit Sub
        ElseIf strReceive <> strResult Then
            ErrHandle()
            Exit Sub
        End If

        '(4) Fail Safe Time-out
        iSetValue = txtTimeoutCFS.Text
        strSetValue = iSetValue
        ' For the largest allowed timeout, 65535, the expected echo is "FFFF".
        strResult = Strings.Right("000" & Hex(strSetValue), 4)
        If _useTcp Then
            strReceive = modModbusTCP.Modbus06H_TCP(0, &HB0, strSetValue, False)
        Else
            strReceive = modModbusRTU.Modbus06H_RTU(0, &HB0, strSetValue, False)
        End If
        System.Threading.Thread.Sleep(50)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            modOperation.RemoveModuleNodes(modOperationMDI.g_SelectedNode)
            Exit Sub
        ElseIf strReceive <> strResult Then
            ErrHandle()
            Exit Sub
        End If
        ' The echoed hex is shown back in decimal; "01F4" displays as 500.
        txtTimeoutCFS.Text = CInt("&H" & strReceive)
        ' The power-on DO update runs only after the coil write and all three register writes have
        ' succeeded, reusing the same sender and arguments.
        cmdUpdatePODO_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Opens the force analog output dialog for channel 0 with the value in txtAQ0, a range of 0 to
    ''' 4000 and address 16. If the last communication did not end in "OK", it shows a message
    ''' instead.
    ''' </summary>
    Private Sub cmdAQ0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnalogOutput0Button.Click
        Me.Cursor = Cursors.WaitCursor
        If g_strErrMessage <> "OK" Then
            System.Threading.Thread.Sleep(100)
            MsgBox(modOperation.LoadLangString("9035") & Space(6), MsgBoxStyle.Exclamation, "IO Utility")
            Me.Cursor = Cursors.Default
        Else
            frmForceAOMDI.f_strForm = "1212"
            frmForceAOMDI.f_sTag = "AQ0"
            frmForceAOMDI.f_iIndex = 0
            frmForceAOMDI.f_iValue = Val(txtAQ0.Text)
            frmForceAOMDI.f_iMinValue = 0
            frmForceAOMDI.f_iMaxValue = 4000
            frmForceAOMDI.f_iAddr = 16
            frmForceAOMDI.f_iStation = modOperationMDI.g_iStation
            frmForceAOMDI.f_sProtocol = modOperationMDI.g_sProtocol

            frmForceAOMDI.f_flgTCP = _useTcp
            frmForceAOMDI.ShowDialog()
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Does the same as the channel 0 handler, but with tag AQ1, index 1 and address 17.
    ''' </summary>
    Private Sub cmdAQ1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnalogOutput1Button.Click
        Me.Cursor = Cursors.WaitCursor
        If g_strErrMessage <> "OK" Then
            System.Threading.Thread.Sleep(100)
            MsgBox(modOperation.LoadLangString("9035") & Space(6), MsgBoxStyle.Exclamation, "IO Utility")
            Me.Cursor = Cursors.Default
        Else
            frmForceAOMDI.f_strForm = "1212"
            frmForceAOMDI.f_sTag = "AQ1"
            frmForceAOMDI.f_iIndex = 1
            frmForceAOMDI.f_iValue = Val(txtAQ1.Text)
            frmForceAOMDI.f_iMinValue = 0
            frmForceAOMDI.f_iMaxValue = 4000
            frmForceAOMDI.f_iAddr = 17
            frmForceAOMDI.f_iStation = modOperationMDI.g_iStation
            frmForceAOMDI.f_sProtocol = modOperationMDI.g_sProtocol
            frmForceAOMDI.f_flgTCP = _useTcp

            frmForceAOMDI.ShowDialog()
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Reads register 0xD4 into the version held in the shared module table, then always shows the
    ''' table's version, so a failed read leaves the box with the previously stored value.
    ''' </summary>
    Private Sub ReadVersion(ByRef txtPass As System.Windows.Forms.TextBox)
        Dim strReceive As String
        Dim strMID As String = ""
        Dim strSub As String = ""

        modOperation.g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadVersion"
        If _useTcp Then
            strReceive = modModbusTCP.Modbus03H_TCP(modOperationMDI.g_iStation, &HD4, 1, False)
        Else
            ' Any protocol other than "RTU" uses ASCII here, whereas ReadCFS sends nothing for an
            ' unknown protocol.
            If g_sProtocol = "RTU" Then
                strReceive = modModbusRTU.Modbus03H_RTU(modOperationMDI.g_iStation, &HD4, 1, False)
            Else
                strReceive = modModbusASCII.Modbus03H_ASCII(modOperationMDI.g_iStation, &HD4, 1, False)
            End If
        End If

        If g_strErrMessage = "OK" AndAlso strReceive <> "" Then
            ' The first two hex digits become the major part and the next two the minor part;
            ' "0105" gives "01.05".
            strMID = Mid(strReceive, 1, 2)
            strSub = Mid(strReceive, 3, 2)

            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer = strMID & "." & strSub
        ElseIf g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            If Not g_isEthernetConnected Then
                modOperation.ComIsDisconnected()
            End If
        End If

        txtPass.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer
    End Sub

    ''' <summary>
    ''' Reads back the fail-safe coils, the two analog fail-safe values and the timeout into the
    ''' buttons and text boxes. It returns True on success or when g_flgStopQuerying cuts the read
    ''' short, and False on failure; with flgAlarm set, a failure also clears the display and shows
    ''' the error.
    ''' </summary>
    Private Function ReadCFS(ByVal flgAlarm As Boolean) As Boolean
        Dim strReceive As String = ""
        Dim strMID As String = ""
        Dim strSub As String = ""
        Dim Value() As String

        Dim iLoop As Integer

        ' When g_sGartatiaKey equals "GartatiaKey", nothing is read and the function returns its
        ' default of False.
        If g_sGartatiaKey = "GartatiaKey" Then
        ElseIf g_strErrMessage <> "OK" Then
            ReadCFS = False
        Else
            strReceive = ""
            ' One slot per digital output, used only to pick out each bit.
            Value = New String((_digitalOutputCount - 1)) {}

            g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadCFS1"
            If _useTcp Then
                strReceive = modModbusTCP.Modbus01H_TCP(modOperationMDI.g_iStation, &H30, _digitalOutputCount, False)
            Else
                If g_sProtocol = "RTU" Then
                    strReceive = modModbusRTU.Modbus01H_RTU(modOperationMDI.g_iStation, &H30, _digitalOutputCount, False)
                ElseIf g_sProtocol = "ASCII" Then
                    strReceive = modModbusASCII.Modbus01H_ASCII(modOperationMDI.g_iStation, &H30, _digitalOutputCount, False)
                End If
            End If

            ' A stop request ends the read as a success and leaves any controls not yet filled
            ' unchanged.
            If g_flgStopQuerying Then
                ReadCFS = True
                Exit Function
            ElseIf g_strErrMessage <> "OK" OrElse strReceive = "" Then
                GoTo DisPlayErrMessage
            End If

            ' Up to 8 outputs fit in one reply byte; HexToBin followed by Reverse puts DO0 first,
            ' so the loop reads output i at position i+1.
            If _digitalOutputCount <= 8 Then
                strReceive = HexToBin(strReceive)
                strReceive = Reverse(strReceive)
            Else
                ' For more outputs, the first byte gives DO0 to DO7 and only four bits of the
                ' second byte are kept, so at most 12 outputs are decoded; positions beyond 12
                ' read as empty and leave those buttons unchanged.
                strMID = Mid(strReceive, 1, 2)
                strSub = Mid(strReceive, 3, 2)

                strMID = HexToBin(strMID)
                strMID = Reverse(strMID)
                strSub = HexToBin(strSub)
                strSub = Reverse(strSub)
                strSub = Strings.Left(strSub, 4)

                strReceive = strMID & strSub
            End If
            For iLoop = 0 To _digitalOutputCount - 1
                Value(iLoop) = Mid(strReceive, iLoop + 1, 1)
                If Value(iLoop) = "0" Then
                    ' Image 5 with Tag "0" marks an output as off, and image 4 with Tag "1" marks
                    ' it as on; cmdUpdateCFS_Click reads these Tags back when writing.
                    cmdCommFailSafe(iLoop).Image = frmMainMDI.Image16.Images(5)
                    cmdCommFailSafe(iLoop).Tag = "0"
                ElseIf Value(iLoop) = "1" Then
                    cmdCommFailSafe(iLoop).Image = frmMainMDI.Image16.Images(4)
                    cmdCommFailSafe(iLoop).Tag = "1"
                End If

            Next iLoop

            g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadCFS2"
            If _useTcp Then
                ' Two registers from 0x30 return eight hex digits, the first four for channel 0
                ' and the next four for channel 1; "0FA00000" gives 4000 and 0.
                strReceive = modModbusTCP.Modbus03H_TCP(modOperationMDI.g_iStation, &H30, 2, False)
            Else
                If g_sProtocol = "RTU" Then
                    strReceive = modModbusRTU.Modbus03H_RTU(modOperationMDI.g_iStation, &H30, 2, False)
                ElseIf g_sProtocol = "ASCII" Then
                    strReceive = modModbusASCII.Modbus03H_ASCII(modOperationMDI.g_iStation, &H30, 2, False)
                End If
            End If

            If g_flgStopQuerying Then
                ReadCFS = True
                Exit Function
            ElseIf g_strErrMessage = "OK" AndAlso strReceive <> "" Then
                strMID = Mid(strReceive, 1, 4)
                txtAQ0CFS.Text = Val("&H" & strMID)

                strMID = Mid(strReceive, 5, 4)
                txtAQ1CFS.Text = Val("&H" & strMID)
            Else
                GoTo DisPlayErrMessage
            End If

            g_iSignalFrom = 2
            g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadCFS3"
            If _useTcp Then
                strReceive = modModbusTCP.Modbus03H_TCP(modOperationMDI.g_iStation, &HB0, 1, False)
            Else
                If g_sProtocol = "RTU" Then
                    strReceive = modModbusRTU.Modbus03H_RTU(modOperationMDI.g_iStation, &HB0, 1, False)
                ElseIf g_sProtocol = "ASCII" Then
                    strReceive = modModbusASCII.Modbus03H_ASCII(modOperationMDI.g_iStation, &HB0, 1, False)
                End If
            End If

            If g_flgStopQuerying Then
                ReadCFS = True
                Exit Function
            ElseIf g_strErrMessage <> "OK" OrElse strReceive = "" Then
                GoTo DisPlayErrMessage
            End If
            ' The timeout reply is shown in decimal; "000A" gives 10.
            strReceive = CInt("&H" & strReceive)
            txtTimeoutCFS.Text = strReceive

            ReadCFS = True
            Exit Function
' Every failed step jumps here; a disconnect removes the module's node, and when alarms are wanted
' the display is cleared and the error is shown.
DisPlayErrMessage:
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                modOperation.RemoveModuleNodes(modOperationMDI.g_SelectedNode)
            End If
            If flgAlarm Then
                ClearDIDOForTimeout("Disconnected")
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "IO Utility")
            End If
            ReadCFS = False
        End If
    End Function

    ''' <summary>
    ''' Toggles one power-on output button between Tag "0" and "1" with the matching image. It
    ''' ignores clicks while the tree is processing or after a communication error, and asks the
    ''' user to enter update mode when g_flgUpdate is off.
    ''' </summary>
    Private Sub cmdPowerOnDO_Click(ByVal Index As Integer)
        If g_isTreeProcessing Then
            Exit Sub
        ElseIf Not g_flgUpdate Then
            MsgBox(LoadLangString("9031") & Space(6), MsgBoxStyle.Information, "IO Utility")
            Exit Sub
        ElseIf g_strErrMessage <> "OK" Then
            Exit Sub
        End If

        If cmdPowerOnDO(Index).Tag = "0" Then
            cmdPowerOnDO(Index).Image = frmMainMDI.Image16.Images(4)
            cmdPowerOnDO(Index).Tag = "1"
        ElseIf cmdPowerOnDO(Index).Tag = "1" Then
            cmdPowerOnDO(Index).Image = frmMainMDI.Image16.Images(5)
            cmdPowerOnDO(Index).Tag = "0"
        End If
    End Sub

    Private Sub cmdPowerOnDO0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPowerOnDO0.Click
        cmdPowerOnDO_Click(0)
    End Sub

    Private Sub cmdPowerOnDO1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPowerOnDO1.Click
        cmdPowerOnDO_Click(1)
    End Sub

    ''' <summary>
    ''' Reads the power-on DO values with alarms enabled, then calls SettingParams on TimerSearch
    ''' whether or not the read worked, and shows the success message only when it did.
    ''' </summary>
    Private Sub cmdRestorePODO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestorePODO.Click
        If modOperation.CommandButtonPreHandle(TimerSearch) = False Then Exit Sub
        On Error Resume Next

        'Clear serial port buffers
        If Not modOperation.g_isEthernetConnected Then
            modOperationMDI.SerialPort1.DiscardInBuffer()
            modOperationMDI.SerialPort1.DiscardOutBuffer()
            If Err.Number > 0 Then
                modOperation.g_strErrMessage = "COM" & modOperation.g_iCOMPort & " " & modOperation.g_strIsDisconnected
                modOperation.ComIsDisconnected()
                Exit Sub
            End If
        End If

        Dim flgSuccess As Boolean
        flgSuccess = ReadPODO(True)
        modOperation.SettingParams(TimerSearch)
        If Not flgSuccess Then Exit Sub

        MsgBox(modOperation.LoadLangString("0512") & Space(10), MsgBoxStyle.Information, "IO Utility")
    End Sub

#End Region

End Class
