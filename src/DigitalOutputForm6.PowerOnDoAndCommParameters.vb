' Shows and edits the power-on state of the digital outputs, and the module's station number,
' protocol, baud rate, parity and stop bits. cmdPowerOnDO buttons keep each output's state in
' their Tag ("1" on, "0" off) with a matching image. ReadPODO fills those Tags from a Modbus 01H
' read at address 32, and cmdUpdatePODO_Click packs them into a 0FH write to that same address.
' ReadModuleCommParameters reads five registers from 299, with up to three tries, and fills the
' controls from the reply; otherwise it falls back to the cached module record and the current
' port settings. Most calls check g_strErrMessage first and do nothing unless it is "OK".
Imports System.Threading
Imports System.IO.Ports
Imports System.Math
Imports System.Management
Imports Microsoft.Office.Interop
Imports VB = Microsoft.VisualBasic

Partial Public Class DigitalOutputForm6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Toggles one power-on output locally and sends nothing to the module. Only update mode
    ''' (g_flgUpdate) allows edits. Image 4 marks on and image 5 marks off, the same pair ReadPODO
    ''' uses. A Tag other than "0" or "1" is left unchanged.
    ''' </summary>
    Private Sub cmdPowerOnDO_Click(ByVal Index As Integer)
        If g_isTreeProcessing Then Exit Sub
        If Not g_flgUpdate Then
            MsgBox(LoadLangString("9031") & Space$(6), MsgBoxStyle.Information, "ATC")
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

    Private Sub cmdPowerOnDO4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPowerOnDO4.Click
        cmdPowerOnDO_Click(4)
    End Sub

    Private Sub cmdPowerOnDO5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPowerOnDO5.Click
        cmdPowerOnDO_Click(5)
    End Sub

    Private Sub cmdPowerOnDO6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPowerOnDO6.Click
        cmdPowerOnDO_Click(6)
    End Sub

    ''' <summary>
    ''' Discards any stale serial bytes, then re-reads the power-on outputs from the module and
    ''' overwrites the local button states.
    ''' </summary>
    Private Sub cmdRestorePODO_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRestorePODO.Click
        Dim flgRead As Boolean
        If Not CommandButtonPreHandle(TimerSearch) Then Exit Sub

        On Error Resume Next
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()

        ' On Error Resume Next is active, so a failing discard shows up only here, through
        ' Err.Number, and is treated as a lost port.
        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            Exit Sub
        End If

        flgRead = ReadPODO(True)
        ' SettingParams runs before the success check, so it runs whether or not the read worked.
        ' Only a successful read shows the confirmation box.
        SettingParams(TimerSearch)
        If Not flgRead Then Exit Sub

        MsgBox(LoadLangString("0512") & Space$(10), MsgBoxStyle.Information, "ATC")
    End Sub

    ''' <summary>
    ''' Packs the power-on button states into a bit string and writes it to the outputs starting at
    ''' address 32. It then treats the reply as success only if it echoes that start address and
    ''' count.
    ''' </summary>
    Private Sub cmdUpdatePODO_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUpdatePODO.Click
        Dim i As Integer
        Dim j As Integer
        Dim sRValue As String
        Dim sAddress As String
        Dim tempOneByte As String
        Dim arrValue() As String
        Dim tempAccumulateByte As String
        Dim sOverAllValue As String

        If Not CommandButtonPreHandle(TimerSearch) Then Exit Sub

        tempAccumulateByte = ""
        tempOneByte = ""
        ReDim arrValue(2)
        On Error Resume Next

        i = 0
        ' Each bit is prepended, so within a group of four the higher index ends up leftmost. Each
        ' full group of four is converted and stored in arrValue(1), then arrValue(2). Bits left
        ' after the last full group of four are never converted.
        For j = 0 To UBound(cmdPowerOnDO, 1)
            '===== Build Hex Value (Start)=====
            If cmdPowerOnDO(j).Tag = "0" Then
                tempOneByte = "0" & tempOneByte
            ElseIf cmdPowerOnDO(j).Tag = "1" Then
                tempOneByte = "1" & tempOneByte
            End If

            '===== Change To Hex Value (Start)=====
            If (j + 1) Mod 4 = 0 Then
                i = i + 1
                arrValue(i) = BinToHex(tempOneByte)
                tempOneByte = ""
            End If
            '===== Change To Hex Value (End)=====

            '===== Build Hex Value (End)=====
        Next j
        ' The second group (buttons 4–7) goes first as the high part. For example, with only
        ' buttons 0 and 5 on, the groups are "0001" and "0010", and the value is the hex of "0010"
        ' followed by the hex of "0001".
        sOverAllValue = arrValue(2) & arrValue(1)
        sRValue = Modbus0FH_RTU(0, CStr(32), DoCount, sOverAllValue)
        ' The expected echo is four hex digits of start address plus four of count. With DoCount 8
        ' that is "0020" & "0008" = "00200008", which matches the start address and quantity that
        ' a Modbus 0FH reply returns.
        sAddress = Strings.Right("000" & Hex(32), 4) & Strings.Right("000" & Hex(DoCount), 4)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        End If
        If sRValue <> sAddress Then
            ClearDIDOForTimeout("Disconnected")
            SettingForTimeout(g_strErrMessage, MsgBoxStyle.Exclamation, TimerSearch, True)
            Exit Sub
        Else
            Thread.Sleep(1000)
            SettingForUpdateOK(g_strUpdateSuccess & Space$(6), MsgBoxStyle.Information, TimerSearch, True)
        End If

    End Sub

    ''' <summary>
    ''' Reads the power-on coils and sets each button's image and Tag from them. It returns True on
    ''' success, and also when querying has been stopped, in which case the buttons are left
    ''' untouched. It returns False on error; with flgAlarm set, it also clears the display and
    ''' shows the error.
    ''' </summary>
    Private Function ReadPODO(ByVal flgAlarm As Boolean) As Boolean

        Dim i As Integer
        Dim arrPODOValue() As String
        Dim sPODOValue As String
        Dim tempValue1 As String
        Dim tempValue2 As String

        ' When the key equals that literal, the function leaves without any read and returns the
        ' default, False.
        If g_sGartatiaKey = "GartatiaKey" Then Exit Function

        If g_strErrMessage <> "OK" Then
            ReadPODO = False
            Exit Function
        End If

        '===== Read PODO (Start)=====
        sPODOValue = ""
        ReDim arrPODOValue(DoCount - 1)

        ' The log tag is characters 2–5 of the group box caption, followed by the call name.
        g_sLog = Mid$(grpARModules.Text, 2, 4) & "ReadPODO1"

        ' Any protocol other than RTU or ASCII leaves sPODOValue empty, so the code below takes
        ' the failure path.
        If g_sProtocol = "RTU" Then
            sPODOValue = Modbus01H_RTU(g_iStation, 32, DoCount, False)
        ElseIf g_sProtocol = "ASCII" Then
            sPODOValue = Modbus01H_ASCII(g_iStation, 32, DoCount, False)
        End If

        Thread.Sleep(g_iDelay)
        If g_flgStopQuerying Then
            ReadPODO = True
            Exit Function
        End If
        ' The empty Then branch means that only an OK status together with a non-empty reply
        ' continues to decoding.
        If g_strErrMessage = "OK" AndAlso sPODOValue <> "" Then
        Else
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                RemoveModuleNodes(g_SelectedNode)
            End If
            If flgAlarm Then
                ClearDIDOForTimeout("Disconnected")
                MsgBox(g_strErrMessage & Space$(6), MsgBoxStyle.Exclamation, "ATC")
            End If
            ReadPODO = False
            Exit Function
        End If

        ' Modbus packs the first coil into the lowest bit of each byte, so each byte's bits are
        ' reversed to put output 0 first. For example, byte "05" has bits 00000101, which reverse
        ' to 10100000, so outputs 0 and 2 are on. With more than eight outputs, only 8 + 4 = 12
        ' bits are built.
        If DoCount <= 8 Then
            sPODOValue = HexToBin(sPODOValue)
            sPODOValue = Reverse(sPODOValue)
        Else
            tempValue1 = Mid(sPODOValue, 1, 2)
            tempValue2 = Mid(sPODOValue, 3, 2)
            tempValue1 = HexToBin(tempValue1)
            tempValue1 = Reverse(tempValue1)
            tempValue2 = HexToBin(tempValue2)
            tempValue2 = Strings.Left(Reverse(tempValue2), 4)
            sPODOValue = tempValue1 & tempValue2
        End If

        ' A position past the decoded bit string gives an empty string from Mid$, and that button
        ' keeps its previous state.
        For i = 0 To (DoCount - 1)
            arrPODOValue(i) = Mid$(sPODOValue, i + 1, 1)
            If arrPODOValue(i) = "0" Then
                cmdPowerOnDO(i).Image = frmMainMDI.Image16.Images(5)
                cmdPowerOnDO(i).Tag = "0"
            ElseIf arrPODOValue(i) = "1" Then
                cmdPowerOnDO(i).Image = frmMainMDI.Image16.Images(4)
                cmdPowerOnDO(i).Tag = "1"
            End If
        Next i
        ReadPODO = True
    End Function

    ''' <summary>
    ''' Enables or disables the station, protocol and serial-setting controls and their update
    ''' button as one group. Only update mode leaves them editable.
    ''' </summary>
    Private Sub SetComponents(ByVal IsEnabled As Boolean)
        txtDec.Enabled = IsEnabled
        cmdUp.Enabled = IsEnabled
        cmdDown.Enabled = IsEnabled
        cboBaudRate.Enabled = IsEnabled
        cboParity.Enabled = IsEnabled
        cboStopBits.Enabled = IsEnabled
        cboProtocol.Enabled = IsEnabled
        cmdUpdateModuleCommParameter.Enabled = IsEnabled
    End Sub

    ''' <summary>
    ''' Fills the station, protocol, baud rate, parity, stop bits and version fields for the
    ''' selected module node. Live register values are used when the read succeeds; otherwise the
    ''' cached module record and current port settings are used.
    ''' </summary>
    Private Sub ReadModuleCommParameters(ByVal sWholeModuleType As String)
        Dim iDecValue As Integer
        Dim sAnotherDecValue As String
        Dim sDecValue As String
        Dim sValue As String = ""
        Dim i As Integer
        Dim iBracketPos As Integer


        ' In update mode the caption drops its first three characters and station 0 is addressed.
        ' Otherwise the node text carries the station in brackets: for "(12)ABC", iBracketPos is
        ' 4, the station is Mid$(s, 2, 2) = 12 and the caption is "ABC".
        If g_flgUpdate Then
            g_sCaption = Strings.Right(sWholeModuleType, Len(sWholeModuleType) - 3)
            g_iStation = 0
            SetComponents(True)
        Else

            iBracketPos = InStr(sWholeModuleType, ")")
            g_sCaption = Strings.Right(sWholeModuleType, Len(sWholeModuleType) - iBracketPos)
            g_iStation = CInt(Val(Mid$(sWholeModuleType, 2, iBracketPos - 2)))
            SetComponents(False)
        End If

        ' This node index selects the module record in g_arrCOMModule that is read and written
        ' below.
        g_iModInfoIndex = g_SelectedNode.Index
        If g_sGartatiaKey = "GartatiaKey" Then
            txtDec.Text = CStr(g_iStation)
            Exit Sub
        End If
        ''===== Read Baud Rate Start =====
        sDecValue = ""
        sAnotherDecValue = ""

        g_flgRedo = True
        g_sLog = Mid$(grpARModules.Text, 2, 4) & "ReadModule"
        ' Up to three tries, 10 ms apart, stop early on a non-empty OK reply or when
        ' g_flgReloadFrom is set. g_flgRedo stays True for the whole loop. A protocol other than
        ' RTU or ASCII leaves sValue empty, so every try fails.
        For i = 1 To 3
            If g_sProtocol = "RTU" And g_strErrMessage = "OK" Then
                sValue = Modbus03H_RTU(g_iStation, 299, 5, False)
            ElseIf g_sProtocol = "ASCII" And g_strErrMessage = "OK" Then
                sValue = Modbus03H_ASCII(g_iStation, 299, 5, False)
            End If

            If g_strErrMessage <> "OK" Or sValue = "" Then
            Else
                Exit For
            End If
            If g_flgReloadFrom Then Exit For
            Thread.Sleep(10)
        Next i
        g_flgRedo = False
        If g_flgStopQuerying Then Exit Sub

        ' The reply holds five registers of four hex digits each: station (1–4), protocol (5–8),
        ' baud code (9–12), parity (13–16) and stop bits (17–20). For example, "000C" gives 12 and
        ' a hex field of "0C", with a leading zero added for one-digit values.
        If g_strErrMessage = "OK" And sValue <> "" Then
            sAnotherDecValue = Mid$(sValue, 1, 4)
            iDecValue = CInt(Val("&H" & sAnotherDecValue))
            sDecValue = Hex(iDecValue)
            txtHex.Text = IIf(Len(sDecValue) = 1, "0" & sDecValue, sDecValue)

            '===== Record Str Property =====
            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationDec = CStr(iDecValue)
            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationHex = txtHex.Text
            '===== Record Str Property =====
            If g_iStation = 0 Then
                ' A "*" prefix on the hex field marks that station 0 was addressed, which is the
                ' update-mode case.
                txtHex.Text = "*" & txtHex.Text
            End If
            txtDec.Text = CStr(iDecValue)


        ElseIf g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            ComIsDisconnected()
            Exit Sub
        Else
            txtDec.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationDec
            txtHex.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationHex
            '===== Add * Index In Update ComParameter Function=====
            If g_flgUpdate Then
                txtHex.Text = "*" & txtHex.Text
            End If
        End If

        ' Protocol code 0000, 0001 or 0002 selects RTU, ASCII or Free. An unlisted code leaves the
        ' combo as it was.
        If g_strErrMessage = "OK" And sValue <> "" Then
            sAnotherDecValue = Mid$(sValue, 5, 4)
            If sAnotherDecValue = "0000" Then
                cboProtocol.Text = "Modbus-RTU"
            ElseIf sAnotherDecValue = "0001" Then
                cboProtocol.Text = "Modbus-ASCII"
            ElseIf sAnotherDecValue = "0002" Then
                cboProtocol.Text = "Modbus-Free"
            End If
        Else
            If g_sProtocol = "RTU" Then
                cboProtocol.Text = "Modbus-RTU"
            ElseIf g_sProtocol = "ASCII" Then
                cboProtocol.Text = "Modbus-ASCII"
            ElseIf g_sProtocol = "Free" Then
                cboProtocol.Text = "Modbus-Free"
            End If
        End If

        ' Baud codes 0000–000F map in order onto the listed rates. Any other code leaves the combo
        ' unchanged. On failure the combo shows the port's current rate instead.
        If g_strErrMessage = "OK" And sValue <> "" Then
            sAnotherDecValue = Mid$(sValue, 9, 4)
            If sAnotherDecValue = "0000" Then
                cboBaudRate.Text = "1200"
            ElseIf sAnotherDecValue = "0001" Then
                cboBaudRate.Text = "2400"
            ElseIf sAnotherDecValue = "0002" Then
                cboBaudRate.Text = "4800"
            ElseIf sAnotherDecValue = "0003" Then
                cboBaudRate.Text = "9600"
            ElseIf sAnotherDecValue = "0004" Then
                cboBaudRate.Text = "14400"
            ElseIf sAnotherDecValue = "0005" Then
                cboBaudRate.Text = "19200"
            ElseIf sAnotherDecValue = "0006" Then
                cboBaudRate.Text = "28800"
            ElseIf sAnotherDecValue = "0007" Then
                cboBaudRate.Text = "38400"
            ElseIf sAnotherDecValue = "0008" Then
                cboBaudRate.Text = "57600"
            ElseIf sAnotherDecValue = "0009" Then
                cboBaudRate.Text = "115200"
            ElseIf sAnotherDecValue = "000A" Then
                cboBaudRate.Text = "230400"
            ElseIf sAnotherDecValue = "000B" Then
                cboBaudRate.Text = "460800"
            ElseIf sAnotherDecValue = "000C" Then
                cboBaudRate.Text = "921600"
            ElseIf sAnotherDecValue = "000D" Then
                cboBaudRate.Text = "1843200"
            ElseIf sAnotherDecValue = "000E" Then
                cboBaudRate.Text = "3686400"
            ElseIf sAnotherDecValue = "000F" Then
                cboBaudRate.Text = "4500000"
            End If
        Else
            cboBaudRate.Text = CStr(g_iBaudRate)
        End If
        '===== Read Baud Rate End =====

        '===== Read Parity Start =====
        If g_strErrMessage = "OK" And sValue <> "" Then
            sAnotherDecValue = Mid$(sValue, 13, 4)
        Else
            ' The fallback turns the first character of g_sSettings ('n', 'o' or 'e') into the
            ' register code, so both paths share one code-to-text table below.
            sAnotherDecValue = Mid$(g_sSettings, 1, 1)
            If sAnotherDecValue = "n" Then
                sAnotherDecValue = "0000"
            ElseIf sAnotherDecValue = "o" Then
                sAnotherDecValue = "0001"
            ElseIf sAnotherDecValue = "e" Then
                sAnotherDecValue = "0002"
            End If
        End If

        If sAnotherDecValue = "0000" Then
            cboParity.Text = "None"
        ElseIf sAnotherDecValue = "0001" Then
            cboParity.Text = "Odd"
        ElseIf sAnotherDecValue = "0002" Then
            cboParity.Text = "Even"
        End If
        '===== Read Parity End =====

        '===== Read StopBits Start =====
        If g_strErrMessage = "OK" And sValue <> "" Then
            sAnotherDecValue = Mid$(sValue, 17, 4)
        Else
            ' Character 5 of g_sSettings is the stop-bit count. For example, "n,8,1" gives "1",
            ' which maps to "0000" and then to the text "1".
            sAnotherDecValue = Mid$(g_sSettings, 5, 1)
            If sAnotherDecValue = "1" Then
                sAnotherDecValue = "0000"
            ElseIf sAnotherDecValue = "2" Then
                sAnotherDecValue = "0001"
            End If
        End If
        If sAnotherDecValue = "0000" Then
            cboStopBits.Text = "1"
        ElseIf sAnotherDecValue = "0001" Then
            cboStopBits.Text = "2"
        End If
        '===== Read StopBits End =====

        If g_strErrMessage = "OK" And sValue <> "" Then
            ReadVersion(txtVer)
        Else
            txtVer.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer
        End If

        ' These two fields always come from the cached record, even after a successful read.
        txtCSEnable.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sCSEnable
        txtCSFlag.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sCSFlag
    End Sub

    ''' <summary>
    ''' Puts the outputs, inputs, counters and timers into their blank or off look after a failed
    ''' exchange, and shows image 3 in the status bar.
    ''' </summary>
    Private Sub ClearDIDOForTimeout(ByVal sPassMsg As String)
        Dim j As Integer
        Dim k As Integer

        ' Images are reset for DoCount outputs and _diCount inputs, and sPassMsg goes to
        ' the status bar.
        For k = 0 To DoCount - 1
            cmdDO(k).Image = frmMainMDI.Image16.Images(5)
            cmdCommFailSafe(k).Image = frmMainMDI.Image16.Images(5)
            cmdPowerOnDO(k).Image = frmMainMDI.Image16.Images(5)
        Next k

        For j = 0 To _diCount - 1
            picDI(j).Image = ImageBulb.Images(1)
        Next j
        ClearRFValue()
        txtTimeoutCFS.Text = ""
        txtDI.Text = ""
        txtDO.Text = ""
        frmMainMDI.Status4.Text = sPassMsg
        frmMainMDI.Status4.Image = frmMainMDI.Image16.Images(3)
    End Sub


    ''' <summary>
    ''' Clears a fixed set of 16 counter and timer fields and shows both run and stop buttons as
    ''' off.
    ''' </summary>
    Private Sub ClearRFValue()
        Dim i As Integer
        For i = 0 To 15
            txtCounter(i).Text = ""
            txtTimer(i).Text = ""
        Next i
        cmdRFRun.Image = frmMainMDI.Image16.Images(5)
        cmdRFStop.Image = frmMainMDI.Image16.Images(5)
    End Sub

    ''' <summary>
    ''' Steps the station number up within 1–255, wrapping from 255 to 1. An empty field gives Val 0
    ''' and becomes 1.
    ''' </summary>
    Private Sub cmdUp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUp.Click
        If Val(txtDec.Text) = 255 Then
            txtDec.Text = CStr(1)
        Else
            txtDec.Text = CStr(Val(txtDec.Text) + 1)
        End If
    End Sub

    ''' <summary>
    ''' Steps down within 1–255. Any value of 1 or less, including an empty field, wraps to 255.
    ''' </summary>
    Private Sub cmdDown_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDown.Click
        If Val(txtDec.Text) <= 1 Then
            txtDec.Text = CStr(255)
        Else
            txtDec.Text = CStr(Val(txtDec.Text) - 1)
        End If
    End Sub

    ''' <summary>
    ''' Clamps a typed station to 1–255 when focus leaves the box. An empty box counts as 0 and
    ''' becomes 1.
    ''' </summary>
    Private Sub txtDec_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDec.Leave
        If Val(txtDec.Text) = 0 Then
            txtDec.Text = CStr(1)
        ElseIf Val(txtDec.Text) > 255 Then
            txtDec.Text = CStr(255)
        End If
    End Sub

    ''' <summary>
    ''' Only backspace (8) and the digits '0'–'9' (48–57) get through. Any other key is replaced by
    ''' Chr(0) and so never reaches the text box.
    ''' </summary>
    Private Sub txtDec_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtDec.KeyPress
        If Asc(eventArgs.KeyChar) = 8 OrElse (Asc(eventArgs.KeyChar) >= 48 AndAlso Asc(eventArgs.KeyChar) <= 57) Then
        Else
            eventArgs.KeyChar = Chr(0)
        End If
    End Sub

    ''' <summary>
    ''' Delete is handled in two steps: KeyDown saves the current text and sets the flag, and KeyUp
    ''' puts the text back, so Delete cannot blank the choice. m_sPreCboText and m_flgPressDel are
    ''' shared by all three combos, and any other key resets the flag.
    ''' </summary>
    Private Sub cboBaudRate_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboBaudRate.KeyDown
        If eventArgs.KeyCode = System.Windows.Forms.Keys.Delete Then
            m_sPreCboText = cboBaudRate.Text
            m_flgPressDel = True
        Else
            m_flgPressDel = False
        End If
    End Sub

    Private Sub cboBaudRate_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboBaudRate.KeyUp
        If m_flgPressDel Then
            cboBaudRate.Text = m_sPreCboText
        End If
    End Sub

    ''' <summary>
    ''' Every typed character is dropped, so the combo can change only by picking from its list.
    ''' </summary>
    Private Sub cboBaudRate_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboBaudRate.KeyPress
        eventArgs.KeyChar = Chr(0)
    End Sub

    Private Sub cboParity_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboParity.KeyDown
        If eventArgs.KeyCode = System.Windows.Forms.Keys.Delete Then
            m_sPreCboText = cboParity.Text
            m_flgPressDel = True
        Else
            m_flgPressDel = False
        End If
    End Sub

    Private Sub cboParity_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboParity.KeyUp
        If m_flgPressDel Then
            cboParity.Text = m_sPreCboText
        End If
    End Sub

    ''' <summary>
    ''' Same as for the baud combo: typing is blocked, so only list items can be chosen.
    ''' </summary>
    Private Sub cboParity_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboParity.KeyPress
        eventArgs.KeyChar = Chr(0)
    End Sub

    Private Sub cboStopBits_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboStopBits.KeyDown
        If eventArgs.KeyCode = System.Windows.Forms.Keys.Delete Then
            m_sPreCboText = cboStopBits.Text
            m_flgPressDel = True
        Else
            m_flgPressDel = False
        End If
    End Sub

    Private Sub cboStopBits_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboStopBits.KeyUp
        If m_flgPressDel Then
            cboStopBits.Text = m_sPreCboText
        End If
    End Sub

    ''' <summary>
    ''' Same rule for stop bits: typed characters are swallowed, so only a list pick changes the
    ''' value.
    ''' </summary>
    Private Sub cboStopBits_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboStopBits.KeyPress
        eventArgs.KeyChar = Chr(0)
    End Sub


End Class
