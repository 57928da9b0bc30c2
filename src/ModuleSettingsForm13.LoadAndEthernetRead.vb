' Loads and shows the settings of the module selected in the tree, reading its serial number,
' communication parameters and Ethernet block through Modbus03H_TCP or Modbus03H_RTU, with _useTcp
' deciding which one at load time. frm1951_Load sets up control arrays and captions once, but
' every load runs the rest, including a reload flagged by g_flgReloadFrom: it parses the selected
' node, does the reads and starts TimerSearch. ReadEthernet decodes one register block into the
' network fields, and the restore button runs it again with message boxes turned on. Results pass
' between calls through shared globals, above all g_strErrMessage, which each step checks to see
' whether the earlier reads succeeded.
Partial Public Class ModuleSettingsForm13
    Inherits Form

#Region "Form Events"


    ''' <summary>
    ''' The one-time setup is skipped on a reload, but the node parsing, status bar, device reads
    ''' and control enabling after SKIP_INIT run on every load.
    ''' </summary>
    Private Sub frm1951_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim idxChar As Integer
        Dim sLocation As String

        Cursor = Cursors.WaitCursor
        frmTree.Cursor = Cursors.WaitCursor

        ' Freezes repainting of the MDI parent while controls are filled; LockWindowUpdate(0) near
        ' the end releases it, so every path must reach that call.
        LockWindowUpdate(CLng(frmMainMDI.Handle))

        ' These original tops are the baseline that VScrollBar1_ValueChanged subtracts the scroll
        ' value from. A reload with the bar moved adds its value back.
        iTop1 = grpARModules.Top + VScrollBar1.Value
        ' The original tops are stored as layout position plus scroll offset. For example, a group
        ' at Top 40 with the bar at 25 is stored as 65, which lets a later ValueChanged put it
        ' back at the right place.
        iTop2 = SSTabModule.Top + VScrollBar1.Value
        iTop3 = grpDI.Top + VScrollBar1.Value

        g_iDisconnectedCount = 0

        ' This is done before the reload skip, so each load picks up the current module's IP and
        ' ports from the module array at g_iModuleIndex and g_iModInfoIndex.
        If g_isEthernetConnected Then
            _useTcp = True
            _ipAddress = g_arrCOMModule(g_iModuleIndex).sIP
            m_sServerIP = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sServerIP
            m_sPortTx = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sPortTx
            m_sPortRx = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sPortRx
        Else
            _useTcp = False
        End If

        If g_flgReloadFrom = True Then
            GoTo SKIP_INIT
        End If

        MdiParent = frmMainMDI
        picModule.Location = New System.Drawing.Point(3, 5)

        ' The channel count is taken from the module entry. DiIndicators and txtDIAlias are still
        ' filled with all sixteen controls whatever that count is.
        _diCount = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iDICh

        DiIndicators(0) = DigitalInputPicture0
        DiIndicators(1) = DigitalInputPicture1
        DiIndicators(2) = DigitalInputPicture2
        DiIndicators(3) = DigitalInputPicture3
        DiIndicators(4) = DigitalInputPicture4
        DiIndicators(5) = DigitalInputPicture5
        DiIndicators(6) = DigitalInputPicture6
        DiIndicators(7) = DigitalInputPicture7
        DiIndicators(8) = DigitalInputPicture8
        DiIndicators(9) = DigitalInputPicture9
        DiIndicators(10) = DigitalInputPicture10
        DiIndicators(11) = DigitalInputPicture11
        DiIndicators(12) = DigitalInputPicture12
        DiIndicators(13) = DigitalInputPicture13
        DiIndicators(14) = DigitalInputPicture14
        DiIndicators(15) = DigitalInputPicture15

        textIP(1) = txtIP1
        textIP(2) = txtIP2
        textIP(3) = txtIP3
        textIP(4) = txtIP4

        textMask(1) = txtMask1
        textMask(2) = txtMask2
        textMask(3) = txtMask3
        textMask(4) = txtMask4

        textGway(1) = txtGway1
        textGway(2) = txtGway2
        textGway(3) = txtGway3
        textGway(4) = txtGway4

        txtDIAlias(0) = txtDI0
        txtDIAlias(1) = txtDI1
        txtDIAlias(2) = txtDI2
        txtDIAlias(3) = txtDI3
        txtDIAlias(4) = txtDI4
        txtDIAlias(5) = txtDI5
        txtDIAlias(6) = txtDI6
        txtDIAlias(7) = txtDI7
        txtDIAlias(8) = txtDI8
        txtDIAlias(9) = txtDI9
        txtDIAlias(10) = txtDI10
        txtDIAlias(11) = txtDI11
        txtDIAlias(12) = txtDI12
        txtDIAlias(13) = txtDI13
        txtDIAlias(14) = txtDI14
        txtDIAlias(15) = txtDI15

        '_____________________________________________________
        Label111.Text = LoadLangString("1000") '"Section"
        Label110.Text = LoadLangString("1003") 'Title
        Label107.Text = LoadLangString("1004") 'Ethernet
        Label106.Text = LoadLangString("1005") 'WiFi
        Label103.Text = LoadLangString("1006") 'Power On
        Label105.Text = LoadLangString("1007") 'Power Off

        Label25.Text = LoadLangString("1008") 'Alias
        grpDI.Text = " " & LoadLangString("1021") & " " 'DI
        Label27.Text = LoadLangString("1031") 'DO

        TabEthernet.Text = " " & Replace(LoadLangString("0511"), "WiFi", "Ethernet")
        cmdRestoreEthernet.Text = g_strCmdRestore
        cmdUpdateEthernet.Text = g_strCmdUpdate

        TabAlias.Text = LoadLangString("0221") 'Alias
        grpDIAlias.Text = " " & LoadLangString("1021") & " " 'DI
        cmdRestoreAlias.Text = g_strCmdRestore
        cmdUpdateAlias.Text = g_strCmdUpdate
        cmdClearAlias.Text = LoadLangString("0077") 'Clear
        cmdDefaultAlias.Text = LoadLangString("0078") 'Default

        '_____________________________________________________

