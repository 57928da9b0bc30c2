' Runs the power-on digital-output and communication-parameter parts of the digital output form
' over a serial Modbus link, and keeps the on-screen buttons, combo boxes and status bar in step
' with the module. ReadPODO reads the power-on output coils into the Tag and image of each
' cmdPowerOnDO button. cmdUpdatePODO_Click packs those Tags back into hex and writes them with
' function 0F. ReadModuleCommParameters fills the station, protocol, baud, parity, stop-bit and
' version fields, falling back to cached module data or global settings when the read fails. Every
' exchange works through shared globals: g_strErrMessage must be "OK" before a request and is
' checked after it, and g_flgStopQuerying cuts a pass short.
Partial Public Class DigitalOutputForm2
    Inherits System.Windows.Forms.Form

    Private Sub cmdRestorePODO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestorePODO.Click
        Dim flgReadDOValue As Boolean

        ' CommandButtonPreHandle can veto the click, and this handler only returns through
        ' SettingParams once the read has run. Any exception from the buffer discards is caught
        ' here and treated as a lost port.
        If Not CommandButtonPreHandle(TimerSearch) Then Exit Sub
        On Error Resume Next
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()
        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            Exit Sub
        End If

        ' Passing True makes ReadPODO clear the display and show the error itself on failure, so
        ' this handler only reports success.
        flgReadDOValue = ReadPODO(True)

        ' Runs whether or not the read succeeded, so the form's search state is restored before
        ' any early exit below.
        SettingParams(TimerSearch)

        If Not flgReadDOValue Then Exit Sub
        MsgBox(LoadLangString("0512") & Space(10), MsgBoxStyle.Information, "Module Tool")
    End Sub

    Private Sub cmdUpdatePODO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdatePODO.Click
        Dim iTListCount As Integer
        Dim sDataTemp, sDataArray(10), sQuery, sReceive, sStartRegister As String
        Dim i As Integer

        If Not CommandButtonPreHandle(TimerSearch) Then Exit Sub
        sQuery = ""
        sDataTemp = ""
        On Error Resume Next
        iTListCount = 0
        ' Builds one hex digit per group of four outputs, with the lower-numbered output as the
        ' rightmost bit. For six outputs tagged 1,0,1,1,1,0, group one becomes "1101" in
        ' sDataArray(1) and the leftover "01" (DO5, DO4) goes in sDataArray(2). A Tag other than
        ' "0" or "1" adds no bit, which shortens that group.
        For i = 0 To _doCount - 1
            If cmdPowerOnDO(i).Tag = "0" Then
                sDataTemp = "0" & sDataTemp
            ElseIf cmdPowerOnDO(i).Tag = "1" Then
                sDataTemp = "1" & sDataTemp
            End If
            If (i + 1) Mod 4 = 0 Then
                iTListCount = iTListCount + 1
                sDataArray(iTListCount) = BinToHex(sDataTemp)
                sDataTemp = ""
            ElseIf i = _doCount - 1 Then
                iTListCount = iTListCount + 1
                sDataArray(iTListCount) = BinToHex(sDataTemp)
            End If
        Next

        ' An odd number of digits gets a "0" as the high nibble, so every byte in the query has
        ' two hex characters.
        If iTListCount Mod 2 = 1 Then sDataArray(iTListCount + 1) = "0"

        ' Swaps each pair so the higher group comes first within its byte. Unset array slots are
        ' Nothing and concatenate as empty text. Only ten slots exist, so at most 40 outputs fit.
        sQuery = sDataArray(2) & sDataArray(1) & sDataArray(4) & sDataArray(3) & sDataArray(6) & sDataArray(5) & sDataArray(8) & sDataArray(7) & sDataArray(10) & sDataArray(9)
        sReceive = Modbus0FH_RTU(0, 32, _doCount, sQuery)

        ' Success requires the reply to equal the start address 32 and the output count, each as
        ' four hex digits. For 6 outputs that is "0020" & "0006".
        sStartRegister = Strings.Right("000" & Hex(32), 4) & Strings.Right("000" & Hex(_doCount), 4)
        ' A lost port drops the module from the tree without the timeout handling; any other
        ' mismatch blanks the display and reports through SettingForTimeout.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        ElseIf sReceive <> sStartRegister Then
            ClearDIDOForTimeout("Disconnected")

            SettingForTimeout(g_strErrMessage, MsgBoxStyle.Exclamation, TimerSearch, True)

            Exit Sub
        End If

        SettingForUpdateOK(g_strUpdateSuccess & Space(6), MsgBoxStyle.Information, TimerSearch, True)

    End Sub

    Private Function ReadPODO(ByVal flgAlarm As Boolean) As Boolean
        Dim j As Integer
        Dim sReceive As String
        Dim sPartDO As String
        Dim sTempHexDO As String
        Dim sModuleInfo() As String

        ' This early exit leaves the Boolean result at its default of False, so callers treat it
        ' like a failed read.
        If g_sGartatiaKey = "GartatiaKey" Then
            Exit Function
        End If

        If Not g_strErrMessage = "OK" Then
            ReadPODO = False
            Exit Function
        End If

        sReceive = ""
        ' Holds one "0"/"1" character per output, indexed the same way as cmdPowerOnDO.
        ReDim sModuleInfo(_doCount - 1)

        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadPODO1"

        If g_sProtocol = "RTU" Then
            sReceive = Modbus01H_RTU(g_iStation, 32, _doCount, False)

        ElseIf g_sProtocol = "ASCII" Then
            sReceive = Modbus01H_ASCII(g_iStation, 32, _doCount, False)
        End If

        ' A stop request counts as success but returns before any button is changed.
        If g_flgStopQuerying Then
            ReadPODO = True
            Exit Function
        ElseIf g_strErrMessage <> "OK" Or sReceive = "" Then
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                RemoveModuleNodes(g_SelectedNode)
            End If
            If flgAlarm Then
                ClearDIDOForTimeout("Disconnected")
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "Module Tool")
            End If
            ReadPODO = False
            Exit Function
        End If

        ' Up to eight outputs fit in one byte. Reversing its bit string puts output 0 first, so
        ' character j+1 is output j.
        If _doCount <= 8 Then
            sReceive = HexToBin(sReceive)
            sReceive = Reverse(sReceive)
        Else
            ' For more than eight outputs, the first byte gives outputs 0–7 and only the first
            ' four reversed bits of the second byte are kept. That covers outputs 8–11, so at most
            ' twelve are decoded.
            sPartDO = Mid(sReceive, 1, 2)
            sTempHexDO = Mid(sReceive, 3, 2)
            sPartDO = HexToBin(sPartDO)
            sPartDO = Reverse(sPartDO)
            sTempHexDO = HexToBin(sTempHexDO)
            sTempHexDO = Strings.Left(Reverse(sTempHexDO), 4)
            sReceive = sPartDO & sTempHexDO
        End If

        ' Sets both the image and the Tag. cmdUpdatePODO_Click later reads the Tag, so the two
        ' must stay paired.
        For j = 0 To _doCount - 1
            sModuleInfo(j) = Mid(sReceive, j + 1, 1)
            If sModuleInfo(j) = "0" Then
                cmdPowerOnDO(j).Image = frmMainMDI.Image16.Images(5)
                cmdPowerOnDO(j).Tag = "0"
            ElseIf sModuleInfo(j) = "1" Then
                cmdPowerOnDO(j).Image = frmMainMDI.Image16.Images(4)
                cmdPowerOnDO(j).Tag = "1"
            End If
        Next j

        ReadPODO = True

    End Function

    ''' <summary>
    ''' Turns on the station and communication-parameter editors only in update mode (see
    ''' ReadModuleCommParameters); otherwise they are read-only.
    ''' </summary>
    Private Sub SetComponents(ByVal IsEnabled As Boolean)

        txtDec.Enabled = IsEnabled
        cmdUp.Enabled = IsEnabled
        cmdDown.Enabled = IsEnabled
        cboBaudRate.Enabled = IsEnabled
        cboParity.Enabled = IsEnabled
        cboStopBits.Enabled = IsEnabled
        cboProtocol.Enabled = IsEnabled
        cmdUpdateModuleCommParameter.Enabled = IsEnabled

    End Sub

    Private Sub ReadModuleCommParameters(ByVal sWholeModuleType As String)
        Dim m_iWaitTime As Integer
        Dim iEndIndex As Integer
        Dim m_iWaitTimeHex As String
        Dim strPartValue As String
        Dim sReceive As String = ""

        ' In update mode the first three characters are dropped and station 0 is used. Otherwise
        ' the text is parsed as "(station)caption", so "(12)ABC" gives caption "ABC" and station
        ' 12.
        If g_flgUpdate Then
            g_sCaption = Strings.Right(sWholeModuleType, Len(sWholeModuleType) - 3)
            g_iStation = 0
            SetComponents(True)
        Else
            iEndIndex = InStr(sWholeModuleType, ")")
            g_sCaption = Strings.Right(sWholeModuleType, Len(sWholeModuleType) - iEndIndex)
            g_iStation = Val(Mid(sWholeModuleType, 2, iEndIndex - 2))
            SetComponents(False)
        End If
        ' g_iModInfoIndex selects the cached entry for this module; every fallback and write-back
        ' below uses it together with g_iModuleIndex.
        g_iModInfoIndex = g_SelectedNode.Index

        If g_sGartatiaKey = "GartatiaKey" Then
            txtDec.Text = g_iStation
            Exit Sub
        End If
        m_iWaitTimeHex = ""
        strPartValue = ""

        g_isInSearching = True
        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadModule"

        ' Requests six holding registers starting at 299 (99*3+2). No request is sent unless
        ' g_strErrMessage is "OK", and an unsent request leaves sReceive empty, which selects the
        ' fallback branches below.
        If g_sProtocol = "RTU" And g_strErrMessage = "OK" Then
            sReceive = Modbus03H_RTU(g_iStation, 99 * 3 + 2, 6, False)
        ElseIf g_sProtocol = "ASCII" And g_strErrMessage = "OK" Then
            sReceive = Modbus03H_ASCII(g_iStation, 99 * 3 + 2, 6, False)
        End If
        g_isInSearching = False
        If g_flgStopQuerying Then Exit Sub

        If g_strErrMessage = "OK" And sReceive <> "" Then
            ' The reply is parsed as four hex characters per register, in this order: station,
            ' protocol, baud code, parity, stop bits, wait time. The first register goes to the
            ' decimal box and to the cache, and as hex to txtHex, padded to two digits. For
            ' "000C…" the result is 12 and "0C".
            strPartValue = Mid(sReceive, 1, 4)
            m_iWaitTime = Val("&H" & strPartValue)
            m_iWaitTimeHex = Hex(m_iWaitTime)
            txtHex.Text = IIf(Len(m_iWaitTimeHex) = 1, "0" & m_iWaitTimeHex, m_iWaitTimeHex)
            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationDec = m_iWaitTime
            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationHex = txtHex.Text
            If g_iStation = 0 Then txtHex.Text = "*" & txtHex.Text
            txtDec.Text = m_iWaitTime
        ElseIf g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            ComIsDisconnected()
            Exit Sub
        Else
            ' Without a reply the cached station values are shown, and a "*" marks update mode
            ' just as station 0 does above.
            txtDec.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationDec

            txtHex.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationHex
            If g_flgUpdate Then txtHex.Text = "*" & txtHex.Text
        End If

        If g_strErrMessage = "OK" And sReceive <> "" Then
            strPartValue = Mid(sReceive, 5, 4)
            If strPartValue = "0000" Then
                cboProtocol.Text = "Modbus-RTU"
            ElseIf strPartValue = "0001" Then
                cboProtocol.Text = "Modbus-ASCII"
            ElseIf strPartValue = "0002" Then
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

        If g_strErrMessage = "OK" And sReceive <> "" Then
            ' Baud codes 0 to F map in order to the rates listed here. An unlisted code leaves the
            ' combo text unchanged.
            strPartValue = Mid(sReceive, 9, 4)
            If strPartValue = "0000" Then
                cboBaudRate.Text = "1200"
            ElseIf strPartValue = "0001" Then
                cboBaudRate.Text = "2400"
            ElseIf strPartValue = "0002" Then
                cboBaudRate.Text = "4800"
            ElseIf strPartValue = "0003" Then
                cboBaudRate.Text = "9600"
            ElseIf strPartValue = "0004" Then
                cboBaudRate.Text = "14400"
            ElseIf strPartValue = "0005" Then
                cboBaudRate.Text = "19200"
            ElseIf strPartValue = "0006" Then
                cboBaudRate.Text = "28800"
            ElseIf strPartValue = "0007" Then
                cboBaudRate.Text = "38400"
            ElseIf strPartValue = "0008" Then
                cboBaudRate.Text = "57600"
            ElseIf strPartValue = "0009" Then
                cboBaudRate.Text = "115200"
            ElseIf strPartValue = "000A" Then
                cboBaudRate.Text = "230400"
            ElseIf strPartValue = "000B" Then
                cboBaudRate.Text = "460800"
            ElseIf strPartValue = "000C" Then
                cboBaudRate.Text = "921600"
            ElseIf strPartValue = "000D" Then
                cboBaudRate.Text = "1843200"
            ElseIf strPartValue = "000E" Then
                cboBaudRate.Text = "3686400"
            ElseIf strPartValue = "000F" Then
                cboBaudRate.Text = "4500000"
            End If
        Else
            cboBaudRate.Text = g_iBaudRate
        End If

        If g_strErrMessage = "OK" And sReceive <> "" Then
            strPartValue = Mid(sReceive, 13, 4)
        Else
            ' The fallback takes the first character of g_sSettings as n/o/e and converts it to
            ' the same register code, so a single mapping below serves both sources.
            strPartValue = Mid(g_sSettings, 1, 1)
            If strPartValue = "n" Then
                strPartValue = "0000"
            ElseIf strPartValue = "o" Then
                strPartValue = "0001"
            ElseIf strPartValue = "e" Then
                strPartValue = "0002"
            End If
        End If
        If strPartValue = "0000" Then
            cboParity.Text = "None"
        ElseIf strPartValue = "0001" Then
            cboParity.Text = "Odd"
        ElseIf strPartValue = "0002" Then
            cboParity.Text = "Even"
        End If

        If g_strErrMessage = "OK" And sReceive <> "" Then
            strPartValue = Mid(sReceive, 17, 4)
        Else
            ' Likewise, the fifth character of g_sSettings ("1" or "2") is turned into a stop-bit
            ' register code. Any other value leaves cboStopBits unchanged.
            strPartValue = Mid(g_sSettings, 5, 1)
            If strPartValue = "1" Then
                strPartValue = "0000"
            ElseIf strPartValue = "2" Then
                strPartValue = "0001"
            End If
        End If
        If strPartValue = "0000" Then
            cboStopBits.Text = "1"
        ElseIf strPartValue = "0001" Then
            cboStopBits.Text = "2"
        End If

        If g_strErrMessage = "OK" And sReceive <> "" Then
            strPartValue = Mid(sReceive, 21, 4)
            ' The wait time is cached only when it was read from the module. The fallback copy in
            ' m_iWaitTime is not shown anywhere.
            m_iWaitTime = GetHexValue(strPartValue)
            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iWaitTime = m_iWaitTime
        Else
            m_iWaitTime = g_iWaitTime
        End If
        ' The version is read from the module only after a good parameter read. Otherwise the
        ' cached version is shown, and the two checksum fields always come from the cache.
        If g_strErrMessage = "OK" And sReceive <> "" Then
            ReadVersion(txtVer)
        Else
            txtVer.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer
        End If


        txtCSEnable.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sCSEnable
        txtCSFlag.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sCSFlag
    End Sub
    Private Sub ClearDIDOForTimeout(ByVal sPassMsg As String)
        Dim i As Integer

        ' Indexes cmdCommFailSafe and cmdPowerOnDO by the bounds of cmdDO, so each needs at least
        ' as many elements.
        For i = 0 To UBound(cmdDO)
            cmdDO(i).Image = frmMainMDI.Image16.Images(5)
            cmdCommFailSafe(i).Image = frmMainMDI.Image16.Images(5)
            cmdPowerOnDO(i).Image = frmMainMDI.Image16.Images(5)
        Next i

        For i = 0 To UBound(_diPictures)
            _diPictures(i).Image = ImageBulb.Images(1)
        Next

        txtTimeoutCFS.Text = ""
        txtDO.Text = ""
        txtDI.Text = ""

        ' The status bar text comes from the caller; both callers in this file pass
        ' "Disconnected".
        frmMainMDI.Status4.Text = sPassMsg
        frmMainMDI.Status4.Image = frmMainMDI.Image16.Images(3)

    End Sub

    Private Sub cmdUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUp.Click
        ' Wraps within the valid station range 1–255: stepping up from 255 returns to 1.
        If Val(txtDec.Text) = 255 Then
            txtDec.Text = 1
        Else
            txtDec.Text = Val(txtDec.Text) + 1
        End If
    End Sub

    Private Sub cmdDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDown.Click

        ' Stepping down from 1 or less (including 0 or empty) wraps to 255.
        If Val(txtDec.Text) <= 1 Then
            txtDec.Text = 255
        Else
            txtDec.Text = Val(txtDec.Text) - 1
        End If
    End Sub

    Private Sub txtDec_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDec.Leave
        ' Clamps a typed value on leaving the box: 0 or empty becomes 1, and anything above 255
        ' becomes 255.
        If Val(txtDec.Text) = 0 Then
            txtDec.Text = 1
        ElseIf Val(txtDec.Text) > 255 Then
            txtDec.Text = 255
        End If
    End Sub

    Private Sub txtDec_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDec.KeyPress
        ' Lets through only backspace (8) and the digits 0–9. Any other key is replaced with the
        ' null character, so it is never inserted.
        If Not (Asc(e.KeyChar) = 8 OrElse Asc(e.KeyChar) >= Asc("0") _
                AndAlso Asc(e.KeyChar) <= Asc("9")) Then
            e.KeyChar = ChrW(0)
        End If
    End Sub

    Private Sub cboBaudRate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboBaudRate.KeyDown
        ' Delete is not a KeyPress character, so the current text is saved here and restored in
        ' KeyUp, which undoes the deletion. The m_flgPressDel and m_sPreCboText pair is shared by
        ' all four combo boxes, and each KeyDown resets it.
        If e.KeyCode = Keys.Delete Then
            m_sPreCboText = cboBaudRate.Text
            m_flgPressDel = True
        Else
            m_flgPressDel = False
        End If
    End Sub
    Private Sub cboBaudRate_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboBaudRate.KeyUp
        If m_flgPressDel Then cboBaudRate.Text = m_sPreCboText
    End Sub
    Private Sub cboBaudRate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboBaudRate.KeyPress
        ' Empty text converts to the null character, so typed characters never reach the box and a
        ' value can only be chosen from the list.
        e.KeyChar = ""
    End Sub

    Private Sub cboParity_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboParity.KeyDown
        If e.KeyCode = Keys.Delete Then
            m_sPreCboText = cboParity.Text
            m_flgPressDel = True
        Else
            m_flgPressDel = False
        End If

    End Sub
    Private Sub cboParity_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboParity.KeyUp
        If m_flgPressDel Then cboParity.Text = m_sPreCboText
    End Sub
    Private Sub cboParity_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboParity.KeyPress
        e.KeyChar = ""
    End Sub

    ''' <summary>
    ''' Same Delete guard as the baud-rate combo, using the same shared flag and saved text.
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
        If m_flgPressDel Then cboStopBits.Text = m_sPreCboText
    End Sub
    Private Sub cboStopBits_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboStopBits.KeyPress
        e.KeyChar = ""
    End Sub

    ''' <summary>
    ''' Same Delete guard for the protocol combo. Its KeyUp restores the text saved here only while
    ''' the flag is still set.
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
        If m_flgPressDel Then cboProtocol.Text = m_sPreCboText
    End Sub
    Private Sub cboProtocol_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboProtocol.KeyPress
        e.KeyChar = ""
    End Sub

End Class
