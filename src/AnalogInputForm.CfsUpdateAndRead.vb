' Validates, writes and reads back a module's settings over a serial port, and lets the user
' toggle the power-on DO buttons and open a force dialog for each of the two analog outputs.
' cmdUpdateCFS_Click checks the form and sends the states held in each cmdCommFailSafe button's
' Tag, then txtAQ0CFS, txtAQ1CFS and txtTimeoutCFS. It reads the timeout back and then passes
' control to cmdUpdatePODO_Click. ReadCFS runs the other way, filling the same buttons and text
' boxes from three reads, and ReadVersion fills a text box with a major.minor string. Each
' exchange reports through the shared g_strErrMessage, which is checked after every call; the
' disconnected message leads to RemoveModuleNodes and any other failure to the timeout handlers.
Partial Public Class AnalogInputForm
    Inherits System.Windows.Forms.Form

#Region "**********  Write and Check Data  **********"

    '----------------------------------------------------------------------------
    '   DESCRIPTION : Update data to module
    '   PARAMETERS  : None
    '   RETURNS     : None
    '----------------------------------------------------------------------------
    Private Sub cmdUpdateCFS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdateCFS.Click
        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub

        Dim sReply As String
        Dim i, mDelay As Integer
        Dim strData() As String
        Dim strDOValue, strPass, strPassSend As String
        Dim strAO As String
        Dim m As Integer

        ' CommandButtonPreHandle and isInitMode must both pass before any field is checked or
        ' anything is sent.
        If Not CommandButtonPreHandle(TimerSearch) Then Exit Sub

        If Not isInitMode() Then
            Return
        End If

        ' Each rejected field gets focus and a message, and the cursor and TimerSearch are
        ' restored before returning. Only the timeout is tested with IsNumeric; the AQ fields go
        ' through Val, so text such as "abc" reads as 0 and passes the range check.
        If Trim(txtTimeoutCFS.Text) = "" Then
            txtTimeoutCFS.Focus()
            MsgBox(LoadLangString("9032") & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        If Not IsNumeric(txtTimeoutCFS.Text) Then
            txtTimeoutCFS.Focus()
            MsgBox(LoadLangString("9033") & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        ' The upper bound 65535 is the largest value that fits in four hex digits ("FFFF"), which
        ' the reply comparison for the timeout write below relies on.
        If Val(txtTimeoutCFS.Text) < 0 Or Val(txtTimeoutCFS.Text) > 65535 Then
            txtTimeoutCFS.Focus()
            MsgBox(LoadLangString("9034") & " 0 ~ 65535" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        If Val(txtAQ0CFS.Text) < 0 Or Val(txtAQ0CFS.Text) > 4000 Then
            txtAQ0CFS.Focus()
            MsgBox(LoadLangString("9034") & " 0 ~ 4000" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        If Val(txtAQ1CFS.Text) < 0 Or Val(txtAQ1CFS.Text) > 4000 Then
            txtAQ1CFS.Focus()
            MsgBox(LoadLangString("9034") & " 0 ~ 4000" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        If Val(txtAQ0POAO.Text) < 0 Or Val(txtAQ0POAO.Text) > 4000 Then
            txtAQ0POAO.Focus()
            MsgBox(LoadLangString("9034") & " 0 ~ 4000" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        If Val(txtAQ1POAO.Text) < 0 Or Val(txtAQ1POAO.Text) > 4000 Then
            txtAQ1POAO.Focus()
            MsgBox(LoadLangString("9034") & " 0 ~ 4000" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        strPassSend = ""
        strDOValue = ""
        ReDim strData(2)
        '*必須先取得COM Server的設定，才不會因為Timeout不同步而導致資料錯亂
        mDelay = Delay(g_iBaudRate)

        ' The wait used after the timeout write and after the read-back is never shorter than 10
        ' ms, whatever Delay returns for the baud rate.
        If mDelay < 10 Then
            mDelay = 10
        End If

        ' On Error Resume Next stays in effect for the rest of the procedure. The Err.Number test
        ' here only catches a failure to clear the port buffers, which is treated as a
        ' disconnected port.
        On Error Resume Next
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()
        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            Exit Sub
        End If

        i = 0

        ' Each bit is prepended, so DO0 ends up as the rightmost character. With two DOs whose
        ' Tags are "1" and "0", the loop builds "1" and then "01". Tags other than "0" or "1" add
        ' no bit.
        For m = 0 To _doCount - 1
            If cmdCommFailSafe(m).Tag = "0" Then
                strDOValue = "0" & strDOValue
            ElseIf cmdCommFailSafe(m).Tag = "1" Then
                strDOValue = "1" & strDOValue
            End If
        Next m

        ' i is always 1 at this point, so the odd branch below always runs: strData(2) becomes "0"
        ' and strPassSend is "0" followed by BinToHex of the padded bit string, for example of
        ' "0001".
        i = i + 1
        strData(i) = BinToHex(("00" & strDOValue))

        If i Mod 2 = 1 Then 'For odd DO module
            strData(i + 1) = "0"
        End If

        strPassSend = strData(2) & strData(1)

        sReply = Modbus0FH_RTU(0, 48, _doCount, strPassSend)

        ' The expected reply is the start value and the count, each as four hex digits. With 48
        ' and two DOs this is "0030" & "0002" = "00300002".
        strPass = Strings.Right("000" & Hex(48), 4) & Strings.Right("000" & Hex(_doCount), 4)

        '------------------------------------------------------------------------------------
        ' Handle error message if disconnected
        '------------------------------------------------------------------------------------
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        End If

        If sReply <> strPass Then
            ClearDIDOForTimeout("Disconnected")
            SettingForTimeout(g_strErrMessage, 48, TimerSearch, True)
            Exit Sub
        End If

        ' Val normalises the text before CInt, so "12abc" becomes "12" and an empty field becomes
        ' "0".
        txtAQ0CFS.Text = Val(txtAQ0CFS.Text)
        txtAQ1CFS.Text = Val(txtAQ1CFS.Text)

        If Val(txtAQ0CFS.Text) > 4000 Then txtAQ0CFS.Text = "4000"
        If Val(txtAQ1CFS.Text) > 4000 Then txtAQ1CFS.Text = "4000"

        m = CInt(txtAQ0CFS.Text)
        strAO = CStr(m)

        ' Hex converts the decimal string through its numeric value, so "4000" gives "FA0", padded
        ' to "0FA0". That is the value the reply must match.
        strPass = Strings.Right("000" & Hex(strAO), 4)

        ' Each write is preceded by a 10 ms pause.
        Threading.Thread.Sleep(10)
        sReply = Modbus06H_RTU(0, 48, strAO, False)

        '------------------------------------------------------------------------------------
        ' Handle error message if disconnected
        '------------------------------------------------------------------------------------
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        End If

        If sReply <> strPass Then
            ClearDIDOForTimeout("Disconnected")
            SettingForTimeout(g_strErrMessage, 48, TimerSearch, True)
            Exit Sub
        End If

        m = CInt(txtAQ1CFS.Text)
        strAO = CStr(m)

        strPass = Strings.Right("000" & Hex(strAO), 4)

        Threading.Thread.Sleep(10)
        sReply = Modbus06H_RTU(0, 49, strAO, False)

        '------------------------------------------------------------------------------------
        ' Handle error message if disconnected
        '------------------------------------------------------------------------------------
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        End If

        If sReply <> strPass Then
            ClearDIDOForTimeout("Disconnected")
            SettingForTimeout(g_strErrMessage, 48, TimerSearch, True)
            Exit Sub
        End If

        m = CInt(txtTimeoutCFS.Text)
        strAO = CStr(m)

        strPass = Strings.Right("000" & Hex(strAO), 4)

        Threading.Thread.Sleep(10)
        ' The timeout is written last, and the wait of mDelay milliseconds comes before its reply
        ' is checked.
        sReply = Modbus06H_RTU(0, 176, strAO, False)

        Threading.Thread.Sleep(mDelay)
        '------------------------------------------------------------------------------------
        ' Handle error message if disconnected
        '------------------------------------------------------------------------------------
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        End If

        If sReply <> strPass Then
            ClearDIDOForTimeout("Disconnected")
            SettingForTimeout(g_strErrMessage, 48, TimerSearch, True)
            Exit Sub
        End If

        g_iSignalFrom = 2   'for read FailSafe delay to return 1
        ' The timeout is read back from g_iStation, and the result replaces the text box only if
        ' the read succeeds.
        sReply = Modbus03H_RTU(g_iStation, 176, 1, False)

        If g_strErrMessage = "OK" And sReply <> "" Then
            Threading.Thread.Sleep(mDelay)
        Else
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                RemoveModuleNodes(g_SelectedNode)
            Else
                ClearDIDOForTimeout("Disconnected")
                SettingForTimeout(g_strErrMessage, 48, TimerSearch, True)
            End If
            Exit Sub
        End If

        ' The reply is hex and is converted to decimal text, so "000A" becomes "10".
        sReply = CInt("&H" & sReply)

        txtTimeoutCFS.Text = sReply

        ' cmdUpdatePODO_Click runs only after every write above has been confirmed and the timeout
        ' has been read back.
        cmdUpdatePODO_Click(sender, e)

    End Sub

    ''' <summary>
    ''' Reads one value at 212 through the RTU or ASCII function, chosen by g_sProtocol, and splits
    ''' its four hex characters into major and minor; a reply of "0102" is stored as "01.02".
    ''' </summary>
    Private Sub ReadVersion(ByRef txtPass As System.Windows.Forms.TextBox)
        Dim sReply, strVerMajor, strVerMinor As String
        strVerMajor = ""
        strVerMinor = ""

        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadVersion"
        If g_sProtocol = "RTU" Then
            sReply = Modbus03H_RTU(g_iStation, 212, 1, False)
        Else
            sReply = Modbus03H_ASCII(g_iStation, 212, 1, False)
        End If

        If g_strErrMessage = "OK" And sReply <> "" Then
            strVerMajor = Mid(sReply, 1, 2)
            strVerMinor = Mid(sReply, 3, 2)
            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer = strVerMajor & "." & strVerMinor
        Else
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                ComIsDisconnected()
            End If

        End If
        txtPass.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer
    End Sub

    ''' <summary>
    ''' Returns True when all three reads succeed, or as soon as g_flgStopQuerying is set after any
    ''' read. Returns False on a failed read, and also when g_strErrMessage is not already "OK" on
    ''' entry. flgAlarm controls whether a failure also clears the DI/DO display and shows a
    ''' message.
    ''' </summary>
    Private Function ReadCFS(ByVal flgAlarm As Boolean) As Boolean
        Dim strData() As String
        Dim sReply, strbyte1, strbyte2 As String
        Dim strFS_Start_IDO As String

        ' Exit Function here returns the Boolean default, False.
        If g_sGartatiaKey = "GartatiaKey" Then Exit Function

        If g_strErrMessage <> "OK" Then
            Return False
        End If

        strFS_Start_IDO = ""
        ReDim strData(_doCount - 1)
        sReply = ""

        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadCFS1"
        If g_sProtocol = "RTU" Then
            sReply = Modbus01H_RTU(g_iStation, 48, _doCount, False)
        ElseIf g_sProtocol = "ASCII" Then
            sReply = Modbus01H_ASCII(g_iStation, 48, _doCount, False)
        End If

        ' A stop request is reported as True, so the caller does not treat it as a communication
        ' failure, even though the later fields are left as they were.
        If g_flgStopQuerying Then
            Return True
        End If

        If g_strErrMessage = "OK" And sReply <> "" Then
            'Do Nothing
        Else
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                RemoveModuleNodes(g_SelectedNode)
            End If

            If flgAlarm Then
                ClearDIDOForTimeout("Disconnected")
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            End If
            Return False
        End If

        ' Reversing puts DO0 first, so character i+1 of sReply belongs to cmdCommFailSafe(i). With
        ' more than eight DOs, the second byte adds only four more positions, so up to twelve DOs
        ' are decoded.
        If _doCount <= 8 Then
            sReply = HexToBin(sReply)
            sReply = Reverse(sReply)
        Else
            strbyte1 = Mid(sReply, 1, 2)
            strbyte2 = Mid(sReply, 3, 2)
            strbyte1 = HexToBin(strbyte1)
            strbyte1 = Reverse(strbyte1)
            strbyte2 = HexToBin(strbyte2)
            strbyte2 = Strings.Left(Reverse(strbyte2), 4)
            sReply = strbyte1 & strbyte2
        End If


        For i As Integer = 0 To _doCount - 1
            strData(i) = Mid(sReply, i + 1, 1)

            ' Image 5 with Tag "0" and image 4 with Tag "1" are the same pairing that
            ' cmdPowerOnDO_Click toggles between. cmdUpdateCFS_Click later reads these Tags back
            ' as the bits to send.
            If strData(i) = "0" Then
                cmdCommFailSafe(i).Image = frmMainMDI.Image16.Images(5)
                cmdCommFailSafe(i).Tag = "0"
            ElseIf strData(i) = "1" Then
                cmdCommFailSafe(i).Image = frmMainMDI.Image16.Images(4)
                cmdCommFailSafe(i).Tag = "1"
            End If
        Next i


        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadCFS2"
        If g_sProtocol = "RTU" Then
            strFS_Start_IDO = Modbus03H_RTU(g_iStation, 48, 2, False)
        ElseIf g_sProtocol = "ASCII" Then
            strFS_Start_IDO = Modbus03H_ASCII(g_iStation, 48, 2, False)
        End If

        If g_flgStopQuerying Then
            Return True
        End If

        ' Two registers come back as eight hex characters. The first four go to AQ0 and the next
        ' four to AQ1, so "0FA00000" shows 4000 and 0.
        If g_strErrMessage = "OK" And strFS_Start_IDO <> "" Then
            strbyte1 = Mid(strFS_Start_IDO, 1, 4)
            txtAQ0CFS.Text = Val("&H" & strbyte1)

            strbyte1 = Mid(strFS_Start_IDO, 5, 4)
            txtAQ1CFS.Text = Val("&H" & strbyte1)

            Threading.Thread.Sleep(Delay(g_iBaudRate))
        Else
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                RemoveModuleNodes(g_SelectedNode)
            End If

            If flgAlarm Then
                ClearDIDOForTimeout("Disconnected")
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            End If
            Return False
        End If

        '-----------modbus03---------------

        g_iSignalFrom = 2

        strFS_Start_IDO = ""

        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadCFS3"
        If g_sProtocol = "RTU" Then
            strFS_Start_IDO = Modbus03H_RTU(g_iStation, 176, 1, False)
        ElseIf g_sProtocol = "ASCII" Then
            strFS_Start_IDO = Modbus03H_ASCII(g_iStation, 176, 1, False)
        End If

        If g_flgStopQuerying Then
            Return True
        End If

        If g_strErrMessage = "OK" And strFS_Start_IDO <> "" Then
            'Do Nothing
        Else
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                RemoveModuleNodes(g_SelectedNode)
            End If

            If flgAlarm Then
                ClearDIDOForTimeout("Disconnected")
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            End If
            Return False
        End If

        ' The hex reply is converted to decimal before display, the same way cmdUpdateCFS_Click
        ' shows its read-back.
        strFS_Start_IDO = CInt("&H" & strFS_Start_IDO)

        txtTimeoutCFS.Text = strFS_Start_IDO

        Return True
    End Function

#End Region

    ''' <summary>
    ''' Only flips the button's Tag and image; nothing is sent to the module here. Clicks are
    ''' ignored while the tree is processing or after a communication error, and a message is shown
    ''' when g_flgUpdate is False.
    ''' </summary>
    Private Sub cmdPowerOnDO_Click(ByVal Index As Integer)
        If g_isTreeProcessing Then Exit Sub
        If g_flgUpdate = False Then
            MsgBox(LoadLangString("9031") & Space(6), MsgBoxStyle.Information, "DRADETO")
            Exit Sub
        End If

        If g_strErrMessage <> "OK" Then
            Exit Sub
        End If

        If cmdPowerOnDO(Index).Tag = "0" Then
            cmdPowerOnDO(Index).Image = frmMainMDI.Image16.Images(4)
            cmdPowerOnDO(Index).Tag = "1"
        ElseIf cmdPowerOnDO(Index).Tag = "1" Then
            cmdPowerOnDO(Index).Image = frmMainMDI.Image16.Images(5)
            cmdPowerOnDO(Index).Tag = "0"
        End If
    End Sub

    Private Sub cmdPowerOnDO0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPowerOnDO0.Click
        cmdPowerOnDO_Click(0)
    End Sub

    Private Sub cmdPowerOnDO1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPowerOnDO1.Click
        cmdPowerOnDO_Click(1)
    End Sub

#Region "**********  Display and Change Setting  **********"

    '----------------------------------------------------------------------------
    '   DESCRIPTION : Force AO value
    '   PARAMETERS  : None
    '   RETURNS     : None
    '----------------------------------------------------------------------------
    Private Sub cmdAQ0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAQ0.Click
        ' The wait cursor is set first, and it is reset on both the error path and after the
        ' dialog closes.
        Me.Cursor = Cursors.WaitCursor
        If g_strErrMessage <> "OK" Then
            Threading.Thread.Sleep(10)
            MsgBox(LoadLangString("9035") & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' The dialog is given its range 0 to 4000, the current value from txtAQ0, index 0 and
        ' address 16, plus the station and protocol, before it is shown modally. TimerSearch is
        ' re-enabled only after the dialog closes.
        frmForceAOMDI.f_strForm = "1013"
        frmForceAOMDI.f_sTag = "AQ0"
        frmForceAOMDI.f_iIndex = 0
        frmForceAOMDI.f_iValue = Val(txtAQ0.Text)
        frmForceAOMDI.f_iMinValue = 0
        frmForceAOMDI.f_iMaxValue = 4000
        frmForceAOMDI.f_iAddr = 16
        frmForceAOMDI.f_iStation = g_iStation
        frmForceAOMDI.f_sProtocol = g_sProtocol
        frmForceAOMDI.ShowDialog()

        Me.Cursor = Cursors.Default
        TimerSearch.Enabled = True
    End Sub

    Private Sub cmdAQ1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAQ1.Click
        Me.Cursor = Cursors.WaitCursor
        If g_strErrMessage <> "OK" Then
            Threading.Thread.Sleep(10)
            MsgBox(LoadLangString("9035") & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' Same setup as cmdAQ0_Click, but for index 1, address 17 and the value from txtAQ1.
        frmForceAOMDI.f_strForm = "1013"
        frmForceAOMDI.f_sTag = "AQ1"
        frmForceAOMDI.f_iIndex = 1
        frmForceAOMDI.f_iValue = Val(txtAQ1.Text)
        frmForceAOMDI.f_iMinValue = 0
        frmForceAOMDI.f_iMaxValue = 4000
        frmForceAOMDI.f_iAddr = 17
        frmForceAOMDI.f_iStation = g_iStation
        frmForceAOMDI.f_sProtocol = g_sProtocol
        frmForceAOMDI.ShowDialog()

        Me.Cursor = Cursors.Default
        TimerSearch.Enabled = True
    End Sub

#End Region

End Class
