' Handles the two buttons that push settings to a connected converter module and reset it, both
' through Modbus RTU calls to the station in g_iStation. The update handler validates the text
' boxes. It then packs SSID, password, I/O options, key entries and, for module type 3290 only,
' remote and local network fields into one hex string, swaps the bytes of each word and writes it
' from address 0. The reset handler asks for confirmation and sends one 03H request at address
' 666. It then either rereads parameters (type 3289) or loads default values into the controls.
' Both handlers stop the search and display timers and lock the main menu, toolbar and tree while
' they run, save and restore g_iTimeout around the call with g_flgUpdate3289 raised, and end by
' marking the status as disconnected.
Partial Public Class ModuleSettingsForm15
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Nothing is sent unless every check passes. A failed check focuses the offending box and
    ''' exits before any control is disabled, so those paths need no cleanup.
    ''' </summary>
    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click

        Dim sValue As String

        Dim iIP As Integer
        Dim iIP1 As Integer
        Dim iIP2 As Integer
        Dim iIP3 As Integer
        Dim iIP4 As Integer
        Dim sIP1 As String
        Dim sIP2 As String
        Dim sIP3 As String
        Dim sIP4 As String

        Dim sTemp, sTemp1, sTemp2 As String
        Dim iTemp As Integer
        Dim sHexData As String
        Dim sHexDataNet As String
        Dim sHexDataIO As String
        Dim sHexDataRC As String
        Dim sHexDataRemote As String

        Dim I As Integer
        Dim iStartAddr As Integer

        Dim iTime As Integer

        Dim sKey As String

        Dim iMAX_RC As Integer

        ' Both guards leave before validation, so an earlier error still held in g_strErrMessage
        ' blocks any new write.
        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub
        If g_strErrMessage <> "OK" Then
            MsgBox(g_strErrMessage + Space(6), MsgBoxStyle.Exclamation, "Converter Setup")
            Exit Sub
        End If

        If Len(txtSSID.Text) < 1 Then
            txtSSID.Focus()
            MsgBox("Enter 1 numeric or character at least." + Space(6), MsgBoxStyle.Exclamation, "Converter Setup")
            Exit Sub
        End If

        ' Writing Val back normalizes the box: blank or non-numeric text becomes "0" and "12ab"
        ' becomes "12". After that the emptiness test below cannot fail and only the 255 limit
        ' matters.
        txtID.Text = Val(txtID.Text)
        If ((txtID.Text <> "") And (Val(txtID.Text) <= 255)) = False Then
            txtID.Focus()
            MsgBox(LoadLangString("9034") & " 0 ~ 255" + Space(6), MsgBoxStyle.Exclamation, "Converter Setup")
            Exit Sub
        End If

        ' On and off times must fit four hex digits after conversion; 9999 is 270F.
        If ((10 <= Val(txtOnTime.Text)) And (Val(txtOnTime.Text) <= 9999)) = False Then
            txtOnTime.Focus()
            MsgBox(LoadLangString("9034") + " 10 ~ 9999" + Space(6), MsgBoxStyle.Exclamation, "Converter Setup")
            Exit Sub
        End If

        If ((10 <= Val(txtOffTime.Text)) And (Val(txtOffTime.Text) <= 9999)) = False Then
            txtOffTime.Focus()
            MsgBox(LoadLangString("9034") + " 10 ~ 9999" + Space(6), MsgBoxStyle.Exclamation, "Converter Setup")
            Exit Sub
        End If

        ' Network fields are checked only for type 3290, the only type whose packet includes them.
        If m_sModuleType = "3290" Then
            If ((Len(txtIPR1.Text) <> 0) And (Val(txtIPR1.Text) <= 255)) = False Then
                txtIPR1.Focus()
                MsgBox(LoadLangString("9034") + " 0 ~ 255" + Space(6), MsgBoxStyle.Exclamation, "Converter Setup")
                Exit Sub
            End If

            If ((Len(txtIPR2.Text) <> 0) And (Val(txtIPR2.Text) <= 255)) = False Then
                txtIPR2.Focus()
                MsgBox(LoadLangString("9034") + " 0 ~ 255" + Space(6), MsgBoxStyle.Exclamation, "Converter Setup")
                Exit Sub
            End If

            If ((Len(txtIPR3.Text) <> 0) And (Val(txtIPR3.Text) <= 255)) = False Then
                txtIPR3.Focus()
                MsgBox(LoadLangString("9034") + " 0 ~ 255" + Space(6), MsgBoxStyle.Exclamation, "Converter Setup")
                Exit Sub
            End If

            If ((Len(txtIPR4.Text) <> 0) And (Val(txtIPR4.Text) <= 255)) = False Then
                txtIPR4.Focus()
                MsgBox(LoadLangString("9034") + " 0 ~ 255" + Space(6), MsgBoxStyle.Exclamation, "Converter Setup")
                Exit Sub
            End If

            If ((Len(txtRPort.Text) <> 0) And (Val(txtRPort.Text) <= 65535)) = False Then
                txtRPort.Focus()
                MsgBox(LoadLangString("9034") + " 0 ~ 65535" + Space(6), MsgBoxStyle.Exclamation, "Converter Setup")
                Exit Sub
            End If

            If ((Len(txtAddress2.Text) <> 0) And (Val(txtAddress2.Text) <= 255)) = False Then
                txtAddress2.Focus()
                MsgBox(LoadLangString("9034") + " 0 ~ 255" + Space(6), MsgBoxStyle.Exclamation, "Converter Setup")
                Exit Sub
            End If

            If ((Len(txtLPort.Text) <> 0) And (Val(txtLPort.Text) <= 65535)) = False Then
                txtLPort.Focus()
                MsgBox(LoadLangString("9034") + " 0 ~ 65535" + Space(6), MsgBoxStyle.Exclamation, "Converter Setup")
                Exit Sub
            End If

            ' Unlike the remote fields above, local IP, gateway and mask boxes may be left empty,
            ' since Val of empty text is 0.
            For Each ctlIP As System.Windows.Forms.Control In New System.Windows.Forms.Control() {txtIPL1, txtIPL2, txtIPL3, txtIPL4, txtGway1, txtGway2, txtGway3, txtGway4, txtMask1, txtMask2, txtMask3, txtMask4}
                If (Val(ctlIP.Text) <= 255) = False Then
                    ctlIP.Focus()
                    MsgBox(LoadLangString("9034") + " 0 ~ 255" + Space(6), MsgBoxStyle.Exclamation, "Converter Setup")
                    Exit Sub
                End If
            Next
        End If

        ' From here the UI is locked. Every path below reaches the re-enable block at the end, so
        ' a new early exit must restore timers, menus and buttons first.
        Me.Cursor = Cursors.WaitCursor
        TimerSearch.Enabled = False
        frmMainMDI.TimerDisplay.Enabled = False

        frmMainMDI.MenuStrip1.Enabled = False
        frmMainMDI.ToolStrip1.Enabled = False
        frmTree.TreeView1.Enabled = False

        cmdUpdate.Enabled = False
        cmdUpdate.Focus()
        cmdReset.Enabled = False

        sHexData = ""
        sHexDataIO = ""
        sHexDataNet = ""
        sHexDataRC = ""
        sHexDataRemote = ""

        ' SSID takes exactly 33 bytes, two hex digits per character: the text, one 0A terminator,
        ' then 00 padding. "ab" gives 6162, 0A, then 30 pairs of 00. At 33 or more characters only
        ' the first 33 are encoded and no 0A is added.
        For I = 1 To 33
            If (I <= Len(txtSSID.Text)) = True Then
                sValue = Mid$(txtSSID.Text, I, 1)
                sValue = Strings.Right("0" & Hex$(Asc(sValue)), 2)
                sHexData = sHexData & sValue
            Else
                If (I = Len(txtSSID.Text) + 1) = True Then
                    sHexData = sHexData & "0A"
                Else
                    sHexData = sHexData & "00"
                End If
            End If
        Next

        sValue = ""
        For I = 1 To Len(txtPassword.Text)
            'you don't allow user to enter enter(0A) by keyboard , but for 100% safety 
            'even someone copy/paste a key with 0A as part of it, just remove it silently
            If Asc(Mid$(txtPassword.Text, I, 1)) <> 10 Then
                sValue = sValue & Mid$(txtPassword.Text, I, 1)
            End If
        Next
        'show what is really allowed 
        txtPassword.Text = sValue

        ' Password field is 65 bytes built the same way as the SSID; together the 33 + 65 = 98
        ' bytes form the first 49 words.
        For I = 1 To 65
            If (I <= Len(txtPassword.Text)) = True Then
                sValue = Mid$(txtPassword.Text, I, 1)
                sValue = Strings.Right("0" & Hex$(Asc(sValue)), 2)
                sHexDataRC = sHexDataRC & sValue
            Else
                If (I = Len(txtPassword.Text) + 1) = True Then
                    sHexDataRC = sHexDataRC & "0A"
                Else
                    sHexDataRC = sHexDataRC & "00"
                End If
            End If
        Next
        sHexData = sHexData & sHexDataRC


        'ID
        sValue = Strings.Right("0" & Hex$(txtID.Text), 2)
        ' ID is one byte of two hex digits, e.g. 200 gives C8.
        sHexDataIO = sHexDataIO & sValue

        'ComPower
        sValue = "0" & Hex$(cboPower.Text)
        ' Power gets a single leading 0, so the list value 12 becomes 0C, one byte.
        sHexDataIO = sHexDataIO & sValue

        ' MAC text is encoded character by character as ASCII with dashes dropped. A 17-character
        ' xx-xx-xx-xx-xx-xx address therefore adds 12 bytes, the length the word counts below are
        ' built on.
        sTemp = ""
        For I = 1 To Len(txtMAC.Text)
            sTemp1 = Mid$(txtMAC.Text, I, 1)
            If sTemp1 <> "-" Then
                sTemp2 = Strings.Right("0" & Hex$(Asc(sTemp1)), 2)
                sTemp = sTemp & sTemp2
            End If
        Next
        sHexDataIO = sHexDataIO & sTemp
        ' Fixed bytes 01 00 follow the MAC.
        sHexDataIO = sHexDataIO & "0100"

        'ON
        sTemp = Strings.Right("000" & Hex$(txtOnTime.Text), 4)
        ' Times are stored low byte first: 30 gives 001E, appended as 1E00.
        sValue = Mid$(sTemp, 3, 2) + Mid$(sTemp, 1, 2)
        sTemp = Strings.Right("000" & Hex$(txtOffTime.Text), 4)
        sTemp1 = Mid$(sTemp, 3, 2) + Mid$(sTemp, 1, 2)
        sHexDataIO = sHexDataIO & sValue & sTemp1

        ' Idle sleep
        sValue = Trim$(cboSleep.Text)
        ' Sleep is counted in tenths of a second. Text not in this list leaves iTemp at its
        ' initial 0, the same as Disable.
        If sValue = "Disable" Then
            iTemp = &H0
        ElseIf sValue = "30 sec" Then
            iTemp = 30 * 10
        ElseIf sValue = "1 min" Then
            iTemp = 60 * 10
        ElseIf sValue = "2 min" Then
            iTemp = 2 * 60 * 10
        ElseIf sValue = "5 min" Then
            iTemp = 5 * 60 * 10
        ElseIf sValue = "10 min" Then
            iTemp = 10 * 60 * 10
        End If

        'modbus command ,convert according Modbus manual
        sValue = Strings.Right("000" & Hex$(iTemp), 4)
        ' Low byte first again: 1 min gives 600 = 0258, appended as 5802.
        sTemp1 = Mid$(sValue, 1, 2)
        sTemp2 = Mid$(sValue, 3, 2)

        sHexDataIO = sHexDataIO & sTemp2 & sTemp1

        sValue = ""
        sHexDataRC = ""
        ' Line feeds are removed from the key text and the box then shows the cleaned value, as
        ' for the password.
        For I = 1 To Len(txtWiFiKey.Text)
            If Asc(Mid$(txtWiFiKey.Text, I, 1)) <> 10 Then sValue = sValue & Mid$(txtWiFiKey.Text, I, 1)
        Next
        txtWiFiKey.Text = sValue

        ' iMAX_RC stays 0 for any other type, so the loop below adds nothing.
        If m_sModuleType = "3289" Then
            iMAX_RC = 7
        ElseIf m_sModuleType = "3290" Then
            iMAX_RC = 8
        End If

        ' Each key character becomes a 4-byte entry 00 80 mask 00, where mask is two to the power
        ' of the digit minus one: "3" gives 00800400. After the last character comes 00000A00,
        ' then 00000000 fillers; a blank key starts with 00000A00.
        For I = 1 To iMAX_RC
            If (I <= Len(txtWiFiKey.Text)) = True Then
                sValue = Mid$(txtWiFiKey.Text, I, 1)
                sValue = "0080" & Strings.Right("0" & Hex$(Pow(2, Val(sValue) - 1)), 2) & "00"
                sHexDataRC = sHexDataRC & sValue
            Else
                If (I = Len(txtWiFiKey.Text) + 1) = True Then
                    sHexDataRC = sHexDataRC & "00000A00"
                Else
                    sHexDataRC = sHexDataRC & "00000000"
                End If
            End If
        Next

        ' Word count for 3289: 98 text bytes, 22 I/O bytes (with a 12-byte MAC) and 7 × 4 key
        ' bytes make 148 bytes, i.e. 74 words.
        iStartAddr = 74

        ' Every remote and local value is written as a full word of four hex digits, so octet 192
        ' becomes 00C0.
        If m_sModuleType = "3290" Then
            iIP1 = CInt(Val(txtIPR1.Text))
            sIP1 = Strings.Right("000" + Hex$(iIP1), 4)

            iIP2 = CInt(Val(txtIPR2.Text))
            sIP2 = Strings.Right("000" + Hex$(iIP2), 4)

            iIP3 = CInt(Val(txtIPR3.Text))
            sIP3 = Strings.Right("000" + Hex$(iIP3), 4)

            iIP4 = CInt(Val(txtIPR4.Text))
            sIP4 = Strings.Right("000" + Hex$(iIP4), 4)

            sTemp = sIP1 + sIP2 + sIP3 + sIP4

            sHexDataRemote = sHexDataRemote + sTemp

            iIP = CInt(Val(txtRPort.Text))

            sTemp = Strings.Right("000" + Hex$(iIP), 4)
            sHexDataRemote = sHexDataRemote + sTemp

            iIP = CInt(Val(txtAddress2.Text))

            sTemp = Strings.Right("000" + Hex$(iIP), 4)
            sHexDataRemote = sHexDataRemote + sTemp

            ' Address mode word: 0000 when DHCP is selected, 0001 otherwise.
            If DhcpRadioButton.Checked = True Then
                sTemp = "0000"
            Else
                sTemp = "0001"
            End If
            sHexDataNet = sTemp

            iIP = CInt(Val(txtLPort.Text))

            sTemp = Strings.Right("000" + Hex$(iIP), 4)
            sHexDataNet = sHexDataNet + sTemp

            iIP1 = CInt(Val(txtIPL1.Text))
            sIP1 = Strings.Right("000" + Hex$(iIP1), 4)

            iIP2 = CInt(Val(txtIPL2.Text))
            sIP2 = Strings.Right("000" + Hex$(iIP2), 4)

            iIP3 = CInt(Val(txtIPL3.Text))
            sIP3 = Strings.Right("000" + Hex$(iIP3), 4)

            iIP4 = CInt(Val(txtIPL4.Text))
            sIP4 = Strings.Right("000" + Hex$(iIP4), 4)

            sTemp = sIP1 + sIP2 + sIP3 + sIP4

            sHexDataNet = sHexDataNet + sTemp

            iIP1 = CInt(Val(txtGway1.Text))
            sIP1 = Strings.Right("000" + Hex$(iIP1), 4)

            iIP2 = CInt(Val(txtGway2.Text))
            sIP2 = Strings.Right("000" + Hex$(iIP2), 4)

            iIP3 = CInt(Val(txtGway3.Text))
            sIP3 = Strings.Right("000" + Hex$(iIP3), 4)

            iIP4 = CInt(Val(txtGway4.Text))
            sIP4 = Strings.Right("000" + Hex$(iIP4), 4)

            sTemp = sIP1 + sIP2 + sIP3 + sIP4
            sHexDataNet = sHexDataNet + sTemp

            iIP1 = CInt(Val(txtMask1.Text))
            sIP1 = Strings.Right("000" + Hex$(iIP1), 4)

            iIP2 = CInt(Val(txtMask2.Text))
            sIP2 = Strings.Right("000" + Hex$(iIP2), 4)

            iIP3 = CInt(Val(txtMask3.Text))
            sIP3 = Strings.Right("000" + Hex$(iIP3), 4)

            iIP4 = CInt(Val(txtMask4.Text))
            sIP4 = Strings.Right("000" + Hex$(iIP4), 4)

            sTemp = sIP1 + sIP2 + sIP3 + sIP4
            sHexDataNet = sHexDataNet + sTemp

            ' For 3290 the key block grows to 32 bytes, and 12 remote plus 28 network bytes are
            ' added: 98 + 22 + 32 + 12 + 28 = 192 bytes, 96 words.
            iStartAddr = 96
        End If

        ' Block order in the packet: text, I/O, key entries, remote, network. The last two are
        ' empty for 3289.
        sHexData = sHexData & sHexDataIO & sHexDataRC & sHexDataRemote & sHexDataNet

        sKey = ""
        ' Each 4-digit group has its two bytes exchanged before sending. The fields written low
        ' byte first above (times, sleep) therefore go out as 001E, while an octet word 00C0 goes
        ' out as C000 and SSID "ab" (6162) as 6261. Only the first iStartAddr words are taken, so
        ' extra length from a longer MAC text is dropped.
        For I = 1 To iStartAddr
            sTemp = Mid$(sHexData, (I - 1) * 4 + 1, 4)
            sTemp1 = Mid$(sTemp, 1, 2)
            sTemp2 = Mid$(sTemp, 3, 2)
            sKey = sKey & sTemp2 + sTemp1
        Next

        ' Timeout is saved and put back because the write may change g_iTimeout, and
        ' g_flgUpdate3289 is raised only for the duration of the call.
        iTime = g_iTimeout

        g_flgUpdate3289 = True
        sValue = Modbus10H_RTU(g_iStation, 0, iStartAddr, sKey)
        g_iTimeout = iTime
        g_flgUpdate3289 = False
        Me.Cursor = Cursors.Default

        ' An empty reply counts as failure even when the message reads OK. On success the OK text
        ' itself is shown.
        If g_strErrMessage <> "OK" Or sValue = "" Then
            MsgBox(g_strErrMessage + Space(6), MsgBoxStyle.Exclamation, "Converter Setup")
        Else
            'write to module ok
            MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Information, "Converter Setup")
        End If

        ' Whatever the outcome, the connection is shown as lost and the I/O display is cleared
        ' before polling resumes.
        frmMainMDI.Status4.Text = "Disconnected"
        ClearDIDOForTimeout()

        TimerSearch.Enabled = True
        frmMainMDI.TimerDisplay.Enabled = True

        frmMainMDI.MenuStrip1.Enabled = True
        frmMainMDI.ToolStrip1.Enabled = True
        frmTree.TreeView1.Enabled = True

        cmdUpdate.Enabled = True
        cmdUpdate.Focus()
        cmdReset.Enabled = True

    End Sub

    Private Sub cmdReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReset.Click
        Dim Ans As Integer
        Dim sValue As String
        Dim iTime As Integer


        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub

        If g_strErrMessage <> "OK" Then
            MsgBox(g_strErrMessage + Space(6), MsgBoxStyle.Exclamation, "Converter Setup")
            Exit Sub
        End If

        ' The reset goes out only after the user answers Yes.
        Ans = MsgBox(LoadLangString("8998") + Space(6) + vbCrLf + LoadLangString("9009"), MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Converter Setup")
        If Ans = MsgBoxResult.No Then Exit Sub

        Me.Cursor = Cursors.WaitCursor
        TimerSearch.Enabled = False
        frmMainMDI.TimerDisplay.Enabled = False

        frmMainMDI.MenuStrip1.Enabled = False
        frmMainMDI.ToolStrip1.Enabled = False
        frmTree.TreeView1.Enabled = False

        cmdUpdate.Enabled = False
        cmdReset.Enabled = False
        cmdReset.Focus()

        iTime = g_iTimeout
        g_flgUpdate3289 = True
        ' Reset request: a 03H call at address 666 for one word, with the same timeout save and
        ' restore and flag handling as the update.
        sValue = Modbus03H_RTU(g_iStation, 666, 1, False)
        g_iTimeout = iTime
        g_flgUpdate3289 = False
        Me.Cursor = Cursors.Default

        ' Menus and buttons are released before the result dialog, but the timers stay off until
        ' the end of the handler.
        frmMainMDI.MenuStrip1.Enabled = True
        frmMainMDI.ToolStrip1.Enabled = True
        frmTree.TreeView1.Enabled = True

        cmdUpdate.Enabled = True
        cmdReset.Enabled = True

        If g_strErrMessage <> "OK" Or sValue = "" Then
            MsgBox(g_strErrMessage + Space(6), MsgBoxStyle.Exclamation, "Converter Setup")
        Else
            If m_sModuleType = "3289" Then
                ReadParameters(True)
                'if do not set to proper value
                'while use click on module then Quick set
                'system will disconnect unexpectedly for wrong parameters reason
                'and cause monitor timer error
                Call SetIP()
                MsgBox(g_strErrMessage + Space(6), MsgBoxStyle.Information, "Converter Setup")
            Else
                ' For other types the form is filled with default values instead of reading them
                ' back, and both buttons are disabled again before SetIP.
                txtSSID.Text = "12WIFI"
                txtPassword.Text = "88888888"
                cboPower.Text = "12"
                txtID.Text = "1"
                txtOnTime.Text = "30"
                txtOffTime.Text = "10"
                cboSleep.Text = "Disable"
                txtWiFiKey.Text = ""

                txtIPR1.Text = "192"
                txtIPR2.Text = "168"
                txtIPR3.Text = "1"
                txtIPR4.Text = "1"
                txtRPort.Text = "502"
                txtAddress2.Text = "16"
                DhcpRadioButton.Checked = True
                txtIPL1.Text = "192"
                txtIPL2.Text = "168"
                txtIPL3.Text = "18"
                txtIPL4.Text = "50"
                txtMask1.Text = "255"
                txtMask2.Text = "255"
                txtMask3.Text = "255"
                txtMask4.Text = "0"
                txtGway1.Text = "192"
                txtGway2.Text = "168"
                txtGway3.Text = "18"
                txtGway4.Text = "1"
                txtLPort.Text = "2000"

                cmdUpdate.Enabled = False
                cmdReset.Enabled = False

                Call SetIP()
                'can not call readparameters to send to controls on monitor subroutine

                MsgBox(LoadLangString("8996") & vbCrLf & LoadLangString("8997") + Space(6), MsgBoxStyle.Information, "Converter Setup")
            End If
        End If

        ' Same ending on success and failure: status shows disconnected, the I/O display is
        ' cleared, and only then do the timers restart.
        frmMainMDI.Status4.Text = "Disconnected"
        ClearDIDOForTimeout()

        TimerSearch.Enabled = True
        frmMainMDI.TimerDisplay.Enabled = True

    End Sub

End Class
