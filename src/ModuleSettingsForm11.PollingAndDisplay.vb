' Polls a connected module over serial Modbus RTU or TCP on a timer and refreshes the form's
' burnout lamps and analog-input grids. TimerSearch_Tick drives each cycle: it reloads the form
' when asked, calls DisplayDIDO, and on the first healthy cycle reads the module's parameters,
' then marks the status bar "Polling". DisplayDIDO recovers the link, checks the module type every
' fifth call through IsModuleMatched, and then reads burnout bits and the visible grid. Shared
' globals such as g_strErrMessage carry the link state between these steps. The input-code combo
' handlers either restart polling or relabel grid units through ChangeGridAIUnit.
Imports System.IO.Ports
Imports System.Threading

Partial Public Class ModuleSettingsForm11
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Picks which of the three AI grids DisplayDIDO reads: 0, 1 or 2.
    ''' </summary>
    Private m_iSelectedTabIndex As Integer
    ''' <summary>
    ''' Both addresses are passed to ConnectTcpClient when DisplayDIDO reconnects.
    ''' </summary>
    Private m_sIP As String
    Private m_sServerIP As String
    Private m_iDHCPcount As Integer
    ''' <summary>
    ''' Counts consecutive TCP cycles whose message was not "OK". On the sixth such cycle the client
    ''' is rebuilt and the count returns to zero.
    ''' </summary>
    Private m_iErrCount As Integer
    ''' <summary>
    ''' Chooses TCP framing over RTU framing for every Modbus read in DisplayDIDO.
    ''' </summary>
    Private _useTcp As Boolean
    ''' <summary>
    ''' Counts consecutive failed module-type checks. Five are tolerated silently, and the sixth
    ''' reports a disconnect.
    ''' </summary>
    Private m_iLabelMismatched As Integer
    ''' <summary>
    ''' Result of the last module-type check. It gates the burnout and grid reads on every call,
    ''' including calls that skip the check.
    ''' </summary>
    Private m_flgPass As Boolean

    Private Sub cboCode4_TextChanged(sender As System.Object, e As System.EventArgs) Handles cboCode4.TextChanged
        ' Once loaded, only the first text change after a click starts polling, because m_flgClick
        ' is cleared here. Before loading, the change only relabels row 4's units.
        If m_flgLoaded Then
            If Not TimerSearch.Enabled AndAlso m_flgClick Then
                TimerSearch.Enabled = True
                m_flgClick = False
            End If
        Else
            If sender.Text = "" Then Exit Sub
            ChangeGridAIUnit(4)
        End If
    End Sub
    Private Sub cboCode5_TextChanged(sender As System.Object, e As System.EventArgs) Handles cboCode5.TextChanged
        If m_flgLoaded Then
            If Not TimerSearch.Enabled AndAlso m_flgClick Then
                TimerSearch.Enabled = True
                m_flgClick = False
            End If
        Else
            If sender.Text = "" Then Exit Sub
            ChangeGridAIUnit(5)
        End If
    End Sub
    Private Sub cboCode6_TextChanged(sender As System.Object, e As System.EventArgs) Handles cboCode6.TextChanged
        If m_flgLoaded Then
            If Not TimerSearch.Enabled AndAlso m_flgClick Then
                TimerSearch.Enabled = True
                m_flgClick = False
            End If
        Else
            If sender.Text = "" Then Exit Sub
            ChangeGridAIUnit(6)
        End If
    End Sub
    Private Sub cboCode7_TextChanged(sender As System.Object, e As System.EventArgs) Handles cboCode7.TextChanged
        If m_flgLoaded Then
            If Not TimerSearch.Enabled AndAlso m_flgClick Then
                TimerSearch.Enabled = True
                m_flgClick = False
            End If
        Else
            If sender.Text = "" Then Exit Sub
            ChangeGridAIUnit(7)
        End If
    End Sub
    ''' <summary>
    ''' A code ending in "mA" sets all four unit cells of the row to "mA" and disables that row's
    ''' help button. Any other code alternates °C and °F. GridAI1 uses cells 3, 5, 7 and 9, while
    ''' GridAI2 and GridAI3 use cells 3, 5, 9 and 11.
    ''' </summary>
    Private Sub ChangeGridAIUnit(ByVal iRow As Integer)
        Dim bmA As Boolean
        With GridAI1
            If Strings.Right(cboInputCode(iRow).Text, 2) = "mA" Then
                bmA = True
                cmdHelp(iRow).Enabled = False
            Else
                bmA = False
                cmdHelp(iRow).Enabled = True
            End If
            .Rows(iRow).Cells(3).Value = IIf(bmA, "mA", "°C")
            .Rows(iRow).Cells(5).Value = IIf(bmA, "mA", "°F")
            .Rows(iRow).Cells(7).Value = IIf(bmA, "mA", "°C")
            .Rows(iRow).Cells(9).Value = IIf(bmA, "mA", "°F")
        End With
        With GridAI2
            If Strings.Right(cboInputCode(iRow).Text, 2) = "mA" Then
                bmA = True
                cmdHelp(iRow).Enabled = False
            Else
                bmA = False
                cmdHelp(iRow).Enabled = True
            End If
            .Rows(iRow).Cells(3).Value = IIf(bmA, "mA", "°C")
            .Rows(iRow).Cells(5).Value = IIf(bmA, "mA", "°F")
            .Rows(iRow).Cells(9).Value = IIf(bmA, "mA", "°C")
            .Rows(iRow).Cells(11).Value = IIf(bmA, "mA", "°F")
        End With

        With GridAI3
            If Strings.Right(cboInputCode(iRow).Text, 2) = "mA" Then
                bmA = True
                cmdHelp(iRow).Enabled = False
            Else
                bmA = False
                cmdHelp(iRow).Enabled = True
            End If
            .Rows(iRow).Cells(3).Value = IIf(bmA, "mA", "°C")
            .Rows(iRow).Cells(5).Value = IIf(bmA, "mA", "°F")
            .Rows(iRow).Cells(9).Value = IIf(bmA, "mA", "°C")
            .Rows(iRow).Cells(11).Value = IIf(bmA, "mA", "°F")
        End With
    End Sub
    Private Sub TimerSearch_Tick(sender As System.Object, e As System.EventArgs) Handles TimerSearch.Tick
        ' Polling is skipped entirely while g_sGartatiaKey holds this literal.
        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub
        Dim iTimeBeforeAction As Long
        Dim iTimeAfterAction As Long
        Dim iDelta As Long
        Dim dtNow As DateTime

        'check the connect status when the form is from the "background" to "front"
        If g_flgReloadFrom Then
            ' When the form returns to the front it is reloaded first. If that reload does not end
            ' with "OK", the display is cleared and the tick ends.
            Call frm1819_Load(sender, e)
            g_flgReloadFrom = False
            If g_strErrMessage <> "OK" Then
                ClearDIDOForTimeout("Disconnected")
                Exit Sub
            End If
        End If
        ' A disconnected COM port stops the timer, so polling stays off until something enables
        ' TimerSearch again.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            TimerSearch.Enabled = False
            Exit Sub
        End If

        dtNow = Now
        ' Ticks divided by 10000 gives milliseconds. This value is used to measure how long the
        ' cycle's work takes.
        iTimeBeforeAction = dtNow.Ticks / 10000

        'Can't query DIDO and Value at the same time since the limitation by the spec of Modbus RTU protocol
        If g_flgQueryDIDO Then DisplayDIDO() : GoTo SetInterval
        'MODULE -D1415----------------------------------------------------------------------------
        Call DisplayDIDO()
        ' DisplayDIDO may have disabled the timer itself, and in that case nothing further is
        ' read.
        If TimerSearch.Enabled = False Then Exit Sub

        If g_strErrMessage = g_str0921 Then
            ' This message is consumed and turned back into "OK", so the next tick takes the
            ' normal path.
            g_strErrMessage = "OK"
            Exit Sub
        ElseIf g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Exit Sub
        ElseIf g_strErrMessage = "OK" Then
            ' The full parameter read runs only while the status bar does not already say
            ' "Polling". After it runs the text is set, so later ticks skip it until the status
            ' shows something else. Delay(g_iBaudRate) spaces the requests.
            If frmMainMDI.Status4.Text <> "Polling" Then
                Thread.Sleep(Delay(g_iBaudRate))
                Call ReadModuleCommParameters(g_SelectedNode.Text)
                ' The version is read only when g_flgUpdate is False. The Then branch is empty.
                If g_flgUpdate Then
                Else
                    Thread.Sleep(Delay(g_iBaudRate))
                    Call ReadVersion(txtVer)
                End If
                Call ReadAIType(False)
                Call ReadEthernet(False)
                Call SetIP()
                Call ReadData(1415, 8)
                Call ReadMisc(False)
            End If
            frmMainMDI.Status4.Text = "Polling"
        ElseIf g_strErrMessage = "Mismatched module" Then
            Call ClearDIDOForTimeout(g_strErrMessage)
        Else
            Call ClearDIDOForTimeout("Disconnected")
        End If
        '-------------------------------------------------------------------------------------------------
