' Reads a device's network settings over Modbus and writes them back, choosing the TCP or RTU form
' of each call from m_flgTCP. ReadEthernet fetches holding registers 402 to 523 as hex text, four
' characters per register, and decodes them into the form's text boxes, DHCP options, protocol
' combo box and auto-report controls. cmdUpdateEthernet_Click encodes the same controls and writes
' them to the same addresses in a fixed sequence, stopping at the first step that fails. Both
' methods use the shared g_strErrMessage, treating "OK" as success, and ReadEthernet also keeps
' m_flgReadEthernet and m_sPreAuto up to date.
Partial Public Class EthernetSettingsForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when every read and decode completed; flgAlarm decides whether a failure
    ''' is also shown in a message box, while the device-tree and timeout handling run either way.
    ''' </summary>
    Private Function ReadEthernet(ByVal flgAlarm As Boolean) As Boolean
        Dim strData As String
        Dim strData1 As String
        Dim strData2 As String
        Dim strData3 As String
        Dim strData4 As String
        Dim iRet As Integer

        ' Exit Function returns the Boolean default, so this path gives False without touching the
        ' device.
        If g_sGartatiaKey = "GartatiaKey" Then
            Exit Function
        End If

        ' A failure left over from an earlier call stops the read before any request is sent.
        If g_strErrMessage <> "OK" Then
            Return False
        End If

        Dim strTmp As String
        strData = ""
        strData1 = ""
        strData2 = ""
        strData3 = ""
        strData4 = ""
        ' With Resume Next, a bad conversion further down is skipped and the remaining fields are
        ' still filled in.
        On Error Resume Next
        ' Each later block of registers is requested only if the previous one returned text, so an
        ' empty SSID reply leaves both password blocks empty as well.
        If m_flgTCP Then
            g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadEthernet1"
            strData1 = Modbus03H_TCP(g_iStation, 402, 32, False) '讀取:SSID

            ' On TCP a failure is acted on here only when the call also returned text; an empty
            ' reply is caught by the combined check after the reads.
            If g_strErrMessage = "Error" And strData1 <> "" Then
                m_flgReadEthernet = False
                Return False
            End If

            g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadEthernet2"
            If strData1 <> "" Then
                strData2 = Modbus03H_TCP(g_iStation, 434, 32, False) '讀取: Password
            End If

            If g_strErrMessage = "Error" And strData2 <> "" Then
                m_flgReadEthernet = False
                Return False
            End If

            g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadEthernet3"
            If strData2 <> "" Then
                strData3 = Modbus03H_TCP(g_iStation, 466, 32, False) '讀取: Password
            End If

            If g_strErrMessage = "Error" And strData3 <> "" Then
                m_flgReadEthernet = False
                Return False
            End If
            ' The two 32-register blocks are joined into one 256-character string, which holds up
            ' to 64 characters of the password.
            strData4 = strData2 & strData3
            g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadEthernet4"
            ' Registers 499 to 522 arrive as 96 hex characters; register n starts at character (n
            ' - 499) * 4 + 1, which gives the offsets used below.
            strData = Modbus03H_TCP(g_iStation, 499, 24, False) '讀取:IP, Mask, Get way, ID, Local port, Mode

            If g_strErrMessage = "Error" And strData <> "" Then
                m_flgReadEthernet = False
                Return False
            End If
        Else
            g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadEthernet1"
            strData1 = Modbus03H_RTU(g_iStation, 402, 32, False) '讀取:SSID
            g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadEthernet2"
            If strData1 <> "" Then
                strData2 = Modbus03H_RTU(g_iStation, 434, 32, False) '讀取: Password
            End If
            g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadEthernet3"
            If strData2 <> "" Then
                strData3 = Modbus03H_RTU(g_iStation, 466, 32, False) '讀取: Password
            End If
            strData4 = strData2 & strData3
            g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadEthernet4"
            strData = Modbus03H_RTU(g_iStation, 499, 24, False) '讀取:IP, Mask, Get way, ID, Local port, Mode
        End If
        ' The flag is set before the result is checked, so it only marks that the read sequence
        ' ran to this point.
        m_flgReadEthernet = True


        ' A disconnected COM port removes the module from the tree; any other error, or an empty
        ' settings reply, clears the shown data and may raise an alert.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Return False
        ElseIf g_strErrMessage <> "OK" Or strData = "" Then
            ClearDIDOForTimeout(g_strErrMessage)
            If flgAlarm = True Then
                MsgBox(g_strErrMessage & Space$(6), vbExclamation, "Fabrikam")
            End If
            Return False
        End If

        Dim J As Integer
        Dim strHex As String

        strTmp = ""
        ' Each character is one register, stored as its code in four hex digits and ended by
        ' "0000"; for example "0041" gives Val(&H0041) = 65, which becomes "A".
        For J = 0 To 31
            strData2 = Mid$(strData1, J * 4 + 1, 4)
            If strData2 = "0000" Then Exit For
            iRet = Val("&H" & strData2)
            strTmp = strTmp & Chr(iRet)
        Next
        txtSSID.Text = strTmp

        strTmp = ""
        For J = 0 To 63
            strData2 = Mid$(strData4, J * 4 + 1, 4)
            If strData2 = "0000" Then Exit For
            iRet = Val("&H" & strData2)
            strTmp = strTmp & Chr(iRet)
        Next
        txtPassword.Text = strTmp

        ' The first 16 characters are registers 499 to 502, one IP octet each; "00C000A800010064"
        ' yields 192, 168, 1 and 100.
        strData1 = Mid$(strData, 1, 16)
        strData2 = Mid$(strData1, 1, 4)
        strData3 = Mid$(strData1, 5, 4)
        strData4 = Mid$(strData1, 9, 4)
        strHex = Mid$(strData1, 13, 4)
        txtIP1.Text = Val("&H" & strData2)
        txtIP2.Text = Val("&H" & strData3)
        txtIP3.Text = Val("&H" & strData4)
        txtIP4.Text = Val("&H" & strHex)

        strData1 = Mid$(strData, 17, 16)
        strData2 = Mid$(strData1, 1, 4)
        strData3 = Mid$(strData1, 5, 4)
        strData4 = Mid$(strData1, 9, 4)
        strHex = Mid$(strData1, 13, 4)
        txtMask1.Text = Val("&H" & strData2)
        txtMask2.Text = Val("&H" & strData3)
        txtMask3.Text = Val("&H" & strData4)
        txtMask4.Text = Val("&H" & strHex)

        strData1 = Mid$(strData, 33, 16)
        strData2 = Mid$(strData1, 1, 4)
        strData3 = Mid$(strData1, 5, 4)
        strData4 = Mid$(strData1, 9, 4)
        strHex = Mid$(strData1, 13, 4)
        txtGway1.Text = Val("&H" & strData2)
        txtGway2.Text = Val("&H" & strData3)
        txtGway3.Text = Val("&H" & strData4)
        txtGway4.Text = Val("&H" & strHex)

        ' Register 511 sits at character (511 - 499) * 4 + 1 = 49.
        strData1 = Mid$(strData, 49, 4)
        txtID.Text = Val("&H" & strData1)

        strData1 = Mid$(strData, 53, 4)
        ' Register 512, the local port, is converted through GetHexValue and then CInt instead of
        ' Val, and register 513 at character 57 is left unread.
        txtLPort.Text = CInt(GetHexValue(strData1))

        ' Register 514 is 0 for DHCP and 1 for a fixed IP; any other value leaves both options as
        ' they were.
        strData1 = Mid$(strData, 61, 4)
        Select Case strData1
            Case "0001"
                optDHCP.Checked = False
                optUseIP.Checked = True
            Case "0000"
                optDHCP.Checked = True
                optUseIP.Checked = False
        End Select
        Call SetIP()
        ' The options can be changed only while g_flgUpdate is set.
        optDHCP.Enabled = g_flgUpdate
        optUseIP.Enabled = g_flgUpdate


        strData1 = Mid$(strData, 65, 4)
        ' Register 515 is read as decimal text and used as the item index, so "0002" selects the
        ' third entry; the combo box order has to match the numbering written back in
        ' cmdUpdateEthernet_Click.
        cboProtocolEthernet.Text = cboProtocolEthernet.Items(Val(strData1))

        strData1 = Mid$(strData, 69, 4) 'Reserved
        ' Registers 517 to 522 hold the six MAC bytes, one per register, with the byte in the low
        ' two hex digits.
        strData1 = Mid$(strData, 73, 24)

        strData2 = Mid$(strData1, 1, 4)
        ' Only the last two hex digits are kept, so "00AA" becomes "AA".
        strData2 = Mid$(strData2, 3, 2)

        strData3 = Mid$(strData1, 5, 4)
        strData3 = Mid$(strData3, 3, 2)

        strData4 = Mid$(strData1, 9, 4)
        strData4 = Mid$(strData4, 3, 2)

        strTmp = Mid$(strData1, 13, 4)
        strTmp = Mid$(strTmp, 3, 2)

        Dim strAddr As String
        strAddr = Mid$(strData1, 17, 4)
        strAddr = Mid$(strAddr, 3, 2)

        Dim strID As String
        strID = Mid$(strData1, 21, 4)
        strID = Mid$(strID, 3, 2)

        txtMAC.Text = strData2 & "-" & strData3 & "-" & strData4 & "-" & strTmp & "-" & strAddr & "-" & strID

        ' The auto-report register 523 is read only when the form supports it, using the same
        ' error handling as the main read.
        If m_flgAuto = True Then
            If m_flgTCP Then
                strData = Modbus03H_TCP(g_iStation, 523, 1, False) '讀取: Auto Report
            Else
                strData = Modbus03H_RTU(g_iStation, 523, 1, False) '讀取: Auto Report
            End If
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                RemoveModuleNodes(g_SelectedNode)
                Return False
            ElseIf g_strErrMessage <> "OK" Or strData = "" Then
                ClearDIDOForTimeout(g_strErrMessage)
                If flgAlarm = True Then
                    MsgBox(g_strErrMessage & Space$(6), vbExclamation, "Fabrikam")
                End If
                Return False
            End If

            ' The register stores the interval times 100; "0BB8" is 3000, which gives 30.
            iRet = CInt("&H" & strData)
            ' Assigning the Double quotient to an Integer rounds it to the nearest whole number,
            ' with halves going to the even neighbor, so 3050 gives 30.
            iRet = iRet / 100

            ' Only values from 30 to 600 count as an active interval; anything else, including the
            ' 300 (an interval of 3) that the update writes when disabled, shows as off.
            If iRet >= 30 And iRet <= 600 Then
                chkAuto.Checked = True
                txtAuto.Text = iRet
                txtAuto.Enabled = True
            Else
                chkAuto.Checked = False
                txtAuto.Text = "- - - -"
                txtAuto.Enabled = False
            End If

            ' The text shown after the read, either the number or the dashes, is kept in
            ' m_sPreAuto.
            m_sPreAuto = txtAuto.Text
        End If

        Return True

    End Function
    ''' <summary>
    ''' Writes the form's network settings in this order: auto report, SSID, password, IP, mask,
    ''' gateway, ID, local port, DHCP mode and protocol. Each step stops the sequence on error, so
    ''' settings that were already written stay written.
    ''' </summary>
    Private Sub cmdUpdateEthernet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdateEthernet.Click
        Dim strData As String
        Dim i As Integer
        Dim iIP1 As Integer
        Dim iIP2 As Integer
        Dim iIP3 As Integer
        Dim iIP4 As Integer
        Dim strIP1 As String
        Dim strIP2 As String
        Dim strIP3 As String
        Dim strIP4 As String
        Dim iRet As Integer
        Dim strData1 As String
        Dim strData2 As String
        Dim strData3 As String
        Dim iLen As Integer
        Dim iChar As Integer
        Dim iIndex As Integer

        ' The click ends early if CommandButtonPreHandle or IsInitMode returns False.
        m_flgBypassScanIP = False
        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub
        If IsInitMode() = False Then Exit Sub

        On Error Resume Next
        ' On a serial link, clearing both buffers removes stale bytes; an error raised while doing
        ' so is treated as a disconnected port.
        If g_isEthernetConnected = False Then
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()
            If Err.Number > 0 Then
                g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
                Call ComIsDisconnected()
                Cursor = Cursors.Default
                Exit Sub
            End If
        End If

        Dim sAutoValue As String
        strData = ""
        sAutoValue = ""

        ' Octets above 255 are reset to 255 in the text boxes, so the values written are the ones
        ' the user sees.
        For i = 1 To 4
            If Val(textIP(i).Text) > 255 Then textIP(i).Text = 255
            If Val(textMask(i).Text) > 255 Then textMask(i).Text = 255
            If Val(textGway(i).Text) > 255 Then textGway(i).Text = 255
        Next

        ' An out-of-range port stops the update before anything is written, and the search timer
        ' is turned back on.
        If Val(txtLPort.Text) < 1 Or Val(txtLPort.Text) > 65535 Then
            txtLPort.Focus()
            Cursor = Cursors.Default
            TimerSearch.Enabled = True
            MsgBox(LoadLangString("9034") & " 1 ~ 65535" & Space$(6), vbExclamation, "Fabrikam")
            Exit Sub
        End If

        If m_flgAuto = True Then
            If chkAuto.Checked Then
                If Val(txtAuto.Text) < 30 Or Val(txtAuto.Text) > 600 Then
                    txtAuto.Focus()
                    Cursor = Cursors.Default
                    TimerSearch.Enabled = True
                    MsgBox(LoadLangString("9034") & " 30 ~ 600" & Space$(6), vbExclamation, "Fabrikam")
                    Exit Sub
                End If
            End If

            ' When auto report is turned off, 3 * 100 = 300 is written; an active interval of 30
            ' to 600 is written as 3000 to 60000.
            If chkAuto.Checked = False Then
                iRet = 3
                iRet = iRet * 100
                m_sPreAuto = "- - - -"
            Else
                ' Assigning the text to the Integer converts it implicitly; the range check above
                ' has already limited its value.
                iRet = txtAuto.Text
                iRet = iRet * 100
                m_sPreAuto = txtAuto.Text
            End If

            If m_flgTCP Then
                strData = Modbus06H_TCP(g_iStation, 523, iRet, False) '寫入:Auto Report
            Else
                strData = Modbus06H_RTU(g_iStation, 523, iRet, False) '寫入:Auto Report
            End If
            If g_strErrMessage <> "OK" Then GoTo UpdateExit
        End If
        iLen = Len(txtSSID.Text)
        sAutoValue = ""
        ' The SSID is always sent as 32 registers; characters past the text length are padded with
        ' "0000", which the read side treats as the end.
        For iIndex = 1 To 32
            If iIndex <= iLen Then
                strIP1 = Mid$(txtSSID.Text, iIndex, 1)
                iChar = Asc(strIP1)
                ' Each character code is padded to four hex digits; "A" gives Hex(65) = "41", and
                ' Right("00041", 4) gives "0041".
                strIP1 = Microsoft.VisualBasic.Right("000" & Hex(iChar), 4)
                sAutoValue = sAutoValue & strIP1
            Else
                sAutoValue = sAutoValue & "0000"
            End If
        Next

        If m_flgTCP Then
            strData = Modbus10H_TCP(g_iStation, 402, 32, sAutoValue) '寫入:SSID
        Else
            strData = Modbus10H_RTU(g_iStation, 402, 32, sAutoValue) '寫入:SSID
        End If
        If g_strErrMessage <> "OK" Then GoTo UpdateExit

        iLen = Len(txtPassword.Text)
        sAutoValue = ""
        For iIndex = 1 To 64
            If iIndex <= iLen Then
                strIP1 = Mid$(txtPassword.Text, iIndex, 1)
                iChar = Asc(strIP1)
                strIP1 = Microsoft.VisualBasic.Right("000" & Hex(iChar), 4)
                sAutoValue = sAutoValue & strIP1
            Else
                sAutoValue = sAutoValue & "0000"
            End If
        Next
        ' The 256 hex characters for the 64-register password are split into two 128-character
        ' halves, for the 32-register blocks at 434 and 466.
        strData1 = Mid$(sAutoValue, 1, 128)
        strData2 = Mid$(sAutoValue, 129, 128)

        If m_flgTCP Then
            strData = Modbus10H_TCP(g_iStation, 434, 32, strData1) '寫入: PWSID
            If g_strErrMessage <> "OK" Then GoTo UpdateExit

            strData = Modbus10H_TCP(g_iStation, 466, 32, strData2) '寫入:PWSID
            If g_strErrMessage <> "OK" Then GoTo UpdateExit
        Else
            strData = Modbus10H_RTU(g_iStation, 434, 32, strData1) '寫入: PWSID
            If g_strErrMessage <> "OK" Then GoTo UpdateExit

            strData = Modbus10H_RTU(g_iStation, 466, 32, strData2) '寫入:PWSID
            If g_strErrMessage <> "OK" Then GoTo UpdateExit
        End If

        iIP1 = Val(txtIP1.Text)
        strIP1 = Microsoft.VisualBasic.Right("000" & Hex(iIP1), 4)
        iIP2 = Val(txtIP2.Text)
        strIP2 = Microsoft.VisualBasic.Right("000" & Hex(iIP2), 4)
        iIP3 = Val(txtIP3.Text)
        strIP3 = Microsoft.VisualBasic.Right("000" & Hex(iIP3), 4)
        iIP4 = Val(txtIP4.Text)
        strIP4 = Microsoft.VisualBasic.Right("000" & Hex(iIP4), 4)
        strData3 = strIP1 & strIP2 & strIP3 & strIP4

        If m_flgTCP Then
            strData = Modbus10H_TCP(g_iStation, 499, 4, strData3)  '寫入:IP 
        Else
            strData = Modbus10H_RTU(g_iStation, 499, 4, strData3)  '寫入:IP 
        End If
        If g_strErrMessage <> "OK" Then GoTo UpdateExit

        iIP1 = Val(txtMask1.Text)
        strIP1 = Microsoft.VisualBasic.Right("000" & Hex(iIP1), 4)
        iIP2 = Val(txtMask2.Text)
        strIP2 = Microsoft.VisualBasic.Right("000" & Hex(iIP2), 4)
        iIP3 = Val(txtMask3.Text)
        strIP3 = Microsoft.VisualBasic.Right("000" & Hex(iIP3), 4)
        iIP4 = Val(txtMask4.Text)
        strIP4 = Microsoft.VisualBasic.Right("000" & Hex(iIP4), 4)
        strData3 = strIP1 & strIP2 & strIP3 & strIP4
        If m_flgTCP Then
            strData = Modbus10H_TCP(g_iStation, 503, 4, strData3)  '寫入:Mask 
        Else
            strData = Modbus10H_RTU(g_iStation, 503, 4, strData3)  '寫入:Mask 
        End If
        If g_strErrMessage <> "OK" Then GoTo UpdateExit

        iIP1 = Val(txtGway1.Text)
        strIP1 = Microsoft.VisualBasic.Right("000" & Hex(iIP1), 4)
        iIP2 = Val(txtGway2.Text)
        strIP2 = Microsoft.VisualBasic.Right("000" & Hex(iIP2), 4)
        iIP3 = Val(txtGway3.Text)
        strIP3 = Microsoft.VisualBasic.Right("000" & Hex(iIP3), 4)
        iIP4 = Val(txtGway4.Text)
        strIP4 = Microsoft.VisualBasic.Right("000" & Hex(iIP4), 4)
        strData3 = strIP1 & strIP2 & strIP3 & strIP4
        If m_flgTCP Then
            strData = Modbus10H_TCP(g_iStation, 507, 4, strData3)  '寫入:Get Way
        Else
            strData = Modbus10H_RTU(g_iStation, 507, 4, strData3)  '寫入:Get Way
        End If
        If g_strErrMessage <> "OK" Then GoTo UpdateExit

        ' Err is cleared before the conversion so that a non-numeric ID is detected; that case
        ' shows the error text and exits without reaching UpdateExit.
        Err.Clear()
        iRet = CInt(txtID.Text)
        If Err.Number <> 0 Then
            txtID.Focus()
            Call SettingParams(TimerSearch)
            MsgBox(Err.Description & Space$(10), vbInformation, "Fabrikam")
            Exit Sub
        End If
        If m_flgTCP Then
            strData = Modbus06H_TCP(g_iStation, 511, iRet, False) '寫入:ID
        Else
            strData = Modbus06H_RTU(g_iStation, 511, iRet, False) '寫入:ID
        End If

        If g_strErrMessage <> "OK" Then GoTo UpdateExit

        iRet = CInt(txtLPort.Text)
        If m_flgTCP Then
            strData = Modbus06H_TCP(g_iStation, 512, iRet, False) '寫入:Local Port
        Else
            strData = Modbus06H_RTU(g_iStation, 512, iRet, False) '寫入:Local Port
        End If
        If g_strErrMessage <> "OK" Then GoTo UpdateExit


        ' 0 selects DHCP and 1 a fixed IP, matching how ReadEthernet decodes register 514.
        If optDHCP.Checked = True Then
            iRet = 0
        Else
            iRet = 1
        End If

        If m_flgTCP Then
            strData = Modbus06H_TCP(g_iStation, 514, iRet, False) '寫入: 0=DHCP, 1=Use IP
        Else
            strData = Modbus06H_RTU(g_iStation, 514, iRet, False) '寫入: 0=DHCP, 1=Use IP
        End If
        If g_strErrMessage <> "OK" Then GoTo UpdateExit


        ' If the combo text matches none of these four, iRet keeps its value from the DHCP step, 0
        ' or 1, and that value is written to register 515.
        If cboProtocolEthernet.Text = "Modbus TCP/IP" Then
            iRet = 0 'Modbus TCP/IP
        ElseIf cboProtocolEthernet.Text = "Modbus UDP/IP" Then
            iRet = 1 'Modbus UDP/IP
        ElseIf cboProtocolEthernet.Text = "Modbus RTU Over TCP/IP" Then
            iRet = 2 'Modbus RTU Over TCP/IP
        ElseIf cboProtocolEthernet.Text = "Modbus RTU Over UDP/IP" Then
            iRet = 3 'Modbus RTU Over UDP/IP
        End If

        If m_flgTCP Then
            strData = Modbus06H_TCP(g_iStation, 515, iRet, False) '寫入: 0=Modbus TCP, 1=Modbus UDP/IP, 2=Modbus RTU Over TCP, 3=Modbus RTU Over UDP, 4=Modbus ASCII Over TCP, 5=Modbus ASCII Over UDP
        Else
            strData = Modbus06H_RTU(g_iStation, 515, iRet, False) '寫入: 0=Modbus TCP, 1=Modbus UDP/IP, 2=Modbus RTU Over TCP, 3=Modbus RTU Over UDP, 4=Modbus ASCII Over TCP, 5=Modbus ASCII Over UDP
        End If
        If g_strErrMessage <> "OK" Then GoTo UpdateExit


' All failed writes jump here, and the success path also reaches this point. The error message is
' shown only when g_strErrMessage is not "OK"; otherwise SettingForUpdateOK reports success.
UpdateExit:
        If g_strErrMessage <> "OK" Then
            Call SettingParams(TimerSearch)
            MsgBox(g_strErrMessage & Space$(10), vbInformation, "Fabrikam")
        Else
            Call SettingForUpdateOK(g_strUpdateSuccess & Space$(6), vbInformation, TimerSearch, True)
        End If

    End Sub

End Class
