' Keeps the module settings form's live display in step with a module over a serial Modbus link,
' and sets grid unit labels from the chosen input codes. Each TimerSearch tick can reload the form
' and check the link. It then calls DisplayDIDO, which confirms the module's identity and serial
' settings and then reads the DI, DO, CJC and AI values. The first successful tick also reads the
' module's settings and marks the status bar "Polling". The combo-box handlers either restart that
' timer after a click or, before the form is marked loaded, relabel the grid units. The timer's
' interval is then retuned to how long a tick took.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Threading
Partial Public Class ModuleSettingsForm2
	Inherits System.Windows.Forms.Form
#Region " COMMON VARIABLES TO ALL FUNCTIONS"
	
#End Region

#Region " INPUT TYPE"
    ''' <summary>
    ''' Once the form is loaded, a text change only restarts the search timer, and only once per
    ''' click: m_flgClick is cleared, so later changes do nothing until it is set again. Before
    ''' loading, a non-empty code updates the unit labels of row 0.
    ''' </summary>
    Private Sub cboCode0_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCode0.TextChanged
        If m_flgLoaded Then
            If TimerSearch.Enabled = False And m_flgClick = True Then
                TimerSearch.Enabled = True
                m_flgClick = False
            End If
        Else
            If sender.Text = "" Then Exit Sub
            ChangeGridAIUnit(0)
        End If
    End Sub

    ''' <summary>
    ''' Same logic as cboCode0_TextChanged, for input row 1.
    ''' </summary>
    Private Sub cboCode1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCode1.TextChanged
        If m_flgLoaded Then
            If TimerSearch.Enabled = False And m_flgClick = True Then
                TimerSearch.Enabled = True
                m_flgClick = False
            End If
        Else
            If sender.Text = "" Then Exit Sub
            ChangeGridAIUnit(1)
        End If
    End Sub

    ''' <summary>
    ''' Same logic as cboCode0_TextChanged, for input row 2.
    ''' </summary>
    Private Sub cboCode2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCode2.TextChanged
        If m_flgLoaded Then
            If TimerSearch.Enabled = False And m_flgClick = True Then
                TimerSearch.Enabled = True
                m_flgClick = False
            End If
        Else
            If sender.Text = "" Then Exit Sub
            ChangeGridAIUnit(2)
        End If
    End Sub

    ''' <summary>
    ''' Same logic as cboCode0_TextChanged, for input row 3.
    ''' </summary>
    Private Sub cboCode3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCode3.TextChanged
        If m_flgLoaded Then
            If TimerSearch.Enabled = False And m_flgClick = True Then
                TimerSearch.Enabled = True
                m_flgClick = False
            End If
        Else
            If sender.Text = "" Then Exit Sub
            ChangeGridAIUnit(3)
        End If
    End Sub

    ''' <summary>
    ''' Same logic as cboCode0_TextChanged, for input row 4.
    ''' </summary>
    Private Sub cboCode4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCode4.TextChanged
        If m_flgLoaded Then
            If TimerSearch.Enabled = False And m_flgClick = True Then
                TimerSearch.Enabled = True
                m_flgClick = False
            End If
        Else
            If sender.Text = "" Then Exit Sub
            ChangeGridAIUnit(4)
        End If
    End Sub

    ''' <summary>
    ''' Same logic as cboCode0_TextChanged, for input row 5.
    ''' </summary>
    Private Sub cboCode5_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCode5.TextChanged
        If m_flgLoaded Then
            If TimerSearch.Enabled = False And m_flgClick = True Then
                TimerSearch.Enabled = True
                m_flgClick = False
            End If
        Else
            If sender.Text = "" Then Exit Sub
            ChangeGridAIUnit(5)
        End If
    End Sub

    ''' <summary>
    ''' Same logic as cboCode0_TextChanged, for input row 6.
    ''' </summary>
    Private Sub cboCode6_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCode6.TextChanged
        If m_flgLoaded Then
            If TimerSearch.Enabled = False And m_flgClick = True Then
                TimerSearch.Enabled = True
                m_flgClick = False
            End If
        Else
            If sender.Text = "" Then Exit Sub
            ChangeGridAIUnit(6)
        End If
    End Sub

    ''' <summary>
    ''' Same logic as cboCode0_TextChanged, for input row 7.
    ''' </summary>
    Private Sub cboCode7_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCode7.TextChanged
        If m_flgLoaded Then
            If TimerSearch.Enabled = False And m_flgClick = True Then
                TimerSearch.Enabled = True
                m_flgClick = False
            End If
        Else
            If sender.Text = "" Then Exit Sub
            ChangeGridAIUnit(7)
        End If
    End Sub

    ''' <summary>
    ''' Sets the unit labels of row iRow in all three AI grids from the input code in
    ''' cboInputCode(iRow). A code ending in "mA" labels every unit cell "mA" and disables that
    ''' row's help button. Any other code labels the cells with °C or °F. iRow must be a valid index
    ''' for cboInputCode, cmdHelp and the rows of every grid.
    ''' </summary>
    Private Sub ChangeGridAIUnit(ByVal iRow As Integer)
        Dim isCurrentInput As Boolean

        With GridAI1
            ' Only the last two characters are tested, so any code that ends in "mA" counts as a
            ' current input, whatever comes before it.
            If Microsoft.VisualBasic.Right(cboInputCode(iRow).Text, 2) = "mA" Then
                isCurrentInput = True
                cmdHelp(iRow).Enabled = False
            Else
                isCurrentInput = False
                cmdHelp(iRow).Enabled = True
            End If

            ' In GridAI1 the unit cells are columns 3, 5, 7 and 9, alternating °C and °F.
            .Rows(iRow).Cells(3).Value = IIf(isCurrentInput, "mA", "°C")
            .Rows(iRow).Cells(5).Value = IIf(isCurrentInput, "mA", "°F")
            .Rows(iRow).Cells(7).Value = IIf(isCurrentInput, "mA", "°C")
            .Rows(iRow).Cells(9).Value = IIf(isCurrentInput, "mA", "°F")
        End With

        With GridAI2
            If Microsoft.VisualBasic.Right(cboInputCode(iRow).Text, 2) = "mA" Then
                isCurrentInput = True
                cmdHelp(iRow).Enabled = False
            Else
                isCurrentInput = False
                cmdHelp(iRow).Enabled = True
            End If

            ' GridAI2 and GridAI3 put their second pair of unit cells in columns 9 and 11, not 7
            ' and 9. These column numbers must match each grid's own layout.
            .Rows(iRow).Cells(3).Value = IIf(isCurrentInput, "mA", "°C")
            .Rows(iRow).Cells(5).Value = IIf(isCurrentInput, "mA", "°F")
            .Rows(iRow).Cells(9).Value = IIf(isCurrentInput, "mA", "°C")
            .Rows(iRow).Cells(11).Value = IIf(isCurrentInput, "mA", "°F")
        End With

        With GridAI3
            If Microsoft.VisualBasic.Right(cboInputCode(iRow).Text, 2) = "mA" Then
                isCurrentInput = True
                cmdHelp(iRow).Enabled = False
            Else
                isCurrentInput = False
                cmdHelp(iRow).Enabled = True
            End If

            .Rows(iRow).Cells(3).Value = IIf(isCurrentInput, "mA", "°C")
            .Rows(iRow).Cells(5).Value = IIf(isCurrentInput, "mA", "°F")
            .Rows(iRow).Cells(9).Value = IIf(isCurrentInput, "mA", "°C")
            .Rows(iRow).Cells(11).Value = IIf(isCurrentInput, "mA", "°F")
        End With
    End Sub
