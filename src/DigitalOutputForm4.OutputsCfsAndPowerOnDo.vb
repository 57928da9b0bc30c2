' Reads and writes the digital outputs of an AR module over Modbus, covering live output
' switching, the communication fail-safe states and timeout, and the power-on output states. Each
' output button keeps its state in its Tag ("0" or "1"): Images(4) shows "1" and Images(5) shows
' "0". The buttons' Tags feed the hex display and the bulk fail-safe write. Output buttons write
' one coil at once and flip only after the device replies. Fail-safe and power-on buttons only
' flip their Tag until an update handler runs. Device handlers start with
' CommandButtonPreHandle(TimerSearch), check the shared g_strErrMessage ("OK" means success), and
' end by re-enabling TimerSearch or passing it to SettingParams.
Partial Public Class DigitalOutputForm4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes one output coil at address 16 + Index with Modbus function 05H, then mirrors the new
    ''' state in the button and in the hex text box.
    ''' </summary>
    Private Sub cmdDO_Click(ByVal Index As Integer)
        If g_sJasonKey = "JasonKey" Then Exit Sub
        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub

        Dim strLastCode As String
        Dim strDO_TxPattern As String
        Dim strBinDOAddress As String
        Dim intFC As Integer
        Dim strInputMessage As String
        Dim sData As String

        strInputMessage = "" 'for porting
        strDO_TxPattern = "" 'for porting

        ' The pattern is the opposite of the current Tag, so a click toggles the output: "0" sends
        ' FF (on) and "1" sends 00 (off), the two values a 05H coil write takes. Any other Tag
        ' leaves the pattern empty.
        If cmdDO(Index).Tag = "0" Then
            strDO_TxPattern = "FF"
        ElseIf cmdDO(Index).Tag = "1" Then
            strDO_TxPattern = "00"
        End If

        ' With g_flgUpdate set, the write goes to station 0 instead of the selected station.
        If g_flgUpdate = True Then
            g_iStation = 0
        End If

        strBinDOAddress = strDO_TxPattern & "00" 'DO group address is constant

        ' On Error Resume Next lets a failing Discard on a lost port reach the Err check, which
        ' sets the shared disconnected message and leaves before anything is sent. The setting
        ' stays in force for the rest of the method.
        On Error Resume Next 'Clear buffer
        If g_isEthernetConnected = False Then
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()
            If Err.Number > 0 Then
                g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
                ComIsDisconnected()
                Exit Sub
            End If
        End If

        '***** Modbus function code: 05H *****

        If _usesTcp = True Then '**************************TCP
            strInputMessage = Modbus05H_TCP(g_iStation, 16 + Index, strDO_TxPattern)
        Else
            ' Station 0 is always sent as RTU, even under ASCII. If the protocol is neither and
            ' the station is not 0, nothing is sent, strInputMessage stays "" and the timeout
            ' branch below runs.
            If g_sProtocol = "RTU" Or g_iStation = 0 Then '=========== Begin of RTU
                strInputMessage = Modbus05H_RTU(g_iStation, 16 + Index, strDO_TxPattern)

            ElseIf g_sProtocol = "ASCII" Then '=========== Begin of ASCII
                strInputMessage = Modbus05H_ASCII(g_iStation, 16 + Index, strDO_TxPattern)

            End If '=========== End of ASCII
        End If

        If g_isEthernetConnected = False Then
            ' A lost COM port shows up as this exact text in g_strErrMessage, so it is checked
            ' before the generic timeout branch.
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                ComIsDisconnected()
                Exit Sub
            End If
        End If

        If g_strErrMessage = "OK" And strInputMessage <> "" Then
            ' A reply counts only when the status is "OK" and the reply text is not empty. The
            ' pause depends on the baud rate.
            System.Threading.Thread.Sleep(Delay(g_iBaudRate))
        Else 'timeout
            ClearDIDOForTimeout("Disconnected")

            SettingForTimeout(g_strErrMessage, MsgBoxStyle.Exclamation, TimerSearch, False)
            Exit Sub
        End If

        ' The Tag flips only here, after a successful write, so the button keeps matching the
        ' device.
        If cmdDO(Index).Tag = "0" Then
            cmdDO(Index).Image = frmMainMDI.Image16.Images(4)
            cmdDO(Index).Tag = "1"
        ElseIf cmdDO(Index).Tag = "1" Then
            cmdDO(Index).Image = frmMainMDI.Image16.Images(5)
            cmdDO(Index).Tag = "0"
        End If

        strLastCode = ""
        ' The bits are built from the highest output down to output 0, so output 0 is the
        ' rightmost bit. With four outputs where only output 0 is on, strLastCode is "0001".
        For intFC = _digitalOutputCount - 1 To 0 Step -1
            strLastCode = strLastCode & cmdDO(intFC).Tag
        Next

        sData = "0" & BinToHex(strLastCode)

        txtDO.Text = "0x" & sData

        Cursor = System.Windows.Forms.Cursors.Default
        g_iSignalFrom = 1 '0.CommFailSafe & PowerOnStatus 1.Alarm Status 2.Timeout 3.SaveFlash 4.DO 5.OverLoad 6.OV/UN 7.WDT 8.Analog input

        ' Clearing the pressing flag and enabling TimerSearch hands control back to the polling
        ' timer.
        g_flgCmdPressing = False
        TimerSearch.Enabled = True
    End Sub

    Private Sub cmdDO0_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDO0.Click
        cmdDO_Click(0)
    End Sub

    Private Sub cmdDO1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDO1.Click
        cmdDO_Click(1)
    End Sub

    Private Sub cmdDO2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDO2.Click
        cmdDO_Click(2)
    End Sub

    Private Sub cmdDO3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDO3.Click
        cmdDO_Click(3)
    End Sub

    'Comm. Fail Safe for AR Modules
    Private Sub cmdCommFailSafe_Click(ByVal Index As Integer)
        ' Only flips the fail-safe button's Tag and image; nothing goes to the device here.
        ' cmdUpdateCFS_Click later writes all the Tags. Clicks are ignored while the tree is busy
        ' or after a failed exchange. They are refused with message 9031 while g_flgUpdate is off.
        If g_isTreeProcessing Then Exit Sub
        If g_flgUpdate = False Then
            MsgBox(LoadLangString("9031") & Space(6), MsgBoxStyle.Information, "ATC")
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

    Private Sub cmdCommFailSafe0_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCommFailSafe0.Click
        cmdCommFailSafe_Click(0)
    End Sub

    Private Sub cmdCommFailSafe1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCommFailSafe1.Click
        cmdCommFailSafe_Click(1)
    End Sub

    Private Sub cmdCommFailSafe2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCommFailSafe2.Click
        cmdCommFailSafe_Click(2)
    End Sub

    Private Sub cmdCommFailSafe3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCommFailSafe3.Click
        cmdCommFailSafe_Click(3)
    End Sub

    Private Sub txtTimeoutCFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTimeoutCFS.KeyPress
        ' Lets through the locale decimal separator, Backspace and the digits 0-9. Any other key
        ' is replaced with Chr(0), which cancels it.
        If Asc(e.KeyChar) = Asc(g_sDecimalSeparator) Then
        ElseIf Asc(e.KeyChar) = System.Windows.Forms.Keys.Back Or (Asc(e.KeyChar) >= Asc("0") And Asc(e.KeyChar) <= Asc("9")) Then
        Else
            e.KeyChar = Chr(0)
        End If
    End Sub

    Private Sub txtTimeoutCFS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTimeoutCFS.Leave
        ' Val keeps only the leading number and always reads "." as the decimal point, so ""
        ' becomes "0" and "12a" becomes "12"; the locale separator is swapped for "." first.
        sender.Text = Val(Replace(sender.Text, g_sDecimalSeparator, "."))
    End Sub

    ''' <summary>
    ''' Reloads the fail-safe states and timeout, then the power-on states, from the device, which
    ''' drops any unsent edits. ReadPODO runs only if ReadCFS succeeded. SettingParams(TimerSearch)
    ''' runs either way. Message 0512 appears only when both reads worked.
    ''' </summary>
    Private Sub cmdRestoreCFS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRestoreCFS.Click
        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub

        Dim flgReadCFS As Boolean

        On Error Resume Next 'Clear buffer
        If g_isEthernetConnected = False Then
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()
            If Err.Number > 0 Then
                g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
                ComIsDisconnected()
                Exit Sub
            End If
        End If

        flgReadCFS = ReadCFS(True) 'reload from inverter
        If flgReadCFS Then flgReadCFS = ReadPODO(True) 'reload from inverter

        SettingParams(TimerSearch)

        If flgReadCFS = False Then Exit Sub

        MsgBox(LoadLangString("0512") & Space(10), MsgBoxStyle.Information, "ATC")


    End Sub

    ''' <summary>
    ''' Validates the timeout, then writes the fail-safe coils with 0FH and the timeout register
    ''' with 06H. Both writes go to station 0, and each reply is checked against the expected echo.
    ''' Finally it chains to cmdUpdatePODO_Click. Any failed step stops the chain.
    ''' </summary>
    Private Sub cmdUpdateCFS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUpdateCFS.Click
        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub
        If isInitMode() = False Then Exit Sub

        ' Each failed check refocuses the box and shows its message. It then restores the cursor
        ' and TimerSearch itself before leaving.
        If Trim(txtTimeoutCFS.Text) = "" Then
            txtTimeoutCFS.Focus()
            MsgBox(LoadLangString("9032") & Space(6), MsgBoxStyle.Exclamation, "ATC")
            Cursor = System.Windows.Forms.Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        If IsNumeric(txtTimeoutCFS.Text) = False Then
            txtTimeoutCFS.Focus()
            MsgBox(LoadLangString("9033") & Space(6), MsgBoxStyle.Exclamation, "ATC")
            Cursor = System.Windows.Forms.Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        ' The timeout is one 16-bit register, so 0 to 65535 is the full unsigned range.
        If (Val(txtTimeoutCFS.Text) < 0 Or Val(txtTimeoutCFS.Text) > 65535) Then
            txtTimeoutCFS.Focus()
            MsgBox(LoadLangString("9034") & " 0 ~ 65535" & Space(6), MsgBoxStyle.Exclamation, "ATC")
            Cursor = System.Windows.Forms.Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        Dim intFC, intTimeoutCFS As Integer
        Dim sDO, sInputMessage, sResponded, sData, strTimeoutCFS As String
        Dim i As Integer
        Dim sHexDO(2) As String

        sInputMessage = "" 'for porting
        sDO = "" 'for porting

        '-------------------------------------------------write DO_CFS----------------------------------------

        On Error Resume Next 'Clear buffer
        If g_isEthernetConnected = False Then
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()
            If Err.Number > 0 Then
                g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
                ComIsDisconnected()
                Exit Sub
            End If
        End If


        i = 0

        ' Packs the Tags four at a time into nibbles. Each Tag is prepended, so output 0 ends up
        ' as the rightmost bit. Every fourth output, or the last one, closes a group into
        ' sHexDO(1) and then sHexDO(2). With Tags 1,0,1,1 on outputs 0 to 3, sDO grows "1", "01",
        ' "101", "1101".
        For intFC = 0 To _digitalOutputCount - 1
            If cmdCommFailSafe(intFC).Tag = "0" Then
                sDO = "0" & sDO

            ElseIf cmdCommFailSafe(intFC).Tag = "1" Then
                sDO = "1" & sDO

            End If

            If (intFC + 1) Mod 4 = 0 Then
                i = i + 1
                sHexDO(i) = BinToHex(sDO)
                sDO = "" '清空 (需要存入下一個sHexDO(i))
            ElseIf intFC = _digitalOutputCount - 1 Then
                i = i + 1
                sHexDO(i) = BinToHex(sDO)
            End If

        Next intFC

        ' An odd group count leaves the high nibble unset, so it becomes "0". In the example
        ' above, the payload is "0" followed by BinToHex("1101"). The two slots hold eight outputs
        ' at most.
        If i Mod 2 = 1 Then
            sHexDO(i + 1) = "0"
        End If
        sInputMessage = sHexDO(2) & sHexDO(1)  'String Connection

        '***** Modbus function code: 0FH *****
        If _usesTcp = True Then '********************TCP
            sResponded = Modbus0FH_TCP(0, &H30, _digitalOutputCount, sInputMessage)
        Else
            sResponded = Modbus0FH_RTU(0, &H30, _digitalOutputCount, sInputMessage)
        End If
        System.Threading.Thread.Sleep(50)
        ' The 0FH reply echoes the start address and the quantity as four hex digits each. With
        ' four outputs the expected text is "00300004".
        sData = Microsoft.VisualBasic.Right("000" & Hex(&H30), 4) & Microsoft.VisualBasic.Right("000" & Hex(_digitalOutputCount), 4)

        ' A lost COM port removes the selected module's tree nodes instead of going through
        ' ErrHandle.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        End If

        If sResponded <> sData Then
            ErrHandle()
            Exit Sub
        End If

        '-------------------------------------------------write TimeoutCFS----------------------------------------

        intTimeoutCFS = txtTimeoutCFS.Text
        ' The assignment to an Integer above rounds away any fraction that the decimal separator
        ' allowed, so only whole values are sent.
        strTimeoutCFS = CStr(intTimeoutCFS)

        '***** Modbus function code: 06H *****

        sData = Microsoft.VisualBasic.Right("000" & Hex(strTimeoutCFS), 4)

        ' The 06H reply must echo the value as four hex digits: 30 is expected as "001E" and 65535
        ' as "FFFF".
        If _usesTcp = True Then
            sResponded = Modbus06H_TCP(0, &HB0, strTimeoutCFS, False)
        Else
            sResponded = Modbus06H_RTU(0, &HB0, strTimeoutCFS, False)
        End If
        System.Threading.Thread.Sleep(50)

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        End If

        If sResponded <> sData Then
            ErrHandle()
            Exit Sub
        End If

        ' The echoed hex is converted back to decimal, so the box shows the value the device
        ' confirmed.
        txtTimeoutCFS.Text = CInt("&H" & sResponded)

        ' Runs only after both writes matched their expected replies, so one click also pushes the
        ' power-on states.
        cmdUpdatePODO_Click(eventSender, eventArgs)

    End Sub

    ''' <summary>
    ''' Reads register 0xD4 with 03H and joins the first two and next two hex digits as "HH.LL", so
    ''' "0105" becomes "01.05". The result is stored in the current module's sVer. The box is filled
    ''' from sVer even after a failed read, so it then shows the value stored earlier.
    ''' </summary>
    Private Sub ReadVersion(ByRef txtPass As System.Windows.Forms.TextBox)
        Dim sInputMessage As String

        Dim strVersionH, strVersionL As String
        strVersionH = ""
        strVersionL = ""

        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadVersion"
        If _usesTcp = True Then
            sInputMessage = Modbus03H_TCP(g_iStation, &HD4, 1, False)
        Else
            If g_sProtocol = "RTU" Then
                sInputMessage = Modbus03H_RTU(g_iStation, &HD4, 1, False)
            Else 'g_sProtocol = "ASCII"
                sInputMessage = Modbus03H_ASCII(g_iStation, &HD4, 1, False)
            End If
        End If
        If g_strErrMessage = "OK" And sInputMessage <> "" Then 'neither timeout nor disconnected
            strVersionH = Microsoft.VisualBasic.Mid(sInputMessage, 1, 2)
            strVersionL = Microsoft.VisualBasic.Mid(sInputMessage, 3, 2)

            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer = strVersionH & "." & strVersionL
        ElseIf g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            If g_isEthernetConnected = False Then
                ComIsDisconnected()
            End If
        End If
        txtPass.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer
    End Sub

    '------------------------------ARModules----------------------------

    'Comm. Fail Safe for AR Modules
    Private Function ReadCFS(ByVal flgAlarm As Boolean) As Boolean
        ' Leaving here returns the Boolean default False, which callers treat as a failed read.
        If g_sJasonKey = "JasonKey" Then Exit Function

        Dim sInputMessage As String
        Dim aryDIDO(), sInputMsgDO, sInputMsgDO_H, sInputMsgDO_L As String
        Dim i As Integer

        'Read DO (Comm. Fail Safe)

        If g_strErrMessage <> "OK" Then Return False

        sInputMessage = ""
        ' Holds one "0"/"1" character per output.
        ReDim aryDIDO(_digitalOutputCount - 1)

        '***** Modbus function code: 01H *****
        sInputMsgDO = ""
        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadCFS1"
        If _usesTcp = True Then '**************************TCP
            ' Reads the coil block at 0x30, the same block cmdUpdateCFS_Click writes.
            sInputMsgDO = Modbus01H_TCP(g_iStation, &H30, _digitalOutputCount, False)
        Else
            If g_sProtocol = "RTU" Then
                sInputMsgDO = Modbus01H_RTU(g_iStation, &H30, _digitalOutputCount, False)
            ElseIf g_sProtocol = "ASCII" Then
                sInputMsgDO = Modbus01H_ASCII(g_iStation, &H30, _digitalOutputCount, False)
            End If
        End If

        ' While querying is stopped, returns True without touching the buttons. Callers read that
        ' as success.
        If g_flgStopQuerying Then Return True 'System is rebooting

        ' Both failure branches clear the display and alarm only when flgAlarm is True; otherwise
        ' they fail silently. A disconnection also removes the module's tree nodes.
        If g_strErrMessage = "OK" And sInputMsgDO <> "" Then '收到回復
            ' do nothing!
        ElseIf g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)

            If flgAlarm Then
                ClearDIDOForTimeout("Disconnected")
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "ATC")
            End If
            Return False
        Else
            If flgAlarm Then
                ClearDIDOForTimeout("Disconnected")
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "ATC")
            End If
            Return False
        End If

        ' Coil replies put output 0 in each byte's lowest bit, so every byte is expanded to bits
        ' and reversed. For example, bits 00000101 become 10100000, which sets outputs 0 and 2.
        ' With more than eight outputs, the two bytes are reversed separately and only four bits
        ' of the second byte are kept, which are outputs 8 to 11.
        If _digitalOutputCount <= 8 Then
            sInputMsgDO = HexToBin(sInputMsgDO)
            sInputMsgDO = Reverse(sInputMsgDO)
        Else '(m_iDIDO = 16) or (m_iDIDO = 12)
            sInputMsgDO_H = Mid(sInputMsgDO, 1, 2)
            sInputMsgDO_L = Mid(sInputMsgDO, 3, 2)

            sInputMsgDO_H = HexToBin(sInputMsgDO_H)
            sInputMsgDO_H = Reverse(sInputMsgDO_H)

            sInputMsgDO_L = HexToBin(sInputMsgDO_L)
            sInputMsgDO_L = Reverse(sInputMsgDO_L)

            sInputMsgDO_L = Microsoft.VisualBasic.Left(sInputMsgDO_L, 4)

            sInputMsgDO = sInputMsgDO_H & sInputMsgDO_L
        End If

        ' A character other than "0" or "1" leaves that button unchanged.
        For i = 0 To _digitalOutputCount - 1
            aryDIDO(i) = Microsoft.VisualBasic.Mid(sInputMsgDO, i + 1, 1)
            If aryDIDO(i) = "0" Then
                cmdCommFailSafe(i).Image = frmMainMDI.Image16.Images(5)
                cmdCommFailSafe(i).Tag = "0"
            ElseIf aryDIDO(i) = "1" Then
                cmdCommFailSafe(i).Image = frmMainMDI.Image16.Images(4)
                cmdCommFailSafe(i).Tag = "1"
            End If
        Next i

        '***** Modbus function code: 03H *****
        g_iSignalFrom = 2
        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadCFS2"
        If _usesTcp = True Then '**************************TCP
            ' Reads the timeout register 0xB0 that cmdUpdateCFS_Click writes. The hex reply is
            ' shown in decimal, so "001E" shows as 30.
            sInputMessage = Modbus03H_TCP(g_iStation, &HB0, 1, False)
        Else
            If g_sProtocol = "RTU" Then
                sInputMessage = Modbus03H_RTU(g_iStation, &HB0, 1, False)
            ElseIf g_sProtocol = "ASCII" Then
                sInputMessage = Modbus03H_ASCII(g_iStation, &HB0, 1, False)
            End If
        End If
        If g_flgStopQuerying Then Return True 'System is rebooting

        If g_strErrMessage = "OK" And sInputMessage <> "" Then '收到回復
            ' do nothing!
        ElseIf g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)

            If flgAlarm Then
                ClearDIDOForTimeout("Disconnected")
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "ATC")
            End If
            Return False
        Else
            If flgAlarm Then
                ClearDIDOForTimeout("Disconnected")
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "ATC")
            End If
            Return False
        End If

        sInputMessage = CInt("&H" & sInputMessage)
        txtTimeoutCFS.Text = sInputMessage

        Return True
    End Function

    'PowerOn Status for AR Modules
    Private Sub cmdPowerOnDO_Click(ByVal Index As Integer)
        ' Same rules as the fail-safe buttons: it only flips the power-on button's Tag and image,
        ' and nothing is sent here.
        If g_isTreeProcessing Then Exit Sub
        If g_flgUpdate = False Then
            MsgBox(LoadLangString("9031") & Space(6), MsgBoxStyle.Information, "ATC")
            Exit Sub
        End If
        If g_strErrMessage <> "OK" Then Exit Sub

        If cmdPowerOnDO(Index).Tag = "0" Then
            cmdPowerOnDO(Index).Image = frmMainMDI.Image16.Images(4)
            cmdPowerOnDO(Index).Tag = "1"

        ElseIf cmdPowerOnDO(Index).Tag = "1" Then
            cmdPowerOnDO(Index).Image = frmMainMDI.Image16.Images(5)
            cmdPowerOnDO(Index).Tag = "0"

        End If
    End Sub

    Private Sub cmdPowerOnDO0_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPowerOnDO0.Click
        cmdPowerOnDO_Click(0)
    End Sub

    Private Sub cmdPowerOnDO1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPowerOnDO1.Click
        cmdPowerOnDO_Click(1)
    End Sub

    Private Sub cmdPowerOnDO2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPowerOnDO2.Click
        cmdPowerOnDO_Click(2)
    End Sub

    Private Sub cmdPowerOnDO3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPowerOnDO3.Click
        cmdPowerOnDO_Click(3)
    End Sub


    ''' <summary>
    ''' Reloads only the power-on states, with alarms shown on failure. SettingParams(TimerSearch)
    ''' runs either way, and message 0512 appears only after a successful read.
    ''' </summary>
    Private Sub cmdRestorePODO_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRestorePODO.Click
        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub

        Dim flgReadPODO As Boolean

        On Error Resume Next 'Clear buffer
        If g_isEthernetConnected = False Then
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()
            If Err.Number > 0 Then
                g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
                ComIsDisconnected()
                Exit Sub
            End If
        End If


        flgReadPODO = ReadPODO(True) 'reload from inverter

        SettingParams(TimerSearch)

        If flgReadPODO = False Then Exit Sub

        MsgBox(LoadLangString("0512") & Space(10), MsgBoxStyle.Information, "ATC")


    End Sub


End Class
