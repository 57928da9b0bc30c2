' Sets up the controller calibration form, shows the selected module's communication settings and
' firmware version, and keeps polling the module on a timer. Load parses the tree node text into a
' station number and caption, then picks TCP or serial polling from the connection globals.
' ReadModuleCommParameters1188 fills the settings boxes and calls ReadVersion, which records the
' version in the shared module array. TimerSearch1188 then calls DisplayController on each tick
' and handles disconnects and reconnects through g_strErrMessage. It also resizes its own interval
' to match how long each tick takes.
Option Strict Off
Option Explicit On
Partial Public Class ControllerCalibrationForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs once as the form's Load handler, and runs again from TimerSearch1188_Tick when
    ''' g_flgReloadFrom is set; in that second case the one-time setup block is skipped and only the
    ''' connection and polling state is rebuilt.
    ''' </summary>
    Sub frm5288_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim iSlash As Integer
        Dim sModbus1188 As String

        Me.Cursor = Cursors.WaitCursor
        frmTree.Cursor = Cursors.WaitCursor
        ' Stops the MDI window from repainting while controls are changed; the LockWindowUpdate(0)
        ' near the end releases it.
        LockWindowUpdate(CLng(frmMainMDI.Handle))

        ' Each saved top adds the current scroll offset, so VScrollBar1_ValueChanged can subtract
        ' the new offset and get back the right position whatever the scrollbar showed at load.
        iTop1 = grpARController.Top + VScrollBar1.Value
        iTop2 = SSTabModule.Top + VScrollBar1.Value
        iTop3 = GridControllerCOM.Top + VScrollBar1.Value

        g_iDisconnectedCount = 0

        ' The language text, fonts, combo items and MDI parent are set only on a first load, so a
        ' reload from the timer does not add the year, month and day items a second time.
        If g_flgReloadFrom = False Then
            Me.MdiParent = frmMainMDI
            picModule.Location = New System.Drawing.Point(3, 5)
            grpARController.Text = " " + Microsoft.VisualBasic.Right(g_SelectedNode.Text, 4) + " Modbus "

            cboYear.Items.Clear()
            cboMonth.Items.Clear()
            cboDay.Items.Clear()
            Dim iYear As Integer
            For iYear = 2010 To 2036
                cboYear.Items.Add(iYear)
            Next

            Dim iMonth As Integer
            For iMonth = 1 To 12
                cboMonth.Items.Add(iMonth)
            Next

            Dim iDay As Integer
            For iDay = 1 To 31
                cboDay.Items.Add(iDay)
            Next
            '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            'Language should be setup in each model
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            lblStation.Text = LoadLangString("1000")
            lblBaudRate.Text = LoadLangString("1003")
            lblParity.Text = LoadLangString("1004")
            lblDataBit.Text = LoadLangString("1005")
            lblStopBit.Text = LoadLangString("1006")
            lblProtocol.Text = LoadLangString("1007")
            lblFirmware.Text = LoadLangString("1008")
            TabController.Text = LoadLangString("1059")
            grpRTC.Text = " " & LoadLangString("1130") & " "
            lblCalibration.Text = LoadLangString("1131")
            lblsec.Text = LoadLangString("1132")
            lblWeekday.Text = LoadLangString("1133")
            lblYear.Text = LoadLangString("1134")
            lblMonth.Text = LoadLangString("1135")
            lblDay.Text = LoadLangString("1136")
            lblTime.Text = LoadLangString("1137")
            cmdRestoreRTC.Text = g_strCmdRestore
            ToolTip1.SetToolTip(cmdRestoreRTC, LoadLangString("0507"))
            cmdUpdateRTC.Text = g_strCmdUpdate
            ToolTip1.SetToolTip(cmdUpdateRTC, LoadLangString("0508"))
            cmdSyncRTC.Text = g_strCmdSync
            ToolTip1.SetToolTip(cmdSyncRTC, LoadLangString("0509"))
            ToolTip1.SetToolTip(cmdWiFiSettings, LoadLangString("0511"))
            ToolTip1.SetToolTip(cmdDBController, LoadLangString("0510"))

            ' A module type starting with "53" has no WiFi button, so the database button moves
            ' left to close the gap it leaves.
            If Mid(g_sModuleType, 1, 2) = "53" Then
                ' remove Wifi settings button for I53xx
                cmdWiFiSettings.Visible = False
                cmdDBController.Left = cmdDBController.Left - 38
            End If

            ' Font initialization
            grpARController.Font = g_fFontA9
            lblStation.Font = g_fFontA9
            lblHex.Font = g_fFontA9
            txtHex.Font = g_fFontA9
            lblDec.Font = g_fFontA9
            txtDec.Font = g_fFontA9
            lblBaudRate.Font = g_fFontA9
            txtBaudRate.Font = g_fFontA9
            lblParity.Font = g_fFontA9
            txtParity.Font = g_fFontA9
            lblDataBit.Font = g_fFontA9
            txtDataBit.Font = g_fFontA9
            lblStopBit.Font = g_fFontA9
            txtStopBit.Font = g_fFontA9
            lblProtocol.Font = g_fFontA9
            txtProtocol.Font = g_fFontA9
            lblFirmware.Font = g_fFontA9
            txtVer.Font = g_fFontA9
            SSTabModule.Font = g_fFontA825
            grpRTC.Font = g_fFontA9
            lblCalibration.Font = g_fFontA9
            txtCalibration.Font = g_fFontA9
            lblsec.Font = g_fFontA9
            lblWeekday.Font = g_fFontA9
            txtWeekday.Font = g_fFontA9
            lblYear.Font = g_fFontA9
            cboYear.Font = g_fFontA9
            lblMonth.Font = g_fFontA9
            cboMonth.Font = g_fFontA9
            lblDay.Font = g_fFontA9
            cboDay.Font = g_fFontA9
            lblTime.Font = g_fFontA9
            lblSemicolon1.Font = g_fFontA9
            lblSemicolon2.Font = g_fFontA9
            txtHour.Font = g_fFontA9
            txtMin.Font = g_fFontA9
            txtSec.Font = g_fFontA9
            cmdRestoreRTC.Font = g_fFontA9
            cmdUpdateRTC.Font = g_fFontA9
            cmdSyncRTC.Font = g_fFontA9
        End If

        ' The three rows must exist before the loop below, because it sets a font on every cell of
        ' every current row.
        GridControllerCOM.RowCount = 3
        With GridControllerCOM
            .ColumnHeadersDefaultCellStyle.Font = g_fFontA9
            Dim r, c As Integer
            For r = 0 To .RowCount - 1
                For c = 0 To .ColumnCount - 1
                    .Rows(r).Cells(c).Style.Font = g_fFontA9
                Next c
            Next r
        End With

        ' A node text with "*" as its second character, such as "(*)5288", gives the caption from
        ' the fourth character on ("5288") and sets g_flgUpdate. Other text such as "(12)5288"
        ' gives everything after the first ")".
        If Mid(g_SelectedNode.Text, 2, 1) = "*" Then
            sModbus1188 = Mid(g_SelectedNode.Text, 4, Len(g_SelectedNode.Text) - 3)
            g_flgUpdate = True
        Else
            iSlash = InStr(g_SelectedNode.Text, ")")
            sModbus1188 = Mid(g_SelectedNode.Text, iSlash + 1, Len(g_SelectedNode.Text) - iSlash)
            g_flgUpdate = False
        End If

        If g_isEthernetConnected Then
            ' Plain TCP locks the date and time inputs and the sync button, and copies the
            ' module's IP and port strings into this form's fields. TCP_RTU and the other Ethernet
            ' types keep the serial-style path with _useTcp False.
            If g_strClientType = "TCP" Then
                _useTcp = True

                cboYear.Enabled = False
                cboMonth.Enabled = False
                cboDay.Enabled = False
                txtHour.Enabled = False
                txtMin.Enabled = False
                txtSec.Enabled = False
                cmdSyncRTC.Enabled = False

                m_sIP = g_arrCOMModule(g_iModuleIndex).sIP
                m_sServerIP = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sServerIP
                m_sPortTx = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sPortTx
                m_sPortRx = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sPortRx
            ElseIf g_strClientType = "TCP_RTU" Then
                _useTcp = False

                cmdWiFiSettings.Enabled = True
            Else
                _useTcp = False
                cmdWiFiSettings.Enabled = True
            End If
        Else

            _useTcp = False

            cboYear.Enabled = True
            cboMonth.Enabled = True
            cboDay.Enabled = True
            txtHour.Enabled = True
            txtMin.Enabled = True
            txtSec.Enabled = True
            cmdSyncRTC.Enabled = True

            cmdWiFiSettings.Enabled = True
        End If

        ' Lets the first timer tick call DisplayController.
        g_flgQueryDIDO = True
        m_flgControllerRTCTextChanged = False

        m_i1188FocusOnWho = 0

        cmdRestoreRTC.Enabled = False
        cmdUpdateRTC.Enabled = False
        cmdDBController.Enabled = True

        If g_isEthernetConnected Then
            frmMainMDI.Status1.Text = g_strConnectType
            frmMainMDI.Status3.Text = "IP : " & g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sServerIP
        ElseIf g_isEthernetConnected = False Then
            frmMainMDI.Status1.Text = g_sProtocol
            frmMainMDI.Status3.Text = g_strSettings & " " & g_iBaudRate & "," & g_sSettings
        End If
        frmMainMDI.Status2.Text = g_strStation & " " & g_iStation

        g_flgStopQuerying = False

        ' This must run after _useTcp is set, because it picks the protocol label and the read
        ' function from that flag.
        ReadModuleCommParameters1188(g_SelectedNode.Text)

        ' Saves the baud rate in use now as the previous one.
        g_iPreBaudRate = g_iBaudRate

        If g_strErrMessage = "OK" Then
            frmMainMDI.Status4.Text = "Polling"
            frmMainMDI.Status4.Image = frmMainMDI.Image16.Images.Item(0)
        Else
            If Not (g_strErrMessage = "OK" AndAlso g_strErrMessage <> "COM" & g_iCOMPort & " " & g_strIsDisconnected) Then
                Clear1188ForTimeout("Disconnected")
            End If
        End If

        ' The search timer is not started while an all-module poll is running.
        If g_isPollingAllProcessing = False Then
            TimerSearch1188.Enabled = True
        End If

        grpARController.Text = " " & g_sCaption + " Modbus "

        LockWindowUpdate(0)
        Me.Cursor = Cursors.Default
        frmTree.Cursor = Cursors.Default
        g_isTreeProcessing = False
        m_flgLoaded = True
    End Sub
    Private Sub frm5288_Resize(sender As Object, e As System.EventArgs) Handles Me.Resize

        ' Resize can fire before Load finishes, and the layout below needs picModule and
        ' VScrollBar1 set up first, so it waits for m_flgLoaded.
        If m_flgLoaded = False Then Exit Sub

        picModule.Height = Me.Height - 8
        picModule.Width = Me.Width - 8
        VScrollBar1.Left = picModule.Width - VScrollBar1.Width - 3
        VScrollBar1.Top = 0
        VScrollBar1.Height = picModule.Height - 3

    End Sub

    ''' <summary>
    ''' Moves the three blocks up by the scroll value. For example, with iTop1 = 120 and a value of
    ''' 40, grpARController sits at 80.
    ''' </summary>
    Private Sub VScrollBar1_ValueChanged(sender As System.Object, e As System.EventArgs) Handles VScrollBar1.ValueChanged
        grpARController.Top = iTop1 - VScrollBar1.Value
        SSTabModule.Top = iTop2 - VScrollBar1.Value
        GridControllerCOM.Top = iTop3 - VScrollBar1.Value

    End Sub

    Private Sub SetComponents(IsEnabled As Boolean)
    End Sub

    ''' <summary>
    ''' Sets g_sCaption and g_iStation from the node text, then fills the station, protocol and
    ''' serial setting boxes. Unless the g_sGartatiaKey check is met, it also reads the firmware
    ''' version.
    ''' </summary>
    Private Sub ReadModuleCommParameters1188(sWholeModuleType As String)
        Dim iSlash As Integer
        Dim sTemp As String


        If g_flgUpdate Then
            g_sCaption = Microsoft.VisualBasic.Right(sWholeModuleType, Len(sWholeModuleType) - 3)
            If g_isEthernetConnected = False Then
                g_iStation = 0
            End If
        Else
            iSlash = InStr(sWholeModuleType, ")")
            g_sCaption = Microsoft.VisualBasic.Right(sWholeModuleType, Len(sWholeModuleType) - iSlash)
            ' For "(12)5288", iSlash is 4 and Mid(text, 2, 2) is "12", so the station is 12 and
            ' the caption is "5288". A starred node keeps the station it already has on Ethernet
            ' and uses 0 on serial.
            g_iStation = CInt(Val(Mid(sWholeModuleType, 2, iSlash - 2)))
        End If

        g_iModInfoIndex = g_SelectedNode.Index

        If g_sGartatiaKey = "GartatiaKey" Then
            txtDec.Text = g_iStation
        Else

            sTemp = Hex(g_iStation)
            ' Pads one hex digit to two, so station 12 shows as "0C". A starred node then shows as
            ' "*0C".
            txtHex.Text = IIf(Len(sTemp) = 1, "0" & sTemp, sTemp)
            If g_flgUpdate Then
                txtHex.Text = "*" + txtHex.Text
            End If

            txtDec.Text = g_iStation
            If _useTcp Then
                txtProtocol.Text = g_strConnectType
            Else
                txtProtocol.Text = "Modbus-" & g_sProtocol
            End If
            If g_isEthernetConnected Then
                txtBaudRate.Text = "--"
                txtParity.Text = "--"
                txtDataBit.Text = "--"
                txtStopBit.Text = "--"
            ElseIf g_isEthernetConnected = False Then
                txtBaudRate.Text = g_iBaudRate
                ' g_sSettings is read by position, as in "n,8,1": the first character is the
                ' parity letter, the third the data bits and the fifth the stop bits. A parity
                ' letter other than n, o or e leaves txtParity as it was.
                sTemp = Mid(g_sSettings, 1, 1)
                If sTemp = "n" Then
                    txtParity.Text = "None"
                ElseIf sTemp = "o" Then
                    txtParity.Text = "Odd"
                ElseIf sTemp = "e" Then
                    txtParity.Text = "Even"
                End If
                txtDataBit.Text = Mid(g_sSettings, 3, 1)
                txtStopBit.Text = Mid(g_sSettings, 5, 1)
            End If

            ReadVersion(txtVer)
        End If
    End Sub

    ''' <summary>
    ''' Reads one register at address &amp;HD4 through the TCP, RTU or ASCII read function. The text
    ''' box is always filled from the stored module version, so a failed read shows the last known
    ''' value.
    ''' </summary>
    Private Sub ReadVersion(ByRef txtPass As System.Windows.Forms.TextBox)
        Dim sRet As String
        Dim sMajorVer, sMinorVer As String

        sMajorVer = ""
        sMinorVer = ""
        If g_isEthernetConnected Then
            System.Threading.Thread.Sleep(10)
        End If
        ' g_sLog is set to four characters of the group caption plus "ReadVersion" just before the
        ' request.
        g_sLog = Mid(grpARController.Text, 2, 4) & "ReadVersion"
        If _useTcp Then
            sRet = Modbus03H_TCP(g_iStation, &HD4, 1, False)
        Else
            If g_sProtocol = "RTU" Then
                sRet = Modbus03H_RTU(g_iStation, &HD4, 1, False)
            Else
                sRet = Modbus03H_ASCII(g_iStation, &HD4, 1, False)
            End If
        End If

        ' The reply's first two characters are the major version and the next two the minor, so
        ' "0105" is stored as "01.05".
        If g_strErrMessage = "OK" AndAlso sRet <> "" Then
            sMajorVer = Mid(sRet, 1, 2)
            sMinorVer = Mid(sRet, 3, 2)
            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer = sMajorVer & "." & sMinorVer

        ElseIf g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            ComIsDisconnected()
        End If

        txtPass.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer
    End Sub

    ''' <summary>
    ''' Each tick works through, in order: the reload, a check for a disconnected COM port,
    ''' DisplayController, status handling, the disconnect count, and the interval adjustment.
    ''' </summary>
    Private Sub TimerSearch1188_Tick(sender As System.Object, e As System.EventArgs) Handles TimerSearch1188.Tick
        ' When the g_sGartatiaKey check is met, the tick does nothing, matching
        ' ReadModuleCommParameters1188, which skips the serial fields and version read in that
        ' case.
        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub

        If g_flgReloadFrom Then
            frm5288_Load(sender, e)
            g_flgReloadFrom = False
            ' If the reload fails, the form is cleared as disconnected and the rest of the tick is
            ' skipped.
            If g_strErrMessage <> "OK" Then
                Clear1188ForTimeout("Disconnected")
                Exit Sub
            End If
        End If

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Me.TimerSearch1188.Enabled = False
            ComIsDisconnected()
            Exit Sub
        End If

        Dim lInterval, t0, t1 As Long
        ' Ticks divided by 10000 gives milliseconds, so t1 and t0 bracket the time spent in
        ' DisplayController.
        t1 = DateAndTime.Now().Ticks / 10000

        If g_flgQueryDIDO Then DisplayController()

        ' DisplayController can turn the timer off, and when it does, the tick stops here.
        If Me.TimerSearch1188.Enabled = False Then
            Exit Sub
        End If

        ' A g_str0921 result is reset to "OK" and this tick is skipped, so the next tick polls
        ' normally.
        If g_strErrMessage = g_str0921 Then
            g_strErrMessage = "OK"
            Exit Sub
        ElseIf g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Exit Sub
        End If

        If g_strErrMessage = "OK" Then
            ' Status4 not showing "Polling" means an earlier tick marked the module as failed. The
            ' first good tick after that resets the buttons and the grid and reads the version
            ' again.
            If frmMainMDI.Status4.Text <> "Polling" Then
                'Single Poll for a reconnected module
                cmdRestoreRTC.Enabled = False
                cmdUpdateRTC.Enabled = False
                cmdDBController.Enabled = True
                m_flgControllerRTCTextChanged = False
                ReadVersion(txtVer)
                GridControllerCOM.RowCount = 3
            End If

            frmMainMDI.Status4.Text = "Polling"
        Else
            If g_strErrMessage = "Mismatched module" Then
                Clear1188ForTimeout(g_strErrMessage)
            Else
                Clear1188ForTimeout("Disconnected")
            End If
        End If

        ' Only Ethernet connections count failed ticks in a row; a good tick sets the count back
        ' to zero.
        If g_isEthernetConnected Then
            If g_strErrMessage = "OK" Then
                g_iDisconnectedCount = 0
            Else
                g_iDisconnectedCount = g_iDisconnectedCount + 1
            End If
        End If

        On Error Resume Next
        t0 = DateAndTime.Now().Ticks / 10000
        ' The new interval is the tick's working time plus 150 ms, and it changes only if it
        ' differs from the current interval by more than 50 ms. For example, 300 ms of work gives
        ' 450, and a current interval of 200 then becomes 500.
        lInterval = t0 - t1 + 150
        If (Math.Abs(TimerSearch1188.Interval - lInterval)) > 50 Then
            TimerSearch1188.Interval = lInterval + 50
        End If

        ' Modbus TCP to RTU converter cannot response fast. Add this delay. Ticket #138
        If (g_isEthernetConnected AndAlso g_strClientType = "TCP_RTU" AndAlso frmMainMDI.Status4.Text = "Disconnected") Then
            TimerSearch1188.Interval = 2000
        End If
    End Sub

    ''' <summary>
    ''' Builds a module type from the reply and compares it with g_sModuleType. The first four
    ''' characters stay as they are, and the two hex bytes after them each become a character, or
    ''' nothing if the byte is zero. For example, "ABCD4200" becomes "ABCD" &amp; "B", giving
    ''' "ABCDB".
    ''' </summary>
    Private Function IsModuleMatched(sRet As String) As Boolean
        Dim sModuleType As String
        Dim sMajor, sMinor As String
        Dim iMajor, iMinor As Integer

        sModuleType = Mid(sRet, 1, 4)
        sMajor = Mid(sRet, 5, 2)
        sMinor = Mid(sRet, 7, 2)

        iMajor = CInt(Val("&H" & sMajor))
        iMinor = CInt(Val("&H" & sMinor))
        If iMajor = 0 Then
            sMajor = ""
        Else
            sMajor = Chr(iMajor)
        End If
        If iMinor = 0 Then
            sMinor = ""
        Else
            sMinor = Chr(iMinor)
        End If

        sModuleType = sModuleType & sMajor & sMinor

        If g_sModuleType = sModuleType Then
            IsModuleMatched = True
        Else
            IsModuleMatched = False
        End If
    End Function

    Private Sub cmdWiFiSettings_Click(sender As System.Object, e As System.EventArgs) Handles cmdWiFiSettings.Click
        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub

        ' When the last poll failed, the dialog does not open; a warning is shown after a
        ' one-second pause.
        If g_strErrMessage <> "OK" Then
            System.Threading.Thread.Sleep(1000)
            MsgBox(LoadLangString("9038") & Space(6), MsgBoxStyle.Exclamation, "Orvane")
            Exit Sub
        End If

        ' Both timers stop so polling does not run alongside the dialog's own traffic.
        ' ShowDialog blocks. When it closes, the display timer restarts and this form's timer
        ' returns to its earlier state.
        Dim bSearchWasEnabled As Boolean = TimerSearch1188.Enabled
        frmMainMDI.TimerDisplay.Enabled = False
        TimerSearch1188.Enabled = False

        ' WiFi Settings
        frmWiFi.f_iStation = g_iStation
        frmWiFi.ShowDialog()

        frmMainMDI.TimerDisplay.Enabled = True
        TimerSearch1188.Enabled = bSearchWasEnabled
    End Sub

End Class
