' Writes a module's network settings over Modbus, shows its communication parameters, blanks the
' display when the link is lost, and drives the periodic polling timer. The update button checks
' the form fields and then writes one register block after another, in a fixed order. The global
' g_strErrMessage is the shared status: every write and every tick reads it, and the first value
' other than OKText stops further writes. TimerSearch_Tick uses the same status to choose between
' a one-time parameter read, blanking the fields through ClearDIDOForTimeout, or stopping. It then
' retunes its own interval from how long the tick took.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class ModuleSettingsForm12
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Each setting goes out as a separate request, and _useTcp chooses the TCP or RTU variant for
    ''' each one. After every write g_strErrMessage is checked, and on the first failure control
    ''' jumps to UpdateEthernet, so no later register is written.
    ''' </summary>
    Private Sub cmdUpdateEthernet_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUpdateEthernet.Click
        Dim ascValue As Integer
        Dim nIP1, nIP2, nIP3, nIP4 As Integer
        Dim sChar, sIP1, sIP2, sIP3, sIP4 As String
        Dim nData As Integer
        Dim sResult, sDataString As String
        Dim i, sLen As Integer
        Dim nRet As Short
        m_flgBypassScanIP = False

        ' Continue only when CommandButtonPreHandle, given the search timer, returns a non-zero
        ' value.
        nRet = CommandButtonPreHandle(TimerSearch)
        If (nRet = False) Then Exit Sub

        If IsInitMode() = False Then Exit Sub

        ' From here on, runtime errors do not stop the method. Err is inspected only once, after
        ' the serial buffers are discarded.
        On Error Resume Next

        ' On the serial path, an error while discarding buffers counts as a lost port. The message
        ' is built from the COM port number, and the method returns before any write.
        If g_isEthernetConnected = False Then
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()
            If Err.Number > 0 Then
                g_strErrMessage = COMText & CStr(g_iCOMPort) & " " & g_strIsDisconnected
                ComIsDisconnected()
                Me.Cursor = System.Windows.Forms.Cursors.Default
                Exit Sub
            End If
        End If

        sResult = ""
        sDataString = ""

        ' Any textIP, textMask or textGway box holding more than 255 is set to 255. Values below
        ' zero are left unchanged.
        For i = 1 To 4
            If Val(textIP(i).Text) > 255 Then textIP(i).Text = 255
            If Val(textMask(i).Text) > 255 Then textMask(i).Text = 255
            If Val(textGway(i).Text) > 255 Then textGway(i).Text = 255
        Next i
        '----------------------------------------------------------------
        If Val(txtLPort.Text) < 1 Or Val(txtLPort.Text) > 65535 Then ' Check the local port range
            txtLPort.Focus()
            Me.Cursor = System.Windows.Forms.Cursors.Default
            MsgBox(LoadLangString("9034") & " 1 ~ 65535" & VB.Space(6), MsgBoxStyle.Exclamation, ATCText)
            Exit Sub
        End If
        If Not IsNumeric(txtID.Text) Then ' The ID must be a number before anything is written
            txtID.Focus()
            Me.Cursor = System.Windows.Forms.Cursors.Default
            TimerSearch.Enabled = True
            MsgBox(LoadLangString("9034") & VB.Space(6), MsgBoxStyle.Exclamation, ATCText)
            Exit Sub
        End If
        ' Only these four protocol names pass. Empty or other text stops the method, and the same
        ' four names map to 0 to 3 at the protocol write.
        Select Case cboProtocolEthernet.Text
            Case "Modbus TCP/IP", "Modbus UDP/IP", "Modbus RTU Over TCP/IP", "Modbus RTU Over UDP/IP"
            Case Else
                cboProtocolEthernet.Focus()
                Me.Cursor = System.Windows.Forms.Cursors.Default
                TimerSearch.Enabled = True
                MsgBox(LoadLangString("9034") & VB.Space(6), MsgBoxStyle.Exclamation, ATCText)
                Exit Sub
        End Select
        '----------------------------------------------------------------
        If m_flgAuto = True Then
            If chkAuto.Checked = True Then
                If Val(txtAuto.Text) < 30 Or Val(txtAuto.Text) > 600 Then
                    txtAuto.Focus()
                    Me.Cursor = System.Windows.Forms.Cursors.Default
                    TimerSearch.Enabled = True
                    MsgBox(LoadLangString("9034") & " 30 ~ 600" & VB.Space(6), MsgBoxStyle.Exclamation, ATCText)
                    Exit Sub
                End If
            End If

            If chkAuto.Checked = False Then
                nData = 3
                nData = nData * 100
                m_sPreAuto = "- - - -"
            Else
                nData = txtAuto.Text
                nData = nData * 100
                m_sPreAuto = txtAuto.Text
            End If

            If _useTcp = True Then
                sResult = Modbus06H_TCP(g_iStation, 523, CStr(nData), False)
            Else
                sResult = Modbus06H_RTU(g_iStation, 523, CStr(nData), False)
            End If
            If g_strErrMessage <> OKText Then GoTo UpdateEthernet
        End If

        '----------------------------------------------  write SSID
        sLen = Len(txtSSID.Text)
        ' Each of the first 32 characters becomes four hex digits of its Asc code, and the
        ' remaining places are padded with "0000". This gives 32 registers starting at 402, so
        ' "AB" becomes "00410042" followed by 30 "0000" words. Characters past the 32nd are
        ' dropped.
        sDataString = ""
        For i = 1 To 32
            If i <= sLen Then
                sChar = Mid(txtSSID.Text, i, 1)
                ascValue = Asc(sChar)
                sChar = VB.Right("000" & Hex(ascValue), 4)
                sDataString = sDataString & sChar
            Else
                sDataString = sDataString & "0000"
            End If
        Next i
        If _useTcp = True Then
            sResult = Modbus10H_TCP(g_iStation, 402, 32, sDataString)
        Else
            sResult = Modbus10H_RTU(g_iStation, 402, 32, sDataString)
        End If

        If g_strErrMessage <> OKText Then
            GoTo UpdateEthernet
        End If

        '------------------------------------------ IP Config
        nIP1 = Val(txtIP1.Text)
        sIP1 = VB.Right("000" & Hex(nIP1), 4)
        nIP2 = Val(txtIP2.Text)
        sIP2 = VB.Right("000" & Hex(nIP2), 4)
        nIP3 = Val(txtIP3.Text)
        sIP3 = VB.Right("000" & Hex(nIP3), 4)
        nIP4 = Val(txtIP4.Text)
        sIP4 = VB.Right("000" & Hex(nIP4), 4)

        sDataString = sIP1 & sIP2 & sIP3 & sIP4

        If _useTcp = True Then
            sResult = Modbus10H_TCP(g_iStation, 499, 4, sDataString)
        Else
            sResult = Modbus10H_RTU(g_iStation, 499, 4, sDataString)
        End If

        If g_strErrMessage <> OKText Then
            GoTo UpdateEthernet
        End If
        '------------------------------------------ Subnet Mask
        nIP1 = Val(txtMask1.Text)
        sIP1 = VB.Right("000" & Hex(nIP1), 4)
        nIP2 = Val(txtMask2.Text)
        sIP2 = VB.Right("000" & Hex(nIP2), 4)
        nIP3 = Val(txtMask3.Text)
        sIP3 = VB.Right("000" & Hex(nIP3), 4)
        nIP4 = Val(txtMask4.Text)
        sIP4 = VB.Right("000" & Hex(nIP4), 4)

        sDataString = sIP1 & sIP2 & sIP3 & sIP4

        If _useTcp = True Then
            sResult = Modbus10H_TCP(g_iStation, 503, 4, sDataString)
        Else
            sResult = Modbus10H_RTU(g_iStation, 503, 4, sDataString)
        End If

        If g_strErrMessage <> OKText Then
            GoTo UpdateEthernet
        End If

        '------------------------------------------ Gateway
        nIP1 = Val(txtGway1.Text)
        sIP1 = VB.Right("000" & Hex(nIP1), 4)
        nIP2 = Val(txtGway2.Text)
        sIP2 = VB.Right("000" & Hex(nIP2), 4)
        nIP3 = Val(txtGway3.Text)
        sIP3 = VB.Right("000" & Hex(nIP3), 4)
        nIP4 = Val(txtGway4.Text)
        sIP4 = VB.Right("000" & Hex(nIP4), 4)

        sDataString = sIP1 & sIP2 & sIP3 & sIP4

        If _useTcp = True Then
            sResult = Modbus10H_TCP(g_iStation, 507, 4, sDataString)
        Else
            sResult = Modbus10H_RTU(g_iStation, 507, 4, sDataString)
        End If

        If g_strErrMessage <> OKText Then
            GoTo UpdateEthernet
        End If
        '------------------------------------------ ID
        nData = CInt(txtID.Text)
        If _useTcp = True Then
            sResult = Modbus06H_TCP(g_iStation, 511, CStr(nData), False)
        Else
            sResult = Modbus06H_RTU(g_iStation, 511, CStr(nData), False)
        End If
        If g_strErrMessage <> OKText Then
            GoTo UpdateEthernet
        End If
        '------------------------------------------ Local Port
        nData = Val(txtLPort.Text)
        If _useTcp = True Then
            sResult = Modbus06H_TCP(g_iStation, 512, CStr(nData), False)
        Else
            sResult = Modbus06H_RTU(g_iStation, 512, CStr(nData), False)
        End If
        If g_strErrMessage <> OKText Then
            GoTo UpdateEthernet
        End If
        '------------------------------------------ DHCP
        If DhcpOption.Checked = True Then
            nData = 0
        Else
            nData = 1
        End If

        If _useTcp = True Then
            sResult = Modbus06H_TCP(g_iStation, 514, CStr(nData), False)
        Else
            sResult = Modbus06H_RTU(g_iStation, 514, CStr(nData), False)
        End If
        If g_strErrMessage <> OKText Then
            GoTo UpdateEthernet
        End If
        '------------------------------------------ Protocol
        If cboProtocolEthernet.Text = "Modbus TCP/IP" Then
            nData = 0
        ElseIf cboProtocolEthernet.Text = "Modbus UDP/IP" Then
            nData = 1
        ElseIf cboProtocolEthernet.Text = "Modbus RTU Over TCP/IP" Then
            nData = 2
        ElseIf cboProtocolEthernet.Text = "Modbus RTU Over UDP/IP" Then
            nData = 3
        End If
        If _useTcp = True Then
            sResult = Modbus06H_TCP(g_iStation, 515, CStr(nData), False)
        Else
            sResult = Modbus06H_RTU(g_iStation, 515, CStr(nData), False)
        End If
        If g_strErrMessage <> OKText Then
            GoTo UpdateEthernet
        End If
' This label is reached both after the last successful write and through any GoTo. The message box
' or the success handler is chosen only by the final g_strErrMessage.
UpdateEthernet:
        '------------------------------------------------------------------------------- UpdateEthernet
        If g_strErrMessage <> OKText Then
            SettingParams(TimerSearch)
            MsgBox(g_strErrMessage & VB.Space(10), MsgBoxStyle.Information, ATCText)
        Else
            SettingForUpdateOK(g_strUpdateSuccess & VB.Space(6), MsgBoxStyle.Information, TimerSearch, True)
        End If

    End Sub
    ''' <summary>
    ''' Sets the station number and caption from the tree node text, then fills the parameter boxes.
    ''' Outside update mode the text is read as "(station)caption", so "(12)ABC" gives pos 4,
    ''' station 12 and caption "ABC". In update mode the first three characters are dropped, and the
    ''' station becomes 0 on serial.
    ''' </summary>
    Private Sub ReadModuleCommParameters(ByVal sWholeModuleType As String)
        Dim iDec As Integer
        Dim pos As Integer
        Dim sHex As String

        If g_flgUpdate = True Then
            g_sCaption = VB.Right(sWholeModuleType, Len(sWholeModuleType) - 3)
            If g_isEthernetConnected = False Then g_iStation = 0
        Else
            pos = InStr(sWholeModuleType, ")")
            g_sCaption = VB.Right(sWholeModuleType, Len(sWholeModuleType) - pos)
            g_iStation = Val(Mid(sWholeModuleType, 2, pos - 2))
        End If
        g_iModInfoIndex = g_SelectedNode.Index

        ' With this key value, only the decimal station is shown, and the version is not read.
        If g_sGartatiaKey = "GartatiaKey" Then
            txtDec1188.Text = CStr(g_iStation)
        Else
            iDec = g_iStation
            sHex = Hex(iDec)
            ' The hex station is padded to two digits, so 10 shows as "0A". A leading "*" marks
            ' update mode.
            txtHex1188.Text = IIf(Len(sHex) = 1, "0" & sHex, sHex)
            If g_flgUpdate = True Then txtHex1188.Text = "*" & txtHex1188.Text
            txtDec1188.Text = CStr(iDec)

            If _useTcp = True Then
                txtProtocol1188.Text = g_strConnectType
            Else
                txtProtocol1188.Text = "Modbus-" & g_sProtocol
            End If
            If g_isEthernetConnected = True Then
                txtBaudRate1188.Text = "--"
                txtParity1188.Text = "--"
                txtData1188.Text = "--"
                txtStop1188.Text = "--"
            ElseIf g_isEthernetConnected = False Then
                txtBaudRate1188.Text = g_iBaudRate
                ' g_sSettings is read by position: character 1 is the parity letter, 3 the data
                ' bits and 5 the stop bits, so "n,8,1" shows None, 8 and 1. Any other parity
                ' letter leaves the parity box as it was.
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
    ''' Resets every DI picture to image 1, blanks the address, port, ID, SSID and alias fields, and
    ''' shows sPassMsg with image 3 in the main status bar. Because the status text is no longer
    ''' "Polling", the next successful tick reads the parameters again.
    ''' </summary>
    Private Sub ClearDIDOForTimeout(ByVal sPassMsg As String)
        Dim k As Integer
        Dim i As Integer
        For i = 0 To _diChannelCount - 1
            _diPictures(i).Image = ImageBulb.Images(1)
        Next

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

        For k = 0 To UBound(txtDIAlias)
            txtDIAlias(k).Text = ""
        Next
        frmMainMDI.Status4.Text = sPassMsg ' "Disconnected"
        frmMainMDI.Status4.Image = frmMainMDI.Image16.Images(3)

    End Sub
    Private Sub TimerSearch_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TimerSearch.Tick

        Dim dt As DateTime

        Dim lOnTheMoment As Long
        Dim lPrevious As Long
        Dim lSystemTick As Long
        Dim lTimePassed As Long
        Dim lNewInterval As Long


        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub

        ' A pending reload runs the form load first, and the flag is cleared even when the load
        ' fails. A failure blanks the display and ends the tick.
        If g_flgReloadFrom = True Then
            frm1851_Load(eventSender, eventArgs)
            g_flgReloadFrom = False
            If g_strErrMessage <> OKText Then
                ClearDIDOForTimeout("Disconnected")
                Exit Sub
            End If
        End If

        ' A lost serial port turns the timer off, so polling stops until something enables it
        ' again.
        If g_strErrMessage = COMText & CStr(g_iCOMPort) & " " & g_strIsDisconnected Then
            TimerSearch.Enabled = False
            Exit Sub
        End If

        dt = Now
        ' Ticks divided by 10000 gives milliseconds. The start is taken after any reload, so
        ' reload time is not counted in the tick's duration.
        lPrevious = dt.Ticks / 10000

        If g_flgQueryDIDO = True Then
            DisplayDIDO()
        End If

        ' Stop if the timer was turned off during the DI/DO display.
        If TimerSearch.Enabled = False Then Exit Sub

        ' The g_str0921 status is used up once: it is reset to OKText and this tick ends.
        If g_strErrMessage = g_str0921 Then
            g_strErrMessage = OKText
            Exit Sub
        ElseIf g_strErrMessage = COMText & CStr(g_iCOMPort) & " " & g_strIsDisconnected Then
            Exit Sub
        End If

        If g_strErrMessage = OKText Then

            ' Parameters, version and Ethernet settings are read only when the status is not yet
            ' "Polling". Setting it afterwards prevents a repeat read on every tick. In update
            ' mode the method exits before that, so the read is tried on every tick.
            If frmMainMDI.Status4.Text <> "Polling" Then
                ReadModuleCommParameters(g_SelectedNode.Text)
                If g_flgUpdate = True Then Exit Sub
                ReadVersion(txtVer)
                ReadEthernet(False)
            End If
            frmMainMDI.Status4.Text = "Polling"

        ElseIf g_strErrMessage = "Mismatched module" Then
            ClearDIDOForTimeout(g_strErrMessage)
        Else
            ClearDIDOForTimeout("Disconnected")
        End If

        ' The disconnect counter is kept only for Ethernet, and it resets on the first successful
        ' tick.
        If g_isEthernetConnected = True Then
            If g_strErrMessage = OKText Then
                g_iDisconnectedCount = 0
            Else
                g_iDisconnectedCount = g_iDisconnectedCount + 1
            End If
        End If

        On Error Resume Next

        dt = Now

        lSystemTick = dt.Ticks / 10000

        lOnTheMoment = lSystemTick
        ' The tick's duration plus 50 ms becomes the candidate interval. If that differs from the
        ' current interval by more than 50, the interval is set to duration plus 100. For example,
        ' interval 500 and a 700 ms tick give 750, a difference of 250, and a new interval of 850.
        ' A 10 ms tick gives 60, a difference of 440, and an interval of 160.
        lTimePassed = lOnTheMoment - lPrevious + 50
        lNewInterval = Math.Abs(TimerSearch.Interval - lTimePassed)

        If lNewInterval > 50 Then TimerSearch.Interval = lTimePassed + 100
    End Sub
    ''' <summary>
    ''' Builds a type string from the reply: the first four characters are kept, and the next two
    ''' hex pairs are decoded as character codes, with a zero code adding nothing. The result must
    ''' equal g_sModuleType exactly, so "1234" with "41" and "00" gives "1234A".
    ''' </summary>
    Private Function IsModuleMatched(ByVal sRet As String) As Boolean
        Dim sP0 As String
        Dim sP1 As String
        Dim sP2 As String
        Dim ascValue As Integer
        Dim ascValue2 As Integer

        sP0 = Mid(sRet, 1, 4)
        sP1 = Mid(sRet, 5, 2)
        sP2 = Mid(sRet, 7, 2)

        ascValue = Val("&H" & sP1)
        ascValue2 = Val("&H" & sP2)

        If ascValue = 0 Then
            sP1 = ""
        Else
            sP1 = Chr(ascValue)
        End If
        If ascValue2 = 0 Then
            sP2 = ""
        Else
            sP2 = Chr(ascValue2)
        End If
        sP0 = sP0 & sP1 & sP2

        If g_sModuleType = sP0 Then
            Return True
        Else
            Return False
        End If
    End Function
End Class