#End Region

#Region " DEFAULT TIMER SEARCH"
    Private Sub TimerSearch_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerSearch.Tick
        ' While g_sGartatiaKey holds this value, the tick does nothing at all.
        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub

        'Determine whether there was a CommChanged.
        'To enable polling data or continually display.
        If g_flgReloadFrom Then
            ' A pending reload reruns the form's load routine once and clears the flag, so the
            ' next tick does not reload again. If the load leaves an error, the display is cleared
            ' and this tick ends.
            Call frm1019_Load(sender, e)        'Call form_load.
            g_flgReloadFrom = False
            If g_strErrMessage <> "OK" Then
                ClearDIDOForTimeout("Disconnected")
                Exit Sub
            End If
        End If

        ' When the port is disconnected, the timer is stopped, so polling only resumes when other
        ' code enables it again.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            TimerSearch.Enabled = False
            Exit Sub
        End If

        'Check if there was a rewrite
        'To enable the old timer values for continuously displaying data
        Dim DateToday As Date
        Dim lTimerStart As Long
        Dim lTimerEnd As Long
        Dim lTimerCount As Long

        DateToday = Now ' Time must be fixed.
        ' Ticks divided by 10000 gives milliseconds. This start time and the end time below
        ' measure how long the whole tick took.
        lTimerStart = CLng(DateToday.Ticks / 10000)

        If g_flgQueryDIDO Then Call DisplayDIDO()   ' Display DI and DO value.

        ' DisplayDIDO can switch the timer off, for example when the COM port drops. Leaving here
        ' also skips the interval adjustment below.
        If Not TimerSearch.Enabled Then Exit Sub
        ' The g_str0921 error is only reset to "OK" here, and the tick ends, so the next tick
        ' polls normally.
        If g_strErrMessage = g_str0921 Then
            g_strErrMessage = "OK"
            Exit Sub
        End If

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then Exit Sub

        If g_strErrMessage = "OK" Then
            ' The module's serial settings, version, AI types and misc settings are read only on
            ' the first good tick. Setting the status to "Polling" afterwards stops later ticks
            ' from reading them again. The sleeps leave a gap between requests that depends on
            ' g_iBaudRate through Delay. The version is skipped while g_flgUpdate is set.
            If frmMainMDI.Status4.Text <> "Polling" Then
                Thread.Sleep(Delay(g_iBaudRate))
                ReadModuleCommParameters(g_SelectedNode.Text)   ' Check module's baud, parity, and stop bit.
                If Not g_flgUpdate Then
                    Thread.Sleep(Delay(g_iBaudRate))
                    ReadVersion(txtVer)
                End If
                Thread.Sleep(Delay(g_iBaudRate))
                ReadAIType(False)
                ReadMisc(False)
            End If
            frmMainMDI.Status4.Text = "Polling"
        Else 'Disconnected due to transmitting errors
            ' A mismatched module keeps its own message on the cleared display. Every other error
            ' is shown as "Disconnected".
            If g_strErrMessage = "Mismatched module" Then
                ClearDIDOForTimeout(g_strErrMessage)
            Else
                ClearDIDOForTimeout("Disconnected")
            End If
        End If

        On Error Resume Next
        'Reset Timer Interval
        DateToday = Now ' Time must be fixed.
        lTimerEnd = CLng(DateToday.Ticks / 10000)
        ' Example: start 1000 ms and end 1320 ms give a count of 370. With an interval of 200 the
        ' gap is 170, which is more than 50, so the interval becomes 470. Gaps of 50 or less leave
        ' the interval as it is, so it does not change on every tick.
        lTimerCount = lTimerEnd - lTimerStart + 50 'Additional 50 to solve a trivial difference;
        If Math.Abs(TimerSearch.Interval - lTimerCount) > 50 Then TimerSearch.Interval = lTimerCount + 100
    End Sub
