' Handles the digital-output, communication fail-safe and power-on output buttons of a module
' settings form, and moves their values to and from the device over Modbus. The transport is TCP
' when _useTcp is set; otherwise RTU or ASCII is chosen by g_sProtocol. A DO button writes one
' coil and flips its Tag between "0" and "1" only after the device confirms the write. Fail-safe
' and power-on buttons change only their local Tag and image; cmdUpdateCFS_Click later packs the
' fail-safe Tags into one multiple-coil write, writes the timeout register and then runs
' cmdUpdatePODO_Click. ReadCFS reads the same coils and register back, and every step is gated by
' the shared globals g_strErrMessage, g_flgUpdate and TimerSearch.
Option Strict Off
Option Explicit On
Partial Public Class ModuleSettingsForm9
	Inherits System.Windows.Forms.Form
	'=========================================================
	'Declare first button array

	'=========================================================

	'=========================================================
	Private Sub cmdDO_Click(ByVal Index As Integer)
		' Writes one output coil for button Index, then redraws the button and the hex summary.
		' The Tag holds the current state ("0" off, "1" on), so the value written is the opposite
		' state. Any failure returns before the Tag changes, so the button only shows states the
		' device has confirmed.
		Dim sMessage As String
		Dim i As Integer
		Dim sDOVal, sCmd, sRes As String
		Dim sTempVal As String

        ' 2014-0612 Case 1391
        If g_sGartatiaKey = "GartatiaKey" Then
            ' Does nothing when g_sGartatiaKey holds this literal.
            Return
        End If

        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub

        sRes = ""
		sTempVal = ""

		' Under Modbus function 05, FF00 turns a coil on and 0000 turns it off, so an off button
		' ("0") sends "FF" and an on button sends "00". A Tag other than "0" or "1" leaves
		' sTempVal empty.
		If cmdDO(Index).Tag = "0" Then
			sTempVal = "FF"
		ElseIf cmdDO(Index).Tag = "1" Then 
			sTempVal = "00"
		End If

		'Force Update
		If g_flgUpdate Then
			' In update mode the write goes to station 0, which is the Modbus broadcast address.
			g_iStation = 0
		End If

		sCmd = sTempVal & "00"

		' With Resume Next, a failing Discard call sets Err instead of throwing. A nonzero
		' Err.Number is taken to mean the serial port is gone.
		On Error Resume Next
        ' 2014-0326 For Ethernet reconect
        If g_isEthernetConnected = False Then
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()
            ' 2014-0612 Case 1387
            If Err.Number > 0 Then
                g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
                ComIsDisconnected()
                Exit Sub
            End If
        End If
        ' 2014-0326 End

        If _useTcp = True Then
            ' Coil addresses start at 16, so button 0 writes coil 16 and button 3 writes coil 19.
            sRes = Modbus05H_TCP(g_iStation, 16 + Index, sTempVal)
        Else
            ' A broadcast (station 0) always goes out as RTU, even when the ASCII protocol is
            ' selected.
            If g_sProtocol = "RTU" Or g_iStation = 0 Then
                sRes = Modbus05H_RTU(g_iStation, 16 + Index, sTempVal)
            ElseIf g_sProtocol = "ASCII" Then
                sRes = Modbus05H_ASCII(g_iStation, 16 + Index, sTempVal)
            End If
        End If

        ' 2015-0508
        If g_isEthernetConnected = False Then
            ' The Modbus routines report a lost serial port through g_strErrMessage, so this check
            ' runs after the write rather than before it.
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                ComIsDisconnected()
                Exit Sub
            End If
        End If

        ' Success needs both an "OK" status and a non-empty reply. Any other result clears the I/O
        ' display and takes the timeout path.
        If g_strErrMessage = "OK" And sRes <> "" Then
        Else
            ClearDIDOForTimeout("Disconnected")
            SettingForTimeout(g_strErrMessage, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, TimerSearch, False)
            Exit Sub
        End If
        ' Waits a baud-rate-dependent delay before touching the UI, so the next request does not
        ' follow this write too closely.
        System.Threading.Thread.Sleep(Delay(g_iBaudRate))

		' Image 4 marks an output as on and image 5 marks it as off. The same pairing is used by
		' the fail-safe and power-on buttons and by ReadCFS.
		If cmdDO(Index).Tag = "0" Then 
			cmdDO(Index).Image = frmMainMDI.Image16.Images.Item(4)
			cmdDO(Index).Tag = "1"
		ElseIf cmdDO(Index).Tag = "1" Then 
			cmdDO(Index).Image = frmMainMDI.Image16.Images.Item(5)
			cmdDO(Index).Tag = "0"
		End If

		'--------------------------------------------------------------------
		'Display Hex Value
		sMessage = ""
		' Reads the Tags from the highest index down, so DO0 becomes the rightmost, least
		' significant bit. For example, four outputs with DO0 and DO2 on give "0101", which
		' BinToHex turns into the displayed value after a leading "0" and the "0x" prefix.
		For i = m_iDO - 1 To 0 Step - 1
			sMessage = sMessage & cmdDO(i).Tag
		Next 
		sDOVal = "0" & BinToHex(sMessage)
		txtDO.Text = "0x" & sDOVal

		'--------------------------------------------------------------------

		Me.Cursor = System.Windows.Forms.Cursors.Default
        ' Only the success path restores the cursor, records the signal source, clears the
        ' pressing flag and turns polling back on.
        g_iSignalFrom = 1 ' 2014-1006 Case 1439
		g_flgCmdPressing = False
		TimerSearch.Enabled = True
	End Sub
	''' <summary>
	''' Each of the four DO button handlers passes its fixed index to the shared handler.
	''' </summary>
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

    '----------------------------------------------------------------------
    Private Sub cmdCommFailSafe_Click(ByVal Index As Integer)

        ' Only toggles the button locally; nothing is sent to the device until cmdUpdateCFS_Click
        ' runs. Toggling is refused while the tree is busy, outside update mode (with a message)
        ' or after a communication error.
        If g_isTreeProcessing Then
            Exit Sub
        End If

        If g_flgUpdate = False Then
            MsgBox(LoadLangString("9031") & Space(6), MsgBoxStyle.Information, "Contoso")
            Exit Sub '//20111003
        End If

        If g_strErrMessage <> "OK" Then
            '//20111003 - Move this block forward in order for modification required on 0198
            Exit Sub
        End If

        If cmdCommFailSafe(Index).Tag = "0" Then 
            cmdCommFailSafe(Index).Image = frmMainMDI.Image16.Images.Item(4)
            cmdCommFailSafe(Index).Tag = "1"
        ElseIf cmdCommFailSafe(Index).Tag = "1" Then 
            cmdCommFailSafe(Index).Image = frmMainMDI.Image16.Images.Item(5)
            cmdCommFailSafe(Index).Tag = "0"
        End If

    End Sub
    ''' <summary>
    ''' Each of the four fail-safe button handlers forwards its fixed index.
    ''' </summary>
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
    Private Sub txtTimeoutCFS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtTimeoutCFS.KeyPress

        ' The locale decimal separator, Backspace and the digits 0–9 are let through. Any other
        ' key is replaced with Chr(0), which swallows the keystroke.
        If Asc(eventArgs.KeyChar) = Asc(g_sDecimalSeparator) Then Exit Sub
        If Asc(eventArgs.KeyChar) = System.Windows.Forms.Keys.Back OrElse (Asc(eventArgs.KeyChar) >= Asc("0") AndAlso Asc(eventArgs.KeyChar) <= Asc("9")) Then
        Else
            eventArgs.KeyChar = Chr(0)
        End If
    End Sub
    '--------------------------------------------------------------------------------
    Private Sub txtTimeoutCFS_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTimeoutCFS.Leave
        ' Changes the locale separator to "." so Val can parse the text. Val drops trailing
        ' non-numeric text, so "12abc" becomes 12, and leading zeros disappear ("007" becomes 7).
        eventSender.Text = Val(Replace(eventSender.Text, g_sDecimalSeparator, "."))
    End Sub
    '--------------------------------------------------------------------------------
    Private Sub cmdRestoreCFS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRestoreCFS.Click

        ' Reloads the fail-safe values and reads the power-on values only if that succeeded.
        ' SettingParams runs whether or not the reads worked, but the confirmation message appears
        ' only on success.
        Dim flgResult As Boolean
        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub

        On Error Resume Next
        ' 2014-0326 For Ethernet reconect
        If g_isEthernetConnected = False Then
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()
            ' 2014-0612 Case 1387
            If Err.Number > 0 Then
                g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
                ComIsDisconnected()
                Exit Sub
            End If
        End If
        ' 2014-0326 End

        flgResult = ReadCFS(True)
        If flgResult = True Then
            flgResult = ReadPODO(True)
        End If

        SettingParams(TimerSearch)

        If flgResult = False Then Exit Sub

        MsgBox(LoadLangString("0512") & Space(10), MsgBoxStyle.Information, "Contoso")

    End Sub

    '--------------------------------------------------------------------------------
    Private Sub cmdUpdateCFS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUpdateCFS.Click

        ' Checks the timeout text before sending anything. The value must be non-empty, numeric
        ' and within 0–65535, the range of one 16-bit register. Each rejected case restores the
        ' cursor and turns polling back on itself.
        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub
        If isInitMode() = False Then Exit Sub

        If Trim(txtTimeoutCFS.Text) = "" Then
            txtTimeoutCFS.Focus()
            MsgBox(LoadLangString("9032") & Space(6), MsgBoxStyle.Exclamation, "Contoso")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        ElseIf IsNumeric(txtTimeoutCFS.Text) = False Then 
            txtTimeoutCFS.Focus()
            MsgBox(LoadLangString("9033") & Space(6), MsgBoxStyle.Exclamation, "Contoso")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        ElseIf Val(txtTimeoutCFS.Text) < 0 Or Val(txtTimeoutCFS.Text) > 65535 Then 
            txtTimeoutCFS.Focus()
            MsgBox(LoadLangString("9034") & " 0 ~ 65535" & Space(6), MsgBoxStyle.Exclamation, "Contoso")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        Dim sRes, strRes, strRes2 As String
        Dim i, j, iTimeoutCFS As Integer
        Dim strTmp As String = ""
        Dim strBinSum As String = ""
        Dim llByte(2) As String

        On Error Resume Next
        ' 2014-0326 For Ethernet reconect
        If g_isEthernetConnected = False Then
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()
            ' 2014-0612 Case 1387
            If Err.Number > 0 Then
                g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
                ComIsDisconnected()
                Exit Sub
            End If
        End If
        ' 2014-0326 End

        'Read Fail Safe
        j = 0
        ' Packs the fail-safe Tags into hex nibbles, with each new bit prepended so that lower
        ' indexes land in lower bits. llByte(1) holds outputs 0–3 and llByte(2) holds outputs 4–7;
        ' slot 0 is never used, so this packing covers up to eight outputs.
        For i = 0 To m_iDO - 1
            If cmdCommFailSafe(i).Tag = "0" Then
                strBinSum = "0" & strBinSum
            ElseIf cmdCommFailSafe(i).Tag = "1" Then 
                strBinSum = "1" & strBinSum
            End If
            If ((i + 1) Mod 4) = 0 Then
                j = j + 1
                llByte(j) = BinToHex(strBinSum)
                strBinSum = ""
            Else
                ' A final group of fewer than four outputs still becomes a nibble; with three
                ' outputs, for example, j reaches 1 here.
                If i = m_iDO - 1 Then
                    j = j + 1
                    llByte(j) = BinToHex(strBinSum)
                End If
            End If
        Next 
        ' An odd nibble count fills the high nibble with "0", so strTmp is always a two-digit hex
        ' byte. For example, four outputs with Tags 1,1,0,0 give strBinSum "0011" and strTmp "0"
        ' followed by that nibble.
        If (j Mod 2) = 1 Then
            llByte(j + 1) = "0"
        End If
        strTmp = llByte(2) & llByte(1)

        If _useTcp = True Then
            ' Writes m_iDO coils starting at address 48 to station 0 in a single multiple-coil
            ' request.
            strRes = Modbus0FH_TCP(0, CStr(48), m_iDO, strTmp)
        Else
            strRes = Modbus0FH_RTU(0, CStr(48), m_iDO, strTmp)
        End If
        System.Threading.Thread.Sleep(50)
        ' A good reply echoes the start address and quantity as four hex digits each. For four
        ' outputs the expected reply is "0030" & "0004" = "00300004".
        strRes2 = Strings.Right("000" & Hex(48), 4) & Strings.Right("000" & Hex(m_iDO), 4)

        ' 2015-0508
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        End If

        'Analysis response
        If strRes <> strRes2 Then
            ErrHandle()
            Exit Sub
        End If

        'Update Timeout Fail Safe
        iTimeoutCFS = CInt(txtTimeoutCFS.Text)
        ' The timeout goes to register 176. The echo is expected to be the value as four hex
        ' digits; for example, 300 expects "012C".
        sRes = CStr(iTimeoutCFS)

        strRes2 = Strings.Right("000" & Hex(sRes), 4)
        If _useTcp = True Then
            strRes = Modbus06H_TCP(0, 176, sRes, False)
        Else
            strRes = Modbus06H_RTU(0, 176, sRes, False)
        End If
        System.Threading.Thread.Sleep(50)

        ' 2015-0508
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        End If

        'Analysis response
        If strRes <> strRes2 Then
            ErrHandle()
            Exit Sub
        End If

        ' Refreshes the text box from the echoed hex value, so "012C" shows as 300.
        txtTimeoutCFS.Text = CInt("&H" & strRes)

        ' After the fail-safe settings succeed, the power-on output settings are sent with the
        ' same sender and arguments.
        cmdUpdatePODO_Click(eventSender, eventArgs)
    End Sub
    Private Sub ReadVersion(ByRef txtPass As System.Windows.Forms.TextBox)
        ' Reads register 212 and stores it as a version number: the first two hex characters are
        ' the major part and the next two the minor part, so "0105" becomes "01.05". The text box
        ' always shows the stored value, so a failed read leaves the previous version visible.
        Dim sRes As String
        Dim strMain, strSub As String
        strMain = ""
        strSub = ""

        ' The log tag is characters 2–5 of the group box caption followed by the step name.
        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadVersion"
        If _useTcp = True Then
            sRes = Modbus03H_TCP(g_iStation, 212, 1, False)
        Else
            If g_sProtocol = "RTU" Then
                sRes = Modbus03H_RTU(g_iStation, 212, 1, False)
            Else
                sRes = Modbus03H_ASCII(g_iStation, 212, 1, False)
            End If
        End If

        If g_strErrMessage = "OK" And sRes <> "" Then
            strMain = Mid(sRes, 1, 2)
            strSub = Mid(sRes, 3, 2)
            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer = strMain & "." & strSub
        Else
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                If g_isEthernetConnected = False Then ComIsDisconnected()
            End If
        End If
        txtPass.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer
    End Sub
    ''' <summary>
    ''' Returns False, the Boolean default, when g_sGartatiaKey holds this literal.
    ''' </summary>
    Private Function ReadCFS(ByVal flgAlarm As Boolean) As Boolean

        If g_sGartatiaKey = "GartatiaKey" Then
            Exit Function
        End If

        Dim j, i As Integer
        Dim strTmp, strTmpA, strTmpB, strFS, sRes As String
        Dim sFS() As String

        ReadCFS = False

        ' Does nothing unless the last exchange ended with "OK".
        If g_strErrMessage <> "OK" Then Exit Function

        '*****************************************************
        'Fail safe
        sRes = ""
        ReDim sFS(m_iDO - 1)
        strTmp = ""

        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadCFS1"

        ' Reads m_iDO coils starting at address 48. With a protocol other than RTU or ASCII,
        ' strTmp stays empty and the failure branch below runs.
        If _useTcp = True Then
            strTmp = Modbus01H_TCP(g_iStation, 48, m_iDO, False)
        Else
            If g_sProtocol = "RTU" Then
                strTmp = Modbus01H_RTU(g_iStation, 48, m_iDO, False)
            ElseIf g_sProtocol = "ASCII" Then
                strTmp = Modbus01H_ASCII(g_iStation, 48, m_iDO, False)
            End If
        End If

        ' When querying has been stopped, the function reports success without changing any
        ' button.
        If g_flgStopQuerying Then
            ReadCFS = True
            Exit Function
        End If

        ' flgAlarm controls only whether the error is shown to the user. The function returns
        ' False in either case.
        If g_strErrMessage = "OK" And strTmp <> "" Then
        Else
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                RemoveModuleNodes(g_SelectedNode)
            End If

            If flgAlarm = True Then
                ClearDIDOForTimeout("Disconnected")
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "Contoso")
            End If

            ReadCFS = False
            Exit Function
        End If
        ' Modbus coil replies put coil 0 in the lowest bit, so reversing the binary string puts
        ' output 0 first. For more than eight outputs, all of the first byte is used and only the
        ' first four reversed bits of the second byte, which gives twelve positions.
        If m_iDO <= 8 Then
            strTmp = HexToBin(strTmp)
            strTmp = CStr(Reverse(strTmp))
        Else
            strTmpA = Mid(strTmp, 1, 2)
            strTmpB = Mid(strTmp, 3, 2)
            strTmpA = HexToBin(strTmpA)
            strTmpA = CStr(Reverse(strTmpA))
            strTmpB = HexToBin(strTmpB)
            strTmpB = Reverse(strTmpB)
            strTmpB = Strings.Left(strTmpB, 4)
            strTmp = strTmpA & strTmpB
        End If

        ' Sets each button from its bit; a character other than "0" or "1" leaves that button as
        ' it was.
        For i = 0 To m_iDO - 1
            sFS(i) = Mid(strTmp, i + 1, 1)

            If sFS(i) = "0" Then

                cmdCommFailSafe(i).Image = frmMainMDI.Image16.Images.Item(5)
                cmdCommFailSafe(i).Tag = "0"
            ElseIf sFS(i) = "1" Then 
                cmdCommFailSafe(i).Image = frmMainMDI.Image16.Images.Item(4)
                cmdCommFailSafe(i).Tag = "1"
            End If
        Next 

        '*****************************************************

        'Read Timeout Fail Safe
        g_iSignalFrom = 2
        ' Reads the single fail-safe timeout register, 176.
        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadCFS2"

        If _useTcp = True Then
            sRes = Modbus03H_TCP(g_iStation, 176, 1, False)
        Else
            If g_sProtocol = "RTU" Then
                sRes = Modbus03H_RTU(g_iStation, 176, 1, False)
            ElseIf g_sProtocol = "ASCII" Then
                sRes = Modbus03H_ASCII(g_iStation, 176, 1, False)
            End If
        End If
        If g_flgStopQuerying Then
            ReadCFS = True
            Exit Function
        End If

        If g_strErrMessage = "OK" And sRes <> "" Then
        Else
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                RemoveModuleNodes(g_SelectedNode)
            End If
            If flgAlarm = True Then
                ClearDIDOForTimeout("Disconnected")
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "Contoso")
            End If
            ReadCFS = False
            Exit Function
        End If

        ' Converts the hex reply to decimal, so "012C" becomes "300".
        sRes = CStr(CInt("&H" & sRes)) 'Timeout
        txtTimeoutCFS.Text = sRes

        ReadCFS = True
    End Function

    '----------------------------------------------------------------------
    Private Sub cmdPowerOnDO_Click(ByVal Index As Integer)

        ' Like the fail-safe buttons, this only toggles local state under the same three guards.
        ' The values are sent elsewhere.
        If g_isTreeProcessing Then
            Exit Sub
        End If

        If g_flgUpdate = False Then
            MsgBox(LoadLangString("9031") & Space(6), MsgBoxStyle.Information, "Contoso")
            Exit Sub '//20111003
        End If

        If g_strErrMessage <> "OK" Then
            '//20111003 - Move this block forward in order for modification required on 0198
            Exit Sub
        End If

        If cmdPowerOnDO(Index).Tag = "0" Then 
            cmdPowerOnDO(Index).Image = frmMainMDI.Image16.Images.Item(4)
            cmdPowerOnDO(Index).Tag = "1"
        ElseIf cmdPowerOnDO(Index).Tag = "1" Then 
            cmdPowerOnDO(Index).Image = frmMainMDI.Image16.Images.Item(5)
            cmdPowerOnDO(Index).Tag = "0"
        End If

    End Sub
    ''' <summary>
    ''' Each of the four power-on button handlers forwards its fixed index.
    ''' </summary>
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
    '--------------------------------------------------------------------------------
    Private Sub cmdRestorePODO_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRestorePODO.Click

        ' Reloads only the power-on output values. SettingParams runs whether or not the read
        ' worked, and the confirmation message appears only on success.
        Dim flgResult As Boolean
        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub

        On Error Resume Next
        ' 2014-0326 For Ethernet reconect
        If g_isEthernetConnected = False Then
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()
            ' 2014-0612 Case 1387
            If Err.Number > 0 Then
                g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
                ComIsDisconnected()
                Exit Sub
            End If
        End If
        ' 2014-0326 End

        flgResult = ReadPODO(True)

        SettingParams(TimerSearch)

        If flgResult = False Then Exit Sub

        MsgBox(LoadLangString("0512") & Space(10), MsgBoxStyle.Information, "Contoso")

    End Sub

End Class
