' Reads a module's communication settings over Modbus and shows them on the form, polls the module
' on a timer, and blanks the display when communication fails. TimerSearch_Tick drives each cycle:
' it may reload the form and refresh DI/DO, and on an OK cycle whose status text is not yet
' "Polling" it calls ReadModuleCommParameters and the other readers once, then sets that status so
' they do not run again. The global g_strErrMessage, set by the protocol calls, decides nearly
' every branch, and g_iDisconnectedCount decides when ClearDIDOForTimeout blanks an Ethernet
' module. The combo-box key handlers share m_sPreCboText and m_flgPressDel to block typing and
' undo Delete, while txtDec and txtTimeout are clamped when focus leaves them.
Partial Public Class DigitalOutputForm4
    Inherits System.Windows.Forms.Form
#Region "Declares"

#End Region

#Region "Form Control"
    ''' <summary>
    ''' Takes the caption and station from the tree node text, then reads six holding registers from
    ''' &amp;H12B. Each register comes back as four hex characters, giving unit ID, protocol, baud,
    ''' parity, stop bits and wait time in that order. When the read fails, each field falls back to
    ''' the cached module info or to the global serial settings.
    ''' </summary>
    Private Sub ReadModuleCommParameters(ByVal sWholeModuleType As String)
        Dim sData As String = ""
        Dim iValue As Integer
        Dim iUnitID As Integer
        Dim sHighByte As String
        Dim sLowByte As String
        Dim sTmp As String
        Dim iSlavePos As Integer

        ' In update mode the first three characters are dropped and station 0 is used.
        If g_flgUpdate Then
            g_sCaption = Microsoft.VisualBasic.Right(sWholeModuleType, Len(sWholeModuleType) - 3)
            g_iStation = 0
            SetComponents(True)
        Else
            ' Node text such as "(3)ABC" gives iSlavePos 3, caption "ABC", and station Val(Mid(s,
            ' 2, 1)) = 3.
            iSlavePos = InStr(sWholeModuleType, ")")
            g_sCaption = Microsoft.VisualBasic.Right(sWholeModuleType, Len(sWholeModuleType) - iSlavePos)
            g_iStation = Val(Mid(sWholeModuleType, 2, iSlavePos - 2))
            SetComponents(False)
        End If

        ' This index selects the cached arrModuleInfo entry that is both written on success and
        ' read as the fallback below.
        g_iModInfoIndex = g_SelectedNode.Index
        ' With this key value the station number is shown and the method returns before any bus
        ' traffic.
        If g_sGartatiaKey = "GartatiaKey" Then
            txtDec.Text = CStr(g_iStation)
            Exit Sub
        End If

        sHighByte = ""
        sLowByte = ""
        g_isInSearching = True
        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadModule"
        ' If no branch matches, sData stays "" and every section below takes its fallback path.
        If _usesTcp Then
            sData = modModbusTCP.Modbus03H_TCP(g_iStation, &H12B, 6, False)
        ElseIf g_sProtocol = "RTU" And g_strErrMessage = "OK" Then
            sData = modModbusRTU.Modbus03H_RTU(g_iStation, &H12B, 6, False)
        ElseIf g_sProtocol = "ASCII" And g_strErrMessage = "OK" Then
            sData = modModbusASCII.Modbus03H_ASCII(g_iStation, &H12B, 6, False)
        End If
        g_isInSearching = False
        ' The stop flag is checked only after the request has finished, so a pending stop discards
        ' this response.
        If g_flgStopQuerying Then Exit Sub

        'Get the Station ID
        If g_strErrMessage = "OK" And sData <> "" Then '符合Modbus protocol的命令都算 (excluding special cases ) 
            ' The first register is the unit ID; "0003..." gives 3 and is shown as hex "03",
            ' padded to two digits.
            sHighByte = Mid(sData, 1, 4)
            iUnitID = Val("&H" & sHighByte)
            sTmp = Hex(iUnitID)
            txtHex.Text = IIf(Len(sTmp) = 1, "0" & sTmp, sTmp)
            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationDec = CStr(iUnitID)
            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationHex = txtHex.Text
            ' The "*" prefix marks update mode in the hex box; the cache keeps the unprefixed
            ' value.
            If g_flgUpdate Then txtHex.Text = "*" & txtHex.Text

            txtDec.Text = CStr(iUnitID)
        ElseIf g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            If g_isEthernetConnected = False Then
                ComIsDisconnected()
            End If
            Exit Sub
        Else
            ' On any other failure the last successfully read station values are shown again.
            txtDec.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationDec
            txtHex.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationHex

            If g_flgUpdate Then txtHex.Text = "*" & txtHex.Text
        End If

        'Get the protocol
        If g_strErrMessage = "OK" And sData <> "" Then
            ' The second register holds the protocol code; a code outside 0 to 2 leaves the combo
            ' text unchanged.
            sLowByte = Mid(sData, 5, 4)

            If sLowByte = "0000" Then
                cboProtocol.Text = "Modbus-RTU"
            ElseIf sLowByte = "0001" Then
                cboProtocol.Text = "Modbus-ASCII"
            ElseIf sLowByte = "0002" Then
                cboProtocol.Text = "Modbus-Free"
            End If
        ElseIf g_sProtocol = "RTU" Then
            cboProtocol.Text = "Modbus-RTU"
        ElseIf g_sProtocol = "ASCII" Then
            cboProtocol.Text = "Modbus-ASCII"
        ElseIf g_sProtocol = "Free" Then
            cboProtocol.Text = "Modbus-Free"
        End If

        'Get the baudrate
        If g_strErrMessage = "OK" And sData <> "" Then
            ' The third register is an index into a fixed baud list; for example "0003" shows 9600
            ' and "000F" shows 4500000.
            sLowByte = Mid(sData, 9, 4)
            If sLowByte = "0000" Then
                cboBaudRate.Text = "1200"
            ElseIf (sLowByte = "0001") Then
                cboBaudRate.Text = "2400"
            ElseIf (sLowByte = "0002") Then
                cboBaudRate.Text = "4800"
            ElseIf (sLowByte = "0003") Then
                cboBaudRate.Text = "9600"
            ElseIf (sLowByte = "0004") Then
                cboBaudRate.Text = "14400"
            ElseIf (sLowByte = "0005") Then
                cboBaudRate.Text = "19200"
            ElseIf (sLowByte = "0006") Then
                cboBaudRate.Text = "28800"
            ElseIf (sLowByte = "0007") Then
                cboBaudRate.Text = "38400"
            ElseIf (sLowByte = "0008") Then
                cboBaudRate.Text = "57600"
            ElseIf (sLowByte = "0009") Then
                cboBaudRate.Text = "115200"
            ElseIf (sLowByte = "000A") Then
                cboBaudRate.Text = "230400"
            ElseIf (sLowByte = "000B") Then
                cboBaudRate.Text = "460800"
            ElseIf (sLowByte = "000C") Then
                cboBaudRate.Text = "921600"
            ElseIf (sLowByte = "000D") Then
                cboBaudRate.Text = "1843200"
            ElseIf (sLowByte = "000E") Then
                cboBaudRate.Text = "3686400"
            ElseIf (sLowByte = "000F") Then
                cboBaudRate.Text = "4500000"
            End If
        Else
            ' Without a response the current global baud rate is shown instead of the module's.
            cboBaudRate.Text = CStr(g_iBaudRate)
        End If

        If g_strErrMessage = "OK" And sData <> "" Then
            sLowByte = Mid(sData, 13, 4)
        Else
            ' The first character of g_sSettings (n, o or e) is turned into the same register
            ' code, so one mapping below serves both paths.
            sLowByte = Mid(g_sSettings, 1, 1)
            If sLowByte = "n" Then
                sLowByte = "0000"
            ElseIf sLowByte = "o" Then
                sLowByte = "0001"
            ElseIf sLowByte = "e" Then
                sLowByte = "0002"
            End If
        End If

        If sLowByte = "0000" Then
            cboParity.Text = "None"
        ElseIf sLowByte = "0001" Then
            cboParity.Text = "Odd"
        ElseIf sLowByte = "0002" Then
            cboParity.Text = "Even"
        End If

        If g_strErrMessage = "OK" And sData <> "" Then
            sLowByte = Mid(sData, 17, 4)
        Else
            ' The fifth character of g_sSettings holds the stop-bit count and is converted to
            ' register code 0000 or 0001.
            sLowByte = Mid(g_sSettings, 5, 1)
            If sLowByte = "1" Then
                sLowByte = "0000"
            ElseIf sLowByte = "2" Then
                sLowByte = "0001"
            End If
        End If

        If sLowByte = "0000" Then
            cboStopBits.Text = "1"
        ElseIf sLowByte = "0001" Then
            cboStopBits.Text = "2"
        End If

        If g_strErrMessage = "OK" And sData <> "" Then
            ' The sixth register holds the wait time, which is written into the cache so that
            ' later failed reads still show it.
            sLowByte = Mid(sData, 21, 4)
            iValue = GetHexValue(sLowByte)
            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iWaitTime = iValue
        Else
            iValue = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iWaitTime
        End If
        txtTimeout.Text = CStr(iValue)

        If g_strErrMessage = "OK" And sData <> "" Then '符合Modbus protocol的命令都算 (excluding special cases) 
            ' The version is requested only after a successful register read; otherwise the cached
            ' version string is shown.
            ReadVersion(txtVer)
        Else
            txtVer.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer
        End If
    End Sub

    ''' <summary>
    ''' Resets every DO/DI indicator, the AI grid and the WiFi/network fields to blank, then puts
    ''' sPassMsg in the status bar.
    ''' </summary>
    Private Sub ClearDIDOForTimeout(ByVal sPassMsg As String)
        Dim iRow As Integer
        Dim iCol As Integer
        Dim i As Integer
        Dim j As Integer

        ' For Ethernet, blanking waits until enough consecutive failures have been counted by
        ' TimerSearch_Tick.
        If g_isEthernetConnected Then
            If g_iDisconnectedCount < g_iDisconnectedLimit Then Exit Sub
            ' Capping the counter keeps it from overflowing; limit + 10 still passes the check
            ' above, so blanking continues.
            If g_iDisconnectedCount > 1000000 Then g_iDisconnectedCount = g_iDisconnectedLimit + 10
        End If

        ' All three image sets for each digital output are set to the same status image.
        For i = 0 To _digitalOutputCount - 1
            Me.cmdDO(i).Image = frmMainMDI.Image16.Images(5)
            Me.cmdCommFailSafe(i).Image = frmMainMDI.Image16.Images(5)
            Me.cmdPowerOnDO(i).Image = frmMainMDI.Image16.Images(5)
        Next i

        For j = 0 To _digitalInputCount - 1
            Me.DigitalInputPictures(j).Image = ImageBulb.Images(1)
        Next j

        With GridAI
            For iRow = 0 To .RowCount - 1
                For iCol = 0 To .ColumnCount - 1
                    ' Only even-numbered grid columns are cleared; odd columns keep their
                    ' contents.
                    If iCol Mod 2 = 0 Then .Rows(iRow).Cells(iCol).Value = ""
                Next iCol
            Next iRow
        End With

        Me.txtTimeoutCFS.Text = ""
        Me.txtDI.Text = ""
        Me.txtDO.Text = ""

        Me.cboMode.Text = ""
        Me.txtID.Text = ""
        Me.txtSSID.Text = ""
        Me.cboChannel.Text = ""
        Me.txtPassword.Text = ""
        Me.cboPower.Text = ""
        Me.cboProtocolWiFi.Text = ""
        Me.txtIP1.Text = ""
        Me.txtIP2.Text = ""
        Me.txtIP3.Text = ""
        Me.txtIP4.Text = ""
        Me.txtMask1.Text = ""
        Me.txtMask2.Text = ""
        Me.txtMask3.Text = ""
        Me.txtMask4.Text = ""
        Me.txtGway1.Text = ""
        Me.txtGway2.Text = ""
        Me.txtGway3.Text = ""
        Me.txtGway4.Text = ""
        Me.txtLPort.Text = ""
        Me.txtRPort.Text = ""

        ' The status text set here is not "Polling", so the next OK cycle of TimerSearch_Tick
        ' reads all parameters again.
        frmMainMDI.Status4.Text = sPassMsg
        frmMainMDI.Status4.Image = frmMainMDI.Image16.Images(3)
    End Sub

    Private Sub cmdUp_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles cmdUp.Click

        ' Stepping up from 255 wraps to 1, keeping the station within 1 to 255.
        If Val(Me.txtDec.Text) = 255 Then
            Me.txtDec.Text = 1
        Else
            Me.txtDec.Text = Val(Me.txtDec.Text) + 1
        End If

    End Sub

    Private Sub cmdDown_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles cmdDown.Click

        ' Stepping down from 1 or from 0 wraps to 255.
        If Val(Me.txtDec.Text) <= 1 Then
            Me.txtDec.Text = 255
        Else
            Me.txtDec.Text = Val(Me.txtDec.Text) - 1
        End If

    End Sub

    Private Sub txtDec_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDec.Leave
        ' An empty box gives Val = 0 and becomes 1; values above 255 are capped at 255.
        If Val(txtDec.Text) = 0 Then
            Me.txtDec.Text = 1
        ElseIf Val(txtDec.Text) > 255 Then
            Me.txtDec.Text = 255
        End If
    End Sub

    Private Sub txtDec_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDec.KeyPress
        ' Only backspace (code 8) and the digits 0 to 9 are accepted; any other key is replaced
        ' with Chr(0), which the box ignores.
        If Not (Asc(e.KeyChar) = 8 OrElse (Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57)) Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    Private Sub txtTimeout_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTimeout.Leave
        ' Val normalises the text, so "007" becomes "7" and an empty box becomes "0", before the
        ' 65535 cap is applied.
        txtTimeout.Text = Val(txtTimeout.Text)
        If Val(txtTimeout.Text) > 65535 Then txtTimeout.Text = 65535
    End Sub

    Private Sub txtTimeout_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTimeout.KeyPress
        If Not (Asc(e.KeyChar) = 8 OrElse (Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57)) Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    Private Sub cboBaudRate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboBaudRate.KeyDown
        ' The text is saved on Delete and put back in KeyUp, so Delete cannot clear the combo; the
        ' two fields are shared by all four combos.
        If e.KeyCode = Keys.Delete Then
            m_sPreCboText = Me.cboBaudRate.Text
            m_flgPressDel = True
        Else
            m_flgPressDel = False
        End If
    End Sub

    Private Sub cboBaudRate_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboBaudRate.KeyUp
        If m_flgPressDel Then Me.cboBaudRate.Text = m_sPreCboText
    End Sub

    ''' <summary>
    ''' Every typed character is discarded, so the value can change only by picking from the list.
    ''' </summary>
    Private Sub cboBaudRate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboBaudRate.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    ''' <summary>
    ''' Same Delete-undo pattern as cboBaudRate, using the same shared fields.
    ''' </summary>
    Private Sub cboParity_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboParity.KeyDown
        If e.KeyCode = Keys.Delete Then
            m_sPreCboText = Me.cboParity.Text
            m_flgPressDel = True
        Else
            m_flgPressDel = False
        End If
    End Sub

    Private Sub cboParity_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboParity.KeyUp
        If m_flgPressDel Then Me.cboParity.Text = m_sPreCboText
    End Sub

    Private Sub cboParity_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboParity.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    ''' <summary>
    ''' Same Delete-undo pattern as cboBaudRate, using the same shared fields.
    ''' </summary>
    Private Sub cboStopBits_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboStopBits.KeyDown
        If e.KeyCode = Keys.Delete Then
            m_sPreCboText = Me.cboStopBits.Text
            m_flgPressDel = True
        Else
            m_flgPressDel = False
        End If
    End Sub

    Private Sub cboStopBits_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboStopBits.KeyUp
        If m_flgPressDel Then Me.cboStopBits.Text = m_sPreCboText
    End Sub

    Private Sub cboStopBits_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboStopBits.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    ''' <summary>
    ''' Same Delete-undo pattern as cboBaudRate, using the same shared fields.
    ''' </summary>
    Private Sub cboProtocol_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboProtocol.KeyDown
        If e.KeyCode = Keys.Delete Then
            m_sPreCboText = Me.cboProtocol.Text
            m_flgPressDel = True
        Else
            m_flgPressDel = False
        End If
    End Sub

    Private Sub cboProtocol_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboProtocol.KeyUp
        If m_flgPressDel Then Me.cboProtocol.Text = m_sPreCboText
    End Sub

    Private Sub cboProtocol_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboProtocol.KeyPress
        e.KeyChar = Chr(0)
    End Sub
