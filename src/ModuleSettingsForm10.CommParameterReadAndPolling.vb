' Reads a module's communication settings over Modbus and shows them on the settings form, and
' runs the timer-driven polling loop that keeps the form current. Each TimerSearch tick can reload
' the form, refresh DI/DO, and read the settings once when polling starts; it blanks the fields
' through ClearDIDOForTimeout when communication fails. Shared globals such as g_strErrMessage,
' g_flgUpdate, g_iDisconnectedCount and the selected node carry state between the tick handler and
' the readers. The remaining handlers keep the station number and timeout in range and stop users
' from typing into or deleting from the setting combo boxes.
Imports System.Text
Imports System.Management
Imports System.Runtime.InteropServices
Imports System.Threading

Partial Public Class ModuleSettingsForm10
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
#End Region

    ''' <summary>
    ''' Fills the station, protocol, baud rate, parity, stop bits, timeout and version controls from
    ''' one read reply. The reply is split into 4-character hex fields at positions 1, 5, 9, 13, 17
    ''' and 21. When the read fails, each control falls back to the cached module info or the global
    ''' port settings.
    ''' </summary>
    Private Sub ReadModuleCommParameters(ByVal sWholeModuleType As String)
        Dim i As Integer
        Dim iValue As Integer
        Dim sHex As String

        Dim sData As String = ""
        Dim sModuleType As String

        ' In update mode the caption is the node text minus its first three characters, and the
        ' station is fixed at 0.
        If g_flgUpdate Then
            g_sCaption = Microsoft.VisualBasic.Right(sWholeModuleType, Len(sWholeModuleType) - 3)
            g_iStation = 0
            SetComponents(True)
        Else

            ' Otherwise the node text starts with the station in parentheses. For example,
            ' "(3)Name" gives i = 3, station Val("3") = 3 and caption "Name".
            i = InStr(sWholeModuleType, ")")
            g_sCaption = Microsoft.VisualBasic.Right(sWholeModuleType, Len(sWholeModuleType) - i)

            g_iStation = Val(Mid(sWholeModuleType, 2, i - 2))
            SetComponents(False)
        End If
        g_iModInfoIndex = g_SelectedNode.Index

        ' With this key set, only the station number is shown and no module read is made.
        If g_sGartatiaKey = "GartatiaKey" Then
            txtDec.Text = g_iStation
        Else
            sHex = ""
            sModuleType = ""

            g_isInSearching = True


            ' The log tag is characters 2 to 5 of the group box caption followed by "ReadModule".
            g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadModule"
            ' TCP is tried first. RTU or ASCII is used only while the last error is "OK". If no
            ' branch runs, sData stays empty, so every section below takes its fallback path.
            If _useTcp Then
                sData = Modbus03H_TCP(g_iStation, 299, _
                                                                     6, False)
            ElseIf g_sProtocol = "RTU" And g_strErrMessage = "OK" Then
                sData = Modbus03H_RTU(g_iStation, 299, _
                                                                     6, False)
            ElseIf g_sProtocol = "ASCII" And g_strErrMessage = "OK" Then
                sData = Modbus03H_ASCII(g_iStation, 299, _
                                                                     6, False)
            End If

            g_isInSearching = False
            ' A stop request ends the method before any control is changed.
            If g_flgStopQuerying Then
                Exit Sub
            End If

            If g_strErrMessage = "OK" And sData <> "" Then
                ' The first field is the station address. For "0001", iValue is 1 and Hex gives
                ' "1", which is padded to "01". For "00FF" the result is "FF".
                sModuleType = Mid(sData, 1, 4)
                iValue = Val("&H" & sModuleType)
                sHex = Hex(iValue)

                txtHex.Text = IIf(Len(sHex) = 1, "0" & sHex, sHex)
                ' These cached values are what the failure path below restores when a later read
                ' fails.
                g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationDec = iValue
                g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationHex = txtHex.Text
                ' In update mode the hex box is prefixed with an asterisk.
                If g_flgUpdate Then
                    txtHex.Text = "*" & txtHex.Text
                End If
                txtDec.Text = iValue
            Else
                ' On a COM disconnect the controls are left as they are. ComIsDisconnected runs
                ' only when not on Ethernet.
                If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                    If Not g_isEthernetConnected Then
                        ComIsDisconnected()
                    End If
                    Exit Sub
                End If

                txtDec.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationDec
                txtHex.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationHex
                If g_flgUpdate Then
                    txtHex.Text = "*" & txtHex.Text
                End If
            End If

            'Protocol
            If g_strErrMessage = "OK" And sData <> "" Then
                ' The second field is the protocol code 0, 1 or 2. Any other code leaves the combo
                ' unchanged.
                sModuleType = Mid(sData, 5, 4)
                If sModuleType = "0000" Then
                    cboProtocol.Text = "Modbus-RTU"
                ElseIf sModuleType = "0001" Then
                    cboProtocol.Text = "Modbus-ASCII"
                ElseIf sModuleType = "0002" Then
                    cboProtocol.Text = "Modbus-Free"
                End If
            Else ' read from protocol buffer, not protocol setting
                ' The fallback shows the protocol the program is currently talking with, not the
                ' module's stored setting.
                If g_sProtocol = "RTU" Then
                    cboProtocol.Text = "Modbus-RTU"
                ElseIf g_sProtocol = "ASCII" Then
                    cboProtocol.Text = "Modbus-ASCII"
                ElseIf g_sProtocol = "Free" Then
                    cboProtocol.Text = "Modbus-Free"
                End If
            End If

            'Baud Rate
            If g_strErrMessage = "OK" And sData <> "" Then
                ' The third field is an index into the baud table. For example, "0003" gives 9600
                ' and "000A" gives 230400. Codes above "000F" leave the combo unchanged.
                sModuleType = Mid(sData, 9, 4)
                If sModuleType = "0000" Then
                    cboBaudRate.Text = "1200"
                ElseIf sModuleType = "0001" Then
                    cboBaudRate.Text = "2400"
                ElseIf sModuleType = "0002" Then
                    cboBaudRate.Text = "4800"
                ElseIf sModuleType = "0003" Then
                    cboBaudRate.Text = "9600"
                ElseIf sModuleType = "0004" Then
                    cboBaudRate.Text = "14400"
                ElseIf sModuleType = "0005" Then
                    cboBaudRate.Text = "19200"
                ElseIf sModuleType = "0006" Then
                    cboBaudRate.Text = "28800"
                ElseIf sModuleType = "0007" Then
                    cboBaudRate.Text = "38400"
                ElseIf sModuleType = "0008" Then
                    cboBaudRate.Text = "57600"
                ElseIf sModuleType = "0009" Then
                    cboBaudRate.Text = "115200"
                ElseIf sModuleType = "000A" Then
                    cboBaudRate.Text = "230400"
                ElseIf sModuleType = "000B" Then
                    cboBaudRate.Text = "460800"
                ElseIf sModuleType = "000C" Then
                    cboBaudRate.Text = "921600"
                ElseIf sModuleType = "000D" Then
                    cboBaudRate.Text = "1843200"
                ElseIf sModuleType = "000E" Then
                    cboBaudRate.Text = "3686400"
                ElseIf sModuleType = "000F" Then
                    cboBaudRate.Text = "4500000"
                End If
            Else
                cboBaudRate.Text = g_iBaudRate
            End If

            'Parity
            If g_strErrMessage = "OK" And sData <> "" Then
                ' Both paths end with a 4-digit code so that one mapping below sets the combo.
                sModuleType = Mid(sData, 13, 4)
            Else
                ' In the fallback, the first character of g_sSettings ("n", "o" or "e") becomes
                ' "0000", "0001" or "0002". Any other character stays a single character, matches
                ' nothing, and leaves the parity combo as it was.
                sModuleType = Mid(g_sSettings, 1, 1)
                If sModuleType = "n" Then
                    sModuleType = "0000"
                ElseIf sModuleType = "o" Then
                    sModuleType = "0001"
                ElseIf sModuleType = "e" Then
                    sModuleType = "0002"
                End If
            End If

            If sModuleType = "0000" Then
                cboParity.Text = "None"
            ElseIf sModuleType = "0001" Then
                cboParity.Text = "Odd"
            ElseIf sModuleType = "0002" Then
                cboParity.Text = "Even"
            End If

            'Stop Bit
            If g_strErrMessage = "OK" And sData <> "" Then
                ' The fifth field is the stop-bit code.
                sModuleType = Mid(sData, 17, 4)
            Else
                ' In the fallback, the fifth character of g_sSettings is mapped: "1" becomes
                ' "0000" and "2" becomes "0001".
                sModuleType = Mid(g_sSettings, 5, 1)
                If sModuleType = "1" Then
                    sModuleType = "0000"
                ElseIf sModuleType = "2" Then
                    sModuleType = "0001"
                End If
            End If

            If sModuleType = "0000" Then
                cboStopBits.Text = "1"
            ElseIf sModuleType = "0001" Then
                cboStopBits.Text = "2"
            End If

            'Modbus Timeout
            If g_strErrMessage = "OK" And sData <> "" Then
                ' The sixth field is the timeout. It is decoded with GetHexValue and cached in
                ' iWaitTime so the fallback path can show it later.
                sModuleType = Mid(sData, 21, 4)
                iValue = GetHexValue(sModuleType)
                g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iWaitTime = iValue
            Else
                iValue = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iWaitTime
            End If
            txtTimeout.Text = iValue

            ' The version is read live only after a successful settings read. Otherwise the cached
            ' version string is shown.
            If g_strErrMessage = "OK" And sData <> "" Then
                ReadVersion(txtVer)
            Else
                txtVer.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer
            End If
        End If
    End Sub

    ''' <summary>
    ''' Blanks the I/O, analog grid, Wi-Fi and network fields and shows sPassMsg with an error icon
    ''' in the main status bar.
    ''' </summary>
    Private Sub ClearDIDOForTimeout(ByVal sPassMsg As String)
        Dim i As Integer, j As Integer
        Dim x As Integer

        ' On Ethernet, the fields are cleared only after g_iDisconnectedCount reaches
        ' g_iDisconnectedLimit, so brief drops do not blank the form.
        If g_isEthernetConnected Then
            If g_iDisconnectedCount < g_iDisconnectedLimit Then
                Exit Sub
            End If
            ' Once the count passes 1,000,000 it is pulled back to limit + 10. This keeps it above
            ' the limit while stopping its growth.
            If g_iDisconnectedCount > 1000000 Then
                g_iDisconnectedCount = g_iDisconnectedLimit + 10
            End If
        End If
        'For I/O
        For x = 0 To UBound(cmdDO)
            cmdDO(x).Image = frmMainMDI.Image16.Images(5)
            cmdCommFailSafe(x).Image = frmMainMDI.Image16.Images(5)
            cmdPowerOnDO(x).Image = frmMainMDI.Image16.Images(5)
        Next

        With GridAI
            For i = 0 To .RowCount - 1
                For j = 0 To .ColumnCount - 1
                    ' Only even-indexed grid columns (0, 2, 4, …) are blanked. Odd columns keep
                    ' their content.
                    If j Mod 2 = 0 Then
                        .Rows(i).Cells(j).Value = ""
                    End If
                Next
            Next
        End With

        txtTimeoutCFS.Text = ""
        txtDO.Text = ""

        cboMode.Text = ""
        txtID.Text = ""
        txtSSID.Text = ""
        cboChannel.Text = ""
        txtPassword.Text = ""
        cboPower.Text = ""
        cboProtocolWiFi.Text = ""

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

        frmMainMDI.Status4.Text = sPassMsg
        frmMainMDI.Status4.Image = frmMainMDI.Image16.Images(3)
    End Sub

    ''' <summary>
    ''' Steps the station number up, wrapping 255 back to 1.
    ''' </summary>
    Private Sub cmdUp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUp.Click
        If Val(txtDec.Text) = 255 Then
            txtDec.Text = 1
        Else
            txtDec.Text = Val(txtDec.Text) + 1
        End If
    End Sub

    Private Sub cmdDown_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDown.Click
        ' Steps the station number down. Any value of 1 or less, including empty text, wraps to
        ' 255.
        If Val(txtDec.Text) <= 1 Then
            txtDec.Text = 255
        Else
            txtDec.Text = Val(txtDec.Text) - 1
        End If
    End Sub

    Private Sub txtDec_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDec.Leave
        ' Keeps the station within 1 to 255 when focus leaves. Empty or non-numeric text has Val 0
        ' and becomes 1.
        If Val(txtDec.Text) = 0 Then
            txtDec.Text = 1
        ElseIf Val(txtDec.Text) > 255 Then
            txtDec.Text = 255
        End If
    End Sub

    Private Sub txtDec_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtDec.KeyPress
        ' Only backspace (code 8) and the digits 0 to 9 get through. Any other key is replaced
        ' with Chr(0), which suppresses it.
        If Not (Asc(eventArgs.KeyChar) = 8 OrElse (Asc(eventArgs.KeyChar) >= Asc("0") AndAlso Asc(eventArgs.KeyChar) <= Asc("9"))) Then
            eventArgs.KeyChar = Chr(0)
        End If
    End Sub

    Private Sub txtTimeout_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTimeout.Leave
        ' Rewriting the text through Val normalizes it. For example, "" becomes "0" and "007"
        ' becomes "7". Values over 65535 are then clamped.
        txtTimeout.Text = Val(txtTimeout.Text)
        If Val(txtTimeout.Text) > 65535 Then
            txtTimeout.Text = 65535
        End If
    End Sub

    Private Sub txtTimeout_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtTimeout.KeyPress
        If Not (Asc(eventArgs.KeyChar) = 8 OrElse (Asc(eventArgs.KeyChar) >= Asc("0") AndAlso Asc(eventArgs.KeyChar) <= Asc("9"))) Then
            eventArgs.KeyChar = Chr(0)
        End If
    End Sub

    ''' <summary>
    ''' Delete is not delivered to KeyPress, so it is caught here. The text is saved on KeyDown and
    ''' restored on KeyUp. The same pattern repeats for the parity, stop-bit and protocol combos,
    ''' and all four share m_sPreCboText and m_flgPressDel.
    ''' </summary>
    Private Sub cboBaudRate_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboBaudRate.KeyDown
        If eventArgs.KeyCode = System.Windows.Forms.Keys.Delete Then
            m_sPreCboText = cboBaudRate.Text
            m_flgPressDel = True
        Else
            m_flgPressDel = False
        End If
    End Sub

    Private Sub cboBaudRate_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboBaudRate.KeyUp
        If m_flgPressDel Then
            cboBaudRate.Text = m_sPreCboText
        End If
    End Sub

    Private Sub cboBaudRate_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboBaudRate.KeyPress
        ' Typing is blocked completely, so the combo only ever holds values picked from its list
        ' or set by the code.
        eventArgs.KeyChar = Chr(0) 'To not let user input. or cause mismatched errors
    End Sub

    Private Sub cboParity_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboParity.KeyDown
        If eventArgs.KeyCode = System.Windows.Forms.Keys.Delete Then
            m_sPreCboText = cboParity.Text
            m_flgPressDel = True
        Else
            m_flgPressDel = False
        End If
    End Sub

    Private Sub cboParity_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboParity.KeyUp
        If m_flgPressDel Then
            cboParity.Text = m_sPreCboText
        End If
    End Sub

    Private Sub cboParity_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboParity.KeyPress
        eventArgs.KeyChar = Chr(0) 'To not let user input. or cause mismatched errors
    End Sub

    'cboStopBits
    Private Sub cboStopBits_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboStopBits.KeyDown
        If eventArgs.KeyCode = System.Windows.Forms.Keys.Delete Then
            m_sPreCboText = cboStopBits.Text
            m_flgPressDel = True
        Else
            m_flgPressDel = False
        End If
    End Sub

    Private Sub cboStopBits_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboStopBits.KeyUp
        If m_flgPressDel Then
            cboStopBits.Text = m_sPreCboText
        End If
    End Sub

    Private Sub cboStopBits_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboStopBits.KeyPress
        eventArgs.KeyChar = Chr(0) 'To not let user input. or cause mismatched errors
    End Sub

    Private Sub cboProtocol_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboProtocol.KeyDown
        If eventArgs.KeyCode = System.Windows.Forms.Keys.Delete Then
            m_sPreCboText = cboProtocol.Text
            m_flgPressDel = True
        Else
            m_flgPressDel = False
        End If
    End Sub

    Private Sub cboProtocol_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboProtocol.KeyUp
        If m_flgPressDel Then
            cboProtocol.Text = m_sPreCboText
        End If
    End Sub

    Private Sub cboProtocol_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboProtocol.KeyPress
        eventArgs.KeyChar = Chr(0) 'To not let user input. or cause mismatched errors
    End Sub

    ''' <summary>
    ''' Each tick optionally reloads the form, refreshes DI/DO, and reads the module settings once
    ''' when polling begins. It then retunes its own interval to the time the tick took.
    ''' </summary>
    Private Sub TimerSearch_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TimerSearch.Tick
        Dim tStart As Long, tEnd As Long, i As Long

        ' With this key set, no polling is done.
        If g_sGartatiaKey = "GartatiaKey" Then
            Exit Sub
        End If

        If g_flgReloadFrom Then
            ' The reload flag runs the form's load handler once and is then cleared. After the
            ' reload, a mismatch clears the fields but polling continues. Any other error clears
            ' them and ends the tick.
            frm1269_Load(eventSender, eventArgs)
            g_flgReloadFrom = False

            If g_strErrMessage = "Mismatched module" Then
                ClearDIDOForTimeout(g_strErrMessage) ' Mismatched Module
            ElseIf g_strErrMessage <> "OK" Then
                ClearDIDOForTimeout("Disconnected")
                Exit Sub
            End If
        End If

        ' A COM disconnect stops the timer for good. Something else must re-enable it.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            TimerSearch.Enabled = False
            Exit Sub
        End If

        ' Ticks are 100 ns each, so dividing by 10000 gives milliseconds.
        tStart = Now.Ticks / 10000

        If g_flgQueryDIDO Then
            DisplayDIDO()
        End If

        ' Enabled is checked again so that a stop during DisplayDIDO ends the tick.
        If Not TimerSearch.Enabled Then Exit Sub

        ' The g_str0921 message is consumed once. It is reset to "OK" and this tick's read is
        ' skipped.
        If g_strErrMessage = g_str0921 Then
            g_strErrMessage = "OK"
            Exit Sub
        End If

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Exit Sub
        End If

        If g_strErrMessage = "OK" Then
            ' The status text "Polling" acts as a latch. The full settings read runs only on the
            ' first good tick after a non-polling state, and later ticks only refresh DI/DO.
            If frmMainMDI.Status4.Text <> "Polling" Then
                ReadModuleCommParameters(g_SelectedNode.Text)

                If Not g_flgUpdate Then
                    ReadVersion(txtVer)
                End If
                ReadPODO(False)

                ReadCFS(False)
                ReadWiFi(False)
            End If
            frmMainMDI.Status4.Text = "Polling"
        Else
            ' A module mismatch is shown with its own message. Every other failure is shown as
            ' "Disconnected".
            If g_strErrMessage = "Mismatched module" Then
                ClearDIDOForTimeout(g_strErrMessage) ' Mismatched Module
            Else
                ClearDIDOForTimeout("Disconnected")
            End If
        End If

        ' Only Ethernet counts consecutive failures. A good tick resets the count, which
        ' ClearDIDOForTimeout compares with the limit on later ticks.
        If g_isEthernetConnected Then
            If g_strErrMessage = "OK" Then
                g_iDisconnectedCount = 0
            Else
                g_iDisconnectedCount = g_iDisconnectedCount + 1
            End If
        End If

        ' Errors from the interval adjustment below are ignored so a tick never fails here.
        On Error Resume Next

        tEnd = Now.Ticks / 10000

        ' The new interval is the elapsed time plus 50 ms, applied with another 100 ms only when
        ' it differs from the current interval by more than 50. For example, a 400 ms tick gives i
        ' = 450, so an interval of 200 becomes 550. The next 400 ms tick gives |550 − 450| = 100,
        ' so the interval is set to 550 again.
        i = tEnd - tStart + 50
        If Math.Abs(TimerSearch.Interval - i) > 50 Then
            TimerSearch.Interval = i + 100
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds a module type string from a reply and compares it with g_sModuleType.
    ''' </summary>
    Private Function IsModuleMatched(ByVal sRet As String) As Boolean
        Dim Code As String, sCpuAddress1 As String, sCpuAddress2 As String, i1 As Integer, i2 As Integer

        ' The type is the first 4 characters plus two characters taken from the hex bytes at
        ' positions 5–6 and 7–8. A zero byte adds nothing. For example, "01234100" gives "0123" &
        ' "A" & "" = "0123A".
        Code = Mid(sRet, 1, 4)
        sCpuAddress1 = Mid(sRet, 5, 2)
        sCpuAddress2 = Mid(sRet, 7, 2)
        i1 = Val("&H" & sCpuAddress1)
        i2 = Val("&H" & sCpuAddress2)

        If i1 = 0 Then
            sCpuAddress1 = ""
        Else
            sCpuAddress1 = Chr(i1)
        End If
        If i2 = 0 Then
            sCpuAddress2 = ""
        Else
            sCpuAddress2 = Chr(i2)
        End If
        Code = Code & sCpuAddress1 & sCpuAddress2

        If g_sModuleType = Code Then
            IsModuleMatched = True
        Else
            IsModuleMatched = False
        End If
    End Function
End Class