#End Region

#Region " CHECKS RIGHT MODEL NUMBER FOR 1015/1019"
    ''' <summary>
    ''' Rebuilds the model name from a register reply and compares it with g_sModuleType. The first
    ''' four characters are kept as they are. The next two hex pairs are each turned into a
    ''' character, and a pair of value 0 adds nothing. Example: "ABCD4100" gives "ABCD" plus
    ''' Chr(&amp;H41) "A" plus nothing, which is "ABCDA". The comparison is exact and
    ''' case-sensitive.
    ''' </summary>
    Private Function IsModuleMatched(ByVal sRet As String) As Boolean
        'Checks if the module is 1019
        '<----Exceptions------->
        'g_sMoudleType may = "1815" then check the 5,6,7,8th digits
        '<--------------------->
        Dim iASCII3 As Integer
        Dim iASCII4 As Integer
        Dim sChar3 As String
        Dim sChar4 As String
        Dim sModuleType As String

        ' A reply shorter than 8 characters gives empty or short pairs. Val of a bare "&H" is 0,
        ' so a missing pair adds nothing.
        sModuleType = Mid(sRet, 1, 4)
        sChar3 = Mid(sRet, 5, 2)
        sChar4 = Mid(sRet, 7, 2)
        iASCII3 = Val("&H" & sChar3)
        iASCII4 = Val("&H" & sChar4)

        If iASCII3 = 0 Then
            sChar3 = ""
        Else
            sChar3 = Chr(iASCII3)
        End If
        If iASCII4 = 0 Then
            sChar4 = ""
        Else
            sChar4 = Chr(iASCII4)
        End If

        sModuleType = sModuleType & sChar3 & sChar4

        If g_sModuleType = sModuleType Then
            Return True
        Else
            Return False
        End If
    End Function
#End Region

#Region " DISPLAY DI & DO STATUS & AI TYPE & CJC"
    ''' <summary>
    ''' Runs one polling pass, with each step depending on the one before. An identity and settings
    ''' check sets m_flgPass, and is skipped on some calls. Then the DI bits are read and shown,
    ''' then the DO (burn-out) bits, then the CJC and the AI grid of the selected tab. Every Modbus
    ''' read is followed by the same exits: querying stopped, COM port disconnected, or a command
    ''' button pressed. The button exit turns the timer back on so polling carries on later.
    ''' </summary>
    Private Sub DisplayDIDO()
        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub
        Dim sItem As String
        Dim sRet As String
        Dim lTimerCount As Long

        lTimerCount = -1
        On Error Resume Next
        ' Clearing both serial buffers drops stale bytes before the new requests. If clearing
        ' fails, the port is treated as disconnected and the pass ends at once.
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()
        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            Call ComIsDisconnected()
            Exit Sub ' Quit right now!
        End If

        sRet = ""

        g_iSignalFrom = 1 'When transmitting, the signal comes from RS-232 COM1.

        lTimerCount = -1 'count is forbidden, when flush out incorrect values
        ' The identity check runs on every other call. A count of 0 or 1 is only incremented and
        ' the last m_flgPass is reused. Any other count, including the starting -1, resets the
        ' count to 1 and runs the check.
        If m_iMonitorCount > -1 And m_iMonitorCount < 2 Then  'Only read once
            m_iMonitorCount = m_iMonitorCount + 1
        Else
            m_iMonitorCount = 1

            'Read AAAA
            If g_sProtocol = "RTU" Then
                g_sModule = Modbus03H_RTU(g_iStation, 210, 2, False)
            Else
                g_sModule = Modbus03H_ASCII(g_iStation, 210, 2, False)
            End If

            If g_flgStopQuerying Then Exit Sub '<---SR5
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                Call ComIsDisconnected()
                Exit Sub '<---SR3
            End If

            If g_flgCmdPressing Then     '<----SR4
                g_flgCmdPressing = False
                TimerSearch.Enabled = True
                Exit Sub
            End If

            If IsModuleMatched(g_sModule) Then
                ' Station 0 skips the parity and stop-bit check and passes as soon as the model
                ' matches.
                If g_iStation = 0 Then              ' Address 00 can not checksum.
                    m_flgPass = True
                    GoTo OK
                Else
                    If g_sProtocol = "RTU" Then
                        sRet = Modbus03H_RTU(g_iStation, 302, 2, False) 'Read baudrate, parity, stop bit.
                    ElseIf g_sProtocol = "ASCII" Then
                        sRet = Modbus03H_ASCII(g_iStation, 302, 2, False)
                    End If
                    If g_flgStopQuerying Then Exit Sub '<---SR5
                    ' Parity codes 00, 01 and 02 map to n, o and e and must equal the first
                    ' character of g_sSettings. Any other code is left as it is and will not match
                    ' a letter, so the check fails.
                    sItem = Mid(sRet, 3, 2) 'Protocol
                    If sItem = "00" Then
                        sItem = "n"
                    ElseIf sItem = "01" Then
                        sItem = "o"
                    ElseIf sItem = "02" Then
                        sItem = "e"
                    End If
                    If sItem <> Mid(g_sSettings, 1, 1) Then GoTo Disconnect 'Not matched baudrate database

                    ' The stop-bit code must equal the fifth character of g_sSettings. Codes 00
                    ' and 01 become "1" and "2".
                    sItem = Mid(sRet, 7, 2) 'Stop bit
                    If sItem = "00" Then
                        sItem = "1" '1 stop bit
                    ElseIf sItem = "01" Then
                        sItem = "2"
                    End If
                    If sItem <> Mid(g_sSettings, 5, 1) Then GoTo Disconnect 'Not matched baudrate database

                    m_flgPass = True
                    GoTo OK
                End If
            End If

