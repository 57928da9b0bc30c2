' Reads a Modbus module's communication settings (station, protocol, baud rate, parity, stop bits,
' wait time) into the form's controls, polls digital I/O from a timer, and limits how the settings
' controls can be edited. TimerSearch_Tick is the driver: it checks the shared global
' g_strErrMessage and calls DisplayDIDO while querying is on. On the first OK tick after the
' status bar stops reading "Polling", it calls ReadModuleCommParameters, ReadPODO and ReadCFS, and
' also ReadVersion when not in update mode. On any failure, ClearDIDOForTimeout greys every
' indicator. When the module query fails, parameter reads fall back to values cached in
' g_arrCOMModule or to global settings. IsModuleMatched rebuilds a module type string from a reply
' and compares it with g_sModuleType.
Partial Public Class DiDoMonitorForm
    Inherits System.Windows.Forms.Form

    '-----------------------------------------------------------------
    Private Sub ReadModuleCommParameters(ByVal sWholeModuleType As String)
        'Purpose: Read communication parameters
        Dim sCmd As String = ""
        Dim flgUpdate As Boolean = g_flgUpdate
        Dim sBuf, sStationHex, sExceptionType As String
        Dim iPosition As Integer
        Dim iTemp As Integer

        If flgUpdate Then
            ' In update mode the caption is everything after the first three characters, and
            ' station 0 is queried.
            g_sCaption = Microsoft.VisualBasic.Right(sWholeModuleType, Len(sWholeModuleType) - 3)
            g_iStation = 0
            SetComponents(True)
        Else
            'split parameter sWholeModuleType into two parts
            iPosition = InStr(sWholeModuleType, ")")
            ' Station digits sit between the first character and the first ")", and the caption is
            ' what follows it; e.g. "(12)ABC" gives iPosition 4, station 12 and caption "ABC".
            g_sCaption = Microsoft.VisualBasic.Right(sWholeModuleType, Len(sWholeModuleType) - iPosition)
            g_iStation = Val(Mid(sWholeModuleType, 2, iPosition - 2))

            SetComponents(False)
        End If

        ' This index selects the arrModuleInfo entry used as the cache for both storing and
        ' falling back throughout the method.
        g_iModInfoIndex = g_SelectedNode.Index
        '-----------------------------------------------
        If g_sGartatiaKey = "GartatiaKey" Then
            txtDec.Text = g_iStation
            Return
        End If
        '-----------------------------------------------

        sExceptionType = ""
        sStationHex = ""
        g_isInSearching = True
        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadModule" '1055
        If g_sProtocol = "RTU" AndAlso g_strErrMessage = "OK" Then
            ' Reads 6 registers from 299 with function 03H. The reply is parsed as 4-hex-digit
            ' fields: 1-4 station, 5-8 protocol, 9-12 baud code, 13-16 parity, 17-20 stop bits,
            ' 21-24 wait time. For any other protocol, sCmd stays empty and every fallback branch
            ' below is taken.
            sCmd = Modbus03H_RTU(g_iStation, 299, 6, False)
        ElseIf g_sProtocol = "ASCII" AndAlso g_strErrMessage = "OK" Then
            sCmd = Modbus03H_ASCII(g_iStation, 299, 6, False)
        End If
        g_isInSearching = False
        ' A stop request after the read leaves every control as it was.
        If g_flgStopQuerying Then Return
        If g_strErrMessage = "OK" AndAlso sCmd <> "" Then
            sStationHex = Mid(sCmd, 1, 4)
            ' E.g. field "000C" gives 12, Hex gives "C", and padding shows "0C".
            iTemp = Val("&H" & sStationHex) 'CommParameters station
            sBuf = Hex(iTemp)
            txtHex.Text = IIf(Len(sBuf) = 1, "0" & sBuf, sBuf)
            ' Caching here is what the fallback branch reads on a later failed query.
            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationDec = iTemp
            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationHex = txtHex.Text
            ' The "*" marks a display whose query was addressed to station 0.
            If g_iStation = 0 Then txtHex.Text = "*" & txtHex.Text
            txtDec.Text = iTemp
        ElseIf g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            ' Returns before any other control is touched.
            ComIsDisconnected()
            Return
        Else
            ' Cached station values are shown; the "*" is added only in update mode.
            txtDec.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationDec
            txtHex.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationHex
            If g_flgUpdate Then
                txtHex.Text = "*" & txtHex.Text
            End If
        End If

        If g_strErrMessage = "OK" AndAlso sCmd <> "" Then
            sStationHex = Mid(sCmd, 5, 4)
            ' Any other protocol code leaves cboProtocol unchanged.
            If sStationHex = "0000" Then
                cboProtocol.Text = "Modbus-RTU"
            ElseIf sStationHex = "0001" Then
                cboProtocol.Text = "Modbus-ASCII"
            ElseIf sStationHex = "0002" Then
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

        If g_strErrMessage = "OK" AndAlso sCmd <> "" Then
            sExceptionType = Mid(sCmd, 9, 4)
            ' Codes 0000 to 000F map to rates in ascending order; any other code leaves
            ' cboBaudRate unchanged.
            Select Case sExceptionType
                Case "0000"
                    cboBaudRate.Text = "1200"
                Case "0001"
                    cboBaudRate.Text = "2400"
                Case "0002"
                    cboBaudRate.Text = "4800"
                Case "0003"
                    cboBaudRate.Text = "9600"
                Case "0004"
                    cboBaudRate.Text = "14400"
                Case "0005"
                    cboBaudRate.Text = "19200"
                Case "0006"
                    cboBaudRate.Text = "28800"
                Case "0007"
                    cboBaudRate.Text = "38400"
                Case "0008"
                    cboBaudRate.Text = "57600"
                Case "0009"
                    cboBaudRate.Text = "115200"
                Case "000A"
                    cboBaudRate.Text = "230400"
                Case "000B"
                    cboBaudRate.Text = "460800"
                Case "000C"
                    cboBaudRate.Text = "921600"
                Case "000D"
                    cboBaudRate.Text = "1843200"
                Case "000E"
                    cboBaudRate.Text = "3686400"
                Case "000F"
                    cboBaudRate.Text = "4500000"
            End Select
        Else
            cboBaudRate.Text = g_iBaudRate
        End If

        If g_strErrMessage = "OK" AndAlso sCmd <> "" Then
            sExceptionType = Mid(sCmd, 13, 4)
        Else '另增加的
            ' Fallback takes parity from the first character of g_sSettings: "n", "o" or "e"
            ' become 0000, 0001 or 0002. Any other character matches nothing below, so cboParity
            ' keeps its text.
            sExceptionType = Mid(g_sSettings, 1, 1)
            If sExceptionType = "n" Then
                sExceptionType = "0000"
            ElseIf sExceptionType = "o" Then
                sExceptionType = "0001"
            ElseIf sExceptionType = "e" Then
                sExceptionType = "0002"
            End If
        End If
        If sExceptionType = "0000" Then
            cboParity.Text = "None"
        ElseIf sExceptionType = "0001" Then
            cboParity.Text = "Odd"
        ElseIf sExceptionType = "0002" Then
            cboParity.Text = "Even"
        End If

        If g_strErrMessage = "OK" AndAlso sCmd <> "" Then
            sExceptionType = Mid(sCmd, 17, 4)
        Else '另增加的
            ' The fifth character of g_sSettings gives stop bits, e.g. "1" becomes 0000 and shows
            ' "1".
            sExceptionType = Mid(g_sSettings, 5, 1)
            If sExceptionType = "1" Then
                sExceptionType = "0000"
            ElseIf sExceptionType = "2" Then
                sExceptionType = "0001"
            End If
        End If
        If sExceptionType = "0000" Then
            cboStopBits.Text = "1"
        ElseIf sExceptionType = "0001" Then
            cboStopBits.Text = "2"
        End If

        If g_strErrMessage = "OK" AndAlso sCmd <> "" Then
            'get wait time
            sStationHex = Mid(sCmd, 21, 4)
            ' The wait time is decoded by GetHexValue and stored only in the cache entry.
            iTemp = GetHexValue(sStationHex)
            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iWaitTime = iTemp
        Else
            iTemp = g_iWaitTime
        End If
        If g_strErrMessage = "OK" AndAlso sCmd <> "" Then
            ReadVersion(txtVer)
        Else
            txtVer.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer
        End If
        ' These two fields always come from the cache, whether or not the query succeeded.
        txtCSEnable.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sCSEnable
        txtCSFlag.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sCSFlag
    End Sub

    ''' <summary>
    ''' Greys every DO, fail-safe and power-on indicator, turns every DI bulb to image 1, empties
    ''' the value boxes and puts sPassMsg in the status bar.
    ''' </summary>
    Private Sub ClearDIDOForTimeout(ByVal sPassMsg As String)

        Dim i As Integer

        'Clear DO
        For i = 0 To _digitalOutputCount - 1
            cmdDO(i).Image = frmMainMDI.Image16.Images(5) 'Gray
            cmdCommFailSafe(i).Image = frmMainMDI.Image16.Images(5)
            cmdPowerOnDO(i).Image = frmMainMDI.Image16.Images(5)
        Next i

        'Clear DI
        For i = 0 To _diCount - 1
            DiPictures(i).Image = ImageBulb.Images(1)
        Next i

        txtTimeoutCFS.Text = ""
        txtDO.Text = ""
        txtDI.Text = ""
        frmMainMDI.Status4.Text = sPassMsg
        frmMainMDI.Status4.Image = frmMainMDI.Image16.Images(3) 'void
    End Sub

    Private Sub cmdUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUp.Click

        ' Wraps 255 round to 1.
        If Val(txtDec.Text) = 255 Then
            txtDec.Text = 1
        Else
            txtDec.Text = Val(txtDec.Text) + 1
        End If

    End Sub

    Private Sub cmdDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDown.Click

        ' Any value of 1 or less, including empty or non-numeric text where Val gives 0, wraps to
        ' 255.
        If Val(txtDec.Text) <= 1 Then
            txtDec.Text = 255
        Else
            txtDec.Text = Val(txtDec.Text) - 1
        End If

    End Sub

    Private Sub txtDec_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDec.Leave

        ' Val gives 0 for empty or non-numeric text, so those also become 1.
        If Val(txtDec.Text) = 0 Then
            txtDec.Text = 1
        ElseIf Val(txtDec.Text) > 255 Then
            txtDec.Text = 255
        End If
    End Sub

    Private Sub txtDec_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDec.KeyPress

        ' Only backspace (8) and digits 0-9 (48-57) keep their character; any other key's
        ' character is overwritten.
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.KeyChar = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' KeyPress blocks typing, but Delete is not a character key, so it is caught here. The text is
    ''' recorded so that KeyUp can put it back. m_sPreCboText and m_flgPressDel are shared by all
    ''' four combo boxes.
    ''' </summary>
    Private Sub cboBaudRate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboBaudRate.KeyDown
        If e.KeyCode = Keys.Delete Then
            m_sPreCboText = cboBaudRate.Text
            m_flgPressDel = True
        Else
            m_flgPressDel = False
        End If

    End Sub

    Private Sub cboBaudRate_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboBaudRate.KeyUp

        If m_flgPressDel Then
            cboBaudRate.Text = m_sPreCboText
        End If
    End Sub

    Private Sub cboBaudRate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboBaudRate.KeyPress

        ' Every typed character is overwritten, so typing never changes the selection.
        e.KeyChar = ""

    End Sub

    ''' <summary>
    ''' Same Delete-and-restore pair as cboBaudRate, using the same shared fields.
    ''' </summary>
    Private Sub cboParity_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboParity.KeyDown

        If e.KeyCode = Keys.Delete Then
            m_sPreCboText = cboParity.Text
            m_flgPressDel = True
        Else
            m_flgPressDel = False
        End If
    End Sub

    Private Sub cboParity_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboParity.KeyUp

        If m_flgPressDel Then
            cboParity.Text = m_sPreCboText
        End If
    End Sub

    Private Sub cboParity_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboParity.KeyPress

        e.KeyChar = ""

    End Sub

    ''' <summary>
    ''' Same Delete-and-restore pair as cboBaudRate, using the same shared fields.
    ''' </summary>
    Private Sub cboStopBits_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboStopBits.KeyDown

        If e.KeyCode = Keys.Delete Then

            m_sPreCboText = cboStopBits.Text
            m_flgPressDel = True
        Else
            m_flgPressDel = False
        End If

    End Sub

    Private Sub cboStopBits_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboStopBits.KeyUp

        If m_flgPressDel Then
            cboStopBits.Text = m_sPreCboText
        End If
    End Sub

    Private Sub cboStopBits_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboStopBits.KeyPress

        e.KeyChar = ""

    End Sub

    ''' <summary>
    ''' Same Delete-and-restore pair as cboBaudRate, using the same shared fields.
    ''' </summary>
    Private Sub cboProtocol_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboProtocol.KeyDown

        If e.KeyCode = Keys.Delete Then
            m_sPreCboText = cboProtocol.Text
            m_flgPressDel = True
        Else
            m_flgPressDel = False
        End If

    End Sub

    Private Sub cboProtocol_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboProtocol.KeyUp

        If m_flgPressDel Then
            cboProtocol.Text = m_sPreCboText
        End If
    End Sub

    Private Sub cboProtocol_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboProtocol.KeyPress

        e.KeyChar = ""

    End Sub

    Private Sub TimerSearch_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerSearch.Tick
        'Last modification : first note the time
        Dim iTimeCost, iOldTickCount, iNewTickCount As Long

        If g_sGartatiaKey = "GartatiaKey" Then Return

        If g_flgReloadFrom Then
            ' The reload flag is cleared only after the load runs; a failed load greys the display
            ' and ends this tick.
            frm1055_Load(sender, e)
            g_flgReloadFrom = False
            If g_strErrMessage <> "OK" Then
                ClearDIDOForTimeout("Disconnected")
                Return
            End If
        End If

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            ' Disabling the timer stops all further ticks until other code enables it again.
            TimerSearch.Enabled = False
            Return
        End If

        ' DateTime ticks are 100 ns, so dividing by 10000 gives milliseconds.
        iOldTickCount = System.DateTime.Now.Ticks / 10000

        If g_flgQueryDIDO Then
            ' DoEvents lets pending UI events run first; the check below ends the tick if the
            ' timer was disabled meanwhile.
            Application.DoEvents()
            DisplayDIDO()
        End If

        If TimerSearch.Enabled = False Then Return

        If g_strErrMessage = g_str0921 Then
            ' This error is cleared back to OK and the tick is skipped, so the next tick polls
            ' normally.
            g_strErrMessage = "OK"
            Return
        End If
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Return

        ElseIf g_strErrMessage = "OK" Then
            ' The status text is the gate: parameters, PODO and CFS are read once after it
            ' changes, and later OK ticks only refresh DI/DO.
            If frmMainMDI.Status4.Text <> "Polling" Then
                ReadModuleCommParameters(g_SelectedNode.Text)
                If g_flgUpdate Then
                Else
                    ReadVersion(txtVer)
                End If
                ReadPODO(False)
                ReadCFS(False)
            End If
            frmMainMDI.Status4.Text = "Polling"
        ElseIf g_strErrMessage = "Mismatched module" Then
            ' The mismatch text itself goes to the status bar.
            ClearDIDOForTimeout(g_strErrMessage)
        Else
            ClearDIDOForTimeout("Disconnected")
        End If

        'modify Timer's interval according to time cost of current loop
        On Error Resume Next

        iNewTickCount = System.DateTime.Now.Ticks / 10000

        ' The interval follows the loop's cost plus 50 ms. E.g. a 300 ms loop gives 350; against
        ' an interval of 100 the gap is 250, which is over 50, so the interval becomes 450. A 10
        ' ms loop gives 60; against 100 the gap is 40, so the interval stays 100.
        iTimeCost = iNewTickCount - iOldTickCount + 50
        If Math.Abs(TimerSearch.Interval - iTimeCost) > 50 Then
            TimerSearch.Interval = iTimeCost + 100
        End If

    End Sub

    Private Function IsModuleMatched(ByVal sRet As String) As Boolean

        Dim sModuleType As String
        Dim sNum1, sNum2 As Integer
        Dim sNum1Txt, sNum2Txt As String

        ' Keeps the first four characters, then turns the next two hex pairs into characters,
        ' dropping any zero byte. E.g. "40504400" gives "4050" + "D" + "" = "4050D".
        sModuleType = Mid(sRet, 1, 4)
        sNum1Txt = Mid(sRet, 5, 2)
        sNum2Txt = Mid(sRet, 7, 2)
        sNum1 = Val("&H" & sNum1Txt)
        sNum2 = Val("&H" & sNum2Txt)
        If sNum1 = 0 Then
            sNum1Txt = ""
        Else
            sNum1Txt = Chr(sNum1)
        End If
        If sNum2 = 0 Then
            sNum2Txt = ""
        Else
            sNum2Txt = Chr(sNum2)
        End If
        sModuleType = sModuleType & sNum1Txt & sNum2Txt

        If sModuleType = g_sModuleType Then

            Return True
        Else
            Return False
        End If
    End Function

End Class
