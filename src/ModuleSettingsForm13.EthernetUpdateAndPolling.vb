' Validates the form's Ethernet settings and writes them to the module as a fixed series of Modbus
' register writes, and drives a polling timer that refreshes the displayed communication
' parameters or blanks the display when a poll fails. Each Modbus helper reports its outcome
' through g_strErrMessage, where "OK" means success. Every step here checks that value before
' going on, and the timer tick also reads it to decide what to show. _useTcp chooses between TCP
' and RTU framing for every write.
Option Strict Off
Option Explicit On

Imports System.Threading
Imports System.Data.OleDb

Partial Public Class ModuleSettingsForm13
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks all inputs before sending anything, then writes registers in this order: 523 (auto
    ''' interval), 402 (SSID, 32 words), 499 (IP), 503 (mask), 507 (gateway), 511 (ID), 512 (local
    ''' port), 514 (DHCP), 515 (protocol). After each write the code checks g_strErrMessage, and the
    ''' first failure jumps to ErrHandler, so the registers after it are not written.
    ''' </summary>
    Private Sub cmdUpdateEthernet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdateEthernet.Click

        Dim j, i As Integer, l, p1, p2, p3, p4 As Integer, sCmd As String, sHighAddr As String
        Dim sHighP1 As String, sHighP2 As String, sHighP3 As String, sHighP4 As String
        Dim iWords As Integer, iValue As Integer, sC As String

        m_flgBypassScanIP = False

        If Not CommandButtonPreHandle(TimerSearch) Then Exit Sub
        If Not IsInitMode() Then Exit Sub

        ' From here on a runtime error does not throw; execution moves to the next line, and the
        ' serial check below reads Err.Number to detect a port that has gone away.
        On Error Resume Next

        ' This applies only on a serial link: if discarding the buffers raises an error, the COM
        ' port is reported as disconnected and nothing is sent.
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


        sCmd = "" : sHighAddr = ""

        For j = 1 To 4
            ' A box holding more than 255 is lowered to 255; smaller values are left as typed.
            If Val(textIP(j).Text) > 255 Then textIP(j).Text = CStr(255)
            If Val(textMask(j).Text) > 255 Then textMask(j).Text = CStr(255)
            If Val(textGway(j).Text) > 255 Then textGway(j).Text = CStr(255)
        Next

        ' Val returns 0 for non-numeric text, so an empty or non-numeric port falls below 1 and is
        ' rejected.
        If (Val(txtLPort.Text) < 1) Or (Val(txtLPort.Text) > 65535) Then
            txtLPort.Focus()
            Me.Cursor = Cursors.Default
            MsgBox(LoadLangString("9034") & " 1 ~ 65535" & Space(6), vbExclamation, "Module Utility")
            Exit Sub
        End If

        ' The ID must be numeric because it is later converted with CInt and written to register
        ' 511.
        If Not IsNumeric(txtID.Text) Then
            txtID.Focus()
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            MsgBox(LoadLangString("9034") & Space(6), vbExclamation, "Module Utility")
            Exit Sub
        End If
        ' Only these four protocol names are accepted; they map to codes 0 to 3 for register 515.
        Select Case cboProtocolEthernet.Text
            Case "Modbus TCP/IP", "Modbus UDP/IP", "Modbus RTU Over TCP/IP", "Modbus RTU Over UDP/IP"
            Case Else
                cboProtocolEthernet.Focus()
                Me.Cursor = Cursors.Default
                TimerSearch.Enabled = True
                MsgBox(LoadLangString("9034") & Space(6), vbExclamation, "Module Utility")
                Exit Sub
        End Select

        If chkAuto.Checked Then
            ' The auto interval is bounded to 30..600 only when the checkbox is ticked.
            If Val(txtAuto.Text) < 30 OrElse Val(txtAuto.Text) > 600 Then
                txtAuto.Focus()
                Me.Cursor = Cursors.Default
                TimerSearch.Enabled = True
                MsgBox(LoadLangString("9034") & " 30 ~ 600" & Space(6), vbExclamation, "Module Utility")
                Exit Sub
            End If
        End If


        'Change to new spec on 2012/07/31
        If chkAuto.Checked = False Then
            ' Example: unchecked gives 3*100 = 300, and a checked box holding 45 gives 4500. The
            ' result goes to register 523, and m_sPreAuto keeps the text to show for the setting.
            l = 3
            l = l * 100 ' 300 ms
            m_sPreAuto = "- - - -"
        Else
            l = CInt(txtAuto.Text)
            l = l * 100 '30~60 sec
            m_sPreAuto = txtAuto.Text
        End If

        If (_useTcp) Then
            sCmd = Modbus06H_TCP(g_iStation, 523, l, False)
        Else
            sCmd = Modbus06H_RTU(g_iStation, 523, l, False)
        End If
        ' A status other than "OK" from the helper ends the sequence at ErrHandler.
        If g_strErrMessage <> "OK" Then GoTo ErrHandler


        '0402
        '16 digit
        iWords = Len(txtSSID.Text)

        sHighAddr = ""
        For i = 1 To 32
            If i <= iWords Then
                sC = Mid(txtSSID.Text, i, 1)
                iValue = Asc(sC)
                sC = Microsoft.VisualBasic.Right("000" & Hex(iValue), 4)
                sHighAddr = sHighAddr & sC
            Else
                sHighAddr = sHighAddr & ("0000")
            End If
        Next

        If (_useTcp) Then
            sCmd = Modbus10H_TCP(g_iStation, 402, 32, sHighAddr)
        Else
            sCmd = Modbus10H_RTU(g_iStation, 402, 32, sHighAddr)
        End If
        If g_strErrMessage <> "OK" Then GoTo ErrHandler

        '0500
        p1 = Val(txtIP1.Text)
        ' Each octet fills one word: 192 gives Hex "C0", then "000C0", and Right(...,4) keeps
        ' "00C0". The four words are written starting at address 499. The mask and gateway blocks
        ' below use the same packing.
        sHighP1 = Microsoft.VisualBasic.Right("000" & Hex(p1), 4)

        p2 = Val(txtIP2.Text)
        sHighP2 = Microsoft.VisualBasic.Right("000" & Hex(p2), 4)

        p3 = Val(txtIP3.Text)
        sHighP3 = Microsoft.VisualBasic.Right("000" & Hex(p3), 4)

        p4 = Val(txtIP4.Text)
        sHighP4 = Microsoft.VisualBasic.Right("000" & Hex(p4), 4)

        sHighAddr = sHighP1 & sHighP2 & sHighP3 & sHighP4
        If (_useTcp) Then
            sCmd = Modbus10H_TCP(g_iStation, 499, 4, sHighAddr)
        Else
            sCmd = Modbus10H_RTU(g_iStation, 499, 4, sHighAddr)
        End If
        If g_strErrMessage <> "OK" Then GoTo ErrHandler

        '0504
        p1 = Val(txtMask1.Text)
        sHighP1 = Microsoft.VisualBasic.Right("000" & Hex(p1), 4)

        p2 = Val(txtMask2.Text)
        sHighP2 = Microsoft.VisualBasic.Right("000" & Hex(p2), 4)

        p3 = Val(txtMask3.Text)
        sHighP3 = Microsoft.VisualBasic.Right("000" & Hex(p3), 4)

        p4 = Val(txtMask4.Text)
        sHighP4 = Microsoft.VisualBasic.Right("000" & Hex(p4), 4)

        sHighAddr = sHighP1 & sHighP2 & sHighP3 & sHighP4
        If (_useTcp) Then
            sCmd = Modbus10H_TCP(g_iStation, 503, 4, sHighAddr)
        Else
            sCmd = Modbus10H_RTU(g_iStation, 503, 4, sHighAddr)
        End If
        If g_strErrMessage <> "OK" Then GoTo ErrHandler

        '0508
        p1 = Val(txtGway1.Text)
        sHighP1 = Microsoft.VisualBasic.Right("000" & Hex(p1), 4)

        p2 = Val(txtGway2.Text)
        sHighP2 = Microsoft.VisualBasic.Right("000" & Hex(p2), 4)

        p3 = Val(txtGway3.Text)
        sHighP3 = Microsoft.VisualBasic.Right("000" & Hex(p3), 4)

        p4 = Val(txtGway4.Text)
        sHighP4 = Microsoft.VisualBasic.Right("000" & Hex(p4), 4)

        sHighAddr = sHighP1 & sHighP2 & sHighP3 & sHighP4
        If (_useTcp) Then
            sCmd = Modbus10H_TCP(g_iStation, 507, 4, sHighAddr)
        Else
            sCmd = Modbus10H_RTU(g_iStation, 507, 4, sHighAddr)
        End If
        If g_strErrMessage <> "OK" Then GoTo ErrHandler

        '0511
        l = CInt(txtID.Text)
        If (_useTcp) Then
            sCmd = Modbus06H_TCP(g_iStation, 511, l, False)
        Else
            sCmd = Modbus06H_RTU(g_iStation, 511, l, False)
        End If
        If g_strErrMessage <> "OK" Then GoTo ErrHandler

        '0512
        l = Val(txtLPort.Text)
        If (_useTcp) Then
            sCmd = Modbus06H_TCP(g_iStation, 512, l, False)
        Else
            sCmd = Modbus06H_RTU(g_iStation, 512, l, False)
        End If
        If g_strErrMessage <> "OK" Then GoTo ErrHandler

        '0514 DHCP Client Setting
        If optDHCP.Checked Then
            l = 0
        Else
            l = 1
        End If
        If (_useTcp) Then
            sCmd = Modbus06H_TCP(g_iStation, 514, l, False)
        Else
            sCmd = Modbus06H_RTU(g_iStation, 514, l, False)
        End If
        If g_strErrMessage <> "OK" Then GoTo ErrHandler

        '0515
        If cboProtocolEthernet.Text = "Modbus TCP/IP" Then
            l = 0
        ElseIf cboProtocolEthernet.Text = "Modbus UDP/IP" Then
            l = 1
        ElseIf cboProtocolEthernet.Text = "Modbus RTU Over TCP/IP" Then
            l = 2
        ElseIf cboProtocolEthernet.Text = "Modbus RTU Over UDP/IP" Then
            l = 3
        End If
        If (_useTcp) Then
            sCmd = Modbus06H_TCP(g_iStation, 515, l, False)
        Else
            sCmd = Modbus06H_RTU(g_iStation, 515, l, False)
        End If
        If g_strErrMessage <> "OK" Then GoTo ErrHandler