SKIP_INIT:

        ' Node text with "*" as its second character gives the location from the fourth character
        ' on and allows editing; "(*)Hall" gives "Hall". Any other text gives what follows the
        ' first ")"; "(3)Hall" finds ")" at 3 and also gives "Hall", with editing turned off.
        If Mid(g_SelectedNode.Text, 2, 1) = "*" Then
            sLocation = Mid(g_SelectedNode.Text, 4, Len(g_SelectedNode.Text) - 3)
            g_flgUpdate = True
        Else
            idxChar = InStr(g_SelectedNode.Text, ")")
            sLocation = Mid(g_SelectedNode.Text, idxChar + 1, Len(g_SelectedNode.Text) - idxChar)
            g_flgUpdate = False
        End If

        g_flgQueryDIDO = True

        ' g_flgUpdate, set from the node text above, decides whether every alias box and alias
        ' command button can be edited.
        For i As Integer = 0 To UBound(txtDIAlias)
            txtDIAlias(i).Enabled = g_flgUpdate
        Next

        cmdClearAlias.Enabled = g_flgUpdate
        cmdDefaultAlias.Enabled = g_flgUpdate

        cmdRestoreAlias.Enabled = g_flgUpdate
        cmdUpdateAlias.Enabled = g_flgUpdate

        ' Over Ethernet the status bar shows the server IP and a clickable link to it; over serial
        ' it shows the baud rate and port settings instead.
        If g_isEthernetConnected Then
            frmMainMDI.Status1.Text = g_strConnectType
            frmMainMDI.Status3.Text = "IP : " & m_sServerIP
            lnkToIP.Visible = True
            lnkToIP.Text = "http://" & m_sServerIP
        Else
            frmMainMDI.Status1.Text = g_sProtocol
            frmMainMDI.Status3.Text = g_strSettings & " " & g_iBaudRate & "," & g_sSettings
            lnkToIP.Visible = False
        End If

        frmMainMDI.Status2.Text = g_strStation & " " & g_iStation

        g_flgStopQuerying = False

        Dim sLast6HexOfMAC As String = ""

        ' When the key matches, a fixed reply is used and no request goes to the device. This same
        ' check makes ReadEthernet return at once.
        If g_sGartatiaKey = "GartatiaKey" Then
            sLast6HexOfMAC = "000100020003000400050006"
        Else
            If _useTcp Then
                ' Reads six registers from &HD6. Here and in ReadEthernet the reply is split as
                ' four hex characters per register.
                sLast6HexOfMAC = Modbus03H_TCP(g_iStation, &HD6, 6, False)
            Else
                sLast6HexOfMAC = Modbus03H_RTU(g_iStation, &HD6, 6, False)
            End If
        End If

        ' An empty reply leaves the serial label blank. Over TCP it also sets g_iDisconnectedCount
        ' to 10.
        If sLast6HexOfMAC = "" Then
            lblSerialNumber.Text = sLast6HexOfMAC
            If _useTcp Then
                g_iDisconnectedCount = 10
            End If
        Else
            ' The 24-character reply is cut into six 4-character groups joined by dashes, so
            ' "0A0B0C0D0E0F101112131415" would show as "0A0B-0C0D-0E0F-1011-1213-1415".
            Dim s1 As String = Mid(sLast6HexOfMAC, 1, 4)
            Dim s2 As String = Mid(sLast6HexOfMAC, 5, 4)
            Dim s3 As String = Mid(sLast6HexOfMAC, 9, 4)
            Dim s4 As String = Mid(sLast6HexOfMAC, 13, 4)
            Dim s5 As String = Mid(sLast6HexOfMAC, 17, 4)
            Dim s6 As String = Mid(sLast6HexOfMAC, 21, 4)
            lblSerialNumber.Text = s1 & "-" & s2 & "-" & s3 & "-" & s4 & "-" & s5 & "-" & s6
        End If

        ReadModuleCommParameters(g_SelectedNode.Text)
        g_iPreBaudRate = g_iBaudRate

        ' g_strErrMessage holds whatever the reads above left in it. Only "OK" puts the status
        ' into Polling; any other value blanks the DI/DO display as disconnected.
        If g_strErrMessage = "OK" Then
            frmMainMDI.Status4.Text = "Polling"
            frmMainMDI.Status4.Image = frmMainMDI.Image16.Images(0)
        ElseIf g_strErrMessage = "OK" AndAlso g_strErrMessage <> "COM" & CStr(g_iCOMPort) & " " & g_strIsDisconnected Then
        Else
            ClearDIDOForTimeout("Disconnected")
        End If

        ' flgAlarm is False here, so a failed Ethernet read during loading only clears the display
        ' and shows no message box.
        ReadEthernet(False)
        SetIP()

        ReadData(&H447, 16)

        ' Resets the bypass flag that cmdRestoreEthernet_Click sets before its own ReadEthernet
        ' call.
        m_flgBypassScanIP = False

        txtSSID.Enabled = g_flgUpdate
        txtPassword.Enabled = g_flgUpdate
        txtID.Enabled = g_flgUpdate

        cboProtocolEthernet.Enabled = g_flgUpdate
        optDHCP.Enabled = g_flgUpdate
        optUseIP.Enabled = g_flgUpdate

        txtLPort.Enabled = g_flgUpdate
        txtRPort.Enabled = g_flgUpdate

        chkAuto.Enabled = g_flgUpdate
        txtAuto.Enabled = g_flgUpdate

        cmdRestoreEthernet.Enabled = g_flgUpdate
        cmdUpdateEthernet.Enabled = g_flgUpdate

        ' The search timer starts only after every read above has finished.
        TimerSearch.Enabled = True

        grpARModules.Text = " " & g_sCaption & " Modbus "

        LockWindowUpdate(0)

        Cursor = Cursors.Default
        frmTree.Cursor = Cursors.Default

        g_isTreeProcessing = False

        ' Resize does nothing until this flag is set, because it depends on controls that are only
        ' placed during loading.
        m_flgLoaded = True

    End Sub


    Private Sub frm1951_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        If m_flgLoaded = False Then Exit Sub
        picModule.Height = Me.Height - 8
        picModule.Width = Me.Width - 8
        ' Keeps the scroll bar 3 pixels in from the right edge of picModule and as tall as the
        ' picture box.
        VScrollBar1.Left = picModule.Width - VScrollBar1.Width - 3
        VScrollBar1.Top = 0
        VScrollBar1.Height = picModule.Height - 3
    End Sub

    'ValueChanged event must be located inside Partial Public Class ModuleSettingsForm13
    Private Sub VScrollBar1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles VScrollBar1.ValueChanged
        ' Each group moves up by the scroll value from its stored top. With iTop1 = 65 and Value =
        ' 25, grpARModules sits at 40.
        grpARModules.Top = iTop1 - VScrollBar1.Value
        SSTabModule.Top = iTop2 - VScrollBar1.Value
        grpDI.Top = iTop3 - VScrollBar1.Value
    End Sub

