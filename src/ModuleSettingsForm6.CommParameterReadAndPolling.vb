' Reads a module's communication settings (station, protocol, baud rate, parity, stop bits,
' response timeout and version) with a six-register Modbus read starting at address 299 and shows
' them in the form. When that read fails, it falls back to the cached module info or the global
' port settings. A timer handler drives the polling: it reloads the form on request, refreshes
' DI/DO, and reads every parameter group once whenever the status text is not yet "Polling". It
' blanks all fields through ClearDIDOForTimeout when communication fails, and retunes its own
' interval from the measured tick time. Keyboard handlers limit text boxes to digits and stop
' typing or deleting in the combo boxes.
Option Strict Off
Option Explicit On

Partial Public Class ModuleSettingsForm6
    Inherits System.Windows.Forms.Form

#Region "Read"
    ''' <summary>
    ''' Gets the station from the node text unless in update mode, where the station is 0 and the
    ''' caption drops the first three characters. For "(12)Name", InStr finds ")" at 4, so the
    ''' caption is "Name" and Mid(s, 2, 2) gives station 12.
    ''' </summary>
    Private Sub ReadModuleCommParameters(ByVal sWholeModuleType As String)
        Dim iDividerPos As Integer
        Dim sHex As String
        Dim sData As String
        Dim iVal As Integer
        Dim sTempData As String

        sTempData = ""
        If g_flgUpdate Then
            g_sCaption = Microsoft.VisualBasic.Right(sWholeModuleType, Len(sWholeModuleType) - 3)
            g_iStation = 0
            SetComponents(True)
        Else
            iDividerPos = InStr(sWholeModuleType, ")")
            g_sCaption = Microsoft.VisualBasic.Right(sWholeModuleType, Len(sWholeModuleType) - iDividerPos)
            g_iStation = Val(Mid(sWholeModuleType, 2, iDividerPos - 2))
            SetComponents(False)
        End If
        g_iModInfoIndex = g_SelectedNode.Index

        ' When g_sGartatiaKey equals "GartatiaKey", only the station is shown and no query is
        ' sent.
        If g_sGartatiaKey = "GartatiaKey" Then
            txtDec.Text = CStr(g_iStation)
            Exit Sub
        End If
        sHex = ""
        sData = ""
        ' g_isInSearching is true only while the query runs and is cleared before any result is
        ' examined.
        g_isInSearching = True
        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadModule"
        ' The reply is hex text, four characters per register: chars 1-4 station, 5-8 protocol,
        ' 9-12 baud code, 13-16 parity, 17-20 stop bits, 21-24 timeout. On serial links the query
        ' is sent only while g_strErrMessage is "OK"; otherwise sTempData stays "" and every
        ' section below takes its fallback branch.
        If _useTcp Then
            sTempData = Modbus03H_TCP(g_iStation, 299, 6, False)
        ElseIf g_sProtocol = "RTU" And g_strErrMessage = "OK" Then
            sTempData = Modbus03H_RTU(g_iStation, 299, 6, False)
        ElseIf g_sProtocol = "ASCII" And g_strErrMessage = "OK" Then
            sTempData = Modbus03H_ASCII(g_iStation, 299, 6, False)
        End If
        g_isInSearching = False
        ' A stop request leaves the form as it was, without applying a partial result.
        If g_flgStopQuerying Then
            Exit Sub
        End If

        If g_strErrMessage = "OK" And sTempData <> "" Then
            sData = Mid(sTempData, 1, 4)
            ' For "000C", iVal is 12 and Hex gives "C", padded to "0C". The station is cached in
            ' module info so that later failed reads can still show it.
            iVal = Val("&H" & sData) : sHex = Hex(iVal)
            txtHex.Text = IIf(Len(sHex) = 1, "0" & sHex, sHex)
            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationDec = iVal
            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationHex = txtHex.Text
            ' In update mode a leading asterisk marks the hex station.
            If g_flgUpdate Then txtHex.Text = "*" & txtHex.Text
            txtDec.Text = iVal
        ElseIf g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            If Not g_isEthernetConnected Then ComIsDisconnected()
            Exit Sub
        Else
            txtDec.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationDec
            txtHex.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationHex
            If g_flgUpdate Then txtHex.Text = "*" & txtHex.Text
        End If

        ' Protocol codes 0 to 2 map to the three Modbus modes. Any other code leaves the combo
        ' unchanged, and without a reply the global protocol setting is shown instead.
        If g_strErrMessage = "OK" And sTempData <> "" Then
            sData = Mid(sTempData, 5, 4)
            If sData = "0000" Then
                cboProtocol.Text = "Modbus-RTU"
            ElseIf sData = "0001" Then
                cboProtocol.Text = "Modbus-ASCII"
            ElseIf sData = "0002" Then
                cboProtocol.Text = "Modbus-Free"
            End If
        ElseIf g_sProtocol = "RTU" Then
            cboProtocol.Text = "Modbus-RTU"
        ElseIf g_sProtocol = "ASCII" Then
            cboProtocol.Text = "Modbus-ASCII"
        ElseIf g_sProtocol = "Free" Then
            cboProtocol.Text = "Modbus-Free"
        End If

        ' The baud register holds an index, not a rate: "0003" means 9600 and "000F" means
        ' 4500000. Comparisons are against uppercase hex text, so other spellings or larger codes
        ' leave the combo unchanged.
        If g_strErrMessage = "OK" And sTempData <> "" Then
            sData = Mid(sTempData, 9, 4)
            If sData = "0000" Then
                cboBaudRate.Text = "1200"
            ElseIf sData = "0001" Then
                cboBaudRate.Text = "2400"
            ElseIf sData = "0002" Then
                cboBaudRate.Text = "4800"
            ElseIf sData = "0003" Then
                cboBaudRate.Text = "9600"
            ElseIf sData = "0004" Then
                cboBaudRate.Text = "14400"
            ElseIf sData = "0005" Then
                cboBaudRate.Text = "19200"

            ElseIf sData = "0006" Then
                cboBaudRate.Text = "28800"
            ElseIf sData = "0007" Then
                cboBaudRate.Text = "38400"
            ElseIf sData = "0008" Then
                cboBaudRate.Text = "57600"
            ElseIf sData = "0009" Then
                cboBaudRate.Text = "115200"
            ElseIf sData = "000A" Then
                cboBaudRate.Text = "230400"
            ElseIf sData = "000B" Then
                cboBaudRate.Text = "460800"
            ElseIf sData = "000C" Then
                cboBaudRate.Text = "921600"
            ElseIf sData = "000D" Then
                cboBaudRate.Text = "1843200"
            ElseIf sData = "000E" Then
                cboBaudRate.Text = "3686400"
            ElseIf sData = "000F" Then
                cboBaudRate.Text = "4500000"
            End If
        Else
            cboBaudRate.Text = g_iBaudRate
        End If

        If g_strErrMessage = "OK" And sTempData <> "" Then
            sData = Mid(sTempData, 13, 4)
        Else
            ' The fallback turns the first settings character into the same register code (n, o, e
            ' become 0000, 0001, 0002), so one mapping below serves both the device and the
            ' fallback path. In a value like "n,8,1", 'n' gives None.
            sData = Mid(g_sSettings, 1, 1)
            If sData = "n" Then
                sData = "0000"
            ElseIf sData = "o" Then
                sData = "0001"
            ElseIf sData = "e" Then
                sData = "0002"
            End If
        End If
        If sData = "0000" Then
            cboParity.Text = "None"
        ElseIf sData = "0001" Then
            cboParity.Text = "Odd"
        ElseIf sData = "0002" Then
            cboParity.Text = "Even"
        End If

        If g_strErrMessage = "OK" And sTempData <> "" Then
            sData = Mid(sTempData, 17, 4)
        Else
            ' The fifth settings character, "1" or "2", becomes the stop-bit code 0000 or 0001 in
            ' the same way.
            sData = Mid(g_sSettings, 5, 1)
            If sData = "1" Then
                sData = "0000"
            ElseIf sData = "2" Then
                sData = "0001"
            End If
        End If
        If sData = "0000" Then
            cboStopBits.Text = "1"
        ElseIf sData = "0001" Then
            cboStopBits.Text = "2"
        End If

        ' The timeout word is cached in module info, so a failed read shows the last value
        ' received.
        If g_strErrMessage = "OK" And sTempData <> "" Then
            sData = Mid(sTempData, 21, 4)
            iVal = GetHexValue(sData)
            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iWaitTime = iVal
        Else
            iVal = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iWaitTime
        End If
        txtTimeout.Text = CStr(iVal)
        ' The version is read from the device only after a successful parameter read; otherwise
        ' the cached version is shown.
        If g_strErrMessage = "OK" And sTempData <> "" Then
            ReadVersion(txtVer)
        Else
            txtVer.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer
        End If

    End Sub
#End Region

    ''' <summary>
    ''' Resets every I/O display and setting field to blank or the off image and reports sPassMsg in
    ''' the main status bar.
    ''' </summary>
    Private Sub ClearDIDOForTimeout(ByVal sPassMsg As String)
        '++++++++++++++++++++++++++++++++++++++++++++++++++
        '   For disconnected and mismatched module
        '   *sPassMsg: Disconnected, Mismatched module
        '++++++++++++++++++++++++++++++++++++++++++++++++++
        Dim iChIndex As Integer
        Dim i, j, k, l, m, n As Integer
        Dim rowStart, rowEnd, colStart, colEnd As Integer
        Dim dgGrid As DataGridView

        ' Over Ethernet the form is not blanked until g_iDisconnectedCount reaches
        ' g_iDisconnectedLimit, so short dropouts keep the last values. Once the count passes
        ' 1000000 it is pulled back to limit + 10, so the increment in TimerSearch_Tick cannot
        ' overflow while the count stays above the limit. Serial links clear at once.
        If g_isEthernetConnected Then
            If g_iDisconnectedCount < g_iDisconnectedLimit Then Exit Sub
            If g_iDisconnectedCount > 1000000 Then
                g_iDisconnectedCount = g_iDisconnectedLimit + 10
            End If
        End If

        ' The loop is bounded by cmdDO, so cmdCommFailSafe and cmdPowerOnDO need at least as many
        ' elements.
        For iChIndex = 0 To UBound(cmdDO)
            cmdDO(iChIndex).Image = frmMainMDI.Image16.Images(5)
            cmdCommFailSafe(iChIndex).Image = frmMainMDI.Image16.Images(5)
            cmdPowerOnDO(iChIndex).Image = frmMainMDI.Image16.Images(5)
        Next iChIndex
        For i = 0 To UBound(DigitalInputPictures)
            DigitalInputPictures(i).Image = ImageBulb.Images(1)
        Next i
        For j = 0 To UBound(picBurnOut)
            picBurnOut(j).Image = ImageBulb.Images(1)
        Next j

        For k = 0 To UBound(txtAIOffset)
            txtAIOffset(k).Text = ""
        Next k

        ' Only even-numbered columns of each analog grid are blanked; odd columns keep their
        ' contents.
        dgGrid = GridAI1
        rowStart = 0 : rowEnd = dgGrid.RowCount - 1
        colStart = 0 : colEnd = dgGrid.ColumnCount - 1
        For l = rowStart To rowEnd
            For m = colStart To colEnd
                If (m Mod 2) = 0 Then
                    dgGrid.Rows(l).Cells(m).Value = ""
                End If
            Next
        Next
        dgGrid = Nothing

        dgGrid = GridAI2
        rowStart = 0 : rowEnd = dgGrid.RowCount - 1
        colStart = 0 : colEnd = dgGrid.ColumnCount - 1
        For l = rowStart To rowEnd
            For m = colStart To colEnd
                If (m Mod 2) = 0 Then
                    dgGrid.Rows(l).Cells(m).Value = ""
                End If
            Next
        Next
        dgGrid = Nothing

        dgGrid = GridAI3
        rowStart = 0 : rowEnd = dgGrid.RowCount - 1
        colStart = 0 : colEnd = dgGrid.ColumnCount - 1
        For l = rowStart To rowEnd
            For m = colStart To colEnd
                If (m Mod 2) = 0 Then
                    dgGrid.Rows(l).Cells(m).Value = ""
                End If
            Next
        Next
        dgGrid = Nothing

        txtAQ0CFS.Text = ""
        txtAQ1CFS.Text = ""
        txtAQ0POAO.Text = ""
        txtAQ1POAO.Text = ""

        txtTimeoutCFS.Text = ""
        txtDI.Text = ""
        txtDO.Text = ""
        txtBurnOut.Text = ""
        txtAQ0.Text = ""
        txtAQ1.Text = ""

        For n = 0 To UBound(cboInputCode)
            cboInputCode(n).Text = ""
        Next n

        cboCodeOut0.Text = ""
        cboCodeOut1.Text = ""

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

        ' Setting the status text away from "Polling" makes the next successful tick re-read all
        ' parameter groups.
        frmMainMDI.Status4.Text = sPassMsg
        frmMainMDI.Status4.Image = frmMainMDI.Image16.Images(3)
    End Sub

    Private Sub cmdUp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdUp.Click
        ' Wraps from 255 back to 1. Non-numeric text has Val 0 and becomes 1.
        If Val(txtDec.Text) = 255 Then txtDec.Text = 1 Else txtDec.Text = Val(txtDec.Text) + 1
    End Sub

    Private Sub cmdDown_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdDown.Click
        ' Values of 1 or less wrap to 255, keeping the station within 1 to 255.
        If Val(txtDec.Text) <= 1 Then txtDec.Text = 255 Else txtDec.Text = Val(txtDec.Text) - 1
    End Sub

    Private Sub txtDec_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles txtDec.Leave
        ' Clamps to 1 to 255 when focus leaves, including text that did not come through KeyPress.
        If Val(txtDec.Text) = 0 Then txtDec.Text = 1
        If Val(txtDec.Text) > 255 Then txtDec.Text = 255
    End Sub

    Private Sub txtDec_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDec.KeyPress
        ' Only backspace (8) and the digits 48 to 57 get through; any other character is replaced
        ' with ChrW(0) so it is not inserted.
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.KeyChar = ChrW(0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Val drops trailing non-digits; the upper clamp keeps the value within one 16-bit register.
    ''' </summary>
    Private Sub txtTimeout_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles txtTimeout.Leave
        txtTimeout.Text = Val(txtTimeout.Text)
        If Val(txtTimeout.Text) > 65535 Then txtTimeout.Text = 65535
    End Sub

    Private Sub txtTimeout_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTimeout.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.KeyChar = ChrW(0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Delete does not raise KeyPress, so KeyDown saves the text and KeyUp restores it, which keeps
    ''' the combo from being cleared. The saved text and flag are shared by four combos; this works
    ''' because a KeyDown and its KeyUp arrive on the same control.
    ''' </summary>
    Private Sub cboBaudRate_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles cboBaudRate.KeyDown
        If e.KeyCode = Keys.Delete Then
            m_sPreCboText = cboBaudRate.Text
            m_flgPressDel = True
        Else
            m_flgPressDel = False
        End If
    End Sub
    Private Sub cboBaudRate_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles cboBaudRate.KeyUp
        If m_flgPressDel Then cboBaudRate.Text = m_sPreCboText
    End Sub
    Private Sub cboBaudRate_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles cboBaudRate.KeyPress
        ' Every typed character is discarded, so the value can only come from the list.
        e.KeyChar = ChrW(0)
    End Sub


    Private Sub cboParity_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles cboParity.KeyDown
        If e.KeyCode = Keys.Delete Then
            m_sPreCboText = cboParity.Text
            m_flgPressDel = True
        Else
            m_flgPressDel = False
        End If
    End Sub
    Private Sub cboParity_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles cboParity.KeyUp
        If m_flgPressDel Then cboParity.Text = m_sPreCboText
    End Sub
    Private Sub cboParity_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles cboParity.KeyPress
        e.KeyChar = ChrW(0)
    End Sub

    Private Sub cboStopBits_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles cboStopBits.KeyDown
        If e.KeyCode = Keys.Delete Then
            m_sPreCboText = cboStopBits.Text
            m_flgPressDel = True
        Else
            m_flgPressDel = False
        End If
    End Sub
    Private Sub cboStopBits_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles cboStopBits.KeyUp
        If m_flgPressDel Then cboStopBits.Text = m_sPreCboText
    End Sub
    Private Sub cboStopBits_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles cboStopBits.KeyPress
        e.KeyChar = ChrW(0)
    End Sub

    Private Sub cboProtocol_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles cboProtocol.KeyDown
        If e.KeyCode = Keys.Delete Then
            m_sPreCboText = cboProtocol.Text
            m_flgPressDel = True
        Else
            m_flgPressDel = False
        End If
    End Sub
    Private Sub cboProtocol_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles cboProtocol.KeyUp
        If m_flgPressDel Then cboProtocol.Text = m_sPreCboText
    End Sub
    Private Sub cboProtocol_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles cboProtocol.KeyPress
        e.KeyChar = ChrW(0)
    End Sub


    ''' <summary>
    ''' Same rule for the code combos: no typed input.
    ''' </summary>
    Private Sub cboCode0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboCode0.KeyPress
        e.KeyChar = ChrW(0)
    End Sub

    Private Sub cboCode1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboCode1.KeyPress
        e.KeyChar = ChrW(0)
    End Sub

    Private Sub cboCode2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboCode2.KeyPress
        e.KeyChar = ChrW(0)
    End Sub

    Private Sub cboCode3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboCode3.KeyPress
        e.KeyChar = ChrW(0)
    End Sub

    Private Sub cboCodeOut0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboCodeOut0.KeyPress
        e.KeyChar = ChrW(0)
    End Sub

    Private Sub cboCodeOut1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboCodeOut1.KeyPress
        e.KeyChar = ChrW(0)
    End Sub

    ''' <summary>
    ''' One polling cycle; the interval is retuned at the end from how long the cycle took.
    ''' </summary>
    Private Sub TimerSearch_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerSearch.Tick
        Dim lTempTimeBefore As Long
        Dim lTempTimeAfter As Long
        Dim lTimerValue As Long


        '+++++++++++++++++++++++++++++++++++++++++++
        'For Gartatia key
        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub

        ' A requested reload reruns the form's load handler once. If communication is then not OK,
        ' the form is blanked and this tick ends.
        If g_flgReloadFrom Then
            Call frm1212_Load(sender, e)
            g_flgReloadFrom = False

            If g_strErrMessage <> "OK" Then
                ClearDIDOForTimeout("Disconnected")
                Exit Sub
            End If
        End If

        ' Losing the COM port disables the timer, and nothing in this handler turns it back on.
        If g_strErrMessage = "COM" & CStr(g_iCOMPort) & " " & g_strIsDisconnected Then
            TimerSearch.Enabled = False
            Exit Sub
        End If

        ' Ticks count 100 ns units, so dividing by 10000 gives milliseconds.
        lTempTimeBefore = Now.Ticks / 10000

        If g_flgQueryDIDO Then DisplayDIDO()

        ' DisplayDIDO may disable the timer or change g_strErrMessage, so both are checked again
        ' before continuing.
        If TimerSearch.Enabled = False Then Exit Sub
        ' This message is reset to "OK" and the tick ends, so the next tick runs normally.
        If g_strErrMessage = g_str0921 Then g_strErrMessage = "OK" : Exit Sub
        If g_strErrMessage = "COM" & CStr(g_iCOMPort) & " " & g_strIsDisconnected Then Exit Sub

        If g_strErrMessage = "OK" Then
            ' The full parameter read runs only on a transition into polling; after that each tick
            ' only refreshes DI/DO.
            If frmMainMDI.Status4.Text <> "Polling" Then
                ReadModuleCommParameters(g_SelectedNode.Text)
                ' The version is read again here only outside update mode.
                If g_flgUpdate Then
                Else
                    ReadVersion(txtVer)
                End If
                ReadPODO(False)
                ReadCFS(False)
                ReadAIType(False)
                ReadAQType(False)
                ReadWiFi(False)
                ReadMisc(False)
            End If
            frmMainMDI.Status4.Text = "Polling"
        Else
            If g_strErrMessage = "Mismatched module" Then
                ClearDIDOForTimeout(g_strErrMessage)
            Else
                ClearDIDOForTimeout("Disconnected")
            End If
        End If
        ' The disconnect counter used by ClearDIDOForTimeout changes only on Ethernet: it resets
        ' on success and grows by one per failed tick.
        If g_isEthernetConnected Then
            If g_strErrMessage = "OK" Then
                g_iDisconnectedCount = 0
            Else
                g_iDisconnectedCount = g_iDisconnectedCount + 1
            End If
        End If

        On Error Resume Next
        lTempTimeAfter = Now.Ticks / 10000
        ' Example: a 200 ms cycle gives lTimerValue 250. With Interval 100 the gap is 150, above
        ' 50, so Interval becomes 350. A 30 ms cycle then gives 80, a gap of 270, and Interval
        ' drops to 180. The result is always positive, so the timer interval stays valid.
        lTimerValue = lTempTimeAfter - lTempTimeBefore + 50

        If Math.Abs((TimerSearch.Interval - lTimerValue)) > 50 Then TimerSearch.Interval = lTimerValue + 100

    End Sub

End Class