' This label is reached either by a jump after a failed write or by falling through after the last
' write succeeds. On failure it calls SettingParams with the timer and shows the error; on success
' it reports through SettingForUpdateOK.
ErrHandler:
        If g_strErrMessage <> "OK" Then
            SettingParams(TimerSearch)
            MsgBox(g_strErrMessage & Space(10), vbInformation + vbOKOnly, "Module Utility")
            Exit Sub
        Else
            SettingForUpdateOK(g_strUpdateSuccess & Space(6), vbInformation + vbOKOnly, TimerSearch, True)
        End If
        Exit Sub
    End Sub

    ''' <summary>
    ''' Parses the selected node text into a caption and a station number. In update mode the first
    ''' three characters are cut off, and a serial link forces station 0. Otherwise text such as
    ''' "(12)Name" gives iPos = 4, station Val("12") = 12 and caption "Name".
    ''' </summary>
    Private Sub ReadModuleCommParameters(ByVal sWholeModuleType As String)
        Dim iStation As Integer
        Dim iPos As Integer
        Dim sHex As String

        If g_flgUpdate = True Then
            g_sCaption = Microsoft.VisualBasic.Right(sWholeModuleType, Len(sWholeModuleType) - 3)
            If g_isEthernetConnected = False Then g_iStation = 0

        Else
            iPos = InStr(sWholeModuleType, ")")
            g_sCaption = Microsoft.VisualBasic.Right(sWholeModuleType, Len(sWholeModuleType) - iPos)
            g_iStation = Val(Mid(sWholeModuleType, 2, iPos - 2))
        End If


        g_iModInfoIndex = g_SelectedNode.Index


        ' When the key string matches, only the decimal station is shown and the remaining fields
        ' are left untouched.
        If g_sGartatiaKey = "GartatiaKey" Then
            txtDec1188.Text = CStr(g_iStation)
            '獨有項目
        Else
            iStation = g_iStation
            sHex = Hex(iStation)
            ' The hex station is padded to two digits (5 gives "05", 200 gives "C8"), and update
            ' mode adds a leading "*".
            txtHex1188.Text = IIf(Len(sHex) = 1, "0" & sHex, sHex)
            If g_flgUpdate Then txtHex1188.Text = "*" & txtHex1188.Text
            txtDec1188.Text = CStr(iStation)
            txtProtocol1188.Text = "Modbus-" & g_sProtocol

            If g_isEthernetConnected = True Then
                txtBaudRate1188.Text = "--"
                txtParity1188.Text = "--"
                txtData1188.Text = "--"
                txtStop1188.Text = "--"
            ElseIf g_isEthernetConnected = False Then
                txtBaudRate1188.Text = CStr(g_iBaudRate)

                ' g_sSettings is read by position: character 1 is the parity letter, 3 the data
                ' bits and 5 the stop bits, so "n,8,1" shows None, 8 and 1. A parity letter other
                ' than n, o or e leaves the parity box unchanged.
                sHex = Mid(g_sSettings, 1, 1)
                If sHex = "n" Then
                    txtParity1188.Text = "None"
                ElseIf sHex = "o" Then
                    txtParity1188.Text = "Odd"
                ElseIf sHex = "e" Then
                    txtParity1188.Text = "Even"
                End If

                txtData1188.Text = Mid(g_sSettings, 3, 1)
                txtStop1188.Text = Mid(g_sSettings, 5, 1)
            End If

            ReadVersion(txtVer)
        End If

    End Sub

    ''' <summary>
    ''' Sets every DI indicator to image 1, blanks all setting and alias fields, and puts the
    ''' message with image 3 in the main status bar. Because of that text, the next successful tick
    ''' does a full re-read.
    ''' </summary>
    Private Sub ClearDIDOForTimeout(ByVal sPassMsg As String)
        Dim i, j As Integer
        For i = 0 To _diCount - 1
            DiIndicators(i).Image = ImageBulb.Images(1)
        Next 'i
        txtDI.Text = ""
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

        For j = 0 To UBound(txtDIAlias)
            txtDIAlias(j).Text = ""
        Next

        frmMainMDI.Status4.Text = sPassMsg
        frmMainMDI.Status4.Image = frmMainMDI.Image16.Images(3)
    End Sub

    ''' <summary>
    ''' A tick reloads the form if that was requested, stops the timer once the COM port is marked
    ''' disconnected, and polls DI/DO. Then it either refreshes the module data or clears the
    ''' display, and finally adjusts its own interval to the time the work took.
    ''' </summary>
    Private Sub TimerSearch_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerSearch.Tick
        Dim ldiff As Long, ldiffT As Long, ldate As Long
        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub
        If g_flgReloadFrom Then
            Call frm1951_Load(sender, e)
            g_flgReloadFrom = False
            If g_strErrMessage <> "OK" Then
                ClearDIDOForTimeout("Disconnected")
                Exit Sub
            End If
        End If

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            TimerSearch.Enabled = False
            Exit Sub
        End If

        ' Ticks divided by 10000 gives milliseconds, which is used to time this tick's work.
        ldiffT = CType(Now.Ticks / 10000, Long)

        'Read DIDO
        If g_flgQueryDIDO Then Call DisplayDIDO()

        ' Rechecked after polling, because a disabled timer must end the tick here.
        If TimerSearch.Enabled = False Then Exit Sub
        ' The g_str0921 result is reset to "OK" and the tick ends without clearing the display.
        If g_strErrMessage = g_str0921 Then
            g_strErrMessage = "OK"
            Exit Sub
        End If

        'COMM port is disconnected then check DeviceChange event
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Exit Sub
        End If

        If g_strErrMessage = "OK" Then
            ' The status text "Polling" works as a once-flag: parameters, version and Ethernet
            ' settings are read only on the first successful tick after the status showed
            ' something else.
            If frmMainMDI.Status4.Text <> "Polling" Then
                ReadModuleCommParameters(g_SelectedNode.Text)

                If Not g_flgUpdate Then ReadVersion(txtVer)

                ReadEthernet(False)
            End If

            frmMainMDI.Status4.Text = "Polling"
        Else
            If g_strErrMessage = "Mismatched module" Then
                ClearDIDOForTimeout(g_strErrMessage)
            Else
                ClearDIDOForTimeout("Disconnected")
            End If
        End If


        ' Consecutive failures are counted only on an Ethernet link, and any successful tick
        ' resets the count to 0.
        If g_isEthernetConnected Then
            If g_strErrMessage = "OK" Then
                g_iDisconnectedCount = 0
            Else
                g_iDisconnectedCount = g_iDisconnectedCount + 1
            End If
        End If

        On Error Resume Next
        ' Example: if the work took 400 ms, ldiff is 450; with Interval at 100 the gap of 350
        ' exceeds 50, so Interval becomes 550. If a later tick takes 20 ms, ldiff is 70, and
        ' Interval drops to 170.
        ldate = CType(Now.Ticks / 10000, Long)
        ldiff = ldate - ldiffT + 50
        If Math.Abs(TimerSearch.Interval - ldiff) > 50 Then
            TimerSearch.Interval = ldiff + 100
        End If

        Exit Sub
    End Sub

    ''' <summary>
    ''' Builds the module type from the reply: the first four characters are kept as they are, and
    ''' the next two hex pairs are decoded to characters, with zero bytes dropped. For example,
    ''' "40604100" gives "4060" + "A" = "4060A", which must equal g_sModuleType exactly.
    ''' </summary>
    Private Function IsModuleMatched(ByVal sRet As String) As Boolean
        Dim sFixed, s1, s2 As String
        Dim iP1, iP2 As Integer

        sFixed = Mid(sRet, 1, 4)
        s1 = Mid(sRet, 5, 2) : s2 = Mid(sRet, 7, 2)
        iP1 = Val("&H" & s1) : iP2 = Val("&H" & s2)

        If iP1 = 0 Then s1 = "" Else s1 = Chr(iP1)
        If iP2 = 0 Then s2 = "" Else s2 = Chr(iP2)

        sFixed = sFixed & s1 & s2
        If g_sModuleType = sFixed Then Return True Else Return False
    End Function

End Class
