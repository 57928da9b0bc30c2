' Reads the selected module's Wi-Fi settings with Modbus function 03 and loads them into the
' form's controls and the m_ fields that mirror them. ReadWiFi picks the TCP, RTU or ASCII reader
' and requests holding registers 400 to 522 in four chunks. It joins the hex text replies into one
' string. Fixed offsets in that string, at four hex digits per register, are then decoded into
' mode, SSID, password, channel, addressing, ports, protocol, power and MAC. A disconnected COM
' port removes the module's tree nodes, while other failures go to ClearDIDOForTimeout and can
' raise a message box.
Option Strict Off
Option Explicit On

Partial Public Class ModuleSettingsForm8
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only after every field has been decoded; flgAlarm decides whether a read
    ''' failure is shown to the user.
    ''' </summary>
    Private Function ReadWiFi(ByVal flgAlarm As Boolean) As Boolean
        Dim strSSID As String
        Dim strPassword As String
        Dim i As Integer
        Dim j As Integer
        Dim strTemp As String
        Dim strKeyWord As String
        Dim strTemps As String
        Dim strModeSsidBlock As String
        Dim strPasswordBlock1 As String
        Dim strPasswordBlock2 As String
        Dim strNetworkBlock As String
        Dim strIP1 As String
        Dim strIP2 As String
        Dim strIP3 As String
        Dim strIP4 As String
        Dim strMask1 As String
        Dim strMask2 As String
        Dim strMask3 As String
        Dim strMask4 As String
        Dim strGway1 As String
        Dim strGway2 As String
        Dim strGway3 As String
        Dim strGway4 As String
        Dim strMac1 As String
        Dim strMac2 As String
        Dim strMac3 As String
        Dim strMac4 As String
        Dim strMac5 As String
        Dim strMac6 As String

        ' Exiting here leaves the result at the Boolean default, False, and no register is read.
        If g_sGartatiaKey = "GartatiaKey" Then Exit Function

        ' An error left by an earlier call aborts before any request, so the caller must leave
        ' g_strErrMessage at "OK".
        If g_strErrMessage <> "OK" Then Return False

        strTemps = ""
        strModeSsidBlock = ""
        strPasswordBlock1 = ""
        strPasswordBlock2 = ""
        strNetworkBlock = ""

        If _useTcp = True Then

            ' g_sLog gets characters 2 to 5 of the group box caption plus a step tag, so a failure
            ' can be traced to the chunk being read.
            g_sLog = Mid$(Me.grpARModules.Text, 2, 4) & "ReadWiFi1"
            ' Registers 400-433 hold mode, encryption and the 32 SSID registers: 34 registers, or
            ' 136 hex characters.
            strModeSsidBlock = Modbus03H_TCP(g_iStation, 400, 34, False)

            g_sLog = Mid$(Me.grpARModules.Text, 2, 4) & "ReadWiFi2"
            ' Each later chunk is requested only if the previous one returned text, so one failed
            ' read stops the remaining requests.
            If strModeSsidBlock <> "" Then
                strPasswordBlock1 = Modbus03H_TCP(g_iStation, 434, 32, False)
            End If

            g_sLog = Mid$(Me.grpARModules.Text, 2, 4) & "ReadWiFi3"
            If strPasswordBlock1 <> "" Then
                strPasswordBlock2 = Modbus03H_TCP(g_iStation, 466, 32, False)
            End If

            g_sLog = Mid$(Me.grpARModules.Text, 2, 4) & "ReadWiFi4"
            If strPasswordBlock2 <> "" Then
                ' Registers 498-522 hold channel through MAC; the four chunks total 123 registers,
                ' or 492 hex characters, which the offsets below rely on.
                strNetworkBlock = Modbus03H_TCP(g_iStation, 498, 25, False)
            End If

            strTemps = strModeSsidBlock & strPasswordBlock1 & strPasswordBlock2 & strNetworkBlock

        Else '*** serial port communication ***'

            If g_sProtocol = "RTU" Then

                g_sLog = Mid$(Me.grpARModules.Text, 2, 4) & "ReadWiFi1"
                strModeSsidBlock = Modbus03H_RTU(g_iStation, 400, 34, False)

                g_sLog = Mid$(Me.grpARModules.Text, 2, 4) & "ReadWiFi2"
                If strModeSsidBlock <> "" Then
                    strPasswordBlock1 = Modbus03H_RTU(g_iStation, 434, 32, False)
                End If

                g_sLog = Mid$(Me.grpARModules.Text, 2, 4) & "ReadWiFi3"
                If strPasswordBlock1 <> "" Then
                    strPasswordBlock2 = Modbus03H_RTU(g_iStation, 466, 32, False)
                End If

                g_sLog = Mid$(Me.grpARModules.Text, 2, 4) & "ReadWiFi4"
                If strPasswordBlock2 <> "" Then
                    strNetworkBlock = Modbus03H_RTU(g_iStation, 498, 25, False)
                End If

                strTemps = strModeSsidBlock & strPasswordBlock1 & strPasswordBlock2 & strNetworkBlock

            ElseIf g_sProtocol = "ASCII" Then

                g_sLog = Mid$(Me.grpARModules.Text, 2, 4) & "ReadWiFi1"
                strModeSsidBlock = Modbus03H_ASCII(g_iStation, 400, 34, False)

                g_sLog = Mid$(Me.grpARModules.Text, 2, 4) & "ReadWiFi2"
                If strModeSsidBlock <> "" Then
                    strPasswordBlock1 = Modbus03H_ASCII(g_iStation, 434, 32, False)
                End If

                g_sLog = Mid$(Me.grpARModules.Text, 2, 4) & "ReadWiFi3"
                If strPasswordBlock1 <> "" Then
                    strPasswordBlock2 = Modbus03H_ASCII(g_iStation, 466, 32, False)
                End If

                g_sLog = Mid$(Me.grpARModules.Text, 2, 4) & "ReadWiFi4"
                If strPasswordBlock2 <> "" Then
                    strNetworkBlock = Modbus03H_ASCII(g_iStation, 498, 25, False)
                End If

                strTemps = strModeSsidBlock & strPasswordBlock1 & strPasswordBlock2 & strNetworkBlock

            End If

        End If

        ' A disconnect on the configured COM port is checked before the generic error branch, so
        ' it removes the selected module's nodes instead of showing a message.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then

            RemoveModuleNodes(g_SelectedNode)

            Return False

        ElseIf g_strErrMessage <> "OK" Or strTemps = "" Then

            ' Reached on any other error, or when the first chunk came back empty and so nothing
            ' was read.
            ClearDIDOForTimeout(g_strErrMessage)

            If flgAlarm = True Then
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DRADETO")
            End If

            Return False

        End If

        '*** Mode IP Address ***'
        strTemp = Mid$(strTemps, 1, 4)
        strKeyWord = strTemp

        ' Values other than "0000" and "0001" leave the combo box as it was; encryption and DHCP
        ' below behave the same way.
        Select Case strKeyWord
            Case "0000"
                Me.cboMode.Text = "AP"
            Case "0001"
                Me.cboMode.Text = "Remote"
        End Select

        '*** Encryption ***'
        strTemp = Mid$(strTemps, 5, 4)
        strKeyWord = strTemp

        Select Case strKeyWord
            Case "0000"
                Me.chkEncryption.Checked = False
                ToolTip1.SetToolTip(Me.chkEncryption, "")
            Case "0001"
                Me.chkEncryption.Checked = True
                ToolTip1.SetToolTip(Me.chkEncryption, "Enter 8 numerics or characters at least")
        End Select

        '*** SSID ***'
        strTemp = Mid$(strTemps, 9, 128)
        strSSID = ""
        i = 0
        ' The SSID is characters 9-136 (registers 402-433), one character code per register, and
        ' ends at the first "0000" or after 32 characters; for example "0041" gives Chr(65) = "A".
        Do While i <= 31
            strKeyWord = Mid$(strTemp, i * 4 + 1, 4)
            If strKeyWord = "0000" Then Exit Do
            strSSID = strSSID & Chr(Val("&H" & strKeyWord))
            i = i + 1
        Loop
        Me.txtSSID.Text = strSSID

        '*** Password ***'
        strTemp = Mid$(strTemps, 137, 256)
        strPassword = ""
        j = 0
        ' The password spans characters 137-392 (registers 434-497), holds up to 64 characters and
        ' is decoded like the SSID.
        Do While j <= 63
            strKeyWord = Mid$(strTemp, j * 4 + 1, 4)
            If strKeyWord = "0000" Then Exit Do
            strPassword = strPassword & Chr(Val("&H" & strKeyWord))
            j = j + 1
        Loop
        Me.txtPassword.Text = strPassword

        '*** Channel ***'
        strTemp = Mid$(strTemps, 393, 4)
        ' Register 498: zero means automatic channel; any other value is shown in decimal, so
        ' "000B" shows 11.
        If strTemp = "0000" Then
            Me.cboChannel.Text = "Auto"
        Else
            Me.cboChannel.Text = Val("&H" & strTemp)
        End If

        '*** IP Address ***'
        strTemp = Mid$(strTemps, 397, 16)
        ' Each IP octet has its own register (499-502), so "00C0" becomes 192; mask (503-506) and
        ' gateway (507-510) follow the same pattern.
        strIP1 = Mid$(strTemp, 1, 4)
        m_iIP1 = Val("&H" & strIP1)
        strIP2 = Mid$(strTemp, 5, 4)
        m_iIP2 = Val("&H" & strIP2)
        strIP3 = Mid$(strTemp, 9, 4)
        m_iIP3 = Val("&H" & strIP3)
        strIP4 = Mid$(strTemp, 13, 4)
        m_iIP4 = Val("&H" & strIP4)
        Me.txtIP1.Text = m_iIP1
        Me.txtIP2.Text = m_iIP2
        Me.txtIP3.Text = m_iIP3
        Me.txtIP4.Text = m_iIP4

        '*** Mask ***'
        strTemp = Mid$(strTemps, 413, 16)
        strMask1 = Mid$(strTemp, 1, 4)
        m_iMask1 = Val("&H" & strMask1)
        strMask2 = Mid$(strTemp, 5, 4)
        m_iMask2 = Val("&H" & strMask2)
        strMask3 = Mid$(strTemp, 9, 4)
        m_iMask3 = Val("&H" & strMask3)
        strMask4 = Mid$(strTemp, 13, 4)
        m_iMask4 = Val("&H" & strMask4)
        Me.txtMask1.Text = m_iMask1
        Me.txtMask2.Text = m_iMask2
        Me.txtMask3.Text = m_iMask3
        Me.txtMask4.Text = m_iMask4

        '*** Gateway ***'
        strTemp = Mid$(strTemps, 429, 16)
        strGway1 = Mid$(strTemp, 1, 4)
        m_iGway1 = Val("&H" & strGway1)
        strGway2 = Mid$(strTemp, 5, 4)
        m_iGway2 = Val("&H" & strGway2)
        strGway3 = Mid$(strTemp, 9, 4)
        m_iGway3 = Val("&H" & strGway3)
        strGway4 = Mid$(strTemp, 13, 4)
        m_iGway4 = Val("&H" & strGway4)
        Me.txtGway1.Text = m_iGway1
        Me.txtGway2.Text = m_iGway2
        Me.txtGway3.Text = m_iGway3
        Me.txtGway4.Text = m_iGway4

        '*** Module ID ***'
        strTemp = Mid$(strTemps, 445, 4)
        ' Register 511 is the module ID, shown in decimal.
        m_iID = Val("&H" & strTemp)
        Me.txtID.Text = m_iID

        '*** Local port ***'
        strTemp = Mid$(strTemps, 449, 4)
        ' The ports (registers 512 and 513) are converted with GetHexValue rather than Val.
        m_iLPort = GetHexValue(strTemp)
        Me.txtLPort.Text = m_iLPort

        '*** Remote port ***'
        strTemp = Mid$(strTemps, 453, 4)
        m_iRPort = GetHexValue(strTemp)
        Me.txtRPort.Text = m_iRPort

        '*** DHCP ***'
        strTemp = Mid$(strTemps, 457, 4)

        ' Register 514: "0000" selects DHCP and "0001" a fixed IP; the option buttons and the
        ' m_flgDHCP/m_flgUseIP pair are always set opposite to each other.
        Select Case strTemp
            Case "0001"
                Me.optDHCP.Checked = False
                m_flgDHCP = False
                Me.optUseIP.Checked = True
                m_flgUseIP = True
            Case "0000"
                Me.optDHCP.Checked = True
                m_flgDHCP = True
                Me.optUseIP.Checked = False
                m_flgUseIP = False
        End Select

        ' Called only after both DHCP flags and option buttons have been set from the register.
        SetIP() '6-23-11

        '*** Protocol ***'
        strTemp = Mid$(strTemps, 461, 4)
        ' Register 515 is used as an index into the protocol list, so "0001" selects the second
        ' item.
        Me.cboProtocolWiFi.Text = Me.cboProtocolWiFi.Items(Val("&H" & strTemp))

        '*** Power ***'
        strTemp = Mid$(strTemps, 465, 4)
        ' Register 516 is power; as with channel, zero shows "Auto" and any other value is shown
        ' in decimal.
        If strTemp = "0000" Then
            Me.cboPower.Text = "Auto"
        Else
            Me.cboPower.Text = Val("&H" & strTemp)
        End If

        '*** MAC ***'
        strTemp = Mid$(strTemps, 469, 24)
        ' The MAC uses registers 517-522. Each register's low byte (hex digits 3-4) becomes the
        ' first character and its high byte the second, so "3141" gives "A1". Six registers
        ' therefore give six two-character groups joined by dashes.
        strMac1 = Mid$(strTemp, 1, 4)
        strMac1 = Chr(Val("&H" & (Mid$(strMac1, 3, 2)))) & Chr(Val("&H" & (Mid$(strMac1, 1, 2))))
        strMac2 = Mid$(strTemp, 5, 4)
        strMac2 = Chr(Val("&H" & (Mid$(strMac2, 3, 2)))) & Chr(Val("&H" & (Mid$(strMac2, 1, 2))))
        strMac3 = Mid$(strTemp, 9, 4)
        strMac3 = Chr(Val("&H" & (Mid$(strMac3, 3, 2)))) & Chr(Val("&H" & (Mid$(strMac3, 1, 2))))
        strMac4 = Mid$(strTemp, 13, 4)
        strMac4 = Chr(Val("&H" & (Mid$(strMac4, 3, 2)))) & Chr(Val("&H" & (Mid$(strMac4, 1, 2))))
        strMac5 = Mid$(strTemp, 17, 4)
        strMac5 = Chr(Val("&H" & (Mid$(strMac5, 3, 2)))) & Chr(Val("&H" & (Mid$(strMac5, 1, 2))))
        strMac6 = Mid$(strTemp, 21, 4)
        strMac6 = Chr(Val("&H" & (Mid$(strMac6, 3, 2)))) & Chr(Val("&H" & (Mid$(strMac6, 1, 2))))
        Me.txtMAC.Text = strMac1 & "-" & strMac2 & "-" & strMac3 & "-" & strMac4 & "-" & strMac5 & "-" & strMac6

        Return True

    End Function

End Class
