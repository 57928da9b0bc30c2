' Drives a digital output module over the serial port from this form's buttons. The module's
' communication settings, the individual outputs and the comm fail-safe mask and timeout are
' written with Modbus function 06, 05 and 0F helpers, and the firmware version is read with
' function 03. Each command handler first passes CommandButtonPreHandle with TimerSearch and
' clears the serial buffers under On Error Resume Next. It then compares the device's echoed reply
' with the value it expected. Mismatches go to ErrHandle or SettingForTimeout, lost ports to
' DisconnectedHandle or ComIsDisconnected. Output and fail-safe states live in the buttons' Tag
' strings ("0" or "1"), which are packed into hex masks for display or for writing.
Partial Public Class DigitalOutputForm3
    Inherits System.Windows.Forms.Form 'All DO's Tag 0:Disabled 1:Enabled

    ''' <summary>
    ''' Writes address, protocol, baud rate, parity and stop bits to registers 299 to 303 of station
    ''' 0, in that order, and stops at the first write whose echo does not match. The success
    ''' message is shown only after all five writes pass.
    ''' </summary>
    Private Sub cmdUpdateModuleCommParameter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdateModuleCommParameter.Click
        Dim iAddress As Integer, i As Integer, sTemp As String, sCom As String, sLRC As String, iReturn As Integer, sData As String, sCmd As String, iReturnVer As Integer
        Dim sCmd00 As String, sCmd01 As String, sCmd02 As String, sCmd03 As String, sCmd04 As String, sCmd05 As String, sCmd06 As String, sCmd07 As String, sCmd08 As String

        ' If the pre-handling check refuses the command, nothing is sent and the re-entry flag is
        ' left untouched.
        If Not CommandButtonPreHandle(TimerSearch) Then Exit Sub

        ' From here runtime errors do not throw. Err.Number is checked only after the buffer
        ' discards, so a port that cannot be accessed is reported as disconnected.
        On Error Resume Next

        ' Re-entry guard. Every later exit path must set m_flgExitUpdate back to False, which
        ' ErrHandle and DisconnectedHandle do, or the button stays dead.
        If m_flgExitUpdate Then Exit Sub
        m_flgExitUpdate = True

        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()

        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected

            ComIsDisconnected()

            m_flgExitUpdate = False
            Exit Sub
        End If

        Dim strReadData As String = ""
        Dim strCompare As String

        Me.Cursor = Cursors.WaitCursor

        ' The expected echo is the decimal address turned into four hex digits, e.g. "10" gives
        ' Hex "A", padded to "000A".
        strReadData = txtDec.Text
        sCmd = Microsoft.VisualBasic.Right("000" & Hex(strReadData), 4)

        strCompare = Modbus06H_RTU(0, 299, strReadData, False)
        ' The short pause between consecutive writes is repeated after each register below.
        System.Threading.Thread.Sleep(10) 'delay for 9531+7188EF-016  

        ' The Modbus helper reports a lost port through g_strErrMessage, so this is tested before
        ' the echo is compared.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            DisconnectedHandle()
            Exit Sub
        End If

        If strCompare <> sCmd Then
            ErrHandle()
            Exit Sub
        Else
            ' Shows the low byte of the echo, e.g. "000A" is displayed as "*0A".
            txtHex.Text = "*" & Microsoft.VisualBasic.Right(strCompare, 2)
        End If

        '-----06H(RTU Mode)-----
        If cboProtocol.Text = "Modbus-RTU" Then
            ' Protocol code 0 is RTU and 1 is ASCII; any other combo text sends 2.
            sData = "0000"
        ElseIf cboProtocol.Text = "Modbus-ASCII" Then
            sData = "0001"
        Else
            sData = "0002"
        End If
        strCompare = Modbus06H_RTU(0, 300, sData, False)
        System.Threading.Thread.Sleep(10)

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            DisconnectedHandle()
            Exit Sub
        End If

        If strCompare = sData Then

        Else
            ErrHandle()
            Exit Sub
        End If

        ' Baud rate index codes are written as decimal-looking strings. Codes from "0010" upward
        ' only compare correctly because of the numeric check below.
        Select Case cboBaudRate.Text
            Case "1200"
                strReadData = "0000"
            Case "2400"
                strReadData = "0001"
            Case "4800"
                strReadData = "0002"
            Case "9600"
                strReadData = "0003"
            Case "14400"
                strReadData = "0004"
            Case "19200"
                strReadData = "0005"
            Case "28800"
                strReadData = "0006"
            Case "38400"
                strReadData = "0007"
            Case "57600"
                strReadData = "0008"
            Case "115200"
                strReadData = "0009"
            Case "230400"
                strReadData = "0010"
            Case "460800"
                strReadData = "0011"
            Case "921600"
                strReadData = "0012"
            Case "1843200"
                strReadData = "0013"
            Case "3686400" '20110822 Modifiy for 1242 3.6M baud
                strReadData = "0014"
            Case "4500000"
                strReadData = "0015"
        End Select

        strCompare = Modbus06H_RTU(0, 301, strReadData, False)
        System.Threading.Thread.Sleep(10)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            DisconnectedHandle()
            Exit Sub
        End If

        ' The echo is hex and the code is decimal, so both are converted to numbers, e.g. code
        ' "0012" is 12 and matches echo "000C". The empty-string test matters because Val("&H") is
        ' 0 and would otherwise match code "0000".
        If strCompare <> "" And Val("&H" & strCompare) = Val(strReadData) Then

        Else
            ErrHandle()
            Exit Sub
        End If

        If cboParity.Text = "None" Then
            strReadData = "0000"
        ElseIf cboParity.Text = "Odd" Then
            strReadData = "0001"
        ElseIf cboParity.Text = "Even" Then
            strReadData = "0002"
        End If

        strCompare = Modbus06H_RTU(0, 302, strReadData, False)
        System.Threading.Thread.Sleep(10)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            DisconnectedHandle()
            Exit Sub
        End If

        ' Parity codes 0 to 2 and stop-bit codes 0 and 1 read the same in decimal and hex, so a
        ' plain string comparison with the echo is enough.
        If strCompare = strReadData Then

        Else
            ErrHandle()
            Exit Sub
        End If

        If cboStopBits.Text = "1" Then
            strReadData = "0000"
        ElseIf cboStopBits.Text = "2" Then
            strReadData = "0001"
        End If

        strCompare = Modbus06H_RTU(0, 303, strReadData, False)
        System.Threading.Thread.Sleep(10)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            DisconnectedHandle()
            Exit Sub
        End If

        If strCompare = strReadData Then

        Else
            ErrHandle()
            Exit Sub
        End If

        ' Success path: restore the cursor and release the re-entry guard before reporting
        ' success.
        Me.Cursor = Cursors.Default

        m_flgExitUpdate = False

        SettingForUpdateOK(g_strUpdateSuccess, vbInformation, TimerSearch, True)
    End Sub

    ''' <summary>
    ''' Shared failure path for an echo mismatch. It reports a timeout, clears the DI/DO display,
    ''' restores the cursor and releases the re-entry guard so the update can be retried.
    ''' </summary>
    Private Sub ErrHandle()
        g_strErrMessage = g_strTimeout
        'Clear All DI/DO field
        ClearDIDOForTimeout("Disconnected")
        SettingForTimeout(g_strErrMessage, vbExclamation, TimerSearch, True)
        Me.Cursor = Cursors.Default
        m_flgExitUpdate = False
    End Sub

    ''' <summary>
    ''' Failure path for a lost port. It drops the selected module's tree nodes, shows the current
    ''' g_strErrMessage and releases the re-entry guard.
    ''' </summary>
    Private Sub DisconnectedHandle()
        'Delete tree node
        RemoveModuleNodes(g_SelectedNode)
        Me.Cursor = Cursors.Default
        MsgBox(g_strErrMessage & Space(6), vbExclamation, "ATC")
        Me.Cursor = Cursors.Default
        m_flgExitUpdate = False
    End Sub

    ''' <summary>
    ''' Toggles output Index by writing coil 16 + Index. The button image, Tag, mapping grid and hex
    ''' display change only after the device accepts the write.
    ''' </summary>
    Private Sub cmdDO_Click(ByVal Index As Integer)
        Dim sTempValue As String, sTemp As Integer, sCom As String, sLRC As String, iReturn As Integer, iCount As Integer, i As Integer, s As String
        Dim strReadData As String, strCompare As String, iReturnVer As Integer, strReadDataBin As String, iReturnConfigStatus As Integer
        Dim sHexValue As String, sICPDASDO As String, sIP7188XADO As String

        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub

        If Not CommandButtonPreHandle(TimerSearch) Then Exit Sub

        strReadDataBin = "" : strCompare = ""
        ' The value sent is the opposite of the current Tag: "FF" switches an off output on, "00"
        ' switches an on output off.
        If cmdDO(Index).Tag = "0" Then
            strCompare = "FF"
        ElseIf cmdDO(Index).Tag = "1" Then
            strCompare = "00"
        End If

        ' In update mode the command goes to station 0.
        If g_flgUpdate = True Then
            g_iStation = 0
        End If

        strReadData = strCompare & "00"

        On Error Resume Next

        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()

        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected

            ComIsDisconnected()

            Exit Sub
        End If

        ' Station 0 always uses the RTU framing, whatever g_sProtocol says.
        If g_sProtocol = "RTU" Or g_iStation = 0 Then
            strReadDataBin = Modbus05H_RTU(g_iStation, 16 + Index, strCompare)
        ElseIf g_sProtocol = "ASCII" Then
            strReadDataBin = Modbus05H_ASCII(g_iStation, 16 + Index, strCompare)
        End If

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            ComIsDisconnected()
            Exit Sub
        ElseIf g_strErrMessage = "OK" And strReadDataBin <> "" Then  'Sometimes the data length is zero!!!
            System.Threading.Thread.Sleep(Delay(g_iBaudRate))
        Else
            ClearDIDOForTimeout("Disconnected")
            SettingForTimeout(g_strErrMessage, vbExclamation, TimerSearch, False)
            Exit Sub
        End If

        ' Output rows in the mapping grid come after the _diChannelCount input rows, hence the
        ' offset.
        If cmdDO(Index).Tag = "0" Then
            cmdDO(Index).Image = frmMainMDI.Image16.Images(4)
            cmdDO(Index).Tag = "1"
            GridMapping.Rows(_diChannelCount + Index).Cells(2).Value = 1
            GridMapping.Text = 11

        ElseIf cmdDO(Index).Tag = "1" Then
            cmdDO(Index).Image = frmMainMDI.Image16.Images(5)
            cmdDO(Index).Tag = "0"
            GridMapping.Rows(_diChannelCount + Index).Cells(2).Value = 0
            GridMapping.Text = 0
        End If

        sTempValue = "" : sHexValue = "" : sIP7188XADO = ""
        ' Tags are read from the highest channel down to channel 0, four per hex digit. With 7
        ' outputs, _doCount is raised to 8 for good and channel 7 is forced to 0 so the last group
        ' is complete. Example with 8 outputs where channels 0 and 2 are on: "0000" gives "0" and
        ' "0101" gives "5", so the result is "05".
        If _doCount <= 8 Then '20110711 Modify for 7188EX-016(from two groups(2 bytes) change to one group(1 bytes)) 
            If _doCount = 7 Then
                _doCount = 8
                cmdDO(7).Tag = 0
            End If
            For i = _doCount - 1 To 0 Step -1
                sTemp = sTemp + 1
                sTempValue = sTempValue & cmdDO(i).Tag

                If sTemp = 4 Then
                    sCom = BinToHex(sTempValue)
                    sHexValue = sHexValue & sCom
                    sTempValue = ""
                    sTemp = 0
                End If
            Next i
            ' With only four outputs a single digit is produced, so it is padded to two.
            If Len(sHexValue) = 1 Then
                sHexValue = "0" & sHexValue
            End If
        Else
            ' With more than eight outputs the counter is not reset. The first four tags (highest
            ' channels) become a leading "0"-prefixed digit, and the tags at counts 8 and 12
            ' follow. For example, 12 outputs all on give "0FFF".
            For i = _doCount - 1 To 0 Step -1
                sTemp = sTemp + 1
                sTempValue = sTempValue & cmdDO(i).Tag

                If sTemp = 4 Then
                    sCom = BinToHex(sTempValue)
                    sIP7188XADO = "0" & sCom
                    sTempValue = ""
                ElseIf sTemp = 8 Or sTemp = 12 Then
                    sCom = BinToHex(sTempValue)
                    sHexValue = sHexValue & sCom
                    sTempValue = ""
                End If
            Next i
            sHexValue = sIP7188XADO & sHexValue
        End If

        txtDO.Text = "0x" & sHexValue

        Me.Cursor = Cursors.Default

        'Free cmdDO
        g_iSignalFrom = 1
        g_flgCmdPressing = False
        TimerSearch.Enabled = True
    End Sub

    Private Sub cmdDO0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDO0.Click
        cmdDO_Click(0)
    End Sub

    Private Sub cmdDO1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDO1.Click
        cmdDO_Click(1)
    End Sub

    Private Sub cmdDO2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDO2.Click
        cmdDO_Click(2)
    End Sub

    Private Sub cmdDO3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDO3.Click
        cmdDO_Click(3)
    End Sub

    Private Sub cmdDO4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDO4.Click
        cmdDO_Click(4)
    End Sub

    Private Sub cmdDO5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDO5.Click
        cmdDO_Click(5)
    End Sub

    Private Sub cmdDO6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDO6.Click
        cmdDO_Click(6)
    End Sub

    Private Sub cmdDO7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDO7.Click
        cmdDO_Click(7)
    End Sub

    ''' <summary>
    ''' Only flips the local Tag and image of fail-safe Index; nothing reaches the device until
    ''' cmdUpdateCFS_Click. Clicks are ignored while the tree is busy, outside update mode (a
    ''' message is shown), or when the last communication did not end with "OK".
    ''' </summary>
    Private Sub cmdCommFailSafe_Click(ByVal Index As Integer)
        Dim sCom As String
        Dim sLRC As String, iReturn As Integer

        If g_isTreeProcessing Then Exit Sub

        If Not g_flgUpdate Then
            MsgBox(LoadLangString("9031") & Space(6), vbInformation, "ATC")
            Exit Sub
        End If

        If g_strErrMessage <> "OK" Then Exit Sub

        If cmdCommFailSafe(Index).Tag = "0" Then
            cmdCommFailSafe(Index).Image = frmMainMDI.Image16.Images(4)
            cmdCommFailSafe(Index).Tag = "1"
        ElseIf cmdCommFailSafe(Index).Tag = "1" Then
            cmdCommFailSafe(Index).Image = frmMainMDI.Image16.Images(5)
            cmdCommFailSafe(Index).Tag = "0"
        End If
    End Sub

    Private Sub cmdCommFailSafe0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCommFailSafe0.Click
        cmdCommFailSafe_Click(0)
    End Sub

    Private Sub cmdCommFailSafe1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCommFailSafe1.Click
        cmdCommFailSafe_Click(1)
    End Sub

    Private Sub cmdCommFailSafe2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCommFailSafe2.Click
        cmdCommFailSafe_Click(2)
    End Sub

    Private Sub cmdCommFailSafe3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCommFailSafe3.Click
        cmdCommFailSafe_Click(3)
    End Sub

    Private Sub cmdCommFailSafe4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCommFailSafe4.Click
        cmdCommFailSafe_Click(4)
    End Sub

    Private Sub cmdCommFailSafe5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCommFailSafe5.Click
        cmdCommFailSafe_Click(5)
    End Sub

    Private Sub cmdCommFailSafe6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCommFailSafe6.Click
        cmdCommFailSafe_Click(6)
    End Sub

    Private Sub cmdCommFailSafe7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCommFailSafe7.Click
        cmdCommFailSafe_Click(7)
    End Sub

    ''' <summary>
    ''' Accepts only the decimal separator, backspace (code 8) and digits 0 to 9. Any other key is
    ''' replaced with Chr(0).
    ''' </summary>
    Private Sub txtTimeoutCFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTimeoutCFS.KeyPress
        If Asc(e.KeyChar) = Asc(g_sDecimalSeparator) Then
        ElseIf Not ((Asc(e.KeyChar) = 8) Or ((Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57))) Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    ''' <summary>
    ''' Reloads the fail-safe settings from the device through ReadCFS. SettingParams runs whether
    ''' or not the read succeeded, and the "Restore OK" message appears only on success.
    ''' </summary>
    Private Sub cmdRestoreCFS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestoreCFS.Click
        Dim flgOK As Boolean

        If Not CommandButtonPreHandle(TimerSearch) Then Exit Sub

        On Error Resume Next

        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()

        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected

            ComIsDisconnected()

            Exit Sub
        End If

        flgOK = ReadCFS(True)

        '20110824 Modify for setting timer not good for cmdRestoreCFS 
        SettingParams(TimerSearch)

        If Not flgOK Then
            Exit Sub
        End If

        MsgBox(LoadLangString("0512") & Space(10), vbInformation, "ATC") ',0512=Restore OK.
    End Sub

    Private Sub cmdUpdateCFS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdateCFS.Click
        Dim sCom As String, i As Integer, j As Integer, iTemp As Integer, sTemp() As String, sData As String, iReturn As Integer, strbin As String, Mom As Integer, sCFS As String
        Dim strReadData As String, strCompare As String, iReturnVer As Integer, strReadDataBin As String, iReturnConfigStatus As Integer, iCount As Integer, iValue As Integer

        If Not CommandButtonPreHandle(TimerSearch) Then Exit Sub

        ' The timeout is stored in tenths in a 16-bit register, so the accepted range is 0 to
        ' 6553.5 (65535 tenths). Each rejection restores the cursor and polling.
        If Trim(txtTimeoutCFS.Text) = "" Then
            txtTimeoutCFS.Focus()
            MsgBox(LoadLangString("9032") & Space(6), vbExclamation, "ATC") ',9032=Please enter Timer.
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        If Not IsNumeric(txtTimeoutCFS.Text) Then
            txtTimeoutCFS.Focus()
            MsgBox(LoadLangString("9033") & Space(6), vbExclamation, "ATC") ',9033=Please enter Number.
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        If CSng(txtTimeoutCFS.Text) < 0 Or CSng(txtTimeoutCFS.Text) > 6553.5 Then
            txtTimeoutCFS.Focus()
            MsgBox(LoadLangString("9034") & " 0 ~ 6553" & g_sDecimalSeparator & "5" & Space(6), vbExclamation, "ATC") ',9034=The value is out of range.
            Me.Cursor = Cursors.Default

            TimerSearch.Enabled = True

            Exit Sub
        End If

        sCFS = ""
        strbin = "" : ReDim sTemp(10)

        On Error Resume Next

        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()

        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected

            ComIsDisconnected()

            Exit Sub
        End If

        ' Builds hex digits from the fail-safe tags, four channels per digit, prepending each tag
        ' so channel 0 is the lowest bit. A partial last group is closed at the final channel.
        ' sTemp(j) holds digit j, up to ten digits.
        j = 0
        For i = 0 To _doCount - 1
            If cmdCommFailSafe(i).Tag = "0" Then
                strbin = "0" & strbin
            ElseIf cmdCommFailSafe(i).Tag = "1" Then
                strbin = "1" & strbin
            End If
            If (i + 1) Mod 4 = 0 Then
                j = j + 1
                sTemp(j) = BinToHex(strbin)
                strbin = ""
            ElseIf i = _doCount - 1 Then
                j = j + 1
                sTemp(j) = BinToHex(strbin)
            End If
        Next i

        ' An odd digit count gets a "0" high digit so the last byte is complete, e.g. 4 outputs
        ' give sTemp(2) = "0".
        If j Mod 2 = 1 Then
            sTemp(j + 1) = "0"
        End If

        ' Swaps each digit pair so every byte is written high nibble first. Example with 8 outputs
        ' where channels 0 and 5 are on: sTemp(1) = "1" and sTemp(2) = "2", giving "21".
        sCFS = sTemp(2) & sTemp(1) & sTemp(4) & sTemp(3) & sTemp(6) & sTemp(5) & sTemp(8) & sTemp(7) & sTemp(10) & sTemp(9)

        ' Writes _doCount coils starting at &H30 on station 0. The expected reply echoes the start
        ' and the count as four hex digits each, e.g. "00300008" for 8 outputs.
        strReadDataBin = Modbus0FH_RTU(0, &H30, _doCount, sCFS)
        System.Threading.Thread.Sleep(10) 'delay for 9531+7188EF-016  

        strCompare = Microsoft.VisualBasic.Right("000" & Hex(&H30), 4) & Microsoft.VisualBasic.Right("000" & Hex(_doCount), 4)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            'Delete tree node
            RemoveModuleNodes(g_SelectedNode)

            Exit Sub
        End If

        If strReadDataBin <> strCompare Then
            ClearDIDOForTimeout("Disconnected")
            SettingForTimeout(g_strErrMessage, vbExclamation, TimerSearch, True)

            Exit Sub
        End If

        ' Converts seconds to tenths for register 64, e.g. 12.5 gives 125, so the expected echo is
        ' "007D".
        iValue = CSng(txtTimeoutCFS.Text) * 10

        sData = iValue

        strCompare = Microsoft.VisualBasic.Right("000" & Hex(sData), 4)
        strReadDataBin = Modbus06H_RTU(0, 64, sData, False)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            'Delete tree node
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        End If

        If strReadDataBin <> strCompare Then '20110718 Modify from (strCompare , strReadData) to (strCompare , strReadDataBin)
            ' An OK status with a wrong echo is reported as a timeout rather than as "OK".
            If g_strErrMessage = "OK" Then g_strErrMessage = g_strTimeout
            ClearDIDOForTimeout("Disconnected")
            SettingForTimeout(g_strErrMessage, vbExclamation, TimerSearch, True)
            Exit Sub
        End If

        '-----06H(RTU Mode)-----
        strReadDataBin = CInt("&H" & strReadDataBin)

        ' Redisplays the value the device echoed, with one decimal, e.g. "007D" gives 125, shown
        ' as "12" plus the separator plus "5". A value of 5 shows as "0" plus the separator plus
        ' "5".
        iTemp = strReadDataBin
        iTemp = iTemp \ 10
        txtTimeoutCFS.Text = iTemp & g_sDecimalSeparator & Microsoft.VisualBasic.Right(strReadDataBin, 1)

        SettingForUpdateOK(g_strUpdateSuccess & Space(6), vbInformation, TimerSearch, True)
    End Sub

    ''' <summary>
    ''' Reads register 212 with the protocol in use and formats its four hex characters as "AA.BB",
    ''' e.g. "0102" becomes "01.02", storing the result in the current module info.
    ''' </summary>
    Private Sub ReadVersion(ByRef txtPass As TextBox)
        Dim strReadDataBin As String
        Dim sTemp As String, sTemp2 As String

        sTemp = ""
        sTemp2 = ""

        If g_sProtocol = "RTU" Then
            strReadDataBin = Modbus03H_RTU(g_iStation, 212, 1, False)
        Else
            strReadDataBin = Modbus03H_ASCII(g_iStation, 212, 1, False)
        End If

        If g_strErrMessage = "OK" And strReadDataBin <> "" Then
            sTemp = Mid(strReadDataBin, 1, 2)
            sTemp2 = Mid(strReadDataBin, 3, 2)
            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer = sTemp & "." & sTemp2
        ElseIf g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            ComIsDisconnected()
        End If

        ' The box shows the stored version even when the read fails, so it can keep an earlier
        ' value.
        txtPass.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer
    End Sub

End Class