#End Region

#Region "ErrHandle, Disconnected"

    Private Sub ErrHandle()

        ' The message is forced to the timeout text before SettingForTimeout, which gets it
        ' together with TimerSearch.
        g_strErrMessage = g_strTimeout

        ClearDIDOForTimeout("Disconnected")

        SettingForTimeout(g_strErrMessage, MsgBoxStyle.Exclamation, TimerSearch, True)
        Me.Cursor = Cursors.Default
        m_flgExitUpdate = False

    End Sub

    Private Sub DisconnectedHandle()

        ' Removes the selected module's nodes from the tree first, then shows the error left in
        ' g_strErrMessage.
        RemoveModuleNodes(g_SelectedNode)

        Cursor = Cursors.Default
        MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "Contoso")
        Me.Cursor = Cursors.Default
        m_flgExitUpdate = False

    End Sub

#End Region

#Region "ReadVersion"


    ''' <summary>
    ''' Reads one register at &amp;HD4. Its first two characters become the version and the next two
    ''' the revision, so "0102" is stored as "01.02" in the module entry's sVer.
    ''' </summary>
    Private Sub ReadVersion(ByRef txtPass As TextBox)

        Dim sTemp As String

        Dim s1 As String = ""
        Dim s2 As String = ""

        ' g_sLog gets the four characters after the leading space of the group caption plus the
        ' step name, which records which read was in progress.
        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadVersion"
        If _useTcp Then
            sTemp = Modbus03H_TCP(g_iStation, &HD4, 1, False)
        Else
            sTemp = Modbus03H_RTU(g_iStation, &HD4, 1, False)
        End If
        If g_strErrMessage = "OK" AndAlso sTemp <> "" Then
            s1 = Mid(sTemp, 1, 2) 'Ver:0~99
            s2 = Mid(sTemp, 3, 2) 'Revision:0~99
            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer = s1 & "." & s2
        Else
            ' A serial disconnect message calls ComIsDisconnected, but only when the Ethernet
            ' connection flag is off.
            If g_strErrMessage = "COM" & CStr(g_iCOMPort) & " " & g_strIsDisconnected Then
                If g_isEthernetConnected = False Then ComIsDisconnected()
            End If
        End If

        'Code above will copy version to module array. BELOW: Read out from module array for display.
        txtPass.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer

    End Sub


