' Reads a module's communication settings with a Modbus function 03 request and fills the form's
' station, protocol, baud-rate, parity, stop-bit and version fields. When the read fails, the
' fields fall back to the cached module info in g_arrCOMModule or to the global port settings.
' TimerSearch drives the polling: it reloads the form when flagged, refreshes DI/DO, and reads the
' parameters, version, CFS and PODO again whenever the status is not yet "Polling". Any failure
' blanks the I/O displays through ClearDIDOForTimeout. Key handlers keep the station box within
' 1–255 and stop the combo boxes from being typed into or cleared.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class AnalogIoForm
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Takes the station from the node text. Outside update mode the number sits between the first
    ''' character and ")". For "(12)ABC", iModNumPos is 4, the caption is "ABC" and the station is
    ''' Val("12") = 12. In update mode the first three characters are dropped and station 0 is used.
    ''' </summary>
    Private Sub ReadModuleCommParameters(ByVal sWholeModuleType As String)
        Dim sContinue, sGet, sStationHex, sRet As String
        Dim iModNumPos, iStation, iWaitTime As Integer

        sContinue = ""
        If g_flgUpdate Then
            g_sCaption = VB.Right(sWholeModuleType, Len(sWholeModuleType) - 3)
            g_iStation = 0
            SetComponents(True)
        Else
            iModNumPos = InStr(sWholeModuleType, ")", CompareMethod.Binary)
            g_sCaption = VB.Right(sWholeModuleType, Len(sWholeModuleType) - iModNumPos)
            g_iStation = Val(VB.Mid(sWholeModuleType, 2, iModNumPos - 2))
            SetComponents(False)
        End If

        g_iModInfoIndex = g_SelectedNode.Index
        ' With this key set, only the station number is shown and no bus request is made.
        If g_sGartatiaKey = "GartatiaKey" Then
            txtDec.Text = g_iStation
            Exit Sub
        End If
        sGet = ""
        sStationHex = ""
        g_isInSearching = True
        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadModule"
        ' Reads 6 registers starting at address 299. If the protocol is neither RTU nor ASCII, or
        ' an error is already pending, sContinue stays "". Every section below then takes its
        ' cached or global fallback.
        If g_sProtocol = "RTU" And g_strErrMessage = "OK" Then
            sContinue = Modbus03H_RTU(g_iStation, 299, 6, False)
        ElseIf g_sProtocol = "ASCII" And g_strErrMessage = "OK" Then
            sContinue = Modbus03H_ASCII(g_iStation, 299, 6, False)
        End If
        g_isInSearching = False
        ' Checked after the read, so a stopped query leaves every field as it was.
        If g_flgStopQuerying Then
            Exit Sub
        End If

        If g_strErrMessage = "OK" And sContinue <> "" Then
            ' Each register comes back as 4 hex characters, in the order station, protocol, baud
            ' code, parity, stop bits and wait time. A reply starting "000C" gives station 12.
            sRet = Mid(sContinue, 1, 4)
            iStation = Val("&H" & sRet)
            sStationHex = Hex(iStation)
            ' Pads to two hex digits, so station 5 is shown as "05".
            txtHex.Text = IIf(Len(sStationHex) = 1, "0" & sStationHex, sStationHex)
            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationDec = iStation
            ' The cache gets the unstarred hex text, because the "*" for station 0 is added after
            ' it is stored.
            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationHex = txtHex.Text
            If g_iStation = 0 Then
                txtHex.Text = "*" & txtHex.Text
            End If
            txtDec.Text = iStation
        Else
            ' On a disconnected port the method leaves right away, so the remaining fields keep
            ' their old values.
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                ComIsDisconnected()
                Exit Sub
            Else
                txtDec.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationDec
                txtHex.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationHex
            End If
            ' In update mode the cached hex text is also marked with "*", the same as a successful
            ' read at station 0.
            If g_flgUpdate Then
                txtHex.Text = "*" & txtHex.Text
            End If
        End If

        If g_strErrMessage = "OK" And sContinue <> "" Then
            sRet = Mid(sContinue, 5, 4)
            ' A code other than 0000–0002 leaves the protocol box unchanged.
            If sRet = "0000" Then
                cboProtocol.Text = "Modbus-RTU"
            ElseIf sRet = "0001" Then
                cboProtocol.Text = "Modbus-ASCII"
            ElseIf sRet = "0002" Then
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

        If g_strErrMessage = "OK" And sContinue <> "" Then
            sRet = Mid(sContinue, 9, 4)

            ' Codes 0000 to 000F each select one baud rate. Any other code leaves the box
            ' unchanged.
            If sRet = "0000" Then
                cboBaudRate.Text = 1200
            ElseIf sRet = "0001" Then
                cboBaudRate.Text = 2400
            ElseIf sRet = "0002" Then
                cboBaudRate.Text = 4800
            ElseIf sRet = "0003" Then
                cboBaudRate.Text = 9600
            ElseIf sRet = "0004" Then
                cboBaudRate.Text = 14400
            ElseIf sRet = "0005" Then
                cboBaudRate.Text = 19200
            ElseIf sRet = "0006" Then
                cboBaudRate.Text = 28800
            ElseIf sRet = "0007" Then
                cboBaudRate.Text = 38400
            ElseIf sRet = "0008" Then
                cboBaudRate.Text = 57600
            ElseIf sRet = "0009" Then
                cboBaudRate.Text = 115200
            ElseIf sRet = "000A" Then
                cboBaudRate.Text = 230400
            ElseIf sRet = "000B" Then
                cboBaudRate.Text = 460800
            ElseIf sRet = "000C" Then
                cboBaudRate.Text = 921600
            ElseIf sRet = "000D" Then
                cboBaudRate.Text = 1843200
            ElseIf sRet = "000E" Then
                cboBaudRate.Text = 3686400
            ElseIf sRet = "000F" Then
                cboBaudRate.Text = 4500000
            End If

        Else
            ' On failure the box shows the global baud rate instead.
            cboBaudRate.Text = g_iBaudRate
        End If

        If g_strErrMessage = "OK" And sContinue <> "" Then
            sRet = Mid(sContinue, 13, 4)
        Else
            ' The first character of g_sSettings (n, o or e) is turned into the same register
            ' codes, so one decoding block serves both paths. Any other character matches no case,
            ' and the parity box stays as it was.
            sRet = Mid(g_sSettings, 1, 1)
            If sRet = "n" Then
                sRet = "0000"
            ElseIf sRet = "o" Then
                sRet = "0001"
            ElseIf sRet = "e" Then
                sRet = "0002"
            End If
        End If
        If sRet = "0000" Then
            cboParity.Text = "None"
        ElseIf sRet = "0001" Then
            cboParity.Text = "Odd"
        ElseIf sRet = "0002" Then
            cboParity.Text = "Even"
        End If

        If g_strErrMessage = "OK" And sContinue <> "" Then
            sRet = Mid(sContinue, 17, 4)
        Else
            ' The fifth character of g_sSettings gives the stop bits, "1" or "2", mapped to codes
            ' 0000 and 0001.
            sRet = Mid(g_sSettings, 5, 1)
            If sRet = "1" Then
                sRet = "0000"
            ElseIf sRet = "2" Then
                sRet = "0001"
            End If
        End If
        If sRet = "0000" Then
            cboStopBits.Text = "1"
        ElseIf sRet = "0001" Then
            cboStopBits.Text = "2"
        End If

        If g_strErrMessage = "OK" And sContinue <> "" Then
            sRet = Mid(sContinue, 21, 4)
            ' Register six is converted by GetHexValue. It is written to the module cache only
            ' after a successful read.
            iWaitTime = GetHexValue(sRet)
            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iWaitTime = iWaitTime
        Else
            iWaitTime = g_iWaitTime
        End If

        If g_strErrMessage = "OK" And sContinue <> "" Then
            ' The version is read from the device only when the parameter read succeeded;
            ' otherwise the cached text is shown.
            ReadVersion(txtVer)
        Else
            txtVer.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer
        End If

        ' The CS enable and flag fields always come from the cache, whether or not the read
        ' worked.
        txtCSEnable.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sCSEnable
        txtCSFlag.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sCSFlag
    End Sub


    ''' <summary>
    ''' Resets every DO, fail-safe and power-on button and every DI bulb to a fixed image, and
    ''' blanks all analog and timeout text boxes. It then shows sPassMsg with its image in the main
    ''' status bar.
    ''' </summary>
    Private Sub ClearDIDOForTimeout(ByVal sPassMsg As String)
        Dim iDOCount, iDICount As Integer

        For iDOCount = 0 To _doCount - 1
            cmdDO(iDOCount).Image = frmMainMDI.Image16.Images(5)
            cmdCommFailSafe(iDOCount).Image = frmMainMDI.Image16.Images(5)
            cmdPowerOnDO(iDOCount).Image = frmMainMDI.Image16.Images(5)
        Next iDOCount
        For iDICount = 0 To _diCount - 1
            _diPictures(iDICount).Image = ImageBulb.Images(1)
        Next iDICount

        txtAQ0CFS.Text = ""
        txtAQ1CFS.Text = ""
        txtAQ0POAO.Text = ""
        txtAQ1POAO.Text = ""
        txtTimeoutCFS.Text = ""
        txtDI.Text = ""
        txtDO.Text = ""
        txtAQ0.Text = ""
        txtAQ1.Text = ""
        txtAI0.Text = ""
        txtAI1.Text = ""
        txtAI2.Text = ""
        txtAI3.Text = ""
        txtAI4.Text = ""
        txtAI5.Text = ""
        txtAI6.Text = ""
        txtAI7.Text = ""
        frmMainMDI.Status4.Text = sPassMsg
        frmMainMDI.Status4.Image = frmMainMDI.Image16.Images(3)
    End Sub


    Private Sub cmdUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUp.Click
        ' Wraps from 255 back to 1, so 255 becomes 1 and 17 becomes 18.
        If Val(txtDec.Text) = 255 Then
            txtDec.Text = 1
        Else
            txtDec.Text = Val(txtDec.Text) + 1
        End If
    End Sub


    Private Sub cmdDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDown.Click
        ' A value of 1 or less, including 0 or blank text, wraps to 255.
        If Val(txtDec.Text) <= 1 Then
            txtDec.Text = 255
        Else
            txtDec.Text = Val(txtDec.Text) - 1
        End If
    End Sub


    Private Sub txtDec_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDec.Leave
        ' Clamps the value when focus leaves: blank or 0 becomes 1, and anything over 255 becomes
        ' 255.
        If Val(txtDec.Text) = 0 Then
            txtDec.Text = 1
        ElseIf Val(txtDec.Text) > 255 Then
            txtDec.Text = 255
        End If
    End Sub

    Private Sub txtDec_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtDec.KeyPress
        ' And binds tighter than Or, so only backspace (8) or a digit 48–57 passes. Any other key
        ' is replaced with Chr(0) and is discarded.
        If Not (Asc(eventArgs.KeyChar) = 8 Or Asc(eventArgs.KeyChar) >= 48 And Asc(eventArgs.KeyChar) <= 57) Then
            eventArgs.KeyChar = Chr(0)
        End If
    End Sub

    ''' <summary>
    ''' Delete saves the current text, and KeyUp puts it back, so Delete cannot clear the combo.
    ''' m_sPreCboText and m_flgPressDel are shared by all four combo boxes.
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
        ' Every typed character is discarded, so a value can only be picked from the list.
        eventArgs.KeyChar = Chr(0)
    End Sub

    ''' <summary>
    ''' Same Delete-restore pattern as the baud-rate box.
    ''' </summary>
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
        eventArgs.KeyChar = Chr(0)
    End Sub

    ''' <summary>
    ''' Same Delete-restore pattern as the baud-rate box.
    ''' </summary>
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
        eventArgs.KeyChar = Chr(0)
    End Sub

    ''' <summary>
    ''' Same Delete-restore pattern as the baud-rate box.
    ''' </summary>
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
        eventArgs.KeyChar = Chr(0)
    End Sub

    Private Sub TimerSearch_Tick(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles TimerSearch.Tick
        Dim iBeginTickCount, iEndTickCount, iDiff As Long

        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub
        ' A pending reload runs frm1010_Load once and clears the flag. If the reload left an
        ' error, the displays are blanked and the tick ends.
        If g_flgReloadFrom Then
            frm1010_Load(eventSender, eventArgs)
            g_flgReloadFrom = False
            If g_strErrMessage <> "OK" Then
                ClearDIDOForTimeout("Disconnected")
                Exit Sub
            End If
        End If
        ' A disconnected port turns the timer off, so no further ticks run until something enables
        ' it again.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Me.TimerSearch.Enabled = False
            Exit Sub
        End If

        ' Ticks are 100 ns units, so dividing by 10000 gives milliseconds.
        iBeginTickCount = Now.Ticks / 10000

        If g_flgQueryDIDO Then
            ' DoEvents lets queued UI events run before DisplayDIDO. One of them may disable the
            ' timer, which is why Enabled is checked again below.
            Application.DoEvents()
            DisplayDIDO()
        End If

        If Not Me.TimerSearch.Enabled Then Exit Sub
        ' This error is consumed here: it is reset to "OK" and the rest of the tick is skipped.
        If g_strErrMessage = g_str0921 Then
            g_strErrMessage = "OK"
            Exit Sub
        End If
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Exit Sub
        End If

        If g_strErrMessage = "OK" Then
            ' The full parameter, CFS and PODO read runs only while the status is not "Polling".
            ' It then happens on the first good tick after a start or an error, and later ticks
            ' only refresh DI/DO.
            If frmMainMDI.Status4.Text <> "Polling" Then
                ReadModuleCommParameters(g_SelectedNode.Text)
                ' While updating, the version is not read again.
                If g_flgUpdate Then
                Else
                    ReadVersion(txtVer)
                End If
                ReadCFS(False)
                ReadPODO(False)
            End If
            frmMainMDI.Status4.Text = "Polling"
        Else
            ' A module mismatch is shown with its own message; every other error shows
            ' "Disconnected".
            If g_strErrMessage = "Mismatched module" Then
                ClearDIDOForTimeout(g_strErrMessage)
            Else
                ClearDIDOForTimeout("Disconnected")
            End If
        End If

        ' Any error while timing or resizing the interval is ignored, so the tick still ends
        ' normally.
        On Error Resume Next

        iEndTickCount = Now.Ticks / 10000
        ' The interval follows the measured tick time plus margin. Example: a 300 ms tick gives
        ' iDiff 350; an interval of 100 differs from 450 by 350, so it becomes 450.
        iDiff = iEndTickCount - iBeginTickCount + 50
        ' If the target is within 50 ms of the current interval, it is left alone, so small timing
        ' jitter does not reset it on every tick.
        If Math.Abs(TimerSearch.Interval - (iDiff + 100)) > 50 Then
            TimerSearch.Interval = iDiff + 100
        End If
    End Sub


    ''' <summary>
    ''' Rebuilds a type name from a reply: the first 4 characters as they are, then two hex bytes
    ''' turned into characters, with zero bytes dropped. "1234" + "41" + "42" gives "1234AB", and
    ''' "1234" + "41" + "00" gives "1234A".
    ''' </summary>
    Private Function IsModuleMatched(ByVal sRet As String) As Boolean
        Dim sOverRange, sByte1, sByte2 As String
        Dim iByte1, iByte2 As Integer

        sOverRange = Mid(sRet, 1, 4)
        sByte1 = Mid(sRet, 5, 2)
        sByte2 = Mid(sRet, 7, 2)
        iByte1 = Val("&H" & sByte1)
        iByte2 = Val("&H" & sByte2)
        If iByte1 = 0 Then
            sByte1 = ""
        Else
            sByte1 = Chr(iByte1)
        End If
        If iByte2 = 0 Then
            sByte2 = ""
        Else
            sByte2 = Chr(iByte2)
        End If
        sOverRange = sOverRange & sByte1 & sByte2

        ' Exact string equality: any extra or missing suffix character counts as a mismatch.
        If g_sModuleType = sOverRange Then
            IsModuleMatched = True
        Else
            IsModuleMatched = False
        End If
    End Function

End Class
