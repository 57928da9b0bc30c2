' Reads the module's WiFi settings over Modbus and loads them into the form's controls and m_
' fields. ReadWiFi fetches registers 400 to 522 in four consecutive requests over TCP, RTU or
' ASCII. It joins the hex replies into one string of four characters per register and slices that
' string at fixed offsets. Failures are reported through the shared g_strErrMessage: a COM
' disconnect removes the module's nodes, and any other failure goes to ClearDIDOForTimeout with an
' optional message box. SetIP is called only after the address fields and DHCP flags have been
' loaded.
Partial Public Class ModuleSettingsForm7
    Inherits System.Windows.Forms.Form

    '=================================================================
    Private Function ReadWiFi(ByVal flgAlarm As Boolean) As Boolean

        ' Returns False (the function's default value) without touching the bus when
        ' g_sGartatiaKey equals its own name.
        If g_sGartatiaKey = "GartatiaKey" Then Exit Function

        ' A message left over from an earlier call stops the read before any bus traffic, so the
        ' function returns False.
        If g_strErrMessage <> "OK" Then
            ReadWiFi = False
            Exit Function
        End If

        ' strData01 to strData04 hold the four reply blocks first and are later reused as scratch
        ' for the IP, mask, gateway and MAC parts.
        Dim strTmp As String = ""
        Dim strData As String = ""
        Dim strData01 As String = ""
        Dim strData02 As String = ""
        Dim strData03 As String = ""
        Dim strData04 As String = ""
        Dim strText As String
        Dim strMAC As String
        Dim strOne As String
        Dim iCol As Integer


        If _useTcp = True Then
            ' g_sLog is set to characters 2 to 5 of the group box caption plus a step tag, so it
            ' always names the request in progress.
            g_sLog = CStr(Mid(grpARModules.Text, 2, 4)) & "ReadWiFi1"
            strData01 = Modbus03H_TCP(g_iStation, 400, 34, False)

            g_sLog = CStr(Mid(grpARModules.Text, 2, 4)) & "ReadWiFi2"
            ' Each block is requested only if the previous one returned data, so the joined string
            ' starts at register 400 with no gaps.
            If strData01 <> "" Then strData02 = Modbus03H_TCP(g_iStation, 434, 32, False)

            g_sLog = CStr(Mid(grpARModules.Text, 2, 4)) & "ReadWiFi3"
            If strData02 <> "" Then strData03 = Modbus03H_TCP(g_iStation, 466, 32, False)

            g_sLog = CStr(Mid(grpARModules.Text, 2, 4)) & "ReadWiFi4"
            If strData03 <> "" Then strData04 = Modbus03H_TCP(g_iStation, 498, 25, False)

            ' A full reply covers 34+32+32+25 = 123 registers, which is 492 hex characters.
            strData = strData01 + strData02 + strData03 + strData04

        Else
            ' If the protocol is neither RTU nor ASCII, strData stays empty and the error branch
            ' below handles it.
            If g_sProtocol = "RTU" Then
                g_sLog = CStr(Mid(grpARModules.Text, 2, 4)) & "ReadWiFi1"
                strData01 = Modbus03H_RTU(g_iStation, 400, 34, False)

                g_sLog = CStr(Mid(grpARModules.Text, 2, 4)) & "ReadWiFi2"
                If strData01 <> "" Then strData02 = Modbus03H_RTU(g_iStation, 434, 32, False)

                g_sLog = CStr(Mid(grpARModules.Text, 2, 4)) & "ReadWiFi3"
                If strData02 <> "" Then strData03 = Modbus03H_RTU(g_iStation, 466, 32, False)

                g_sLog = CStr(Mid(grpARModules.Text, 2, 4)) & "ReadWiFi4"
                If strData03 <> "" Then strData04 = Modbus03H_RTU(g_iStation, 498, 25, False)

                strData = strData01 + strData02 + strData03 + strData04

            ElseIf g_sProtocol = "ASCII" Then
                g_sLog = CStr(Mid(grpARModules.Text, 2, 4)) & "ReadWiFi1"
                strData01 = Modbus03H_ASCII(g_iStation, 400, 34, False)

                g_sLog = CStr(Mid(grpARModules.Text, 2, 4)) & "ReadWiFi2"
                If strData01 <> "" Then strData02 = Modbus03H_ASCII(g_iStation, 434, 32, False)

                g_sLog = CStr(Mid(grpARModules.Text, 2, 4)) & "ReadWiFi3"
                If strData02 <> "" Then strData03 = Modbus03H_ASCII(g_iStation, 466, 32, False)

                g_sLog = CStr(Mid(grpARModules.Text, 2, 4)) & "ReadWiFi4"
                If strData03 <> "" Then strData04 = Modbus03H_ASCII(g_iStation, 498, 25, False)

                strData = strData01 + strData02 + strData03 + strData04
            End If
        End If

        ' A disconnected COM port is handled before the general error check, because the module's
        ' tree nodes are removed instead of the DI/DO state being cleared.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            ReadWiFi = False
            Exit Function
        End If

        If g_strErrMessage <> "OK" OrElse strData = "" Then
            ClearDIDOForTimeout(g_strErrMessage)

            If flgAlarm = True Then MsgBox(g_strErrMessage & Space(6), vbExclamation, "Fabrikam")

            ReadWiFi = False
            Exit Function
        End If



        ' Register 400+n starts at character 4n+1. For example, the channel at character 393 is
        ' register 498.
        strTmp = Mid(strData, 1, 4)
        Select Case strTmp
            Case "0000" : cboMode.Text = "AP"
            Case "0001" : cboMode.Text = "Remote"
        End Select

        strTmp = Mid(strData, 5, 4)
        Select Case strTmp
            Case "0000" : chkEncryption.Checked = False : ToolTip1.SetToolTip(chkEncryption, "")
            Case "0001" : chkEncryption.Checked = True : ToolTip1.SetToolTip(chkEncryption, "Enter 8 numerics or characters at least")
        End Select

        strTmp = Mid(strData, 9, 4 * 32)

        strText = ""
        ' Each register holds one character code and the first "0000" ends the text. For example,
        ' "0041" gives Val("&H0041") = 65, which is "A". The SSID field is 32 registers long.
        For iCol = 0 To (32 - 1)
            strOne = Mid(strTmp, iCol * 4 + 1, 4)
            If strOne = "0000" Then Exit For
            strText = strText & Chr(Val("&H" + strOne))
        Next
        txtSSID.Text = strText

        ' The password field takes 64 registers, from character 137 to 392.
        strTmp = Mid(strData, 137, 4 * 64)

        strText = ""
        For iCol = 0 To (64 - 1)
            strOne = Mid(strTmp, iCol * 4 + 1, 4)
            If strOne = "0000" Then Exit For
            strText = strText & Chr(Val("&H" + strOne))
        Next
        txtPassword.Text = strText

        strTmp = Mid(strData, 393, 4)
        ' "0000" means Auto, and any other value is shown in decimal. For example, "000B" becomes
        ' 11.
        If strTmp = "0000" Then cboChannel.Text = "Auto" Else cboChannel.Text = Val("&H" + strTmp)

        ' Each IP octet takes a whole register, with the value in its low byte.
        strTmp = Mid(strData, 397, 16)
        strData01 = Mid(strTmp, 1, 4)
        m_iIP1 = Val("&H" + strData01)
        strData02 = Mid(strTmp, 5, 4)
        m_iIP2 = Val("&H" + strData02)
        strData03 = Mid(strTmp, 9, 4)
        m_iIP3 = Val("&H" + strData03)
        strData04 = Mid(strTmp, 13, 4)
        m_iIP4 = Val("&H" + strData04)

        txtIP1.Text = m_iIP1
        txtIP2.Text = m_iIP2
        txtIP3.Text = m_iIP3
        txtIP4.Text = m_iIP4

        strTmp = Mid(strData, 413, 16)
        strData01 = Mid(strTmp, 1, 4)
        m_iMask1 = Val("&H" + strData01)
        strData02 = Mid(strTmp, 5, 4)
        m_iMask2 = Val("&H" + strData02)
        strData03 = Mid(strTmp, 9, 4)
        m_iMask3 = Val("&H" + strData03)
        strData04 = Mid(strTmp, 13, 4)
        m_iMask4 = Val("&H" + strData04)

        txtMask1.Text = m_iMask1
        txtMask2.Text = m_iMask2
        txtMask3.Text = m_iMask3
        txtMask4.Text = m_iMask4

        strTmp = Mid(strData, 429, 16)
        strData01 = Mid(strTmp, 1, 4)
        m_iGway1 = Val("&H" + strData01)
        strData02 = Mid(strTmp, 5, 4)
        m_iGway2 = Val("&H" + strData02)
        strData03 = Mid(strTmp, 9, 4)
        m_iGway3 = Val("&H" + strData03)
        strData04 = Mid(strTmp, 13, 4)
        m_iGway4 = Val("&H" + strData04)

        txtGway1.Text = m_iGway1
        txtGway2.Text = m_iGway2
        txtGway3.Text = m_iGway3
        txtGway4.Text = m_iGway4

        strTmp = Mid(strData, 445, 4)
        m_iID = Val("&H" + strTmp)
        txtID.Text = m_iID

        strTmp = Mid(strData, 449, 4)
        ' Both ports go through GetHexValue rather than Val.
        m_iLPort = GetHexValue(strTmp)
        txtLPort.Text = m_iLPort

        strTmp = Mid(strData, 453, 4)
        m_iRPort = GetHexValue(strTmp)
        txtRPort.Text = m_iRPort

        strTmp = Mid(strData, 457, 4)
        ' Values other than "0000" and "0001" leave both option buttons and both flags as they
        ' were.
        Select Case strTmp
            Case "0001"
                optDHCP.Checked = False : m_flgDHCP = False
                optUseIP.Checked = True : m_flgUseIP = True

            Case "0000"
                optDHCP.Checked = True : m_flgDHCP = True
                optUseIP.Checked = False : m_flgUseIP = False
        End Select

        ' SetIP runs only after the IP, mask, gateway fields and the DHCP/static flags are filled
        ' in.
        SetIP()

        ' The register value indexes the protocol list directly, so 0 selects the first item.
        strTmp = Mid(strData, 461, 4)
        ' The register is parsed as hex, like the others. The result is used as an index into
        ' the list, so it must be less than the item count.
        cboProtocolWiFi.Text = cboProtocolWiFi.Items(Val("&H" + strTmp))

        strTmp = Mid(strData, 465, 4)
        ' Power follows the same rule as the channel: "0000" means Auto, and anything else is
        ' shown in decimal.
        If strTmp = "0000" Then cboPower.Text = "Auto" Else cboPower.Text = Val("&H" + strTmp)

        ' The MAC field takes six registers, two characters each. The low byte (characters 3 and
        ' 4) comes before the high byte, so "4241" becomes "AB". The six pairs are then joined
        ' with hyphens.
        strTmp = Mid(strData, 469, 24)
        strData01 = Mid(strTmp, 1, 4)
        strData01 = Chr(Val("&H" & Mid(strData01, 3, 2))) + Chr(Val("&H" & Mid(strData01, 1, 2)))
        strData02 = Mid(strTmp, 5, 4)
        strData02 = Chr(Val("&H" & Mid(strData02, 3, 2))) + Chr(Val("&H" & Mid(strData02, 1, 2)))
        strData03 = Mid(strTmp, 9, 4)
        strData03 = Chr(Val("&H" & Mid(strData03, 3, 2))) + Chr(Val("&H" & Mid(strData03, 1, 2)))
        strData04 = Mid(strTmp, 13, 4)
        strData04 = Chr(Val("&H" & Mid(strData04, 3, 2))) + Chr(Val("&H" & Mid(strData04, 1, 2)))
        strMAC = Mid(strTmp, 17, 4)
        strMAC = Chr(Val("&H" & Mid(strMAC, 3, 2))) + Chr(Val("&H" & Mid(strMAC, 1, 2)))
        strOne = Mid(strTmp, 21, 4)
        strOne = Chr(Val("&H" & Mid(strOne, 3, 2))) + Chr(Val("&H" & Mid(strOne, 1, 2)))

        txtMAC.Text = strData01 + "-" + strData02 + "-" + strData03 + "-" + strData04 + "-" + strMAC + "-" + strOne

        ' True is returned only after every field has been parsed and shown.
        ReadWiFi = True

    End Function

End Class
