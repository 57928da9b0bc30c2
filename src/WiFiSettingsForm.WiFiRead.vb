' Reads the Wi-Fi settings of the selected module and shows them on the form, with one read per
' button click. The click handler checks the serial link, calls ReadWiFi with alarms on, then
' always runs SettingParams, and shows a localized success message only when the read returned
' True. ReadWiFi makes four chained Modbus03H calls over TCP, RTU or ASCII, joins the hex text
' they return, and cuts fixed 4-character fields out of it. It reports problems through the shared
' g_strErrMessage, which must equal "OK" beforehand.
Option Strict Off
Option Explicit On

Partial Public Class WiFiSettingsForm
    Inherits System.Windows.Forms.Form
#Region "WiFi Module"

    'Control Declaration
    'Components
#End Region
    Private Sub cmdRestoreWiFi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestoreWiFi.Click
        Const cstrCaption As String = "Vexano"
        Dim strMsg As String
        Dim flgOK As Boolean

        ' Cleared on every click, before any early exit below.
        m_flgBypassScanIP = False

        ' When this pre-check returns False, no buffers are touched and nothing is read.
        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub

        ' From here on, errors do not stop the handler; Err.Number is tested by hand after the
        ' buffer discards and after the read.
        On Error Resume Next
        If g_isEthernetConnected = False Then
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()
            If Err.Number > 0 Then
                ' This exact text is the value ReadWiFi compares against to detect a lost serial
                ' link.
                g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
                ComIsDisconnected()
                Exit Sub
            End If
        End If

        ' Clearing here means the message box below reports only errors raised inside ReadWiFi or
        ' SettingParams, and SettingParams runs even when the read failed.
        Err.Clear()
        flgOK = ReadWiFi(True)
        SettingParams(TimerSearch)
        If Err.Number <> 0 Then MsgBox(Err.Description & Space(6), vbExclamation, cstrCaption)
        If flgOK = False Then Exit Sub

        strMsg = LoadLangString("0512") & Space(10)
        MsgBox(strMsg, vbInformation, cstrCaption)
    End Sub

    ''' <summary>
    ''' Returns True only after every field has been parsed; each Exit Function before the final
    ''' assignment leaves the default False.
    ''' </summary>
    Private Function ReadWiFi(ByVal flgAlarm As Boolean) As Boolean
        Dim str4Data As String
        Dim str4Data1 As String
        Dim str4Data2 As String
        Dim str4Data3 As String
        Dim str4Data4 As String
        Dim str4Data5 As String
        Dim str4Data6 As String
        Dim str1Data As String
        Dim iFor4 As Integer
        Dim iFor12 As Integer

        If g_sGartatiaKey = "GartatiaKey" Then Exit Function
        ' A leftover error from an earlier operation blocks the read entirely.
        If g_strErrMessage <> "OK" Then Exit Function

        str1Data = ""
        str4Data1 = ""
        str4Data2 = ""
        str4Data3 = ""
        str4Data4 = ""
        ' _useTcp takes precedence over g_sProtocol. If neither branch matches, str1Data stays
        ' empty and the check after the reads fails with False.
        If _useTcp = True Then

            ' g_sLog is set before each call and names the step in progress, prefixed by
            ' characters 2 to 5 of the group box caption.
            g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadWiFi1"
            str4Data1 = Modbus03H_TCP(g_iStation, 400, 34)
            g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadWiFi2"
            ' Each later read runs only if the previous one returned text. The start and count
            ' pairs 400/34, 434/32, 466/32 and 498/25 cover 123 consecutive addresses.
            If str4Data1 <> "" Then str4Data2 = Modbus03H_TCP(g_iStation, 434, 32)
            g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadWiFi3"
            If str4Data2 <> "" Then str4Data3 = Modbus03H_TCP(g_iStation, 466, 32)
            g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadWiFi4"
            If str4Data3 <> "" Then str4Data4 = Modbus03H_TCP(g_iStation, 498, 25)
            ' Each address takes 4 hex characters, so a complete reply is 492 characters. Field
            ' offsets below are (address - 400) * 4 + 1; offset 393, for example, is address 498.
            str1Data = str4Data1 & str4Data2 & str4Data3 & str4Data4

        ElseIf g_sProtocol = "RTU" Then

            g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadWiFi1"
            str4Data1 = Modbus03H_RTU(g_iStation, 400, 34)
            g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadWiFi2"
            If str4Data1 <> "" Then str4Data2 = Modbus03H_RTU(g_iStation, 434, 32)
            g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadWiFi3"
            If str4Data2 <> "" Then str4Data3 = Modbus03H_RTU(g_iStation, 466, 32)
            g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadWiFi4"
            If str4Data3 <> "" Then str4Data4 = Modbus03H_RTU(g_iStation, 498, 25)
            str1Data = str4Data1 & str4Data2 & str4Data3 & str4Data4

        ElseIf g_sProtocol = "ASCII" Then

            g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadWiFi1"
            str4Data1 = Modbus03H_ASCII(g_iStation, 400, 34)
            g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadWiFi2"
            If str4Data1 <> "" Then str4Data2 = Modbus03H_ASCII(g_iStation, 434, 32)
            g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadWiFi3"
            If str4Data2 <> "" Then str4Data3 = Modbus03H_ASCII(g_iStation, 466, 32)
            g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadWiFi4"
            If str4Data3 <> "" Then str4Data4 = Modbus03H_ASCII(g_iStation, 498, 25)
            str1Data = str4Data1 & str4Data2 & str4Data3 & str4Data4
        End If

        ' A serial disconnect detected during the read removes the selected node's modules instead
        ' of showing an alarm.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            ReadWiFi = False
            Exit Function
        End If

        ' Any other error or an empty reply clears the display for a timeout; the message box
        ' appears only when flgAlarm is True.
        If g_strErrMessage <> "OK" OrElse str1Data = "" Then
            ClearDIDOForTimeout(g_strErrMessage)
            If flgAlarm = True Then MsgBox(g_strErrMessage & Space(6), vbExclamation, "Vexano")
            ReadWiFi = False
            Exit Function
        End If

        ' Any mode value other than 0000 or 0001 leaves the combo box unchanged.
        str4Data = Mid(str1Data, 1, 4)
        Select Case str4Data
            Case "0000"
                cboMode.Text = "AP"
            Case "0001"
                cboMode.Text = "Remote"
        End Select

        str4Data = Mid(str1Data, 5, 4)
        Select Case str4Data
            Case "0000"
                chkEncryption.Checked = False
                ToolTip1.SetToolTip(chkEncryption, "")
            Case "0001"
                chkEncryption.Checked = True
                ToolTip1.SetToolTip(chkEncryption, "Enter 8 numerics or characters at least")
        End Select

        ' SSID is at addresses 402 to 433, one character per register. For example, "0041" becomes
        ' Chr(65) = "A". The first 0000 ends the text.
        str4Data = Mid(str1Data, 9, 128)
        str4Data2 = ""
        For iFor4 = 0 To 31
            str4Data1 = Mid(str4Data, iFor4 * 4 + 1, 4)
            If str4Data1 = "0000" Then Exit For
            str4Data2 = str4Data2 & Chr(Val("&H" & str4Data1))
        Next
        txtSSID.Text = str4Data2

        ' Password is at addresses 434 to 497, 64 registers decoded the same way as the SSID.
        str4Data = Mid(str1Data, 137, 256)
        str4Data2 = ""
        For iFor12 = 0 To 63
            str4Data1 = Mid(str4Data, iFor12 * 4 + 1, 4)
            If str4Data1 = "0000" Then Exit For
            str4Data2 = str4Data2 & Chr(Val("&H" & str4Data1))
        Next
        txtPassword.Text = str4Data2

        ' Channel 0000 means Auto; otherwise the hex is shown as decimal, so "000B" becomes 11.
        str4Data = Mid(str1Data, 393, 4)
        If str4Data = "0000" Then
            cboChannel.Text = "Auto"
        Else
            cboChannel.Text = Val("&H" & str4Data)
        End If

        ' Each IP octet is a whole register, so "00C0" gives 192. The value is kept in a field and
        ' also shown in its text box.
        str4Data = Mid(str1Data, 397, 16)
        str4Data1 = Mid(str4Data, 1, 4)
        _ipOctet1 = Val("&H" & str4Data1)
        str4Data2 = Mid(str4Data, 5, 4)
        _ipOctet2 = Val("&H" & str4Data2)
        str4Data3 = Mid(str4Data, 9, 4)
        _ipOctet3 = Val("&H" & str4Data3)
        str4Data4 = Mid(str4Data, 13, 4)
        _ipOctet4 = Val("&H" & str4Data4)
        txtIP1.Text = _ipOctet1
        txtIP2.Text = _ipOctet2
        txtIP3.Text = _ipOctet3
        txtIP4.Text = _ipOctet4

        ' Subnet mask octets are at addresses 503 to 506.
        str4Data = Mid(str1Data, 413, 16)
        str4Data1 = Mid(str4Data, 1, 4)
        m_iMask1 = Val("&H" & str4Data1)
        str4Data2 = Mid(str4Data, 5, 4)
        m_iMask2 = Val("&H" & str4Data2)
        str4Data3 = Mid(str4Data, 9, 4)
        m_iMask3 = Val("&H" & str4Data3)
        str4Data4 = Mid(str4Data, 13, 4)
        m_iMask4 = Val("&H" & str4Data4)
        txtMask1.Text = m_iMask1
        txtMask2.Text = m_iMask2
        txtMask3.Text = m_iMask3
        txtMask4.Text = m_iMask4

        ' Gateway octets are at addresses 507 to 510.
        str4Data = Mid(str1Data, 429, 16)
        str4Data1 = Mid(str4Data, 1, 4)
        m_iGway1 = Val("&H" & str4Data1)
        str4Data2 = Mid(str4Data, 5, 4)
        m_iGway2 = Val("&H" & str4Data2)
        str4Data3 = Mid(str4Data, 9, 4)
        m_iGway3 = Val("&H" & str4Data3)
        str4Data4 = Mid(str4Data, 13, 4)
        m_iGway4 = Val("&H" & str4Data4)
        txtGway1.Text = m_iGway1
        txtGway2.Text = m_iGway2
        txtGway3.Text = m_iGway3
        txtGway4.Text = m_iGway4

        str4Data = Mid(str1Data, 445, 4)
        _moduleId = Val("&H" & str4Data)
        txtID.Text = _moduleId

        ' The local and remote ports, at addresses 512 and 513, are converted by GetHexValue
        ' rather than Val.
        str4Data = Mid(str1Data, 449, 4)
        m_iLPort = GetHexValue(str4Data)
        txtLPort.Text = m_iLPort

        str4Data = Mid(str1Data, 453, 4)
        m_iRPort = GetHexValue(str4Data)
        txtRPort.Text = m_iRPort

        ' 0001 selects a fixed IP and 0000 selects DHCP; each case sets both radio buttons and
        ' both flags together. Any other value leaves all four unchanged.
        str4Data = Mid(str1Data, 457, 4)
        Select Case str4Data
            Case "0001"
                optDHCP.Checked = False
                _useDhcp = False
                optUseIP.Checked = True
                m_flgUseIP = True
            Case "0000"
                optDHCP.Checked = True
                _useDhcp = True
                optUseIP.Checked = False
                m_flgUseIP = False
        End Select

        ' Called only after the address fields and DHCP flags have been loaded, so it sees the
        ' freshly read values.
        SetIP()

        str4Data = Mid(str1Data, 461, 4)
        ' The value is read without "&H", so the digits are taken as a decimal index into the
        ' combo's items; "0001" picks item 1.
        cboProtocolWiFi.Text = cboProtocolWiFi.Items(Val(str4Data))

        str4Data = Mid(str1Data, 465, 4)
        If str4Data = "0000" Then
            cboPower.Text = "Auto"
        Else
            cboPower.Text = Val("&H" & str4Data)
        End If

        ' The MAC is stored as two ASCII characters per register, low byte first. For example,
        ' "3041" gives Chr(&H41) & Chr(&H30) = "A0". Six registers form six dash-separated pairs.
        str4Data = Mid(str1Data, 469, 24)
        str4Data1 = Mid(str4Data, 1, 4)
        str4Data1 = Chr(Val("&H" & Mid(str4Data1, 3, 2))) & _
                    Chr(Val("&H" & Mid(str4Data1, 1, 2)))
        str4Data2 = Mid(str4Data, 5, 4)
        str4Data2 = Chr(Val("&H" & Mid(str4Data2, 3, 2))) & _
                    Chr(Val("&H" & Mid(str4Data2, 1, 2)))
        str4Data3 = Mid(str4Data, 9, 4)
        str4Data3 = Chr(Val("&H" & Mid(str4Data3, 3, 2))) & _
                    Chr(Val("&H" & Mid(str4Data3, 1, 2)))
        str4Data4 = Mid(str4Data, 13, 4)
        str4Data4 = Chr(Val("&H" & Mid(str4Data4, 3, 2))) & _
                    Chr(Val("&H" & Mid(str4Data4, 1, 2)))
        str4Data5 = Mid(str4Data, 17, 4)
        str4Data5 = Chr(Val("&H" & Mid(str4Data5, 3, 2))) & _
                    Chr(Val("&H" & Mid(str4Data5, 1, 2)))
        str4Data6 = Mid(str4Data, 21, 4)
        str4Data6 = Chr(Val("&H" & Mid(str4Data6, 3, 2))) & _
                    Chr(Val("&H" & Mid(str4Data6, 1, 2)))
        txtMAC.Text = str4Data1 & "-" & str4Data2 & "-" & _
                      str4Data3 & "-" & str4Data4 & "-" & _
                      str4Data5 & "-" & str4Data6
        ReadWiFi = True
    End Function

End Class