#End Region

#Region "TimerSearch"
    ''' <summary>
    ''' One polling cycle; at the end it also adjusts the timer interval to match how long the cycle
    ''' took.
    ''' </summary>
    Private Sub TimerSearch_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerSearch.Tick
        Dim lTimeStart As Long
        Dim lTimeEnd As Long
        Dim lTimeSpan As Long

        ' Ticks divided by 10000 give milliseconds.
        lTimeStart = Now.Ticks / 10000

        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub

        ' A pending reload runs the form load once; if that leaves an error, the display is
        ' blanked and the cycle ends.
        If g_flgReloadFrom Then
            frm1255_Load(sender, e)
            g_flgReloadFrom = False
            If g_strErrMessage <> "OK" Then
                ClearDIDOForTimeout("Disconnected")
                Exit Sub
            End If
        End If
        ' A serial disconnect turns the timer off, so polling stops until something enables it
        ' again.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            '                Stop the loop when the frmset is running:
            '                the COM port is not available for the communication
            TimerSearch.Enabled = False

            Exit Sub
        End If

        If g_flgQueryDIDO Then DisplayDIDO()
        ' DisplayDIDO can disable the timer, so the flag is checked again before going on.
        If Me.TimerSearch.Enabled = False Then Exit Sub

        ' This message is turned back into "OK" and the rest of the cycle is skipped, so the next
        ' tick proceeds normally.
        If g_strErrMessage = g_str0921 Then
            g_strErrMessage = "OK"
            Exit Sub
        End If

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Exit Sub
        End If

        If g_strErrMessage = "OK" Then
            ' The full parameter read runs only while the status is not "Polling", which happens
            ' after start-up or after a blanking.
            If frmMainMDI.Status4.Text <> "Polling" Then
                ReadModuleCommParameters(g_SelectedNode.Text)
                ' The version is read here only outside update mode.
                If g_flgUpdate Then
                Else
                    ReadVersion(txtVer)
                End If
                ReadPODO(False)
                ReadCFS(False)
                ReadWiFi(False)
            End If
            frmMainMDI.Status4.Text = "Polling"
        Else
            If g_strErrMessage = "Mismatched module" Then
                ClearDIDOForTimeout(g_strErrMessage)
            Else
                ClearDIDOForTimeout("Disconnected")
            End If
        End If

        ' Counting consecutive Ethernet failures feeds the threshold test in ClearDIDOForTimeout;
        ' one OK cycle resets it.
        If g_isEthernetConnected Then
            If g_strErrMessage = "OK" Then
                g_iDisconnectedCount = 0
            Else
                g_iDisconnectedCount = g_iDisconnectedCount + 1
            End If
        End If

        '計算每次timer迴圈所需要的時間
        On Error Resume Next

        lTimeEnd = Now.Ticks / 10000
        ' For example, a 300 ms cycle gives a span of 350; with a 200 ms interval the gap of 150
        ' is over 50, so the interval becomes 450.
        lTimeSpan = lTimeEnd - lTimeStart + 50
        If Math.Abs(TimerSearch.Interval - lTimeSpan) > 50 Then
            TimerSearch.Interval = lTimeSpan + 100
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds a module name from a reply and compares it with g_sModuleType. The first four
    ''' characters are kept, and the next two hex pairs become characters, with 00 dropped; for
    ''' example, "12344100" gives "1234A".
    ''' </summary>
    Private Function IsModuleMatched(ByVal sRet As String) As Boolean
        Dim sHead As String
        Dim sCh1Val As String
        Dim sCh2Val As String
        Dim iCh1Val As Integer
        Dim iCh2Val As Integer

        sHead = Mid(sRet, 1, 4)
        sCh1Val = Mid(sRet, 5, 2)
        sCh2Val = Mid(sRet, 7, 2)

        iCh1Val = Val("&H" & sCh1Val)
        iCh2Val = Val("&H" & sCh2Val)

        If iCh1Val = 0 Then
            sCh1Val = ""
        Else
            sCh1Val = Chr(iCh1Val)
        End If

        If iCh2Val = 0 Then
            sCh2Val = ""
        Else
            sCh2Val = Chr(iCh2Val)
        End If

        sRet = sHead & sCh1Val & sCh2Val

        If g_sModuleType = sRet Then
            Return True
        Else
            Return False
        End If
    End Function
#End Region

End Class
