' Polls a module over Modbus (TCP, RTU or ASCII), checks that it is the expected module, and shows
' its digital inputs as bulb images and as a hex value. In Remote DHCP mode it also reads back the
' IP, mask and gateway registers into the octet text boxes. The event handlers limit what can be
' typed into the combo boxes, the SSID and password fields and the IP and mask octet boxes. They
' also move focus between octet boxes with the arrow keys and advance it once three digits are
' typed. The field m_flgWritingIP lets DisplayDIDO fill the octet boxes without the TextChanged
' handlers treating that as a user edit, which would set m_flgBypassScanIP and stop the readback.
#Region "Imports"

Imports Microsoft.Office.Interop
Imports System.Runtime.InteropServices
Imports WindowsApplication1.modModbusRTU
Imports WindowsApplication1.modModbusASCII
Imports WindowsApplication1.modModbusTCP
Imports WindowsApplication1.modMath
#End Region

Partial Public Class ModuleSettingsForm8
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' True only while DisplayDIDO writes the IP, mask and gateway boxes, so the octet TextChanged
    ''' handlers can ignore those writes.
    ''' </summary>
    Private m_flgWritingIP As Boolean

    ''' <summary>
    ''' One polling pass: checks the link, identifies the module, reads and shows the inputs, then
    ''' every fifth pass in Remote DHCP mode shows the network settings. Any early Exit Sub skips
    ''' the DHCP counter reset at the end.
    ''' </summary>
    Private Sub DisplayDIDO()
        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub

        ' Errors do not stop the pass. The serial branch below relies on Err.Number to notice that
        ' the buffer discards failed.
        On Error Resume Next

        If g_isEthernetConnected Then
            If g_strClientType = "TCP_RTU" OrElse g_strClientType = "TCP" Then
                If g_strErrMessage <> "OK" Then
                    ' The count goes up once per failed pass, so a reconnect happens on the sixth
                    ' non-OK pass in a row. It uses a 200 ms connect timeout, then restores the
                    ' timeout from the Ethernet form and restarts the count.
                    If m_iErrCount >= 5 Then
                        Dim sConnectResult As String
                        g_TcpClient.Close()
                        g_TcpClient = Nothing
                        g_iConnectTimeout = 200
                        sConnectResult = ConnectTcpClient(m_sIP, m_sServerIP, False)
                        g_iConnectTimeout = Integer.Parse(My.Forms.frmEthernet.txtTimeoutConnect.Text)
                        m_iErrCount = 0
                    Else
                        m_iErrCount = m_iErrCount + 1
                    End If
                Else
                    m_iErrCount = 0
                End If
            End If
        Else
            If g_isEthernetConnected = False Then
                ' Discarding the buffers fails if the port is gone. A nonzero Err.Number then
                ' marks the COM port as disconnected and ends the pass.
                modOperationMDI.SerialPort1.DiscardInBuffer()
                modOperationMDI.SerialPort1.DiscardOutBuffer()
                If Err.Number > 0 Then
                    g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
                    ComIsDisconnected()
                    Exit Sub
                End If
            End If
        End If

#Region "Display DI/DO"

        Dim sTemp1 As String, sTemp2 As String, sTemp3 As String, sTemp4 As String
        Dim sTemp As String = ""
        Dim sValue As String = ""

        sTemp = ""
        sTemp1 = "" : sTemp2 = "" : sTemp3 = "" : sTemp4 = ""
        g_iSignalFrom = 1

        Dim sDIAllInBin As String
        Dim flgDisplayCounter As Boolean
        Dim iValue As Integer = -1

        flgDisplayCounter = False : iValue = -1

        Dim sIP As String
        Dim sMask As String
        Dim sGway As String

        ' Tags the log with characters 2 to 5 of the group box caption plus the stage name, so a
        ' failure can be traced to this read.
        g_sLog = Mid(grpARModules.Text, 2, 4) & "Display1"

        If _useTcp Then
            ' Reads two holding registers from address 210. IsModuleMatched decides from this
            ' reply whether the polled device is the expected module.
            g_sModule = Modbus03H_TCP(g_iStation, 210, 2, False)
        Else
            If g_sProtocol = "RTU" Then
                g_sModule = Modbus03H_RTU(g_iStation, 210, 2, False)
            Else
                g_sModule = Modbus03H_ASCII(g_iStation, 210, 2, False)
            End If
        End If

        If g_flgStopQuerying Then Exit Sub

        If g_isEthernetConnected = False Then
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                ComIsDisconnected()
                Exit Sub
            End If
        End If

        ' A command press during polling cancels this pass and re-enables TimerSearch, so the
        ' command's reply is not mixed with the poll.
        If g_flgCmdPressing Then g_flgCmdPressing = False : TimerSearch.Enabled = True : Exit Sub

        If IsModuleMatched(g_sModule) Then
            ' With a station of zero or more, the settings comparison below is skipped and the
            ' inputs are read at once. The compare runs only for a negative station.
            If g_iStation >= 0 Then flgDisplayCounter = True : GoTo Continue1

            If TimerSearch.Enabled = False Then Exit Sub
            If _useTcp Then
                sTemp = Modbus03H_TCP(g_iStation, 302, 2, False)
            Else
                If g_sProtocol = "RTU" Then
                    sTemp = Modbus03H_RTU(g_iStation, 302, 2, False)
                ElseIf g_sProtocol = "ASCII" Then
                    sTemp = Modbus03H_ASCII(g_iStation, 302, 2, False)
                End If
            End If

            If g_flgStopQuerying Then Exit Sub

            ' Characters 3 and 4 of the register 302 reply map 00, 01 and 02 to n, o and e, and
            ' the result must equal the first character of g_sSettings. For example, a reply whose
            ' characters 3 and 4 are 01 gives o.
            sTemp1 = Mid(sTemp, 3, 2)
            If sTemp1 = "00" Then
                sTemp1 = "n"
            ElseIf sTemp1 = "01" Then
                sTemp1 = "o"
            ElseIf sTemp1 = "02" Then
                sTemp1 = "e"
            End If

            If sTemp1 <> Mid(g_sSettings, 1, 1) Then GoTo GetLatestSettings
            ' Characters 7 and 8 map 00 to 1 and 01 to 2, and the result must equal the fifth
            ' character of g_sSettings. Any mismatch treats the module as not matching.
            sTemp1 = Mid(sTemp, 7, 2)
            If sTemp1 = "00" Then
                sTemp1 = "1"
            ElseIf sTemp1 = "01" Then
                sTemp1 = "2"
            End If

            If sTemp1 <> Mid(g_sSettings, 5, 1) Then GoTo GetLatestSettings

            flgDisplayCounter = True
        Else    'Do not match module
' Also reached by GoTo from inside the match branch. It reports Disconnected and clears the DI/DO
' display.
GetLatestSettings:
            g_strErrMessage = "Disconnected"
            ClearDIDOForTimeout(g_strErrMessage)
            Exit Sub
        End If  'Match module

Continue1:

        ' One entry per input, each holding a single bit character.
        Dim sDI(m_iDI - 1) As String

        If TimerSearch.Enabled = False Then Exit Sub

        '{******** Display DI/DO ********

        g_sLog = Mid(grpARModules.Text, 2, 4) & "Display2"

        ' Reads m_iDI inputs from address 0. On serial links the read happens only after a match
        ' and while the last error is OK. Otherwise sDIAllInBin stays unset, and the checks below
        ' treat that as all inputs off.
        If _useTcp Then
            sDIAllInBin = Modbus01H_TCP(g_iStation, 0, m_iDI, False) 'Slave ID+DI
        Else
            If g_sProtocol = "RTU" Then
                If flgDisplayCounter Then
                    If g_strErrMessage = "OK" Then 'Give it a couple times to display
                        sDIAllInBin = Modbus01H_RTU(g_iStation, 0, m_iDI, False) 'Slave ID+DI
                    End If
                End If
            ElseIf g_sProtocol = "ASCII" Then
                If flgDisplayCounter Then
                    If g_strErrMessage = "OK" Then 'Give it a couple times to display
                        sDIAllInBin = Modbus01H_ASCII(g_iStation, 0, m_iDI, False) 'Slave ID+DI
                    End If
                End If
            End If
        End If

        If g_flgStopQuerying Then Exit Sub

        If g_isEthernetConnected = False Then

            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                ComIsDisconnected()
                Exit Sub
            End If
        End If

        If g_flgCmdPressing Then g_flgCmdPressing = False : TimerSearch.Enabled = True : Exit Sub

        ' Up to eight inputs fit in one byte. Reversing the bit string puts input 0 first, so Mid
        ' at position X+1 gives input X.
        If m_iDI <= 8 Then
            If sDIAllInBin = "" Then sDIAllInBin = "00"
            If sDIAllInBin <> "" Then
                txtDI.Text = "0x" & sDIAllInBin
            Else
                If g_isEthernetConnected = False Then txtDI.Text = ""
            End If
            sDIAllInBin = HexToBin(sDIAllInBin)
            sDIAllInBin = Reverse(sDIAllInBin)
        Else
            ' Above eight inputs, the reply holds two bytes, and txtDI shows them swapped: a reply
            ' of 0102 is shown as 0x0201. Each byte is reversed on its own, and the first byte is
            ' kept first, so it covers inputs 0 to 7 and the second covers 8 and up.
            If sDIAllInBin = "" Then sDIAllInBin = "0000"

            sTemp2 = Mid(sDIAllInBin, 1, 2)
            sTemp3 = Mid(sDIAllInBin, 3, 2)

            If sDIAllInBin <> "" Then
                txtDI.Text = "0x" & sTemp3 & sTemp2
            Else
                If g_isEthernetConnected = False Then txtDI.Text = ""
            End If

            sTemp2 = HexToBin(sTemp2)
            sTemp2 = Reverse(sTemp2)

            sTemp3 = HexToBin(sTemp3)
            sTemp3 = Reverse(sTemp3)

            sDIAllInBin = sTemp2 & sTemp3
        End If

        '***** DI *****
        For X = 0 To m_iDI - 1
            ' Mid returns an empty string past the end of the bit string. The bulb for that input
            ' is then left unchanged.
            sDI(X) = Mid(sDIAllInBin, X + 1, 1)

            If g_flgStopQuerying Then Exit Sub

            If sDI(X) = "0" Then
                ' A 0 bit shows image 1 and a 1 bit shows image 0. The Tag keeps the bit for other
                ' code that reads the bulb state.
                picDI(X).Image = ImageBulb.Images(1)
                picDI(X).Tag = "0"
            ElseIf sDI(X) = "1" Then
                picDI(X).Image = ImageBulb.Images(0)
                picDI(X).Tag = "1"
            End If
            ' End terminates the whole application at once, not just this pass.
            If g_flgEnd Then End
            If g_flgCmdPressing Then g_flgCmdPressing = False : TimerSearch.Enabled = True : Exit Sub
        Next X

        If TimerSearch.Enabled = False Then Exit Sub

        '************************************************
        'No DO/LED in this product
        '************************************************

GoNext:

        '}******** Display DI/DO ********

        If g_isEthernetConnected Then
            ' Readback runs only until the user edits an IP box, and only for Remote mode with
            ' DHCP selected. Otherwise control falls through to the reset at the end, so the
            ' counter restarts from zero.
            If m_flgBypassScanIP = False Then
                If cboMode.Text = "Remote" And optDHCP.Checked Then
                    ' The counter is not reset on the early exit, so passes 1 to 4 return here and
                    ' pass 5 reads the registers.
                    m_iDHCPcount = m_iDHCPcount + 1
                    If m_iDHCPcount < 5 Then Exit Sub
                    g_sLog = Mid(grpARModules.Text, 2, 4) & "Display3"
                    If _useTcp Then
                        ' Reads twelve registers from address 499: the IP in hex characters 1 to
                        ' 16, the mask in 17 to 32 and the gateway in 33 to 48, one register per
                        ' octet.
                        sDIAllInBin = Modbus03H_TCP(g_iStation, 499, 12, False)
                    Else
                        If g_sProtocol = "RTU" Then
                            sDIAllInBin = Modbus03H_RTU(g_iStation, 499, 12, False)
                        ElseIf g_sProtocol = "ASCII" Then
                            sDIAllInBin = Modbus03H_ASCII(g_iStation, 499, 12, False)
                        End If
                    End If
                    ' Twelve registers at four hex characters each. A shorter reply leaves the boxes as they are.
                    If Len(sDIAllInBin) < 48 Then GoTo ResetDHCPCount
                    '******** Display IP ********
                    sIP = Mid(sDIAllInBin, 1, 16)
                    ' Each octet is a four-character hex register turned into decimal by Val. For
                    ' example, 00C0 gives 192.
                    sTemp1 = Mid(sIP, 1, 4)
                    sTemp2 = Mid(sIP, 5, 4)
                    sTemp3 = Mid(sIP, 9, 4)
                    sTemp4 = Mid(sIP, 13, 4)

                    ' Set before writing so the octet TextChanged handlers neither set
                    ' m_flgBypassScanIP nor move focus, and cleared after the last gateway box.
                    m_flgWritingIP = True
                    txtIP1.Text = Val("&H" & sTemp1)
                    txtIP2.Text = Val("&H" & sTemp2)
                    txtIP3.Text = Val("&H" & sTemp3)
                    txtIP4.Text = Val("&H" & sTemp4)

                    sMask = Mid(sDIAllInBin, 17, 16)

                    sTemp1 = Mid(sMask, 1, 4)
                    sTemp2 = Mid(sMask, 5, 4)
                    sTemp3 = Mid(sMask, 9, 4)
                    sTemp4 = Mid(sMask, 13, 4)

                    txtMask1.Text = Val("&H" & sTemp1)
                    txtMask2.Text = Val("&H" & sTemp2)
                    txtMask3.Text = Val("&H" & sTemp3)
                    txtMask4.Text = Val("&H" & sTemp4)

                    sGway = Mid(sDIAllInBin, 33, 16)

                    sTemp1 = Mid(sGway, 1, 4)
                    sTemp2 = Mid(sGway, 5, 4)
                    sTemp3 = Mid(sGway, 9, 4)
                    sTemp4 = Mid(sGway, 13, 4)

                    txtGway1.Text = Val("&H" & sTemp1)
                    txtGway2.Text = Val("&H" & sTemp2)
                    txtGway3.Text = Val("&H" & sTemp3)
                    txtGway4.Text = Val("&H" & sTemp4)
                    m_flgWritingIP = False
                End If
            End If
        End If
#End Region

ResetDHCPCount:
        ' Also reached after a short reply, so the next read again waits five passes.
        m_iDHCPcount = 0

    End Sub

    Private Sub cboMode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboMode.KeyPress
        ' Replaces every typed character, so the mode can only be chosen from the list.
        e.KeyChar = ""
    End Sub

    Private Sub cboMode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMode.TextChanged
        ' TextChanged also fires while the form is loading. SetLayout runs only after loading,
        ' with the newly chosen mode text.
        If m_flgLoaded = False Then Exit Sub
        SetLayout(sender.Text)
    End Sub

    ''' <summary>
    ''' The password tooltip gives the eight-character minimum only while encryption is checked, and
    ''' is cleared otherwise.
    ''' </summary>
    Private Sub chkEncryption_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkEncryption.Click
        If chkEncryption.Checked = False Then
            ToolTip1.SetToolTip(txtPassword, "")
        ElseIf chkEncryption.Checked = True Then
            ToolTip1.SetToolTip(txtPassword, "Enter 8 numerics or characters at least")
        End If

    End Sub

    Private Sub txtSSID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSSID.KeyPress
        ' Spaces are dropped, so the SSID cannot contain them.
        If e.KeyChar = " " Then e.KeyChar = ""
    End Sub

    Private Sub txtPassword_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPassword.KeyPress
        ' Spaces are dropped from the password too.
        If e.KeyChar = " " Then e.KeyChar = ""
    End Sub

    Private Sub cboChannel_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboChannel.KeyPress
        ' Typing is blocked, so the channel comes only from the list.
        e.KeyChar = ""
    End Sub

    Private Sub cboPower_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboPower.KeyPress
        e.KeyChar = ""
    End Sub

    Private Sub cboProtocolWiFi_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboProtocolWiFi.KeyPress
        e.KeyChar = ""
    End Sub

    ''' <summary>
    ''' Right arrow with the caret at the end of the text moves to the start of the next octet box.
    ''' The Left arrow handlers do the reverse, landing at the end of the previous box.
    ''' </summary>
    Private Sub txtIP1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIP1.KeyDown
        If e.KeyCode = Keys.Right Then
            If Len(sender.Text) = sender.SelectionStart Then
                txtIP2.Focus()
                txtIP2.SelectionStart = 0
            End If
        End If
    End Sub

    Private Sub txtIP2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIP2.KeyDown
        If e.KeyCode = Keys.Left Then
            If sender.SelectionStart = 0 Then
                txtIP1.Focus()
                txtIP1.SelectionStart = Len(txtIP1.Text)
            End If
        ElseIf e.KeyCode = Keys.Right Then
            If Len(sender.Text) = sender.SelectionStart Then
                txtIP3.Focus()
                txtIP3.SelectionStart = 0
            End If
        End If
    End Sub

    Private Sub txtIP3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIP3.KeyDown
        If e.KeyCode = Keys.Left Then
            If sender.SelectionStart = 0 Then
                txtIP2.Focus()
                txtIP2.SelectionStart = Len(txtIP2.Text)
            End If
        ElseIf e.KeyCode = Keys.Right Then
            If Len(sender.Text) = sender.SelectionStart Then
                txtIP4.Focus()
                txtIP4.SelectionStart = 0
            End If
        End If
    End Sub

    Private Sub txtIP4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIP4.KeyDown
        If e.KeyCode = Keys.Left Then
            If sender.SelectionStart = 0 Then
                txtIP3.Focus()
                txtIP3.SelectionStart = Len(txtIP3.Text)
            End If
        End If
    End Sub

    Private Sub txtIP1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIP1.KeyPress
        ' Only backspace (code 8) and the digits 0 to 9 (codes 48 to 57) get through. Every other
        ' key becomes an empty character.
        If (Asc(e.KeyChar) <> 8) Then
            If ((Asc(e.KeyChar) < 48) OrElse (Asc(e.KeyChar) > 57)) Then
                e.KeyChar = ""
            End If
        End If
    End Sub

    Private Sub txtIP2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIP2.KeyPress
        If (Asc(e.KeyChar) <> 8) Then
            If ((Asc(e.KeyChar) < 48) OrElse (Asc(e.KeyChar) > 57)) Then
                e.KeyChar = ""
            End If
        End If
    End Sub

    Private Sub txtIP3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIP3.KeyPress
        If (Asc(e.KeyChar) <> 8) Then
            If ((Asc(e.KeyChar) < 48) OrElse (Asc(e.KeyChar) > 57)) Then
                e.KeyChar = ""
            End If
        End If
    End Sub

    Private Sub txtIP4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIP4.KeyPress
        If (Asc(e.KeyChar) <> 8) Then
            If ((Asc(e.KeyChar) < 48) OrElse (Asc(e.KeyChar) > 57)) Then
                e.KeyChar = ""
            End If
        End If
    End Sub

    Private Sub txtIP1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIP1.Leave
        ' Clamps an octet on leaving the box: 300 becomes 255. Empty text has a Val of 0 and is
        ' left alone.
        If Val(sender.Text) > 255 Then sender.Text = "255"
    End Sub

    Private Sub txtIP2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIP2.Leave
        If Val(sender.Text) > 255 Then sender.Text = "255"
    End Sub

    Private Sub txtIP3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIP3.Leave
        If Val(sender.Text) > 255 Then sender.Text = "255"
    End Sub

    Private Sub txtIP4_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIP4.Leave
        If Val(sender.Text) > 255 Then sender.Text = "255"
    End Sub

    Private Sub txtIP1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIP1.TextChanged
        ' Writes made by DisplayDIDO are ignored. A user edit sets m_flgBypassScanIP, which stops
        ' the DHCP readback from overwriting the typed address.
        If m_flgWritingIP Then Exit Sub
        m_flgBypassScanIP = True
        ' Three digits fill an octet, so focus moves on to the next box.
        If Len(sender.Text) = 3 Then txtIP2.Focus()
    End Sub

    Private Sub txtIP2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIP2.TextChanged
        If m_flgWritingIP Then Exit Sub
        m_flgBypassScanIP = True
        If Len(sender.Text) = 3 Then txtIP3.Focus()
    End Sub

    Private Sub txtIP3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIP3.TextChanged
        If m_flgWritingIP Then Exit Sub
        m_flgBypassScanIP = True
        If Len(sender.Text) = 3 Then txtIP4.Focus()
    End Sub

    Private Sub txtIP4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIP4.TextChanged
        If m_flgWritingIP Then Exit Sub
        m_flgBypassScanIP = True
        ' The last IP octet hands focus on to the first mask box.
        If Len(sender.Text) = 3 Then txtMask1.Focus()
    End Sub

    ''' <summary>
    ''' Same caret-at-edge navigation as the IP boxes, applied to the mask octets.
    ''' </summary>
    Private Sub txtMask1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMask1.KeyDown
        If e.KeyCode = Keys.Right Then
            If Len(sender.Text) = sender.SelectionStart Then
                txtMask2.Focus()
                txtMask2.SelectionStart = 0
            End If
        End If
    End Sub

    Private Sub txtMask2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMask2.KeyDown
        If e.KeyCode = Keys.Left Then
            If sender.SelectionStart = 0 Then
                txtMask1.Focus()
                txtMask1.SelectionStart = Len(txtMask1.Text)
            End If
        ElseIf e.KeyCode = Keys.Right Then
            If Len(sender.Text) = sender.SelectionStart Then
                txtMask3.Focus()
                txtMask3.SelectionStart = 0
            End If
        End If
    End Sub

End Class
