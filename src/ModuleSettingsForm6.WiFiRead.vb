' Reads the module's WiFi settings with Modbus function 0x03 and loads them into the form's
' controls. cmdRestoreWiFi_Click checks the serial link, calls ReadWiFi, then calls SettingParams
' and shows a success message only when the read worked. ReadWiFi fetches registers 400 to 522 in
' four chained requests over TCP, RTU or ASCII and joins the hex replies. It then cuts that text
' at fixed offsets, four hex digits per register. g_strErrMessage must be "OK" on entry and is
' checked again after the requests, and g_sLog is set before each request.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Partial Public Class ModuleSettingsForm6
    Inherits System.Windows.Forms.Form

#Region "Modbus Command Operation"
    ''' <summary>
    ''' CommandButtonPreHandle and SettingParams take the same TimerSearch argument and bracket the
    ''' read, so a new exit placed between them should still reach SettingParams.
    ''' </summary>
    Private Sub cmdRestoreWiFi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestoreWiFi.Click
        m_flgBypassScanIP = False
        Dim flgReadWiFi As Boolean, flgHandle As Boolean
        flgHandle = CommandButtonPreHandle(TimerSearch)
        If flgHandle = False Then Exit Sub

        'Check for COM ==>
        On Error Resume Next
        ' Discarding the buffers raises an error when the COM port is not usable, and On Error
        ' Resume Next turns that into a nonzero Err.Number, which is treated as a disconnected
        ' port.
        If g_isEthernetConnected = False Then
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()
            If Err.Number > 0 Then
                g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
                ComIsDisconnected()
                Exit Sub
            End If
        End If
        '<== Check for COM

        flgReadWiFi = ReadWiFi(True)
        ' On Error Resume Next is still active, so a runtime error inside ReadWiFi lands here: the
        ' read counts as failed, the error text is shown, and Err is cleared.
        If Err.Number <> 0 Then
            flgReadWiFi = False
            MsgBox(Err.Description & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Err.Clear()
        End If
        ' Runs whether or not the read succeeded; only the success message depends on flgReadWiFi.
        SettingParams(TimerSearch)
        If flgReadWiFi = False Then Exit Sub
        MsgBox(LoadLangString("0512") & Space(10), MsgBoxStyle.Information, "DRADETO")
    End Sub

    'Function for 0x03 register reading
    Private Function ReadWiFi(ByVal flgAlarm As Boolean) As Boolean
        ' Exit Function with no Return gives the Boolean default False.
        If g_sGartatiaKey = "GartatiaKey" Then Exit Function
        ' A pending error from an earlier operation blocks any new request.
        If g_strErrMessage <> "OK" Then Return False
        Dim strAns As String
        Dim strAns1 As String, strAns2 As String, strAns3 As String, strAns4 As String
        strAns = ""
        strAns1 = "" : strAns2 = "" : strAns3 = "" : strAns4 = ""

        ' Each request runs only if the previous one returned text, so one failed chunk leaves
        ' every later chunk empty. The counts 34+32+32+25 cover 123 registers, 400 through 522.
        If _useTcp = True Then 'TCP
            g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadWiFi1"
            strAns1 = Modbus03H_TCP(g_iStation, 400, 34, False)
            g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadWiFi2"
            If strAns1 <> "" Then strAns2 = Modbus03H_TCP(g_iStation, 434, 32, False)
            g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadWiFi3"
            If strAns2 <> "" Then strAns3 = Modbus03H_TCP(g_iStation, 466, 32, False)
            g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadWiFi4"
            If strAns3 <> "" Then strAns4 = Modbus03H_TCP(g_iStation, 498, 25, False)

            ' Offsets below assume four hex digits per register, so register 400+n starts at
            ' character 4n+1 of strAns.
            strAns = strAns1 & strAns2 & strAns3 & strAns4
        Else    'Serial port
            If g_sProtocol = "RTU" Then
                g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadWiFi1"
                strAns1 = Modbus03H_RTU(g_iStation, 400, 34, False)
                g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadWiFi2"
                If strAns1 <> "" Then strAns2 = Modbus03H_RTU(g_iStation, 434, 32, False)
                g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadWiFi3"
                If strAns2 <> "" Then strAns3 = Modbus03H_RTU(g_iStation, 466, 32, False)
                g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadWiFi4"
                If strAns3 <> "" Then strAns4 = Modbus03H_RTU(g_iStation, 498, 25, False)

                strAns = strAns1 & strAns2 & strAns3 & strAns4
            ElseIf g_sProtocol = "ASCII" Then
                g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadWiFi1"
                strAns1 = Modbus03H_ASCII(g_iStation, 400, 34, False)
                g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadWiFi2"
                If strAns1 <> "" Then strAns2 = Modbus03H_ASCII(g_iStation, 434, 32, False)
                g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadWiFi3"
                If strAns2 <> "" Then strAns3 = Modbus03H_ASCII(g_iStation, 466, 32, False)
                g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadWiFi4"
                If strAns3 <> "" Then strAns4 = Modbus03H_ASCII(g_iStation, 498, 25, False)

                strAns = strAns1 & strAns2 & strAns3 & strAns4
            End If
        End If

        ' On a disconnect the module's tree node is removed instead of showing the timeout path
        ' below.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Return False
        End If

        ' A failure or an empty reply clears the displayed I/O data; flgAlarm decides whether the
        ' user also gets a message box.
        If g_strErrMessage <> "OK" OrElse strAns = "" Then
            ClearDIDOForTimeout(g_strErrMessage)
            If flgAlarm = True Then MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Return False
        End If

        Dim strPack() As String
        Dim strSeg As String
        Dim strTmp As String
        Dim strPW As String, strSN As String
        ' Only indices 1 to 6 are filled, one per MAC register.
        ReDim strPack(12)
        '0x11+0x07 0x0400 to 0x041D+0x05
        strSeg = Mid(strAns, 1, 4)
        Select Case strSeg
            Case "0000"
                cboMode.Text = "AP"
            Case "0001"
                cboMode.Text = "Remote"
        End Select
        '0x11+0x06
        strSeg = Mid(strAns, 5, 4)
        Select Case strSeg
            Case "0000"
                chkEncryption.Checked = False

                ToolTip1.SetToolTip(chkEncryption, "")
            Case "0001"
                chkEncryption.Checked = True

                ToolTip1.SetToolTip(chkEncryption, "Enter 8 numerics or characters at least")
        End Select
        '0x11+0x00 to 0x07
        strSeg = Mid(strAns, 9, 128)
        strPW = ""
        For I As Integer = 0 To 31 Step 1
            strTmp = Mid(strSeg, (I * 4) + 1, 4)
            If strTmp = "0000" Then Exit For
            strPW = strPW & Chr(Val("&H" + strTmp))
        Next
        txtSSID.Text = strPW

        '0x11+0x08 to 0x0F
        strSeg = Mid(strAns, 137, 256)
        strPW = ""
        For I As Integer = 0 To 63 Step 1
            strTmp = Mid(strSeg, (I * 4) + 1, 4)
            If strTmp = "0000" Then Exit For
            strPW = strPW & Chr(Val("&H" + strTmp))
        Next
        txtPassword.Text = strPW

        '0x11+0x13
        strSeg = Mid(strAns, 393, 4)
        If strSeg = "0000" Then
            cboChannel.Text = "Auto"
        Else
            cboChannel.Text = Val("&H" + strSeg)
        End If
        '0x11+0x14 to 0x17
        strSeg = Mid(strAns, 397, 16)
        strTmp = Mid(strSeg, 1, 4)
        _ipAddress1 = Val("&H" & strTmp)
        strSN = Mid(strSeg, 5, 4)
        _ipAddress2 = Val("&H" & strSN)
        strPW = Mid(strSeg, 9, 4)
        _ipAddress3 = Val("&H" & strPW)
        strSN = Mid(strSeg, 13, 4)
        _ipAddress4 = Val("&H" & strSN)
        txtIP1.Text = CStr(_ipAddress1)
        txtIP2.Text = CStr(_ipAddress2)
        txtIP3.Text = CStr(_ipAddress3)
        txtIP4.Text = CStr(_ipAddress4)

        '0x11+0x18 to 0x1B
        strSeg = Mid(strAns, 413, 16)
        strTmp = Mid(strSeg, 1, 4)
        m_iMask1 = Val("&H" & strTmp)
        strSN = Mid(strSeg, 5, 4)
        m_iMask2 = Val("&H" & strSN)
        strPW = Mid(strSeg, 9, 4)
        m_iMask3 = Val("&H" & strPW)
        strSN = Mid(strSeg, 13, 4)
        m_iMask4 = Val("&H" & strSN)
        txtMask1.Text = CStr(m_iMask1)
        txtMask2.Text = CStr(m_iMask2)
        txtMask3.Text = CStr(m_iMask3)
        txtMask4.Text = CStr(m_iMask4)
        '0x11+0x1C to 0x1F
        strSeg = Mid(strAns, 429, 16)
        strTmp = Mid(strSeg, 1, 4)
        m_iGway1 = Val("&H" & strTmp)
        strSN = Mid(strSeg, 5, 4)
        m_iGway2 = Val("&H" & strSN)
        strPW = Mid(strSeg, 9, 4)
        m_iGway3 = Val("&H" & strPW)
        strSN = Mid(strSeg, 13, 4)
        m_iGway4 = Val("&H" & strSN)
        txtGway1.Text = CStr(m_iGway1)
        txtGway2.Text = CStr(m_iGway2)
        txtGway3.Text = CStr(m_iGway3)
        txtGway4.Text = CStr(m_iGway4)
        '0x11+0x20
        strSeg = Mid(strAns, 445, 4)
        _deviceId = Val("&H" & strSeg)
        txtID.Text = CStr(_deviceId)
        '0x11+0x21
        strSeg = Mid(strAns, 449, 4)
        ' The local and remote ports (registers 512 and 513) are converted with GetHexValue rather
        ' than Val.
        m_iLPort = GetHexValue(strSeg)
        txtLPort.Text = CStr(m_iLPort)
        '0x11+0x22
        strSeg = Mid(strAns, 453, 4)
        m_iRPort = GetHexValue(strSeg)
        txtRPort.Text = CStr(m_iRPort)
        '0x11+0x23
        strSeg = Mid(strAns, 457, 4)
        ' Register 514 selects static IP ("0001") or DHCP ("0000"); any other value leaves both
        ' radio buttons and flags as they were.
        Select Case strSeg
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
        '0x11+0x24 to 0x25
        SetIP()
        strSeg = Mid(strAns, 461, 4)
        ' Register 515 is parsed as decimal, not hex, and used as an item index, so "0001" selects
        ' Items(1).
        cboProtocolWiFi.Text = cboProtocolWiFi.Items(Val(strSeg))

        '0x11+0x26 to 0x2B
        strSeg = Mid(strAns, 465, 4)
        ' Register 516 is the power setting; zero means "Auto".
        If strSeg = "0000" Then
            cboPower.Text = "Auto"
        Else
            cboPower.Text = Val("&H" + strSeg)
        End If
        '0x11+0x2C to 0x2F
        strSeg = Mid(strAns, 469, 24)
        ' Registers 517 to 522 each carry two ASCII characters, second byte first: "3441" gives
        ' Chr(&H41) & Chr(&H34) = "A4", and six such pairs are joined with hyphens.
        strPack(1) = CStr(Chr(Val("&H" + CStr(Mid(strSeg, 3, 2))))) & CStr(Chr(Val("&H" + CStr(Mid(strSeg, 1, 2)))))
        strPack(2) = CStr(Chr(Val("&H" + CStr(Mid(strSeg, 7, 2))))) & CStr(Chr(Val("&H" + CStr(Mid(strSeg, 5, 2)))))
        strPack(3) = CStr(Chr(Val("&H" + CStr(Mid(strSeg, 11, 2))))) & CStr(Chr(Val("&H" + CStr(Mid(strSeg, 9, 2)))))
        strPack(4) = CStr(Chr(Val("&H" + CStr(Mid(strSeg, 15, 2))))) & CStr(Chr(Val("&H" + CStr(Mid(strSeg, 13, 2)))))
        strPack(5) = CStr(Chr(Val("&H" + CStr(Mid(strSeg, 19, 2))))) & CStr(Chr(Val("&H" + CStr(Mid(strSeg, 17, 2)))))
        strPack(6) = CStr(Chr(Val("&H" + CStr(Mid(strSeg, 23, 2))))) & CStr(Chr(Val("&H" + CStr(Mid(strSeg, 21, 2)))))
        txtMAC.Text = strPack(1) & "-" & strPack(2) & "-" & strPack(3) & "-" & strPack(4) & "-" & strPack(5) & "-" & strPack(6)

        ' Reached only after every field has been written to the controls.
        Return True
    End Function
#End Region

End Class
