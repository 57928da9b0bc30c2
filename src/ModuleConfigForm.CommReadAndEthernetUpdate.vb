' Shows a Modbus module's communication settings, writes its Ethernet and Wi-Fi settings back to
' it, and keeps the form in step with the module through a polling timer. TimerSearch_Tick drives
' the polling. On its first good tick it runs ReadModuleCommParameters and a full round of reads,
' then sets the status bar to "Polling" so later ticks only refresh the I/O display. When
' g_strErrMessage reports a failure, ClearDIDOForTimeout blanks the form. cmdUpdateEthernet_Click
' checks the inputs and then writes holding registers in a fixed order over either TCP or RTU.
' Across these methods the shared global g_strErrMessage, equal to "OK" on success, is the only
' status checked between steps.
Partial Public Class ModuleConfigForm
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Fills the station number and serial settings boxes from the selected node's text and the
    ''' global serial settings. When the "GartatiaKey" mode is active, only the decimal station box
    ''' is filled.
    ''' </summary>
    Private Sub ReadModuleCommParameters(ByVal sWholeModuleType As String)

        Dim iPos As Integer
        Dim tmpHex As String

        ' In update mode the first three characters of the node text are dropped to get the
        ' caption. Otherwise the text must start with the station number inside parentheses:
        ' "(5)X" gives iPos = 3, station Val("5") = 5 and caption "X".
        If g_flgUpdate = True Then
            g_sCaption = Microsoft.VisualBasic.Right(sWholeModuleType, Len(sWholeModuleType) - 3)
            If g_isEthernetConnected = False Then
                ' The station is forced to 0 only for a serial link in update mode; over Ethernet
                ' the current station is kept.
                g_iStation = 0
            End If
        Else
            iPos = InStr(sWholeModuleType, ")")
            g_sCaption = Microsoft.VisualBasic.Right(sWholeModuleType, Len(sWholeModuleType) - iPos)
            g_iStation = Val(Mid(sWholeModuleType, 2, iPos - 2))
        End If


        g_iModInfoIndex = g_SelectedNode.Index

        If g_sGartatiaKey = "GartatiaKey" Then
            txtDec.Text = g_iStation
        Else
            tmpHex = Hex(g_iStation)
            ' Pads the hex station to at least two digits, so station 10 gives "A" and then "0A".
            ' In update mode a "*" is put in front, giving "*0A".
            txtHex.Text = IIf(Len(tmpHex) = 1, "0" & tmpHex, tmpHex)
            If g_flgUpdate = True Then
                txtHex.Text = "*" & txtHex.Text
            End If

            txtDec.Text = g_iStation
            txtProtocol.Text = "Modbus-" & g_sProtocol

            ' Over Ethernet the serial line fields do not apply, so they show "--".
            If g_isEthernetConnected = True Then
                txtBaudRate.Text = "--"
                txtParity.Text = "--"
                txtDataBit.Text = "--"
                txtStopBit.Text = "--"
            Else
                If g_isEthernetConnected = False Then
                    txtBaudRate.Text = g_iBaudRate
                    ' g_sSettings is read by position: character 1 holds the parity letter,
                    ' character 3 the data bits and character 5 the stop bits. A parity letter
                    ' other than n, o or e leaves txtParity unchanged.
                    tmpHex = Mid(g_sSettings, 1, 1)
                    If tmpHex = "n" Then
                        txtParity.Text = "None"
                    ElseIf tmpHex = "o" Then
                        txtParity.Text = "Odd"
                    ElseIf tmpHex = "e" Then
                        txtParity.Text = "Even"
                    End If

                    txtDataBit.Text = Mid(g_sSettings, 3, 1)
                    txtStopBit.Text = Mid(g_sSettings, 5, 1)
                End If
            End If
            ReadVersion(txtVer)
        End If

    End Sub


    ''' <summary>
    ''' Puts the form into its blank "no data" state after a failed or mismatched poll. All bulbs
    ''' get image 1, the readings and settings fields are emptied, and sPassMsg goes to the main
    ''' window's status bar with image 3.
    ''' </summary>
    Private Sub ClearDIDOForTimeout(ByVal sPassMsg As String)
        Dim i As Integer
        For i = 0 To UBound(picDI)
            picDI(i).Image = ImageBulb.Images(1)
        Next
        For i = 0 To UBound(picBurnOut)
            picBurnOut(i).Image = ImageBulb.Images(1)
        Next
        For i = 0 To UBound(txtAIOffset)
            txtAIOffset(i).Text = ""
        Next
        Dim row As Integer
        Dim column As Integer

        With GridAI1
            For row = 0 To GridAI1.RowCount - 1
                For column = 0 To GridAI1.ColumnCount - 1
                    ' Only even-numbered columns of each AI grid are cleared, so whatever the odd
                    ' columns hold stays.
                    If column Mod 2 = 0 Then    '   Even only
                        GridAI1.Rows(row).Cells(column).Value = ""
                    End If
                Next column
            Next row
        End With

        With GridAI2
            For row = 0 To GridAI2.RowCount - 1
                For column = 0 To GridAI2.ColumnCount - 1
                    If column Mod 2 = 0 Then    '   Even only
                        GridAI2.Rows(row).Cells(column).Value = ""
                    End If
                Next column
            Next row
        End With

        With GridAI3
            For row = 0 To GridAI3.RowCount - 1
                For column = 0 To GridAI3.ColumnCount - 1
                    If column Mod 2 = 0 Then    '   Even only
                        GridAI3.Rows(row).Cells(column).Value = ""
                    End If
                Next column
            Next row
        End With


        txtAQ0CFS.Text = ""
        txtAQ1CFS.Text = ""
        txtAQ0POAO.Text = ""
        txtAQ1POAO.Text = ""

        txtTimeoutCFS.Text = ""
        txtDI.Text = ""
        txtBurnOut.Text = ""
        txtAQ0.Text = ""
        txtAQ1.Text = ""

        For i = 0 To UBound(cboInputCode)
            cboInputCode(i).Text = ""
        Next
        cboCodeOut0.Text = ""
        cboCodeOut1.Text = ""
        txtSSID.Text = ""
        txtPassword.Text = ""
        txtID.Text = ""
        cboProtocolEthernet.Text = ""
        txtIP1.Text = ""
        txtIP2.Text = ""
        txtIP3.Text = ""
        txtIP4.Text = ""
        txtMask1.Text = ""
        txtMask2.Text = ""
        txtMask3.Text = ""
        txtMask4.Text = ""
        txtGway1.Text = ""
        txtGway2.Text = ""
        txtGway3.Text = ""
        txtGway4.Text = ""
        txtLPort.Text = ""
        txtRPort.Text = ""

        For i = 0 To UBound(txtDIAlias)
            txtDIAlias(i).Text = ""
        Next i

        For i = 0 To UBound(txtAIAlias)
            txtAIAlias(i).Text = ""
        Next i

        For i = 0 To UBound(txtAQAlias)
            txtAQAlias(i).Text = ""
        Next i

        frmMainMDI.Status4.Text = sPassMsg
        frmMainMDI.Status4.Image = frmMainMDI.Image16.Images(3)

    End Sub

    ''' <summary>
    ''' Replaces each typed key with character code zero, so the keyboard cannot type text into
    ''' these code combo boxes; a value is chosen from the list instead.
    ''' </summary>
    Private Sub cboCode0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboCode0.KeyPress
        e.KeyChar = ""
    End Sub
    Private Sub cboCode1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboCode1.KeyPress
        e.KeyChar = ""
    End Sub
    Private Sub cboCode2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboCode2.KeyPress
        e.KeyChar = ""
    End Sub
    Private Sub cboCode3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboCode3.KeyPress
        e.KeyChar = ""
    End Sub
    Private Sub cboCodeOut0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboCodeOut0.KeyPress
        e.KeyChar = ""
    End Sub

    Private Sub cboCodeOut1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboCodeOut1.KeyPress
        e.KeyChar = ""
    End Sub

    ''' <summary>
    ''' Writes the Wi-Fi and Ethernet settings to the module, one Modbus write per setting. Each
    ''' write checks g_strErrMessage, and on the first failure the jump to NEXT01 skips the
    ''' remaining writes; writes that already succeeded are not undone.
    ''' </summary>
    Private Sub cmdUpdateEthernet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdateEthernet.Click

        Dim i1stVal, i2ndVal, i3rdVal, i4thVal As Integer
        Dim s1stVal, s2ndVal, s3rdVal, s4thVal As String
        Dim s1st64Byte, s2nd64Byte, sIP64Byte, sMask64Byte, sGway64Byte As String

        Dim sReadData As String
        Dim iCharLen As Integer
        Dim sOneChar As String
        Dim iAscii As Integer

        Dim sTemp As String

        Dim iReadVal As Integer

        Dim ii As Integer

        m_flgBypassScanIP = False
        If CommandButtonPreHandle(TimerSearch) = False Then
            Exit Sub
        End If

        If IsInitMode() = False Then
            Exit Sub
        End If
        ' From here on, runtime errors do not stop the method. A failure in the serial buffer
        ' calls is caught through Err.Number and treated as a disconnected COM port.
        On Error Resume Next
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

        sReadData = ""
        sTemp = ""

        ' Any octet above 255 in the textIP, textMask and textGway arrays is clamped down to 255;
        ' values below 0 are not changed here.
        For ii = 1 To 4
            If Val(textIP(ii).Text) > 255 Then
                textIP(ii).Text = 255
            End If
            If Val(textMask(ii).Text) > 255 Then
                textMask(ii).Text = 255
            End If
            If Val(textGway(ii).Text) > 255 Then
                textGway(ii).Text = 255
            End If
        Next

        ' Each validation failure moves focus to the bad field, puts the cursor back, re-enables
        ' TimerSearch and shows a range or format message, and nothing is written.
        If Val(txtLPort.Text) < 1 Or Val(txtLPort.Text) > 65535 Then
            txtLPort.Focus()
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            MsgBox(LoadLangString("9034") & " 1 ~ 65535" & Space(6), MsgBoxStyle.Exclamation, "Contoso")
            Exit Sub
        End If

        If Not Integer.TryParse(txtID.Text, iReadVal) Then
            txtID.Focus()
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            MsgBox(LoadLangString("9034") & Space(6), MsgBoxStyle.Exclamation, "Contoso")
            Exit Sub
        End If

        If cboProtocolEthernet.Text <> "Modbus TCP/IP" And cboProtocolEthernet.Text <> "Modbus UDP/IP" And _
           cboProtocolEthernet.Text <> "Modbus RTU Over TCP/IP" And cboProtocolEthernet.Text <> "Modbus RTU Over UDP/IP" Then
            cboProtocolEthernet.Focus()
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            MsgBox(LoadLangString("9034") & Space(6), MsgBoxStyle.Exclamation, "Contoso")
            Exit Sub
        End If


        ' The auto value is written to register 523 as seconds times 100. When the box is checked
        ' it must be 30 to 600, so 45 is sent as 4500. When it is unchecked, 300 is sent and
        ' m_sPreAuto records "- - - -".
        If m_flgAuto = True Then
            If chkAuto.Checked = True Then
                If Val(txtAuto.Text) < 30 Or Val(txtAuto.Text) > 600 Then
                    txtAuto.Focus()
                    Me.Cursor = Cursors.Default
                    TimerSearch.Enabled = True
                    MsgBox(LoadLangString("9034") & " 30 ~ 600" & Space(6), MsgBoxStyle.Exclamation, "Contoso")
                    Exit Sub
                End If
            End If

            If chkAuto.Checked = False Then
                iReadVal = 3
                iReadVal = iReadVal * 100
                m_sPreAuto = "- - - -"
            Else
                iReadVal = txtAuto.Text
                iReadVal = iReadVal * 100
                m_sPreAuto = txtAuto.Text
            End If

            If _useTcp = True Then
                sReadData = Modbus06H_TCP(g_iStation, 523, iReadVal, False)
            Else
                sReadData = Modbus06H_RTU(g_iStation, 523, iReadVal, False)
            End If
            If g_strErrMessage <> "OK" Then
                GoTo NEXT01
            End If
        End If

        '   Update SSID
        iCharLen = Len(txtSSID.Text)
        sTemp = ""
        ' Packs the SSID into 32 registers, with each character as four hex digits. For example
        ' "A" is Asc 65, then "41", then "0041". Characters past 32 are dropped, and short SSIDs
        ' are padded with "0000" words.
        For ii = 1 To 32
            If ii <= iCharLen Then
                sOneChar = Mid(txtSSID.Text, ii, 1)
                iAscii = Asc(sOneChar)
                sOneChar = Microsoft.VisualBasic.Right("000" & Hex(iAscii), 4)
                sTemp = sTemp & sOneChar
            Else
                sTemp = sTemp & "0000"
            End If
        Next ii

        If _useTcp = True Then
            sReadData = Modbus10H_TCP(g_iStation, 402, 32, sTemp)
        Else
            sReadData = Modbus10H_RTU(g_iStation, 402, 32, sTemp)
        End If

        If g_strErrMessage <> "OK" Then
            GoTo NEXT01
        End If

        '   Update Password
        iCharLen = Len(txtPassword.Text)
        sTemp = ""
        ' The password is handled the same way but padded to 64 characters, which makes 256 hex
        ' digits. These are split into two 128-digit halves of 32 registers each, written to 434
        ' and then 466.
        For ii = 1 To 64
            If ii <= iCharLen Then
                sOneChar = Mid(txtPassword.Text, ii, 1)
                iAscii = Asc(sOneChar)
                sOneChar = Microsoft.VisualBasic.Right("000" & Hex(iAscii), 4)
                sTemp = sTemp & sOneChar
            Else
                sTemp = sTemp & "0000"
            End If
        Next ii
        s1st64Byte = Mid(sTemp, 1, 128)
        s2nd64Byte = Mid(sTemp, 129, 128)

        If _useTcp = True Then
            sReadData = Modbus10H_TCP(g_iStation, 434, 32, s1st64Byte)
            If g_strErrMessage <> "OK" Then
                GoTo NEXT01
            End If
            sReadData = Modbus10H_TCP(g_iStation, 466, 32, s2nd64Byte)
            If g_strErrMessage <> "OK" Then
                GoTo NEXT01
            End If
        Else
            sReadData = Modbus10H_RTU(g_iStation, 434, 32, s1st64Byte)
            If g_strErrMessage <> "OK" Then
                GoTo NEXT01
            End If

            sReadData = Modbus10H_RTU(g_iStation, 466, 32, s2nd64Byte)
            If g_strErrMessage <> "OK" Then
                GoTo NEXT01
            End If
        End If

        '   Update IP
        i1stVal = Val(txtIP1.Text)
        s1stVal = Microsoft.VisualBasic.Right("000" & Hex(i1stVal), 4)

        i2ndVal = Val(txtIP2.Text)
        s2ndVal = Microsoft.VisualBasic.Right("000" & Hex(i2ndVal), 4)

        i3rdVal = Val(txtIP3.Text)
        s3rdVal = Microsoft.VisualBasic.Right("000" & Hex(i3rdVal), 4)

        i4thVal = Val(txtIP4.Text)
        s4thVal = Microsoft.VisualBasic.Right("000" & Hex(i4thVal), 4)

        sIP64Byte = s1stVal & s2ndVal & s3rdVal & s4thVal

        If _useTcp = True Then
            sReadData = Modbus10H_TCP(g_iStation, 499, 4, sIP64Byte)
        Else
            sReadData = Modbus10H_RTU(g_iStation, 499, 4, sIP64Byte)
        End If

        If g_strErrMessage <> "OK" Then
            GoTo NEXT01
        End If

        '   Update Mask
        i1stVal = Val(txtMask1.Text)
        s1stVal = Microsoft.VisualBasic.Right("000" & Hex(i1stVal), 4)

        i2ndVal = Val(txtMask2.Text)
        s2ndVal = Microsoft.VisualBasic.Right("000" & Hex(i2ndVal), 4)

        i3rdVal = Val(txtMask3.Text)
        s3rdVal = Microsoft.VisualBasic.Right("000" & Hex(i3rdVal), 4)

        i4thVal = Val(txtMask4.Text)
        s4thVal = Microsoft.VisualBasic.Right("000" & Hex(i4thVal), 4)

        sMask64Byte = s1stVal & s2ndVal & s3rdVal & s4thVal

        If _useTcp = True Then
            sReadData = Modbus10H_TCP(g_iStation, 503, 4, sMask64Byte)
        Else
            sReadData = Modbus10H_RTU(g_iStation, 503, 4, sMask64Byte)
        End If

        If g_strErrMessage <> "OK" Then
            GoTo NEXT01
        End If

        '   Update Gateway
        i1stVal = Val(txtGway1.Text)
        s1stVal = Microsoft.VisualBasic.Right("000" & Hex(i1stVal), 4)

        i2ndVal = Val(txtGway2.Text)
        s2ndVal = Microsoft.VisualBasic.Right("000" & Hex(i2ndVal), 4)

        i3rdVal = Val(txtGway3.Text)
        s3rdVal = Microsoft.VisualBasic.Right("000" & Hex(i3rdVal), 4)

        i4thVal = Val(txtGway4.Text)
        s4thVal = Microsoft.VisualBasic.Right("000" & Hex(i4thVal), 4)

        sGway64Byte = s1stVal & s2ndVal & s3rdVal & s4thVal

        If _useTcp = True Then
            sReadData = Modbus10H_TCP(g_iStation, 507, 4, sGway64Byte)
        Else
            sReadData = Modbus10H_RTU(g_iStation, 507, 4, sGway64Byte)
        End If

        If g_strErrMessage <> "OK" Then
            GoTo NEXT01
        End If

        '   Update ID
        iReadVal = txtID.Text
        If _useTcp = True Then
            sReadData = Modbus06H_TCP(g_iStation, 511, iReadVal, False)
        Else
            sReadData = Modbus06H_RTU(g_iStation, 511, iReadVal, False)
        End If
        If g_strErrMessage <> "OK" Then
            GoTo NEXT01
        End If

        '   Update Local Port
        iReadVal = txtLPort.Text
        If _useTcp = True Then
            sReadData = Modbus06H_TCP(g_iStation, 512, iReadVal, False)
        Else
            sReadData = Modbus06H_RTU(g_iStation, 512, iReadVal, False)
        End If
        If g_strErrMessage <> "OK" Then
            GoTo NEXT01
        End If


        '   Update DHCP
        If optDHCP.Checked = True Then
            iReadVal = 0
        Else
            iReadVal = 1
        End If
        If _useTcp = True Then
            sReadData = Modbus06H_TCP(g_iStation, 514, iReadVal, False)
        Else
            sReadData = Modbus06H_RTU(g_iStation, 514, iReadVal, False)
        End If
        If g_strErrMessage <> "OK" Then
            GoTo NEXT01
        End If

        '   Update Working Mode
        If cboProtocolEthernet.Text = "Modbus TCP/IP" Then
            iReadVal = 0
        ElseIf cboProtocolEthernet.Text = "Modbus UDP/IP" Then
            iReadVal = 1
        ElseIf cboProtocolEthernet.Text = "Modbus RTU Over TCP/IP" Then
            iReadVal = 2
        ElseIf cboProtocolEthernet.Text = "Modbus RTU Over UDP/IP" Then
            iReadVal = 3
        End If

        If _useTcp = True Then
            sReadData = Modbus06H_TCP(g_iStation, 515, iReadVal, False)
        Else
            sReadData = Modbus06H_RTU(g_iStation, 515, iReadVal, False)
        End If
        If g_strErrMessage <> "OK" Then
            GoTo NEXT01
        End If

' Every failed write jumps here. Failure restores the form through SettingParams and shows the
' error text; success goes through SettingForUpdateOK with the success message.
NEXT01:
        If g_strErrMessage <> "OK" Then
            SettingParams(TimerSearch)
            MsgBox(g_strErrMessage & Space(10), MsgBoxStyle.Information, "Contoso")
            Exit Sub
        End If

        SettingForUpdateOK(g_strUpdateSuccess & Space(6), 64, TimerSearch, True)
    End Sub

    ''' <summary>
    ''' Runs the polling cycle and then resizes its own interval to fit how long the tick took.
    ''' Nothing is polled in "GartatiaKey" mode.
    ''' </summary>
    Private Sub TimerSearch_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerSearch.Tick

        Dim tEnd, tStart, TimeTaken As Long

        If g_sGartatiaKey = "GartatiaKey" Then
            Exit Sub
        End If
        '   Reload if disconnected the last period
        If g_flgReloadFrom = True Then
            frm1812_Load(sender, e)
            g_flgReloadFrom = False
            If g_strErrMessage <> "OK" Then
                ClearDIDOForTimeout("Disconnected")
                Exit Sub
            End If
        End If

        ' A COM port disconnect stops the timer for good; only code outside this tick can start it
        ' again.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            TimerSearch.Enabled = False
            Exit Sub
        End If
        ' DateTime ticks are 100 ns units, so dividing by 10000 gives milliseconds.
        tStart = Now.Ticks / 10000

        If g_flgQueryDIDO = True Then
            DisplayDIDO()
        End If

        '   Quit while the screen is closed
        If TimerSearch.Enabled = False Then
            Exit Sub
        End If

        ' This error is treated as happening once: it is reset to "OK" and the tick ends, so the
        ' next tick polls normally.
        If g_strErrMessage = g_str0921 Then
            g_strErrMessage = "OK"
            Exit Sub
        End If

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Exit Sub
        End If

        If g_strErrMessage = "OK" Then
            ' The full read runs only while the status is not "Polling". Setting "Polling" at the
            ' end means it runs once, and later ticks only call DisplayDIDO.
            If frmMainMDI.Status4.Text <> "Polling" Then
                Threading.Thread.Sleep(Delay(g_iBaudRate))
                ReadModuleCommParameters(g_SelectedNode.Text)

                ' In update mode the tick stops after the communication parameters, before the
                ' status is set to "Polling", so the next tick repeats this step.
                If g_flgUpdate = True Then
                    Exit Sub
                End If
                Threading.Thread.Sleep(Delay(g_iBaudRate))
                ReadVersion(txtVer)

                ReadCFS(False)
                ReadPODO(False)
                ReadAIType(False)
                ReadAQType(False)
                ReadEthernet(False)
                SetIP()
                ReadMisc(False)
                ReadData(1095, 2, 1)
                ReadData(1415, 4, 3)
                ReadData(1575, 2, 4)

                frmMainMDI.Status4.Text = "Polling"
            End If
        Else
            If g_strErrMessage = "Mismatched module" Then
                ClearDIDOForTimeout(g_strErrMessage)
            Else
                ClearDIDOForTimeout("Disconnected")
            End If
        End If

        ' The interval is changed only when the elapsed time plus 50 ms differs from it by more
        ' than 50 ms. For example, with an interval of 500 and a tick of 800 ms, TimeTaken is 850
        ' and the new interval is 950. With a 300 ms tick, TimeTaken is 350 and the interval
        ' becomes 450.
        On Error Resume Next
        tEnd = Now.Ticks / 10000
        TimeTaken = tEnd - tStart + 50

        If Math.Abs(TimerSearch.Interval - TimeTaken) > 50 Then
            TimerSearch.Interval = TimeTaken + 100
        End If
    End Sub

End Class
