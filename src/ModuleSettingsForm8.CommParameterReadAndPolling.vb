' Reads a module's serial settings and shows them on the form. Each Modbus03H_* call is passed the
' station, 299 and 6, and its reply is split into six 4-character hex fields: station, protocol,
' baud, parity, stop bits and timeout. If the read fails, the fields are filled from the
' per-module cache in g_arrCOMModule or from global settings. TimerSearch_Tick drives polling: it
' shows DI/DO, and on the first good tick it calls ReadModuleCommParameters, ReadVersion and
' ReadWiFi; on errors it calls ClearDIDOForTimeout. Nearly every branch reads g_strErrMessage,
' which the Modbus calls and other routines set. The key handlers limit the text boxes to digits
' and keep the combo boxes from being typed into.
Imports WindowsApplication1.modOperation
Imports WindowsApplication1.modModbusRTU
Imports WindowsApplication1.modModbusASCII
Imports WindowsApplication1.modModbusTCP

Partial Public Class ModuleSettingsForm8
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the station, protocol, baud, parity, stop bits, timeout and version fields for the
    ''' selected node. A good read updates the module cache; a failed read shows cached or global
    ''' settings. When g_sGartatiaKey is "GartatiaKey", only the station is shown and the module is
    ''' not read.
    ''' </summary>
    Private Sub ReadModuleCommParameters(ByVal sWholeModuleType As String)
        Dim iTimeout As Integer
        Dim iPosition As Integer
        Dim strTmp As String
        Dim sHex As String
        Dim sDec As String

        strTmp = ""

        ' In update mode the caption is everything after the first three characters and the
        ' station is forced to 0. Otherwise the caption is the text after the first ")" and the
        ' station is the number between the first character and that ")". For example, "(5)ABC"
        ' gives iPosition 3, caption "ABC" and station 5.
        If g_flgUpdate = True Then
            g_sCaption = Microsoft.VisualBasic.Right(sWholeModuleType, Len(sWholeModuleType) - 3)
            g_iStation = 0

            SetComponents(True)
        Else
            iPosition = InStr(sWholeModuleType, ")")
            g_sCaption = Microsoft.VisualBasic.Right(sWholeModuleType, Len(sWholeModuleType) - iPosition)
            g_iStation = Val(Mid(sWholeModuleType, 2, iPosition - 2))

            SetComponents(False)
        End If


        Dim trvNode As TreeNode
        trvNode = g_SelectedNode
        ' The tree node's index selects the cache slot in arrModuleInfo for the current module, so
        ' g_SelectedNode must be set before this runs.
        g_iModInfoIndex = trvNode.Index


        If g_sGartatiaKey = "GartatiaKey" Then
            txtDec.Text = g_iStation
        Else
            sDec = ""
            sHex = ""


            g_isInSearching = True
            g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadModule"
            ' TCP is tried first. Without TCP, a call is made only when g_strErrMessage is already
            ' "OK"; otherwise strTmp stays "" and every block below takes its fallback branch.
            If _useTcp Then
                strTmp = Modbus03H_TCP(g_iStation, 299, 6, False)
            ElseIf g_sProtocol = "RTU" And g_strErrMessage = "OK" Then
                strTmp = Modbus03H_RTU(g_iStation, 299, 6, False)
            ElseIf g_sProtocol = "ASCII" And g_strErrMessage = "OK" Then
                strTmp = Modbus03H_ASCII(g_iStation, 299, 6, False)
            End If
            g_isInSearching = False

            ' A stop request returns before any field is touched, so the form keeps its previous
            ' values.
            If g_flgStopQuerying Then
                Exit Sub
            End If

            If g_strErrMessage = "OK" And strTmp <> "" Then

                sHex = Mid(strTmp, 1, 4)

                ' The station field goes from hex to a number and back, which drops leading zeros.
                ' For example, "000A" gives 10, then Hex gives "A", and the padding below turns it
                ' into "0A".
                iPosition = Val("&H" & sHex)
                sDec = Hex(iPosition)

                txtHex.Text = IIf(Len(sDec) = 1, "0" & sDec, sDec)

                g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationDec = iPosition
                g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationHex = txtHex.Text

                ' The asterisk is added only after the value is cached, so the cached hex never
                ' carries the update-mode marker.
                If g_flgUpdate = True Then
                    txtHex.Text = "*" & txtHex.Text
                End If

                txtDec.Text = iPosition
            Else
                ' On a COM disconnect the routine leaves at once, so the remaining fields keep
                ' their old text. ComIsDisconnected is called only when not on Ethernet.
                If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                    If g_isEthernetConnected = False Then
                        ComIsDisconnected()
                    End If
                    Exit Sub
                End If
                txtDec.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationDec
                txtHex.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationHex
                If g_flgUpdate = True Then
                    txtHex.Text = "*" & txtHex.Text
                End If
            End If

            ' Each of the following blocks repeats the same success test. A reply code that is not
            ' listed leaves the combo box's current text as it was.
            If g_strErrMessage = "OK" And strTmp <> "" Then
                sHex = Mid(strTmp, 5, 4)
                If sHex = "0000" Then
                    cboProtocol.Text = "Modbus-RTU"
                ElseIf sHex = "0001" Then
                    cboProtocol.Text = "Modbus-ASCII"
                ElseIf sHex = "0002" Then
                    cboProtocol.Text = "Modbus-Free"
                End If
            Else
                If g_sProtocol = "RTU" Then
                    cboProtocol.Text = "Modbus-RTU"
                ElseIf g_sProtocol = "ASCII" Then
                    cboProtocol.Text = "Modbus-ASCII"
                ElseIf g_sProtocol = "Free" Then
                    cboProtocol.Text = "Modbus-Free"
                End If
            End If

            If g_strErrMessage = "OK" And strTmp <> "" Then
                ' The third field is an index into a fixed table of rates, from "0000" for 1200 up
                ' to "000F" for 4500000. For example, "0009" selects 115200, while "0010" changes
                ' nothing.
                sHex = Mid(strTmp, 9, 4)
                If sHex = "0000" Then
                    cboBaudRate.Text = "1200"
                ElseIf sHex = "0001" Then
                    cboBaudRate.Text = "2400"
                ElseIf sHex = "0002" Then
                    cboBaudRate.Text = "4800"
                ElseIf sHex = "0003" Then
                    cboBaudRate.Text = "9600"
                ElseIf sHex = "0004" Then
                    cboBaudRate.Text = "14400"
                ElseIf sHex = "0005" Then
                    cboBaudRate.Text = "19200"
                ElseIf sHex = "0006" Then
                    cboBaudRate.Text = "28800"
                ElseIf sHex = "0007" Then
                    cboBaudRate.Text = "38400"
                ElseIf sHex = "0008" Then
                    cboBaudRate.Text = "57600"
                ElseIf sHex = "0009" Then
                    cboBaudRate.Text = "115200"
                ElseIf sHex = "000A" Then
                    cboBaudRate.Text = "230400"
                ElseIf sHex = "000B" Then
                    cboBaudRate.Text = "460800"
                ElseIf sHex = "000C" Then
                    cboBaudRate.Text = "921600"
                ElseIf sHex = "000D" Then
                    cboBaudRate.Text = "1843200"
                ElseIf sHex = "000E" Then
                    cboBaudRate.Text = "3686400"
                ElseIf sHex = "000F" Then
                    cboBaudRate.Text = "4500000"
                End If
            Else
                cboBaudRate.Text = g_iBaudRate
            End If

            If g_strErrMessage = "OK" And strTmp <> "" Then
                sHex = Mid(strTmp, 13, 4)
            Else
                ' The fallback maps the first letter of g_sSettings ("n", "o" or "e") onto the
                ' same codes as the reply, so one mapping below serves both paths. Any other
                ' letter matches no code, and cboParity keeps its text.
                sHex = Mid(g_sSettings, 1, 1)
                If sHex = "n" Then
                    sHex = "0000"
                ElseIf sHex = "o" Then
                    sHex = "0001"
                ElseIf sHex = "e" Then
                    sHex = "0002"
                End If
            End If
            If sHex = "0000" Then
                cboParity.Text = "None"
            ElseIf sHex = "0001" Then
                cboParity.Text = "Odd"
            ElseIf sHex = "0002" Then
                cboParity.Text = "Even"
            End If

            If g_strErrMessage = "OK" And strTmp <> "" Then
                sHex = Mid(strTmp, 17, 4)
            Else
                ' The stop-bit digit is the fifth character of g_sSettings; "1" and "2" are turned
                ' into reply codes "0000" and "0001".
                sHex = Mid(g_sSettings, 5, 1)
                If sHex = "1" Then
                    sHex = "0000"
                ElseIf sHex = "2" Then
                    sHex = "0001"
                End If
            End If
            If sHex = "0000" Then
                cboStopBits.Text = "1"
            ElseIf sHex = "0001" Then
                cboStopBits.Text = "2"
            End If

            If g_strErrMessage = "OK" And strTmp <> "" Then
                sHex = Mid(strTmp, 21, 4)
                ' A timeout that is read successfully is written back into iWaitTime. A later
                ' failed read then shows this last good value.
                iTimeout = GetHexValue(sHex)
                g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iWaitTime = iTimeout
            Else
                iTimeout = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iWaitTime
            End If
            txtTimeout.Text = iTimeout

            If g_strErrMessage = "OK" And strTmp <> "" Then
                ' The version is read from the module only after a good parameter read; otherwise
                ' the cached sVer is shown.
                ReadVersion(txtVer)
            Else
                txtVer.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer
            End If
        End If

    End Sub

    ''' <summary>
    ''' Resets the DI bulbs, the DI text and all WiFi and network fields to blank, then puts
    ''' sPassMsg and the status icon with index 3 on the main status bar. On Ethernet, clearing
    ''' waits until g_iDisconnectedCount, which TimerSearch_Tick raises, reaches
    ''' g_iDisconnectedLimit. Past one million the counter is pulled back to the limit plus 10, so
    ''' it stays over the limit without growing further.
    ''' </summary>
    Private Sub ClearDIDOForTimeout(ByVal sPassMsg As String)
        Dim iPictureBoxIndex As Integer

        If g_isEthernetConnected = True Then
            If g_iDisconnectedCount < g_iDisconnectedLimit Then
                Exit Sub
            ElseIf g_iDisconnectedCount > 1000000 Then
                g_iDisconnectedCount = g_iDisconnectedLimit + 10
            End If
        End If

        For iPictureBoxIndex = 0 To UBound(picDI)
            ' Every bulb gets image index 1 from ImageBulb, whatever state it showed before.
            picDI(iPictureBoxIndex).Image = ImageBulb.Images().Item(1)
        Next iPictureBoxIndex
        txtDI.Text = ""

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
        frmMainMDI.Status4.Image = frmMainMDI.Image16.Images().Item(3)
    End Sub

    ''' <summary>
    ''' The station number wraps around within 1 to 255: stepping up from 255 gives 1.
    ''' </summary>
    Private Sub cmdUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUp.Click
        If Val(txtDec.Text) = 255 Then
            txtDec.Text = 1
        Else
            txtDec.Text = Val(txtDec.Text) + 1
        End If
    End Sub

    ''' <summary>
    ''' Stepping down from 1, or from an empty or zero box, wraps to 255.
    ''' </summary>
    Private Sub cmdDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDown.Click
        If Val(txtDec.Text) <= 1 Then
            txtDec.Text = 255
        Else
            txtDec.Text = Val(txtDec.Text) - 1
        End If
    End Sub

    Private Sub txtDec_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDec.Leave
        ' Val of an empty or non-numeric box is 0, so leaving the box blank sets it to 1.
        If Val(txtDec.Text) = 0 Then
            txtDec.Text = 1
        ElseIf Val(txtDec.Text) > 255 Then
            txtDec.Text = 255
        End If
    End Sub

    Private Sub txtDec_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDec.KeyPress
        ' Replacing the character with Chr(0) discards the key, so only digits and backspace (code
        ' 8) reach the box.
        If Asc(e.KeyChar) <> 8 Then
            'Do not press Backspace
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                'Only accept numbers, can not input alphabet 
                e.KeyChar = Chr(0)
            End If
        End If
    End Sub

    Private Sub txtTimeout_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTimeout.Leave
        ' Rewriting the text with its Val drops leading zeros and turns an empty box into "0". For
        ' example, "0070" becomes "70". The cap of 65535 is the largest value one 4-digit hex
        ' field can hold.
        txtTimeout.Text = Val(txtTimeout.Text)

        If Val(txtTimeout.Text) > 65535 Then
            txtTimeout.Text = 65535
        End If
    End Sub

    Private Sub txtTimeout_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTimeout.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            'Do not press Backspace
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                'Only accept numbers, can not input alphabet 
                e.KeyChar = Chr(0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The Delete key does not go through KeyPress, so its text is saved on KeyDown and restored on
    ''' KeyUp. m_sPreCboText and m_flgPressDel are shared by all four combo boxes, which works
    ''' because each key's KeyDown runs before its KeyUp.
    ''' </summary>
    Private Sub cboBaudRate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboBaudRate.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Delete Then
            m_sPreCboText = cboBaudRate.Text
            m_flgPressDel = True
        Else
            m_flgPressDel = False
        End If
    End Sub

    Private Sub cboBaudRate_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboBaudRate.KeyUp
        If m_flgPressDel = True Then
            cboBaudRate.Text = m_sPreCboText
        End If
    End Sub

    Private Sub cboBaudRate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboBaudRate.KeyPress
        ' Every typed character is thrown away, so the value can only be picked from the list.
        e.KeyChar = Chr(0)
    End Sub

    Private Sub cboParity_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboParity.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Delete Then
            m_sPreCboText = cboParity.Text
            m_flgPressDel = True
        Else
            m_flgPressDel = False
        End If
    End Sub

    Private Sub cboParity_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboParity.KeyUp
        If m_flgPressDel = True Then
            cboParity.Text = m_sPreCboText
        End If
    End Sub

    Private Sub cboParity_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboParity.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    Private Sub cboStopBits_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboStopBits.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Delete Then
            m_sPreCboText = cboStopBits.Text
            m_flgPressDel = True
        Else
            m_flgPressDel = False
        End If
    End Sub

    Private Sub cboStopBits_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboStopBits.KeyUp
        If m_flgPressDel = True Then
            cboStopBits.Text = m_sPreCboText
        End If
    End Sub

    Private Sub cboStopBits_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboStopBits.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    Private Sub cboProtocol_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboProtocol.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Delete Then
            m_sPreCboText = cboProtocol.Text
            m_flgPressDel = True
        Else
            m_flgPressDel = False
        End If
    End Sub

    Private Sub cboProtocol_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboProtocol.KeyUp
        If m_flgPressDel = True Then
            cboProtocol.Text = m_sPreCboText
        End If
    End Sub

    Private Sub cboProtocol_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboProtocol.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    ''' <summary>
    ''' These handlers throw away every typed character in the same way, but they have no Handles
    ''' clause in this file.
    ''' </summary>
    Private Sub cboCode0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.KeyChar = Chr(0)
    End Sub

    Private Sub cboCode1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.KeyChar = Chr(0)
    End Sub

    Private Sub cboCode2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.KeyChar = Chr(0)
    End Sub

    Private Sub cboCode3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.KeyChar = Chr(0)
    End Sub

    Private Sub cboCodeOut0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.KeyChar = Chr(0)
    End Sub

    Private Sub cboCodeOut1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.KeyChar = Chr(0)
    End Sub

    Private Sub TimerSearch_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerSearch.Tick
        Dim dEndTime As Double
        Dim dBeginTime As Double
        Dim dDiff As Double

        ' Polling is skipped completely whenever the key check used in ReadModuleCommParameters
        ' matches.
        If g_sGartatiaKey = "GartatiaKey" Then
            Exit Sub
        End If

        ' A pending reload runs the form's load routine again. If the module then fails to answer,
        ' the fields are cleared and this tick ends.
        If g_flgReloadFrom = True Then
            frm1251_Load(sender, e)
            g_flgReloadFrom = False
            If g_strErrMessage <> "OK" Then
                ClearDIDOForTimeout("Disconnected")
                Exit Sub
            End If
        End If

        ' A COM disconnect turns the timer off, and polling stays stopped until something enables
        ' TimerSearch again.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            TimerSearch.Enabled = False
            Exit Sub
        End If

        ' DateTime ticks are 100 ns units, so dividing by 10000 gives milliseconds for timing this
        ' tick.
        dBeginTime = Now.Ticks / 10000

        If g_flgQueryDIDO = True Then
            DisplayDIDO()
        End If

        If TimerSearch.Enabled Then
            ' When g_strErrMessage equals g_str0921, it is reset to "OK" and the rest of this tick
            ' is skipped, including the interval adjustment.
            If g_strErrMessage = g_str0921 Then
                g_strErrMessage = "OK"
                Exit Sub
            Else
                If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                    Exit Sub
                Else
                    If g_strErrMessage = "OK" Then
                        ' The status text "Polling" marks that the full read is done.
                        ' ClearDIDOForTimeout replaces that text after a failure, so the next good
                        ' tick reads the parameters, version and WiFi again.
                        If frmMainMDI.Status4.Text <> "Polling" Then
                            ReadModuleCommParameters(g_SelectedNode.Text)
                            ' The Then branch is empty: ReadVersion is called here only when
                            ' g_flgUpdate is False.
                            If g_flgUpdate = True Then
                            Else
                                ReadVersion(txtVer)
                            End If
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
                End If
            End If

            ' The counter changes only on Ethernet. It is updated after ClearDIDOForTimeout runs,
            ' so that call sees the count from before this tick.
            If g_isEthernetConnected = True Then
                If g_strErrMessage = "OK" Then
                    g_iDisconnectedCount = 0
                Else
                    g_iDisconnectedCount = g_iDisconnectedCount + 1
                End If
            End If

            ' Errors from the interval change below are ignored, for example an interval value the
            ' timer does not accept.
            On Error Resume Next

            dEndTime = Now.Ticks / 10000
            ' The next interval follows how long this tick took. For example, a 30 ms tick gives
            ' dDiff 80, which is within 50 of an interval of 100, so nothing changes. A 300 ms
            ' tick gives dDiff 350, which is 250 away, so the interval becomes 450.
            dDiff = dEndTime - dBeginTime + 50
            If Math.Abs(TimerSearch.Interval - dDiff) > 50 Then
                TimerSearch.Interval = dDiff + 100
            End If
        End If

    End Sub

    ''' <summary>
    ''' Builds a type string from a reply and compares it with g_sModuleType. The first four
    ''' characters are kept as they are, and characters 5–6 and 7–8 are each read as a hex byte and
    ''' turned into a character; a zero byte adds nothing. For example, "12344100" becomes "1234A".
    ''' </summary>
    Private Function IsModuleMatched(sRet As String) As Boolean
        Dim sTmp As String
        Dim sStart As String
        Dim sEnd As String
        Dim iVal As Integer


        sTmp = Mid(sRet, 1, 4)

        sStart = Mid(sRet, 5, 2)
        sEnd = Mid(sRet, 7, 2)

        iVal = Val("&H" & sStart)
        sStart = IIf(iVal = 0, "", Chr(iVal))

        iVal = Val("&H" & sEnd)
        sEnd = IIf(iVal = 0, "", Chr(iVal))
        sTmp = sTmp & sStart & sEnd

        If g_sModuleType = sTmp Then
            IsModuleMatched = True
        Else
            IsModuleMatched = False
        End If

    End Function

End Class