SetInterval:
        ' Any error in the interval arithmetic or assignment is skipped rather than stopping the
        ' tick.
        On Error Resume Next
        dtNow = Now 'Get current Date and Time
        iTimeAfterAction = dtNow.Ticks / 10000
        ' Example: if the work took 300 ms, the delta is 350. Against a 1000 ms interval the gap
        ' is 650, which is over 50, so the interval becomes 450. A later 380 ms run gives a delta
        ' of 430, a gap of 20, and leaves 450 in place.
        iDelta = iTimeAfterAction - iTimeBeforeAction + 50
        If Math.Abs(TimerSearch.Interval - iDelta) > 50 Then
            TimerSearch.Interval = iDelta + 100
        End If
    End Sub
    ''' <summary>
    ''' Builds the module name from a hex reply. The first four characters are kept as text, and the
    ''' next two byte pairs become characters, with zero bytes dropped. Example: "70214400" gives
    ''' "7021" &amp; "D" &amp; "", which is "7021D". The result must equal g_sModuleType exactly.
    ''' </summary>
    Private Function IsModuleMatched(ByVal sRet As String) As Boolean
        Dim iHi, iLo As Integer
        Dim stype As String
        Dim Hi As String
        Dim Lo As String
        stype = Mid(sRet, 1, 4)
        Hi = Mid(sRet, 5, 2)
        Lo = Mid(sRet, 7, 2)
        iHi = CInt(Val("&H" & Hi))
        iLo = CInt(Val("&H" & Lo))
        If iHi = 0 Then
            Hi = ""
        Else
            Hi = Chr(iHi)
        End If
        If iLo = 0 Then
            Lo = ""
        Else
            Lo = Chr(iLo)
        End If
        stype = stype & Hi & Lo

        If g_sModuleType = stype Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub DisplayDIDO()

        'Before switch to a new module, read the Burnout status first Ex:7021
        'at this time, the burnout status is form the last module, don't show
        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub
        Dim iBO1 As Integer = -1
        On Error Resume Next 'ignore the value outof range
        ' Over TCP, five non-OK cycles are tolerated. The sixth closes the client and reconnects
        ' with a 200 ms timeout, then restores the timeout from frmEthernet. UDP takes no action
        ' here.
        If g_isEthernetConnected Then
            If (g_strClientType = "TCP_RTU") OrElse (g_strClientType = "TCP") Then
                If g_strErrMessage = "OK" Then
                    m_iErrCount = 0
                Else
                    If m_iErrCount >= 5 Then
                        g_TcpClient.Close()
                        g_TcpClient = Nothing
                        g_iConnectTimeout = 200
                        Call ConnectTcpClient(m_sIP, m_sServerIP, False)
                        g_iConnectTimeout = CInt(frmEthernet.txtTimeoutConnect.Text)
                        m_iErrCount = 0
                    Else
                        m_iErrCount = m_iErrCount + 1
                    End If
                End If
            ElseIf (g_strClientType = "UDP_RTU") OrElse (g_strClientType = "UDP") Then
                If g_strErrMessage = "OK" Then
                Else
                End If
            End If
        ElseIf Not g_isEthernetConnected Then
            ' Under On Error Resume Next, a failed buffer discard shows up only through
            ' Err.Number. That failure marks the COM port disconnected.
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()
            If Err.Number > 0 Then
                g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
                Call ComIsDisconnected()
                Exit Sub
            End If
        End If
        '----------------------------------------------------------------------
        Dim sRet0 As String = ""
        g_iSignalFrom = 1 ' From Check DIDO
        iBO1 = -1
        ' Starting from 1, the counter climbs to 5 over four calls and resets on the fifth. The
        ' type query therefore runs once every five calls, and also whenever the count starts
        ' outside 0 to 4.
        If m_iMonitorCount > -1 AndAlso m_iMonitorCount < 5 Then
            m_iMonitorCount = m_iMonitorCount + 1
        Else
            m_iMonitorCount = 1
            g_sLog = Mid(grpARModules.Text, 2, 4) & "Display1"
            If _useTcp Then
                g_sModule = Modbus03H_TCP(g_iStation, &HD2, 2, False) ' Reading 1416
            Else
                g_sModule = Modbus03H_RTU(g_iStation, &HD2, 2, False)
            End If
            If g_flgStopQuerying Then Exit Sub
            If Not g_isEthernetConnected Then
                If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                    ComIsDisconnected()
                    Exit Sub
                End If
            End If
            ' A pending command press consumes the flag, re-enables the timer and skips this
            ' cycle's display.
            If g_flgCmdPressing Then  ' if "Commad .. " is pressed, do not handle DIDO
                g_flgCmdPressing = False
                Me.TimerSearch.Enabled = True
                Exit Sub
            End If
            ' While g_flgUpdate is True the check is skipped, so m_flgPass keeps its last value.
            If Not g_flgUpdate Then
                If IsModuleMatched(g_sModule) Then
                    m_flgPass = True
                    m_iLabelMismatched = 0
                Else
                    m_flgPass = False
                    m_iLabelMismatched = m_iLabelMismatched + 1
                    If m_iLabelMismatched <= 5 Then Exit Sub
                    g_strErrMessage = "Disconnected"
                    Call ClearDIDOForTimeout(g_strErrMessage)
                    Exit Sub
                End If
            End If
        End If
        If Not m_flgPass Then Exit Sub


        g_iSumDO = 0
        'Since "Read Burnout" no longer a loop inside, ex: 7021 read 6 bits only
        Dim asBO(m_iBurnOut - 1) As String
        If Not Me.TimerSearch.Enabled Then
            Exit Sub
        End If
        If _useTcp Then
            sRet0 = Modbus01H_TCP(g_iStation, &H40, m_iBurnOut, False)
        Else
            sRet0 = Modbus01H_RTU(g_iStation, &H40, m_iBurnOut, False)
        End If
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            ComIsDisconnected()
            Exit Sub
        End If
        If g_flgCmdPressing Then  ' if "Commad .. " is pressed, do not handle DIDO
            g_flgCmdPressing = False
            Me.TimerSearch.Enabled = True
            Exit Sub
        End If
        ' More than eight bits means a two-byte reply. The first byte gives eight bit characters
        ' and the second only its first four, so 12 characters map to lamps.
        If m_iBurnOut > 8 Then
            Dim D1, D2 As String
            D1 = Mid(sRet0, 1, 2) ' high byte contains BO (Burn Out) information
            D2 = Mid(sRet0, 3, 2) ' low byte contains DIO n(4~7) value
            D1 = HexToBin(D1)
            D1 = Reverse(D1)
            D2 = HexToBin(D2)
            D2 = Strings.Left(Reverse(D2), 4)
            sRet0 = D1 & D2
        Else
            If g_strErrMessage = "OK" Then
                ' The raw hex is shown only when the read succeeded. Otherwise the box is blanked.
                txtBurnOut.Text = "0x" & sRet0
            Else
                txtBurnOut.Text = ""
            End If
            sRet0 = HexToBin(sRet0)
            sRet0 = Reverse(sRet0)
        End If

        Dim i As Integer
        For i = 0 To m_iBurnOut - 1
            asBO(i) = Mid(sRet0, i + 1, 1)
            ' "0" shows image 1 and "1" shows image 0. Any other or missing character leaves that
            ' lamp as it was.
            If asBO(i) = "0" Then
                picBurnOut(i).Image = ImageBulb.Images(1)
                picBurnOut(i).Tag = "0"
            ElseIf asBO(i) = "1" Then
                picBurnOut(i).Image = ImageBulb.Images(0)
                picBurnOut(i).Tag = "1"
            End If
        Next i

        'T/C module
        ReadCJC()
        Thread.Sleep(10)
        ' Only the grid on the selected tab is read, which keeps each cycle's Modbus traffic
        ' short.
        If m_iSelectedTabIndex = 0 Then
            ReadGridAI1()
        ElseIf m_iSelectedTabIndex = 1 Then
            ReadGridAI2()
        ElseIf m_iSelectedTabIndex = 2 Then
            ReadGridAI3()
        End If
        m_iDHCPcount = 0
        ' One empty input-code box, while the link is OK, triggers a single re-read of all AI
        ' types. Exit For stops it from repeating within the same call.
        For i = LBound(cboInputCode) To UBound(cboInputCode)
            If cboInputCode(i).Text = "" AndAlso g_strErrMessage = "OK" Then
                Call ReadAIType(False)
                Exit For
            End If
        Next i
    End Sub

End Class