#End Region

#Region "Command Buttons of Update, Restore, CLear, Default"


    Private Sub cmdRestoreEthernet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestoreEthernet.Click
        ' When CommandButtonPreHandle returns False the click does nothing.
        ' SettingParams(TimerSearch) runs on both exit paths once the read has been tried.
        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub
        ' On Error Resume Next lets a failure in discarding the serial buffers be caught by the
        ' Err.Number check that follows, instead of raising an exception.
        On Error Resume Next
        If g_isEthernetConnected = False Then
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()
            If Err.Number > 0 Then
                g_strErrMessage = "COM" & CStr(g_iCOMPort) & " " & g_strIsDisconnected
                ComIsDisconnected()
                Exit Sub
            End If
        End If
        m_flgBypassScanIP = True
        If ReadEthernet(True) = False Then
            SettingParams(TimerSearch)
            Exit Sub
        End If
        SettingParams(TimerSearch)
        MsgBox(LoadLangString("0512") & Space(10), MsgBoxStyle.Information, "Contoso")

    End Sub

    ''' <summary>
    ''' Returns True only when all reads succeed and every field is filled. An early exit through
    ''' EXIT_READ_ETHERNET returns False and leaves the fields that were not yet reached unchanged.
    ''' flgAlarm decides whether a failed read also shows a message box.
    ''' </summary>
    Private Function ReadEthernet(ByVal flgAlarm As Boolean) As Boolean

        Dim i As Integer
        Dim bTemp As Boolean

        Dim sTemp As String
        Dim sTemp1 As String
        Dim sTemp2 As String
        Dim sTemp3 As String
        Dim sTemp4 As String
        Dim sString As String
        Dim sMAC5 As String
        Dim sMAC6 As String
        Dim sTempMask As String
        Dim sIPMaskGway As String

        ' With the key match no register is read, and bTemp keeps its default of False.
        If g_sGartatiaKey = "GartatiaKey" Then
            GoTo EXIT_READ_ETHERNET
        End If

        ' Gives up at once if an earlier call already left an error in g_strErrMessage.
        If g_strErrMessage <> "OK" Then
            bTemp = False
            GoTo EXIT_READ_ETHERNET
        End If

        sIPMaskGway = ""
        sTemp = ""
        sTemp1 = ""
        sTemp2 = ""
        sTemp3 = ""

        'SSID  
        If _useTcp Then
            g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadEthernet1"
            sTemp = Modbus03H_TCP(g_iStation, &H192, 32, False)
            g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadEthernet2"
            ' The three 32-register reads form a chain: each runs only if the one before returned
            ' something. Only the first reply, sTemp, is decoded into the SSID below.
            If sTemp <> "" Then sTemp1 = Modbus03H_TCP(g_iStation, &H1B2, 32, False)
            g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadEthernet3"
            If sTemp1 <> "" Then sTemp2 = Modbus03H_TCP(g_iStation, &H1D2, 32, False)
            sTemp3 = sTemp1 & sTemp2
            g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadEthernet4"
            ' Reads 24 registers at &H1F3, giving 96 hex characters. IP is at 1-16, mask at 17-32,
            ' gateway at 33-48, ID at 49-52 and local port at 53-56. DHCP is at 61-64, protocol at
            ' 65-68 and MAC at 73-96.
            sIPMaskGway = Modbus03H_TCP(g_iStation, &H1F3, 24, False)
        Else
            g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadEthernet1"
            sTemp = Modbus03H_RTU(g_iStation, &H192, 32, False)
            g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadEthernet2"
            If sTemp <> "" Then sTemp1 = Modbus03H_RTU(g_iStation, &H1B2, 32, False)
            g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadEthernet3"
            If sTemp1 <> "" Then sTemp2 = Modbus03H_RTU(g_iStation, &H1D2, 32, False)
            sTemp3 = sTemp1 & sTemp2
            g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadEthernet4"
            sIPMaskGway = Modbus03H_RTU(g_iStation, &H1F3, 24, False)
        End If

        ' A serial disconnect removes the module's nodes. Any other error, or an empty block,
        ' clears the DI/DO display instead.
        If g_strErrMessage = "COM" & CStr(g_iCOMPort) & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            bTemp = False
            GoTo EXIT_READ_ETHERNET
        ElseIf g_strErrMessage <> "OK" OrElse sIPMaskGway = "" Then
            ClearDIDOForTimeout(g_strErrMessage)
            If flgAlarm = True Then
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "Contoso")
            End If
            bTemp = False
            GoTo EXIT_READ_ETHERNET
        Else
            'good reading continue...
        End If

        '-- SSID ------------------------------------------------------------------------------------------

        sTemp3 = ""

        ' Each 4-hex-character group is one character code, and a "0000" group ends the name.
        ' "00410042" followed by "0000" gives "AB".
        For i = 0 To 31
            sTemp4 = Mid(sTemp, i * 4 + 1, 4)
            If sTemp4 = "0000" Then Exit For
            sTemp3 = sTemp3 + Chr(CInt(Val("&H" & sTemp4)))
        Next i

        txtSSID.Text = sTemp3
        '-- IP ------------------------------------------------------------------------------------------
        sTemp = Mid(sIPMaskGway, 1, 16)
        sTemp1 = Mid(sTemp, 1, 4)
        sTemp2 = Mid(sTemp, 5, 4)
        sTemp3 = Mid(sTemp, 9, 4)
        sTemp4 = Mid(sTemp, 13, 4)

        ' Each octet register is turned from hex to a number, so "00C0" shows as 192.
        txtIP1.Text = Val("&H" & sTemp1)
        txtIP2.Text = Val("&H" & sTemp2)
        txtIP3.Text = Val("&H" & sTemp3)
        txtIP4.Text = Val("&H" & sTemp4)

        '-- Mask  ----------------------------------------------------------------------------------------
        sTemp = Mid(sIPMaskGway, 17, 16)
        sTemp1 = Mid(sTemp, 1, 4)
        sTemp2 = Mid(sTemp, 5, 4)
        sTemp3 = Mid(sTemp, 9, 4)
        sTemp4 = Mid(sTemp, 13, 4)

        txtMask1.Text = Val("&H" & sTemp1)
        txtMask2.Text = Val("&H" & sTemp2)
        txtMask3.Text = Val("&H" & sTemp3)
        txtMask4.Text = Val("&H" & sTemp4)

        '-- Gateway  ------------------------------------------------------------------------------------------
        sTemp = Mid(sIPMaskGway, 33, 16)
        sTemp1 = Mid(sTemp, 1, 4)
        sTemp2 = Mid(sTemp, 5, 4)
        sTemp3 = Mid(sTemp, 9, 4)
        sTemp4 = Mid(sTemp, 13, 4)

        txtGway1.Text = Val("&H" & sTemp1)
        txtGway2.Text = Val("&H" & sTemp2)
        txtGway3.Text = Val("&H" & sTemp3)
        txtGway4.Text = Val("&H" & sTemp4)

        '-- ID  ----------------------------------------------------------------------------------------

        sTemp = Mid(sIPMaskGway, 49, 4)
        txtID.Text = Val("&H" & sTemp)

        '-- Local Port  ---------------------------------------------------------------------------------

        sTemp = Mid(sIPMaskGway, 53, 4)
        txtLPort.Text = CStr(CInt(GetHexValue(sTemp)))

        '-- Use DHCP ------------------------------------------------------------------------------------
        sTemp = Mid(sIPMaskGway, 61, 4)
        sString = sTemp

        ' "0001" selects a fixed IP and "0000" selects DHCP. Any other value leaves both options
        ' as they were before SetIP runs.
        Select Case sString
            Case "0001"
                optDHCP.Checked = False
                optUseIP.Checked = True
            Case "0000"
                optDHCP.Checked = True
                optUseIP.Checked = False
        End Select

        SetIP()

        optDHCP.Enabled = g_flgUpdate
        optUseIP.Enabled = g_flgUpdate

        '-- Protocol  ---------------------------------------------------------------------------------
        sTemp = Mid(sIPMaskGway, 65, 4)
        ' Val reads the four characters as decimal, so "0001" selects combo item 1. The value must
        ' be a valid item index, or the lookup throws.
        cboProtocolEthernet.Text = cboProtocolEthernet.Items(CInt(Val(sTemp)))

        '-- MAC  ---------------------------------------------------------------------------------------
        sTemp = Mid(sIPMaskGway, 69, 4)
        sTemp = Mid(sIPMaskGway, 73, 24)
        ' Only the low two hex characters of each MAC register are kept, so "00AB" becomes "AB"
        ' and six registers make a dash-separated MAC.
        sTemp1 = Mid(sTemp, 1, 4)
        sTemp1 = Mid(sTemp1, 3, 2)
        sTemp2 = Mid(sTemp, 5, 4)
        sTemp2 = Mid(sTemp2, 3, 2)
        sTemp3 = Mid(sTemp, 9, 4)
        sTemp3 = Mid(sTemp3, 3, 2)
        sTemp4 = Mid(sTemp, 13, 4)
        sTemp4 = Mid(sTemp4, 3, 2)
        sMAC5 = Mid(sTemp, 17, 4)
        sMAC5 = Mid(sMAC5, 3, 2)
        sMAC6 = Mid(sTemp, 21, 4)
        sMAC6 = Mid(sMAC6, 3, 2)

        txtMAC.Text = sTemp1 & "-" & sTemp2 & "-" & sTemp3 & "-" & sTemp4 & "-" & sMAC5 & "-" & sMAC6

        If _useTcp Then
            ' Reads the one register at &H20B for the auto value. A failure here returns False
            ' even though the network fields above are already filled.
            sTempMask = Modbus03H_TCP(g_iStation, &H20B, 1, False)
        Else
            sTempMask = Modbus03H_RTU(g_iStation, &H20B, 1, False)
        End If

        If g_strErrMessage <> "OK" OrElse sTempMask = "" Then
            ClearDIDOForTimeout(g_strErrMessage)
            If flgAlarm = True Then
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "Contoso")
            End If
            bTemp = False
            GoTo EXIT_READ_ETHERNET
        End If

        ' The register is divided by 100, and the result is rounded when stored back into the
        ' Integer. "0BB8" is 3000, which gives 30 and turns auto on; "0064" is 100, which gives 1,
        ' which is outside 30 to 600, so auto is turned off.
        i = CInt("&H" & sTempMask)
        i = i / 100
        If (i < 30) OrElse (i > 600) Then
            chkAuto.Checked = False
            txtAuto.Text = "- - - -"
            txtAuto.Enabled = False
        Else
            chkAuto.Checked = True
            txtAuto.Text = i
            txtAuto.Enabled = True
        End If
        ' Stores the auto text exactly as shown, including the "- - - -" placeholder, as
        ' m_sPreAuto.
        m_sPreAuto = txtAuto.Text

        bTemp = True

EXIT_READ_ETHERNET:

        ReadEthernet = bTemp

    End Function

#End Region

End Class
