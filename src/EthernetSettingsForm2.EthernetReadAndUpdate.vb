' Reads and writes a device's network settings over Modbus, using TCP or RTU as _usingTcp selects.
' ReadEthernet reads holding registers 402–523 with function 03, decodes the hex text into the
' form's boxes, options and combo, and stores the shown auto-push value in m_sPreAuto.
' cmdUpdateEthernet_Click validates the same controls, encodes them back into hex register strings
' and writes them with functions 06 and 10 to the same addresses, also setting m_sPreAuto. Both
' routines run under On Error Resume Next and judge each transfer by the shared g_strErrMessage,
' which must read "OK" before the next step. The reader and the writer share one register map, so
' any change of address or width must be made in both.
Partial Public Class EthernetSettingsForm2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set False when a TCP read is abandoned with an error, and True once the read phase of
    ''' ReadEthernet finishes.
    ''' </summary>
    Dim m_flgReadEthernet As Boolean
    '*****************************************************
    'Purpose:   parse Ethernet settings
    '
    Private Function ReadEthernet(ByVal flgAlarm As Boolean) As Boolean
        Dim sOut As String
        Dim sEthernet0 As String
        Dim sEthernet1 As String
        Dim sEthernet2 As String
        Dim sEthernet3 As String
        Dim sEthernet4 As String
        Dim sEthernet As String
        Dim iOut As Integer

        ' Returns False without touching the device when the global key equals that literal, or
        ' when an earlier operation left g_strErrMessage other than "OK".
        If g_sGartatiaKey = "GartatiaKey" Then Exit Function
        If g_strErrMessage <> "OK" Then Exit Function

        sEthernet0 = ""
        sEthernet1 = ""
        sEthernet2 = ""
        sEthernet3 = ""
        sEthernet = ""
        ' From here on runtime errors are skipped, so a failed conversion below leaves that
        ' control unchanged and parsing goes on.
        On Error Resume Next
        'ReadEthernet
        If _usingTcp Then
            g_sLog = Mid(grpARModules.Text, 2, 4) + "ReadEthernet1"
            sEthernet1 = Modbus03H_TCP(g_iStation, 402, 32, False)
            ' On TCP a read is abandoned only when the status is "Error" and some data came back;
            ' other failures fall through to the shared status checks after the branch.
            If g_strErrMessage = "Error" And sEthernet1 <> "" Then
                m_flgReadEthernet = False
                ReadEthernet = False
                Exit Function
            End If
            g_sLog = Mid(grpARModules.Text, 2, 4) + "ReadEthernet2"
            If sEthernet1 <> "" Then
                sEthernet2 = Modbus03H_TCP(g_iStation, 434, 32, False)
            End If
            If g_strErrMessage = "Error" And sEthernet2 <> "" Then
                m_flgReadEthernet = False
                ReadEthernet = False
                Exit Function
            End If
            g_sLog = Mid(grpARModules.Text, 2, 4) + "ReadEthernet3"
            If sEthernet2 <> "" Then
                sEthernet3 = Modbus03H_TCP(g_iStation, 466, 32, False)
            End If
            If g_strErrMessage = "Error" And sEthernet3 <> "" Then
                m_flgReadEthernet = False
                ReadEthernet = False
                Exit Function
            Else
                ' Registers 434–497 together form the 64-register password area.
                sEthernet = sEthernet2 + sEthernet3
            End If
            g_sLog = Mid(grpARModules.Text, 2, 4) + "ReadEthernet4"
            ' Registers 499–522 hold IP, mask, gateway, ID, port, IP mode, protocol and MAC; 24
            ' registers give 96 hex characters.
            sOut = Modbus03H_TCP(g_iStation, 499, 24, False)
            If g_strErrMessage = "Error" And sOut <> "" Then
                m_flgReadEthernet = False
                ReadEthernet = False
                Exit Function
            End If
        Else
            g_sLog = Mid(grpARModules.Text, 2, 4) + "ReadEthernet1"
            sEthernet1 = Modbus03H_RTU(g_iStation, 402, 32, False)
            g_sLog = Mid(grpARModules.Text, 2, 4) + "ReadEthernet2"
            If sEthernet1 <> "" Then
                sEthernet2 = Modbus03H_RTU(g_iStation, 434, 32, False)
            End If
            g_sLog = Mid(grpARModules.Text, 2, 4) + "ReadEthernet3"
            If sEthernet2 <> "" Then
                sEthernet3 = Modbus03H_RTU(g_iStation, 466, 32, False)
            End If
            sEthernet = sEthernet2 + sEthernet3
            g_sLog = Mid(grpARModules.Text, 2, 4) + "ReadEthernet4"
            sOut = Modbus03H_RTU(g_iStation, 499, 24, False)
        End If
        ' The read phase counts as done here even though the status checks below may still reject
        ' the result.
        m_flgReadEthernet = True


        ' A lost serial port removes the module's nodes rather than clearing its values.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Return False
        End If

        ' An empty settings block is handled like a communication failure even when the status
        ' reads OK.
        If g_strErrMessage <> "OK" Or sOut = "" Then
            ClearDIDOForTimeout(g_strErrMessage)
            If flgAlarm Then MsgBox(g_strErrMessage + Space(6), vbExclamation + vbOKOnly, "ATC")
            Return False
        End If

        sEthernet3 = ""
        'Wifi SSID
        For x As Integer = 0 To 31
            sEthernet2 = Mid(sEthernet1, x * 4 + 1, 4)
            If sEthernet2 = "0000" Then Exit For
            sEthernet3 = sEthernet3 + Chr(Val("&H" + sEthernet2))
        Next x
        txtSSID.Text = sEthernet3
        sEthernet3 = ""
        'Wifi Password
        For x As Integer = 0 To 63
            sEthernet2 = Mid(sEthernet, x * 4 + 1, 4)
            If sEthernet2 = "0000" Then Exit For
            sEthernet3 = sEthernet3 + Chr(Val("&H" + sEthernet2))
        Next x
        txtPassword.Text = sEthernet3

        ' Each octet sits in its own register, so "00C0" becomes 192 through Val on a "&H" string.
        sEthernet1 = Mid(sOut, 1, 16)         'IP Address + 4
        sEthernet0 = Mid(sEthernet1, 1, 4)
        sEthernet2 = Mid(sEthernet1, 5, 4)
        sEthernet3 = Mid(sEthernet1, 9, 4)
        sEthernet4 = Mid(sEthernet1, 13, 4)
        txtIP1.Text = Val("&H" + sEthernet0)
        txtIP2.Text = Val("&H" + sEthernet2)
        txtIP3.Text = Val("&H" + sEthernet3)
        txtIP4.Text = Val("&H" + sEthernet4)

        sEthernet1 = Mid(sOut, 17, 16)         'SubMask Address + 4
        sEthernet0 = Mid(sEthernet1, 1, 4)
        sEthernet2 = Mid(sEthernet1, 5, 4)
        sEthernet3 = Mid(sEthernet1, 9, 4)
        sEthernet4 = Mid(sEthernet1, 13, 4)
        txtMask1.Text = Val("&H" + sEthernet0)
        txtMask2.Text = Val("&H" + sEthernet2)
        txtMask3.Text = Val("&H" + sEthernet3)
        txtMask4.Text = Val("&H" + sEthernet4)


        sEthernet1 = Mid(sOut, 33, 16)         'Gateway Address + 4
        sEthernet0 = Mid(sEthernet1, 1, 4)
        sEthernet2 = Mid(sEthernet1, 5, 4)
        sEthernet3 = Mid(sEthernet1, 9, 4)
        sEthernet4 = Mid(sEthernet1, 13, 4)
        txtGway1.Text = Val("&H" + sEthernet0)
        txtGway2.Text = Val("&H" + sEthernet2)
        txtGway3.Text = Val("&H" + sEthernet3)
        txtGway4.Text = Val("&H" + sEthernet4)

        sEthernet1 = Mid(sOut, 49, 4)
        txtID.Text = Val("&H" + sEthernet1)

        sEthernet1 = Mid(sOut, 53, 4)
        ' Register 512 is converted with GetHexValue rather than Val.
        txtLPort.Text = CInt(GetHexValue(sEthernet1))

        ' Characters 57–60 (register 513) are skipped. Register 514 is 1 for a static IP and 0 for
        ' DHCP; any other value leaves both options as they were.
        sEthernet1 = Mid(sOut, 61, 4)
        Select Case sEthernet1
            Case "0001"
                optDHCP.Checked = False
                optUseIP.Checked = True
            Case "0000"
                optDHCP.Checked = True
                optUseIP.Checked = False
        End Select

        ' SetIP runs only after the options are set, and the options stay editable only when
        ' g_flgUpdate is True.
        Call SetIP()
        optDHCP.Enabled = g_flgUpdate
        optUseIP.Enabled = g_flgUpdate

        sEthernet1 = Mid(sOut, 65, 4)
        ' The protocol register selects the combo entry by index; Val reads it as decimal digits,
        ' and the writer stores 0–3 for the four Modbus variants.
        cboProtocolEthernet.Text = cboProtocolEthernet.Items(Val(sEthernet1))

        sEthernet1 = Mid(sOut, 69, 4) 'not use

        ' The MAC occupies registers 517–522; only the low byte of each (characters 3–4) is kept,
        ' so "00A4" gives "A4", and the six parts are joined with dashes.
        sEthernet1 = Mid(sOut, 73, 24)         'MAC address + 12
        sEthernet0 = Mid(sEthernet1, 1, 4)
        sEthernet0 = Mid(sEthernet0, 3, 2)
        sEthernet2 = Mid(sEthernet1, 5, 4)
        sEthernet2 = Mid(sEthernet2, 3, 2)
        sEthernet3 = Mid(sEthernet1, 9, 4)
        sEthernet3 = Mid(sEthernet3, 3, 2)
        Dim sEthernet5 As String
        Dim sEthernet6 As String
        sEthernet4 = Mid(sEthernet1, 13, 4)
        sEthernet4 = Mid(sEthernet4, 3, 2)
        sEthernet5 = Mid(sEthernet1, 17, 4)
        sEthernet5 = Mid(sEthernet5, 3, 2)
        sEthernet6 = Mid(sEthernet1, 21, 4)
        sEthernet6 = Mid(sEthernet6, 3, 2)
        txtMAC.Text = sEthernet0 + "-" + sEthernet2 + "-" + sEthernet3 + "-" + sEthernet4 + "-" + sEthernet5 + "-" + sEthernet6

        'Auto push result
        If _usingTcp Then
            ' Register 523 holds the auto-push period times 100 and is read on its own, with the
            ' same failure handling as above.
            sOut = Modbus03H_TCP(g_iStation, 523, 1, False)
        Else
            sOut = Modbus03H_RTU(g_iStation, 523, 1, False)
        End If
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Return False
        End If
        If g_strErrMessage <> "OK" Or sOut = "" Then
            ClearDIDOForTimeout(g_strErrMessage)
            If flgAlarm Then MsgBox(g_strErrMessage + Space(6), vbExclamation + vbOKOnly, "ATC")
            Return False
        End If
        iOut = CInt("&H" & sOut)
        ' Dividing by 100 gives the period, and anything outside 30–600 counts as disabled. The
        ' writer stores 300 when auto-push is off, which reads back as 3 and so shows unchecked.
        iOut = iOut / 100
        If iOut < 30 Or iOut > 600 Then
            chkAuto.Checked = False
            txtAuto.Text = "- - - -"
            txtAuto.Enabled = False
        Else
            chkAuto.Checked = True
            txtAuto.Text = iOut
            txtAuto.Enabled = True
        End If
        ' The shown value is recorded in the same field that the update handler sets after a
        ' write.
        m_sPreAuto = txtAuto.Text
        Return True

    End Function


    ''' <summary>
    ''' Validates the form, then writes each setting in the order 523, 402, 434, 466, 499, 503, 507,
    ''' 511, 512, 514, 515. Nothing is rolled back: when one write fails, the jump to ShowResult
    ''' leaves the earlier registers already changed.
    ''' </summary>
    Private Sub cmdUpdateEthernet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdateEthernet.Click

        Dim sEthernet0 As String, sEthernet1 As String, sEthernet2 As String, sEthernet3 As String, sEthernet4 As String
        Dim sOut As String, sOno As String
        Dim i As Integer, iLen As Integer
        Dim iOut As Integer, iByte1 As Integer, iByte2 As Integer, iByte3 As Integer, iByte4 As Integer

        m_flgBypassScanIP = False

        ' Stops unless both pre-checks pass; each validation exit below re-enables TimerSearch and
        ' resets the cursor before leaving.
        If Not CommandButtonPreHandle(TimerSearch) Then Exit Sub
        If Not IsInitMode() Then Exit Sub
        On Error Resume Next
        ' On a serial link stale bytes are discarded first. Under On Error Resume Next a failure
        ' shows only in Err.Number, which is handled as a disconnected port.
        If Not g_isEthernetConnected Then
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()
            If Err.Number > 0 Then
                g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
                ComIsDisconnected()
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
        End If

        sOut = ""
        sOno = ""

        ' Octets above 255 are clamped to 255 in place; no lower bound is checked here.
        For i = 1 To 4
            If Val(textIP(i).Text) > 255 Then
                textIP(i).Text = 255
            End If
            If Val(textMask(i).Text) > 255 Then
                textMask(i).Text = 255
            End If
            If Val(textGway(i).Text) > 255 Then
                textGway(i).Text = 255
            End If
        Next i
        ' The port must lie in 1–65535 and the ID must be numeric, or the handler focuses the
        ' field and stops before any write.
        If Val(txtLPort.Text) < 1 Or Val(txtLPort.Text) > 65535 Then
            txtLPort.Focus()
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            MsgBox(LoadLangString("9034") + " 1 ~ 65535" + Space(6), vbExclamation, "ATC")
            Exit Sub
        End If
        If Not IsNumeric(txtID.Text) Then
            txtID.Focus()
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            MsgBox(LoadLangString("9034") + Space(6), vbExclamation, "ATC")
            Exit Sub
        End If

        ' The period is checked only when auto-push is enabled, so the text box is ignored while
        ' it is off.
        If chkAuto.Checked Then
            If Val(txtAuto.Text) < CDbl(30) Or Val(txtAuto.Text) > CDbl(600) Then
                txtAuto.Focus()
                Me.Cursor = Cursors.Default
                TimerSearch.Enabled = True
                MsgBox(LoadLangString("9034") + " 30 ~ 600" + Space(6), vbExclamation, "ATC")
                Exit Sub
            End If
        End If

        'Auto push result
        If Not chkAuto.Checked Then
            ' When off, 3 × 100 = 300 is written, which lies outside the 30–600 range ReadEthernet
            ' accepts; when on, a period of 60 becomes 6000.
            iOut = 3
            iOut = iOut * 100
            m_sPreAuto = "- - - -"
        Else
            iOut = txtAuto.Text
            iOut = iOut * 100
            m_sPreAuto = txtAuto.Text
        End If

        If _usingTcp Then
            sOut = Modbus06H_TCP(g_iStation, 523, iOut, False)
        Else
            sOut = Modbus06H_RTU(g_iStation, 523, iOut, False)
        End If
        If g_strErrMessage <> "OK" Then
            GoTo ShowResult
        End If

        'SSID
        iLen = Len(txtSSID.Text)
        sOno = ""
        ' Each character becomes its code as four hex digits, so "A" gives "0041". Unused
        ' registers are padded with "0000", so the block is always 32 registers (128 hex
        ' characters) and any characters past 32 are dropped.
        For i = 1 To 32
            If i <= iLen Then
                sEthernet0 = Mid(txtSSID.Text, i, 1)
                iByte1 = Asc(sEthernet0)
                sEthernet0 = Microsoft.VisualBasic.Right("000" & Hex(iByte1), 4)
                sOno = sOno & sEthernet0
            Else
                sOno = sOno + "0000"
            End If
        Next i
        If _usingTcp Then
            sOut = Modbus10H_TCP(g_iStation, 402, 32, sOno)
        Else
            sOut = Modbus10H_RTU(g_iStation, 402, 32, sOno)
        End If
        If g_strErrMessage <> "OK" Then
            GoTo ShowResult
        End If

        'PW
        iLen = Len(txtPassword.Text)
        sOno = ""
        ' Same encoding over 64 registers. The 256 hex characters are split into two 128-character
        ' halves because each write covers 32 registers.
        For i = 1 To 64
            If i <= iLen Then
                sEthernet0 = Mid(txtPassword.Text, i, 1)
                iByte1 = Asc(sEthernet0)
                sEthernet0 = Microsoft.VisualBasic.Right("000" & Hex(iByte1), 4)
                sOno = sOno & sEthernet0
            Else
                sOno = sOno + "0000"
            End If
        Next i
        sEthernet1 = Mid(sOno, 1, 128)
        sEthernet2 = Mid(sOno, 129, 128)
        If _usingTcp Then
            sOut = Modbus10H_TCP(g_iStation, 434, 32, sEthernet1)
            If g_strErrMessage <> "OK" Then
                GoTo ShowResult
            End If
            sOut = Modbus10H_TCP(g_iStation, 466, 32, sEthernet2)
            If g_strErrMessage <> "OK" Then
                GoTo ShowResult
            End If
        Else
            sOut = Modbus10H_RTU(g_iStation, 434, 32, sEthernet1)
            If g_strErrMessage <> "OK" Then
                GoTo ShowResult
            End If
            sOut = Modbus10H_RTU(g_iStation, 466, 32, sEthernet2)
            If g_strErrMessage <> "OK" Then
                GoTo ShowResult
            End If
        End If

        'IP Addres
        iByte1 = Val(txtIP1.Text)
        ' Each octet becomes one register, for example 192 → Hex "C0" → "00C0", and the four
        ' registers form one 16-character block for a four-register write.
        sEthernet1 = Microsoft.VisualBasic.Right("000" & Hex(iByte1), 4)
        iByte2 = Val(txtIP2.Text)
        sEthernet2 = Microsoft.VisualBasic.Right("000" & Hex(iByte2), 4)
        iByte3 = Val(txtIP3.Text)
        sEthernet3 = Microsoft.VisualBasic.Right("000" & Hex(iByte3), 4)
        iByte4 = Val(txtIP4.Text)
        sEthernet4 = Microsoft.VisualBasic.Right("000" & Hex(iByte4), 4)
        sOno = sEthernet1 + sEthernet2 + sEthernet3 + sEthernet4
        If _usingTcp Then
            sOut = Modbus10H_TCP(g_iStation, 499, 4, sOno)
        Else
            sOut = Modbus10H_RTU(g_iStation, 499, 4, sOno)
        End If
        If g_strErrMessage <> "OK" Then
            GoTo ShowResult
        End If

        'SubMask Address
        iByte1 = Val(txtMask1.Text)
        ' The mask and the gateway use the same four-register encoding, at 503 and 507.
        sEthernet1 = Microsoft.VisualBasic.Right("000" & Hex(iByte1), 4)
        iByte2 = Val(txtMask2.Text)
        sEthernet2 = Microsoft.VisualBasic.Right("000" & Hex(iByte2), 4)
        iByte3 = Val(txtMask3.Text)
        sEthernet3 = Microsoft.VisualBasic.Right("000" & Hex(iByte3), 4)
        iByte4 = Val(txtMask4.Text)
        sEthernet4 = Microsoft.VisualBasic.Right("000" & Hex(iByte4), 4)
        sOno = sEthernet1 + sEthernet2 + sEthernet3 + sEthernet4
        If _usingTcp Then
            sOut = Modbus10H_TCP(g_iStation, 503, 4, sOno)
        Else
            sOut = Modbus10H_RTU(g_iStation, 503, 4, sOno)
        End If
        If g_strErrMessage <> "OK" Then
            GoTo ShowResult
        End If


        'Gateway Address
        iByte1 = Val(txtGway1.Text)
        sEthernet1 = Microsoft.VisualBasic.Right("000" & Hex(iByte1), 4)
        iByte2 = Val(txtGway2.Text)
        sEthernet2 = Microsoft.VisualBasic.Right("000" & Hex(iByte2), 4)
        iByte3 = Val(txtGway3.Text)
        sEthernet3 = Microsoft.VisualBasic.Right("000" & Hex(iByte3), 4)
        iByte4 = Val(txtGway4.Text)
        sEthernet4 = Microsoft.VisualBasic.Right("000" & Hex(iByte4), 4)
        sOno = sEthernet1 + sEthernet2 + sEthernet3 + sEthernet4
        If _usingTcp Then
            sOut = Modbus10H_TCP(g_iStation, 507, 4, sOno)
        Else
            sOut = Modbus10H_RTU(g_iStation, 507, 4, sOno)
        End If
        If g_strErrMessage <> "OK" Then
            GoTo ShowResult
        End If


        'ID
        iOut = txtID.Text
        ' The ID (511) and the port (512) are single registers written with function 06.
        If _usingTcp Then
            sOut = Modbus06H_TCP(g_iStation, 511, iOut, False)
        Else
            sOut = Modbus06H_RTU(g_iStation, 511, iOut, False)
        End If
        If g_strErrMessage <> "OK" Then
            GoTo ShowResult
        End If

        'LPort
        iOut = txtLPort.Text
        If _usingTcp Then
            sOut = Modbus06H_TCP(g_iStation, 512, iOut, False)
        Else
            sOut = Modbus06H_RTU(g_iStation, 512, iOut, False)
        End If
        If g_strErrMessage <> "OK" Then
            GoTo ShowResult
        End If

        'IP setting
        If optDHCP.Checked Then
            ' Register 514: 0 for DHCP and 1 for a static IP, matching what ReadEthernet decodes.
            iOut = 0
        Else
            iOut = 1
        End If
        If _usingTcp Then
            sOut = Modbus06H_TCP(g_iStation, 514, iOut, False)
        Else
            sOut = Modbus06H_RTU(g_iStation, 514, iOut, False)
        End If
        If g_strErrMessage <> "OK" Then
            GoTo ShowResult
        End If

        'Protocol
        If cboProtocolEthernet.Text = "Modbus TCP/IP" Then
            ' Protocol indexes 0–3 match the combo text and the combo order that ReadEthernet uses
            ' by index.
            iOut = 0
        ElseIf cboProtocolEthernet.Text = "Modbus UDP/IP" Then
            iOut = 1
        ElseIf cboProtocolEthernet.Text = "Modbus RTU Over TCP/IP" Then
            iOut = 2
        ElseIf cboProtocolEthernet.Text = "Modbus RTU Over UDP/IP" Then
            iOut = 3
        End If

        If _usingTcp Then
            sOut = Modbus06H_TCP(g_iStation, 515, iOut, False)
        Else
            sOut = Modbus06H_RTU(g_iStation, 515, iOut, False)
        End If
        If g_strErrMessage <> "OK" Then
            GoTo ShowResult
        End If

' Every path ends here. On failure SettingParams runs and the error text is shown; on success
' SettingForUpdateOK reports the update.
ShowResult:
        If g_strErrMessage <> "OK" Then
            SettingParams(TimerSearch)
            MsgBox(g_strErrMessage + Space(10), vbInformation + vbOKOnly, "ATC")
        Else
            SettingForUpdateOK(g_strUpdateSuccess + Space(6), vbOKOnly + vbInformation, TimerSearch, True)
        End If
    End Sub
End Class
