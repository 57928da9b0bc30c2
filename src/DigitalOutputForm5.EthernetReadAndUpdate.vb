' Reads and writes an Ethernet module's network settings over Modbus, using TCP or RTU framing
' depending on m_flgTCP, with each register carried as four hex digits. ReadEthernet reads the
' SSID, the key, a 24-register block from 499 (IP, mask, gateway, ID, port, IP mode, protocol and
' MAC) and register 523, and decodes them into the form's controls. cmdUpdateEthernet_Click
' validates those controls, encodes them the same way and writes them back to the same addresses,
' so the read and write layouts must stay in step. Both rely on the shared g_strErrMessage, which
' must be "OK" after each transfer before the next step runs.
Imports System.Math
Imports Microsoft.Office.Interop
Imports System.Threading
Imports System.Drawing.Text
Imports System.IO.StringReader

Partial Public Class DigitalOutputForm5
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
#End Region

    ''' <summary>
    ''' Returns True only when every read succeeds; flgAlarm decides whether a failure also shows a
    ''' message box, and failed reads also clear the displayed values through ClearDIDOForTimeout.
    ''' </summary>
    Private Function ReadEthernet(ByVal flgAlarm As Boolean) As Boolean
        Dim i, j As Integer
        Dim ps, A, B, C, D, E, F, G, str As String
        ' Leaves without reading anything, so the function returns its default, False.
        If g_sGartatiaKey = "GartatiaKey" Then
            Exit Function
        End If
        ' A failure left over from an earlier transfer stops the read before any register is
        ' requested.
        If g_strErrMessage <> "OK" Then
            ReadEthernet = False
            Exit Function
        End If
        str = ""

        ps = ""
        A = ""
        B = ""
        C = ""
        'The temp variables used by API
        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadEthernet" & "1"
        ' SSID, 32 registers from 402; each register holds one character code.
        If m_flgTCP Then
            ps = Modbus03H_TCP(g_iStation, 402, 32, False)
        Else
            ps = Modbus03H_RTU(g_iStation, 402, 32, False)
        End If
        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadEthernet" & "2"
        ' The key needs 64 registers, read as two 32-register requests at 434 and 466; each later
        ' request runs only if the one before returned data, so C ends up empty or partial when a
        ' read fails.
        If ps <> "" Then
            If m_flgTCP Then
                A = Modbus03H_TCP(g_iStation, 434, 32, False)
            Else
                A = Modbus03H_RTU(g_iStation, 434, 32, False)
            End If
        End If
        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadEthernet" & "3"
        If A <> "" Then
            If m_flgTCP Then
                B = Modbus03H_TCP(g_iStation, 434 + 32, 32, False)
            Else
                B = Modbus03H_RTU(g_iStation, 434 + 32, 32, False)
            End If
        End If
        C = A + B
        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadEthernet" & "4"
        ' One 24-register block from 499 holds all the network fields decoded below, at register
        ' offsets 0 (IP), 4 (mask), 8 (gateway), 12 (ID), 13 (port), 15 (IP mode), 16 (protocol)
        ' and 18 (MAC).
        If m_flgTCP Then
            str = Modbus03H_TCP(g_iStation, 499, 24, False)
        Else
            str = Modbus03H_RTU(g_iStation, 499, 24, False)
        End If
        ' A lost COM port removes the module's nodes from the tree instead of clearing the
        ' display.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode) : ReadEthernet = False : Exit Function
        End If
        If g_strErrMessage <> "OK" OrElse str = "" Then
            Call ClearDIDOForTimeout(g_strErrMessage)
            If flgAlarm Then
                MsgBox(g_strErrMessage & Space(6), vbExclamation, "DRADETO")
            End If
            ReadEthernet = False
            Exit Function
        End If

        'SSID
        B = ""
        ' Builds the text one register at a time, for example "0041" becomes "A", stopping at the
        ' first "0000" register, so trailing padding is not shown.
        For j = 0 To 31
            A = Mid(ps, (j * 4) + 1, 4)
            If A = "0000" Then Exit For
            B = B & Chr(Val("&H" & A))
        Next
        txtSSID.Text = B

        'KEY
        B = ""
        For j = 0 To 63
            A = Mid(C, (j * 4) + 1, 4)
            If A = "0000" Then Exit For
            B = B & Chr(Val("&H" & A))
        Next
        txtPassword.Text = B

        'IP Address
        ps = Mid(str, 1, (4 * 4))
        A = Mid(ps, (0 * 4) + 1, 4)
        B = Mid(ps, (1 * 4) + 1, 4)
        C = Mid(ps, (2 * 4) + 1, 4)
        D = Mid(ps, (3 * 4) + 1, 4)

        ' Each octet takes a whole register, so "00C0" shows as 192.
        txtIP1.Text = Val("&H" & A)
        txtIP2.Text = Val("&H" & B)
        txtIP3.Text = Val("&H" & C)
        txtIP4.Text = Val("&H" & D)

        'Mask
        ps = Mid(str, (4 * 4) + 1, (4 * 4))
        A = Mid(ps, (0 * 4) + 1, 4)
        B = Mid(ps, (1 * 4) + 1, 4)
        C = Mid(ps, (2 * 4) + 1, 4)
        D = Mid(ps, (3 * 4) + 1, 4)

        txtMask1.Text = Val("&H" & A)
        txtMask2.Text = Val("&H" & B)
        txtMask3.Text = Val("&H" & C)
        txtMask4.Text = Val("&H" & D)

        'Gateway
        ps = Mid(str, (8 * 4) + 1, (4 * 4))
        A = Mid(ps, (0 * 4) + 1, 4)
        B = Mid(ps, (1 * 4) + 1, 4)
        C = Mid(ps, (2 * 4) + 1, 4)
        D = Mid(ps, (3 * 4) + 1, 4)

        txtGway1.Text = Val("&H" & A)
        txtGway2.Text = Val("&H" & B)
        txtGway3.Text = Val("&H" & C)
        txtGway4.Text = Val("&H" & D)

        'Local ID
        ps = Mid(str, (12 * 4) + 1, 4)
        txtID.Text = Val("&H" & ps)

        'Local Port
        ps = Mid(str, (13 * 4) + 1, 4)
        ' The port register is converted through GetHexValue rather than Val, for example "01F6"
        ' gives 502.
        txtLPort.Text = CInt(GetHexValue(ps))

        'IP Mode
        ps = Mid(str, (15 * 4) + 1, 4)
        ' "0001" means a static address and "0000" means DHCP; any other value leaves both option
        ' buttons as they were, but SetIP still runs.
        Select Case ps
            Case "0001"
                optDHCP.Checked = False
                optUseIP.Checked = True
                m_sDHCPenabled = "Disabled"

            Case "0000"
                optDHCP.Checked = True
                optUseIP.Checked = False
                m_sDHCPenabled = "Enabled"
        End Select
        Call SetIP()

        optDHCP.Enabled = g_flgUpdate
        optUseIP.Enabled = g_flgUpdate

        'Protocol 
        ps = Mid(str, (16 * 4) + 1, 4)
        ' The four digits are read as a decimal index into the combo list, so "0002" selects the
        ' third item.
        cboProtocolEthernet.Text = cboProtocolEthernet.Items(Val(ps))

        'Reserved
        ps = Mid(str, (17 * 4) + 1, 4)

        'MAC Address
        ps = Mid(str, (18 * 4) + 1, (6 * 4))
        ' Only the last two hex digits of each of the six registers form a MAC byte, so "00A1"
        ' contributes "A1".
        A = Mid(ps, (0 * 4) + 1, 4)
        A = Mid(A, 3, 2)
        B = Mid(ps, (1 * 4) + 1, 4)
        B = Mid(B, 3, 2)
        C = Mid(ps, (2 * 4) + 1, 4)
        C = Mid(C, 3, 2)
        D = Mid(ps, (3 * 4) + 1, 4)
        D = Mid(D, 3, 2)
        E = Mid(ps, (4 * 4) + 1, 4)
        E = Mid(E, 3, 2)
        F = Mid(ps, (5 * 4) + 1, 4)
        F = Mid(F, 3, 2)
        txtMAC.Text = A & "-" & B & "-" & C & "-" & D & "-" & E & "-" & F

        ' Register 523, just past the 24-register block, holds the automatic interval multiplied
        ' by 100.
        If m_flgTCP Then
            ps = Modbus03H_TCP(g_iStation, 523, 1, False)
        Else
            ps = Modbus03H_RTU(g_iStation, 523, 1, False)

        End If
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode) : ReadEthernet = False : Exit Function
        End If
        If g_strErrMessage <> "OK" OrElse ps = "" Then
            Call ClearDIDOForTimeout(g_strErrMessage)
            If flgAlarm Then
                MsgBox(g_strErrMessage & Space(6), vbExclamation, "DRADETO")
            End If
            ReadEthernet = False
            Exit Function
        End If
        ' The string "&H" plus four hex digits converts to an Integer, then the division by 100 is
        ' rounded back into it, for example "0BB8" gives 3000 and then 30.
        i = "&H" & ps
        i = i / 100

        ' Only 30 to 600 counts as enabled; the 300 written when the box is unchecked reads back
        ' as 3, which falls here and shows as unchecked.
        If i < 30 OrElse i > 600 Then
            chkAuto.Checked = False
            txtAuto.Text = "- - - -"
            txtAuto.Enabled = False
        Else
            chkAuto.Checked = True
            txtAuto.Text = i
            txtAuto.Enabled = True
        End If
        ' Keeps the shown value so later code can compare against what the device reported.
        m_sPreAuto = txtAuto.Text
        ReadEthernet = True
    End Function

    ''' <summary>
    ''' Writes every Ethernet field in a fixed order, and each write checks g_strErrMessage and
    ''' jumps to EndOfRoutine on failure, so registers written before a failure stay changed on the
    ''' device.
    ''' </summary>
    Private Sub cmdUpdateEthernet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdateEthernet.Click
        m_flgBypassScanIP = False
        Dim i, jj, B, C, D As Integer
        Dim ps, A, a1, a2, a3, a4, ma1, ma2, ma3, ma4 As String
        Dim a1i, a2i, a3i, a4i As Integer
        If Not CommandButtonPreHandle(TimerSearch) Then Exit Sub
        If Not IsInitMode() Then Exit Sub

        ' Stays in effect for the rest of the handler, so a failing statement, such as an
        ' unconvertible text assigned to jj, moves on to the next line instead of raising.
        On Error Resume Next
        If g_isEthernetConnected = False Then
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()
            If Err.Number > 0 Then
                g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
                Call ComIsDisconnected()
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
        End If

        ps = ""
        a1 = ""

        ' Limits each octet in the textIP, textMask and textGway arrays to 255 before any
        ' encoding; values below 0 are not adjusted here.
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
        Next

        ' Port and ID are checked before anything is sent, and each failure re-enables TimerSearch
        ' before showing the message.
        If Val(txtLPort.Text) < 1 Or Val(txtLPort.Text) > 65535 Then
            txtLPort.Focus()
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            MsgBox(LoadLangString("9034") & " 1 ~ 65535" & Space(6), Microsoft.VisualBasic.MsgBoxStyle.Exclamation, "DRADETO")
            Exit Sub
        End If
        If Not IsNumeric(txtID.Text) Then
            txtID.Focus()
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            MsgBox(LoadLangString("9034") & Space(6), Microsoft.VisualBasic.MsgBoxStyle.Exclamation, "DRADETO")
            Exit Sub
        End If

        'Auto 
        If m_flgAuto Then
            If chkAuto.Checked = True Then
                If Val(txtAuto.Text) < 30 OrElse Val(txtAuto.Text) > 600 Then
                    txtAuto.Focus()
                    Me.Cursor = Cursors.Default
                    TimerSearch.Enabled = True
                    MsgBox(LoadLangString("9034") & " 30 ~ 600" & Space(6), Microsoft.VisualBasic.MsgBoxStyle.Exclamation, "DRADETO")
                    Exit Sub
                End If
            End If
            If chkAuto.Checked = False Then
                ' An unchecked box writes 300, which ReadEthernet decodes as 3 and so as disabled.
                jj = 3
                jj = jj * 100
                m_sPreAuto = "- - - -"
            Else
                jj = txtAuto.Text
                jj = jj * 100
                m_sPreAuto = txtAuto.Text
            End If

            If m_flgTCP Then
                ps = Modbus06H_TCP(g_iStation, 523, jj, False)
            Else
                ps = Modbus06H_RTU(g_iStation, 523, jj, False)
            End If
            If g_strErrMessage <> "OK" Then
                GoTo EndOfRoutine
            End If
        End If

        'SSID
        B = Len(txtSSID.Text)
        a2 = ""
        ' Each character becomes four hex digits, for example "A" gives "0041", and the rest of
        ' the 32 registers are padded with "0000"; characters past the 32nd are dropped.
        For D = 1 To 32
            If D <= B Then
                A = Mid(txtSSID.Text, D, 1)
                C = Asc(A)
                A = Microsoft.VisualBasic.Right("000" & Hex(C), 4)
                a2 = a2 & A
            Else
                a2 = a2 & "0000"
            End If
        Next

        If m_flgTCP Then
            ps = Modbus10H_TCP(g_iStation, 402, 32, a2)
        Else
            ps = Modbus10H_RTU(g_iStation, 402, 32, a2)
        End If
        If g_strErrMessage <> "OK" Then
            GoTo EndOfRoutine
        End If

        'KEY
        B = Len(txtPassword.Text)
        a2 = ""
        For D = 1 To 64
            If D <= B Then
                A = Mid(txtPassword.Text, D, 1)
                C = Asc(A)
                A = Microsoft.VisualBasic.Right("000" & Hex(C), 4)
                a2 = a2 & A
            Else
                a2 = a2 & "0000"
            End If
        Next

        ' The 64 key registers make 256 hex digits, split into two 128-digit halves of 32
        ' registers each to match the two reads at 434 and 466.
        a3 = Mid(a2, 1, 16 * 4 * 2)
        a4 = Mid(a2, 16 * 4 * 2 + 1, 16 * 4 * 2)
        If m_flgTCP Then
            ps = Modbus10H_TCP(g_iStation, 434, 32, a3)
            If g_strErrMessage <> "OK" Then
                GoTo EndOfRoutine
            End If
            ps = Modbus10H_TCP(g_iStation, 434 + 32, 32, a4)
            If g_strErrMessage <> "OK" Then
                GoTo EndOfRoutine
            End If
        Else
            ps = Modbus10H_RTU(g_iStation, 434, 32, a3)
            If g_strErrMessage <> "OK" Then
                GoTo EndOfRoutine
            End If
            ps = Modbus10H_RTU(g_iStation, 434 + 32, 32, a4)
            If g_strErrMessage <> "OK" Then
                GoTo EndOfRoutine
            End If
        End If

        'IP Address
        a1i = Val(txtIP1.Text)
        ma1 = Microsoft.VisualBasic.Right("000" & Hex(a1i), 4)
        a2i = Val(txtIP2.Text)
        ma2 = Microsoft.VisualBasic.Right("000" & Hex(a2i), 4)
        a3i = Val(txtIP3.Text)
        ma3 = Microsoft.VisualBasic.Right("000" & Hex(a3i), 4)
        a4i = Val(txtIP4.Text)
        ma4 = Microsoft.VisualBasic.Right("000" & Hex(a4i), 4)
        a1 = ma1 & ma2 & ma3 & ma4
        If m_flgTCP Then
            ps = Modbus10H_TCP(g_iStation, 499, 1 * 4, a1)
        Else
            ps = Modbus10H_RTU(g_iStation, 499, 1 * 4, a1)
        End If
        If g_strErrMessage <> "OK" Then
            GoTo EndOfRoutine
        End If

        'Mask
        a1i = Val(txtMask1.Text)
        ma1 = Microsoft.VisualBasic.Right("000" & Hex(a1i), 4)
        a2i = Val(txtMask2.Text)
        ma2 = Microsoft.VisualBasic.Right("000" & Hex(a2i), 4)
        a3i = Val(txtMask3.Text)
        ma3 = Microsoft.VisualBasic.Right("000" & Hex(a3i), 4)
        a4i = Val(txtMask4.Text)
        ma4 = Microsoft.VisualBasic.Right("000" & Hex(a4i), 4)
        a1 = ma1 & ma2 & ma3 & ma4
        If m_flgTCP Then
            ' The mask goes to 503 and the gateway to 507, offsets 4 and 8 of the block
            ' ReadEthernet decodes.
            ps = Modbus10H_TCP(g_iStation, 503, 1 * 4, a1)
        Else
            ps = Modbus10H_RTU(g_iStation, 503, 1 * 4, a1)
        End If
        If g_strErrMessage <> "OK" Then
            GoTo EndOfRoutine
        End If

        'Gateway
        a1i = Val(txtGway1.Text)
        ma1 = Microsoft.VisualBasic.Right("000" & Hex(a1i), 4)
        a2i = Val(txtGway2.Text)
        ma2 = Microsoft.VisualBasic.Right("000" & Hex(a2i), 4)
        a3i = Val(txtGway3.Text)
        ma3 = Microsoft.VisualBasic.Right("000" & Hex(a3i), 4)
        a4i = Val(txtGway4.Text)
        ma4 = Microsoft.VisualBasic.Right("000" & Hex(a4i), 4)
        a1 = ma1 & ma2 & ma3 & ma4

        If m_flgTCP Then
            ps = Modbus10H_TCP(g_iStation, 507, 1 * 4, a1)
        Else
            ps = Modbus10H_RTU(g_iStation, 507, 1 * 4, a1)
        End If
        If g_strErrMessage <> "OK" Then
            GoTo EndOfRoutine
        End If

        'Local ID
        jj = txtID.Text
        If m_flgTCP Then
            ps = Modbus06H_TCP(g_iStation, 4 * 127 + 3, jj, False)
        Else
            ps = Modbus06H_RTU(g_iStation, 4 * 127 + 3, jj, False)
        End If
        If g_strErrMessage <> "OK" Then
            GoTo EndOfRoutine
        End If

        'Local Port
        jj = txtLPort.Text
        If m_flgTCP Then
            ps = Modbus06H_TCP(g_iStation, 4 * 128, jj, False)
        Else
            ps = Modbus06H_RTU(g_iStation, 4 * 128, jj, False)
        End If
        If g_strErrMessage <> "OK" Then
            GoTo EndOfRoutine
        End If

        'DHCP ?
        If optDHCP.Checked Then
            jj = 0
        Else
            jj = 1
        End If
        If m_flgTCP Then
            ps = Modbus06H_TCP(g_iStation, 4 * 128 + 2, jj, False)
        Else
            ps = Modbus06H_RTU(g_iStation, 4 * 128 + 2, jj, False)
        End If
        If g_strErrMessage <> "OK" Then
            GoTo EndOfRoutine
        End If

        'Protocol
        If cboProtocolEthernet.Text = "Modbus TCP/IP" Then
            jj = 0
        ElseIf cboProtocolEthernet.Text = "Modbus UDP/IP" Then
            jj = 1
        ElseIf cboProtocolEthernet.Text = "Modbus RTU Over TCP/IP" Then
            jj = 2
        ElseIf cboProtocolEthernet.Text = "Modbus RTU Over UDP/IP" Then
            jj = 3
        End If
        If m_flgTCP Then
            ps = Modbus06H_TCP(g_iStation, 4 * 128 + 3, jj, False)
        Else
            ps = Modbus06H_RTU(g_iStation, 4 * 128 + 3, jj, False)
        End If
        If g_strErrMessage <> "OK" Then
            GoTo EndOfRoutine
        End If
' Every path that finishes the writes, or jumps out of them, ends here, and the result depends
' only on g_strErrMessage.
EndOfRoutine:
        If g_strErrMessage <> "OK" Then
            SettingParams(TimerSearch)
            MsgBox(g_strErrMessage & Space(10), MsgBoxStyle.Information, "DRADETO")
        Else
            If m_flgShowMsg Then
                SettingForUpdateOK(g_strUpdateSuccess & Space(6), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, TimerSearch, True)
            Else
                SettingForUpdateOK(g_strUpdateSuccess & Space(6), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, TimerSearch, False)
            End If
        End If
    End Sub

End Class