' This point is reached by a failed model match or a failed settings check. It clears the display,
' and m_flgPass stays False until a later check passes.
Disconnect:
            m_flgPass = False
            g_strErrMessage = "Disconnected"
            Call ClearDIDOForTimeout(g_strErrMessage)
            Exit Sub
OK:
        End If

        ' On the calls that skip the check, a failure from an earlier check still stops the pass
        ' here.
        If m_flgPass = False Then Exit Sub

        'Read DI Value
        Dim iDI As Integer
        Dim DI() As String
        Dim sbinA As String
        Dim sbinB As String
        ReDim DI(m_iDI - 1) 'm_iDI = 8

        'Read DI Value
        If TimerSearch.Enabled = False Then Exit Sub
        g_sLog = Mid(grpARModules.Text, 2, 4) & "Display2"
        If g_sProtocol = "RTU" Then
            sRet = Modbus01H_RTU(g_iStation, 0, m_iDI, False)
        ElseIf g_sProtocol = "ASCII" Then
            sRet = Modbus01H_ASCII(g_iStation, 0, m_iDI, False)
        End If
        If g_flgStopQuerying Then Exit Sub '<---SR5

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call ComIsDisconnected()
            Exit Sub '<---SR3
        End If

        If g_flgCmdPressing Then     '<----SR4
            g_flgCmdPressing = False
            TimerSearch.Enabled = True
            Exit Sub
        End If

        ' Up to 8 inputs fit in one reply byte, and an empty reply counts as all off. The reply is
        ' turned into a binary string and reversed; character iDI+1 of that string then drives
        ' picDI(iDI).
        If m_iDI <= 8 Then
            If sRet = "" Then sRet = "00"
            If g_strErrMessage = "OK" Then
                txtDI.Text = "0x" & sRet
            Else
                txtDI.Text = ""
            End If
            sRet = HexToBin(sRet)
            sRet = Reverse(sRet)
        Else 'when m_iDI>8
            ' More than 8 inputs arrive as two bytes. The text box shows the second byte before
            ' the first. The bit string keeps the first byte's bits first, so inputs 0 to 7 come
            ' from the first byte.
            If sRet = "" Then sRet = "0000"
            sbinA = Mid(sRet, 1, 2)
            sbinB = Mid(sRet, 3, 2)
            If g_strErrMessage = "OK" Then
                txtDI.Text = "0x" & sbinB & sbinA 'When 8 or 16 DOs, M40561B status read '0x5634: out of order
            Else
                txtDI.Text = ""
            End If
            sbinA = HexToBin(sbinA)
            sbinA = Reverse(sbinA)
            sbinB = HexToBin(sbinB)  'This hex2bin translation get limited, because format will lose "0" in high byte (max to 255)
            sbinB = Reverse(sbinB)
            sRet = sbinA & sbinB
        End If

        'Display DI color
        For iDI = 0 To m_iDI - 1
            DI(iDI) = Mid(sRet, iDI + 1, 1) 'Data start from 1
            If g_flgStopQuerying Then Exit Sub '<----
            ' A "0" shows bulb image 1 and a "1" shows image 0. Tag records the state for other
            ' code that reads it. Any other character, including the empty result past the end of
            ' a short string, leaves that bulb unchanged.
            If DI(iDI) = "0" Then
                picDI(iDI).Image = ImageBulb.Images.Item(1)
                picDI(iDI).Tag = "0" 'For the timer, tick eposide
            ElseIf DI(iDI) = "1" Then
                picDI(iDI).Image = ImageBulb.Images.Item(0)
                picDI(iDI).Tag = "1" 'For the second timer, tick eposide
            End If
            ' g_flgEnd ends the whole program at once, in the middle of the loop.
            If g_flgEnd Then End
            If g_flgCmdPressing Then     '<----SR4
                g_flgCmdPressing = False
                TimerSearch.Enabled = True
                Exit Sub
            End If
        Next iDI

        'Read DO Value
        Dim iDO As Integer
        Dim sDO() As String
        ' The DO (burn-out) bits are read from address 64, with m_iBurnOut coils, and follow the
        ' same checks as the DI read.
        ReDim sDO(m_iBurnOut - 1)  'm_iBurnOut
        If TimerSearch.Enabled = False Then Exit Sub
        g_sLog = Mid(grpARModules.Text, 2, 4) & "Display3"
        If g_sProtocol = "RTU" Then
            sRet = Modbus01H_RTU(g_iStation, 64, m_iBurnOut, False)
        ElseIf g_sProtocol = "ASCII" Then
            sRet = Modbus01H_ASCII(g_iStation, 64, m_iBurnOut, False)
        End If
        If g_flgStopQuerying Then Exit Sub '<---SR5

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call ComIsDisconnected()
            Exit Sub '<---SR3
        End If

        If g_flgCmdPressing Then     '<----SR4
            g_flgCmdPressing = False
            TimerSearch.Enabled = True
            Exit Sub
        End If

        ' Unlike the DI path, an empty reply is not replaced with zeros here.
        If m_iBurnOut <= 8 Then
            If g_strErrMessage = "OK" Then
                txtBurnOut.Text = "0x" & sRet
            Else
                txtBurnOut.Text = ""
            End If
            sRet = HexToBin(sRet)
            sRet = Reverse(sRet)
        Else
            ' For more than 8 outputs, only the first four reversed bits of the second byte are
            ' kept, so at most 12 outputs are shown. Example: 10 outputs use 8 bits from byte one
            ' and 2 of those 4.
            sbinA = Mid(sRet, 1, 2)
            sbinB = Mid(sRet, 3, 2)
            sbinA = HexToBin(sbinA)
            sbinA = Reverse(sbinA)
            sbinB = HexToBin(sbinB)
            sbinB = VB.Left(Reverse(sbinB), 4)
            sRet = sbinA & sbinB
        End If

        'Display DO color
        For iDO = 0 To m_iBurnOut - 1
            sDO(iDO) = Mid(sRet, iDO + 1, 1) 'Data start from 1
            If sDO(iDO) = "0" Then
                picBurnOut(iDO).Image = ImageBulb.Images.Item(1)
                picBurnOut(iDO).Tag = "0" 'For the second timer, tick eposide
            ElseIf sDO(iDO) = "1" Then
                picBurnOut(iDO).Image = ImageBulb.Images.Item(0)
                picBurnOut(iDO).Tag = "1" 'For the second timer, tick eposide
            End If
        Next iDO

        ' The CJC is read after the digital values. Only the AI grid of the selected tab (0, 1 or
        ' 2) is then refreshed, so the other tabs keep their old values.
        Call ReadCJC()
        Thread.Sleep(10) ' Until transmit errors ceased.
        '================================Prepare for Slots 0~7================================
        'g_iSelectedTabIndex' refer to m_iStart = m_iSelectedTabIndex * 8
        If m_iSelectedTabIndex = 0 Then
            ReadGridAI1()
        ElseIf m_iSelectedTabIndex = 1 Then
            ReadGridAI2()
        ElseIf m_iSelectedTabIndex = 2 Then
            ReadGridAI3()
        End If

        Dim i As Integer

        ' If any input-code combo is still empty while the link reports "OK", all AI types are
        ' read once. Leaving the loop stops the read from repeating in the same pass.
        For i = LBound(cboInputCode) To UBound(cboInputCode)
            If cboInputCode(i).Text = "" And g_strErrMessage = "OK" Then
                Call ReadAIType(False)
                Exit For
            End If
        Next
    End Sub

#End Region

End Class
