' Partial form code that writes a module's communication parameters, toggles its digital outputs
' and edits its comm fail-safe settings over the serial port using Modbus requests. Each device
' action first passes CommandButtonPreHandle(TimerSearch), sends a request, then checks the shared
' g_strErrMessage to choose between a disconnected path, a timeout path and success. The form's
' state is spread over globals: station, protocol, baud rate and settings in g_*, the selected
' tree node, and per-module records in g_arrCOMModule. m_flgExitUpdate guards the parameter update
' against re-entry, and the handlers that finish a device action call SettingForTimeout,
' SettingForUpdateOK or re-enable TimerSearch.
Partial Public Class ModuleSettingsForm5
    Inherits System.Windows.Forms.Form

    Private Sub cmdUpdateModuleCommParameter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdateModuleCommParameter.Click
        Dim sID As String
        Dim sParity As String
        Dim strFromSP As String
        Dim sTempString As String
        Dim sProtocol As String
        Dim sStopBits As String
        Dim strCB As String
        Dim node_text As String

        ' The new module ID must be non-empty and not "0"; both checks run before any password
        ' prompt or serial traffic.
        txtDec.Text = Trim(txtDec.Text)
        If txtDec.Text = "" Then
            txtDec.Focus()
            MsgBox(LoadLangString("1503") & Space(6), vbExclamation + vbOKOnly, "ModuleTool")
            Exit Sub
        ElseIf txtDec.Text = "0" Then  '2013/08/13 (Add)
            txtDec.Focus()
            MsgBox(LoadLangString("1504") & Space(6), vbExclamation + vbOKOnly, "ModuleTool")
            Exit Sub
        End If
        ' At level 3 the password must be verified once; m_sVerified then holds the value written
        ' to the protection register below.
        If m_iLevel = 3 AndAlso (Not m_isVerified) Then
            If Not VerifiedPwd() Then Exit Sub
        End If
        If Not CommandButtonPreHandle(TimerSearch) Then Exit Sub

        On Error Resume Next
        ' With Resume Next active, a second click while an update is running sees the flag already
        ' set and returns without touching the port.
        If m_flgExitUpdate Then Exit Sub

        '將 m_flgExitUpdate 設為 True，表示 "正在更新參數設定中" 的狀態 (讀取中)
        m_flgExitUpdate = True
        '清除 SerialPort1 輸出與輸入緩衝區 (在傳送指令之前)
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()
        ' Any error from the buffer discards is taken as a lost COM port, and the flag is cleared
        ' so later clicks are not blocked.
        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            m_flgExitUpdate = False
            Exit Sub
        End If
        strFromSP = ""
        '變更指標樣式為 等待 之指標圖形
        Me.Cursor = Cursors.WaitCursor
        '開始更新模組參數值 ！

        If m_iLevel = 3 Then
            '取得密碼後，先寫入保護暫存器，以解除保護
            If g_sProtocol = "RTU" Then
                ' Writes the password to register 48 with function 06 to lift write protection
                ' before the parameter block is written.
                strFromSP = Modbus06H_RTU(g_iStation, 48, m_sVerified, False)
            ElseIf g_sProtocol = "ASCII" Then
                strFromSP = Modbus06H_ASCII(g_iStation, 48, m_sVerified, False)
                System.Threading.Thread.Sleep(m_iASCII)
            End If
        End If

        sTempString = txtDec.Text
        ' The decimal ID becomes four hex digits, e.g. "17" gives Hex "11", then "00011", whose
        ' last four characters are "0011".
        strFromSP = Strings.Right("000" & Hex(sTempString), 4)
        sProtocol = ""

        ' Any protocol other than the two Modbus entries sends code 0002 and leaves sProtocol
        ' empty.
        If cboProtocol.Text = "Modbus-RTU" Then
            sTempString = "0000"
            sProtocol = "RTU"
        ElseIf cboProtocol.Text = "Modbus-ASCII" Then
            sTempString = "0001"
            sProtocol = "ASCII"
        Else
            sTempString = "0002"
        End If
        strFromSP = strFromSP & sTempString

        ' Each baud rate maps to a fixed four-character code that is appended as written, so
        ' 230400 sends the characters "0010".
        If cboBaudRate.Text = "1200" Then
            sTempString = "0000"
        ElseIf cboBaudRate.Text = "2400" Then
            sTempString = "0001"
        ElseIf cboBaudRate.Text = "4800" Then
            sTempString = "0002"
        ElseIf cboBaudRate.Text = "9600" Then
            sTempString = "0003"
        ElseIf cboBaudRate.Text = "14400" Then
            sTempString = "0004"
        ElseIf cboBaudRate.Text = "19200" Then
            sTempString = "0005"
        ElseIf cboBaudRate.Text = "28800" Then
            sTempString = "0006"
        ElseIf cboBaudRate.Text = "38400" Then
            sTempString = "0007"
        ElseIf cboBaudRate.Text = "57600" Then
            sTempString = "0008"
        ElseIf cboBaudRate.Text = "115200" Then
            sTempString = "0009"
        ElseIf cboBaudRate.Text = "230400" Then
            sTempString = "0010"
        ElseIf cboBaudRate.Text = "460800" Then
            sTempString = "0011"           '2013/08/19 (Add)
        ElseIf cboBaudRate.Text = "921600" Then
            sTempString = "0012"
        ElseIf cboBaudRate.Text = "1843200" Then
            sTempString = "0013"           '2013/08/19 (Add)
        ElseIf cboBaudRate.Text = "3686400" Then
            sTempString = "0014"
        ElseIf cboBaudRate.Text = "4500000" Then
            sTempString = "0015"
        End If
        strFromSP = strFromSP & sTempString

        ' sParity and sStopBits keep the letter and digit later joined into g_sSettings such as
        ' "n,8,1".
        sParity = ""
        If cboParity.Text = "None" Then
            sTempString = "0000"
            sParity = "n"
        ElseIf cboParity.Text = "Odd" Then
            sTempString = "0001"
            sParity = "o"
        ElseIf cboParity.Text = "Even" Then
            sTempString = "0002"
            sParity = "e"
        End If
        strFromSP = strFromSP & sTempString

        sStopBits = ""
        If cboStopBits.Text = "1" Then
            sTempString = "0000"
            sStopBits = "1"
        ElseIf cboStopBits.Text = "2" Then
            sTempString = "0001"
            sStopBits = "2"
        End If
        strFromSP = strFromSP & sTempString

        ' Writes five registers from address 299 with function 10H; e.g. ID 1, RTU, 9600, None, 1
        ' stop bit gives "0001" "0000" "0003" "0000" "0000".
        If g_sProtocol = "RTU" Then
            sTempString = Modbus10H_RTU(g_iStation, CStr(299), 5, strFromSP)
        ElseIf g_sProtocol = "ASCII" Then
            sTempString = Modbus10H_ASCII(g_iStation, CStr(299), 5, strFromSP)
        End If

        ' The request is sent with the current g_sProtocol and g_iStation, which are only switched
        ' to the new values after this check passes.
        System.Threading.Thread.Sleep(200)

        ' A lost port drops the module from the tree; any other non-OK result runs the timeout
        ' handling. Both paths restore the cursor and clear the re-entry flag.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Me.Cursor = Cursors.Default
            m_flgExitUpdate = False
            Exit Sub
        ElseIf g_strErrMessage <> "OK" Then
            ClearDIDOForTimeout("Disconnected")
            SettingForTimeout(g_strErrMessage, vbExclamation + vbOKOnly, TimerSearch, True)
            Me.Cursor = Cursors.Default
            m_flgExitUpdate = False
            Exit Sub
        End If
        Me.Cursor = Cursors.Default

        ' The ID is shown as two uppercase hex digits, e.g. 10 becomes "0A"; level 1 prefixes it
        ' with "*".
        sID = UCase(Convert.ToString(CInt(txtDec.Text), 16))
        '-----------
        '顯示 --- 模組 ID
        '-----------
        If m_iLevel = 1 Then
            txtHex.Text = "*" & Strings.Right("0" & sID, 2)
        Else
            txtHex.Text = Strings.Right("0" & sID, 2)
        End If
        '-----------
        '顯示 --- 樹狀目錄上模組之 ID 攔
        '-----------
        If m_iLevel = 3 Then
            node_text = g_SelectedNode.Text
            ' The tree label carries the station in parentheses, so "(old)" is replaced by "(new)"
            ' before g_iStation changes.
            strCB = node_text.Replace("(" & CStr(g_iStation) & ")", "(" & txtDec.Text & ")")
            g_iStation = CInt(txtDec.Text)
            g_SelectedNode.Text = strCB
            g_iBaudRate = CInt(cboBaudRate.Text)
            g_sSettings = sParity & ",8," & sStopBits
            frmMainMDI.Status1.Text = sProtocol
            g_sProtocol = sProtocol
            frmMainMDI.Status2.Text = g_strStation & " " & g_iStation
            frmMainMDI.Status3.Text = g_strSettings & " " & g_iBaudRate & "," & g_sSettings

            ' Reopens the host port to match the module: characters 1, 3 and 5 of g_sSettings give
            ' parity, data bits and stop bits.
            Call SetSerialPortMDI(g_iBaudRate, Mid(g_sSettings, 1, 1), CInt(Mid(g_sSettings, 3, 1)), CInt(Mid(g_sSettings, 5, 1)))

            ' The stored module record is updated so later selections of this module use the new
            ' station, protocol and serial settings.
            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iStation = g_iStation
            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sProtocol = g_sProtocol
            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iBaudRate = g_iBaudRate
            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sSettings = g_sSettings
            System.Threading.Thread.Sleep(500)
        End If
        ' The flag is cleared before the success dialog so the timer and other handlers are not
        ' held back.
        m_flgExitUpdate = False
        SettingForUpdateOK(g_strUpdateSuccess, vbInformation + vbOKOnly, TimerSearch, True)
    End Sub
    ''' <summary>
    ''' Shared timeout path: sets the timeout text, marks the I/O display as disconnected and clears
    ''' the update flag.
    ''' </summary>
    Private Sub ErrHandle()
        g_strErrMessage = g_strTimeout
        ClearDIDOForTimeout("Disconnected")
        SettingForTimeout(g_strErrMessage, vbExclamation + vbOKOnly, TimerSearch, True)
        Me.Cursor = Cursors.Default
        m_flgExitUpdate = False
    End Sub
    '2013/08/14 (Add)
    Private Sub DisconnectedHandle()
        RemoveModuleNodes(g_SelectedNode)
        Me.Cursor = Cursors.Default
        MsgBox(g_strErrMessage & Space(6), vbExclamation + vbOKOnly, "ModuleTool")
        Me.Cursor = Cursors.Default
        m_flgExitUpdate = False
    End Sub
    ''' <summary>
    ''' Toggles one digital output on the module, then rebuilds the hex summary of all outputs from
    ''' the buttons' Tag values.
    ''' </summary>
    Private Sub cmdDO_Click(ByVal Index As Integer)
        Dim intNo As Integer
        Dim intCount As Integer
        Dim strT, strSet, strCheck, m_strHex As String
        Dim strHex1 As String
        Dim strFromSP As String


        If g_sGartatiaKey = "GartatiaKey" Then
            Exit Sub
        End If

        If Not CommandButtonPreHandle(TimerSearch) Then Exit Sub

        strFromSP = ""
        strSet = ""
        ' A Tag of "0" means the output is off, so FF is sent to switch it on; "1" sends 00.
        If cmdDO(Index).Tag = "0" Then
            strSet = "FF"
        ElseIf cmdDO(Index).Tag = "1" Then
            strSet = "00"
        End If

        '將 g_iStation 設定為 0 (廣域站號)，避免當在 "管理員或工程師" 權限底下，
        '但未進行搜尋，某模組卻先傳下 ON 命令，使設定站號為 0，將所有模組都設定成 ON
        If m_iLevel = 0 Then
            ' Level 0 forces the broadcast station 0, so the command reaches every module on the
            ' line.
            g_iStation = 0              '2013/07/23 (Modify)
        End If

        strCheck = strSet & "00"
        On Error Resume Next

        '清除 SerialPort1 輸出與輸入緩衝區 (在傳送指令之前)
        If g_isEthernetConnected = False Then
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()
            If Err.Number > 0 Then
                g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
                ComIsDisconnected()
                Exit Sub
            End If
        End If

        ' Function 05 targets coil 16 plus the button index; broadcast station 0 always uses the
        ' RTU framing.
        If g_sProtocol = "RTU" OrElse g_iStation = 0 Then
            strFromSP = Modbus05H_RTU(g_iStation, 16 + Index, strSet)
        ElseIf g_sProtocol = "ASCII" Then
            strFromSP = Modbus05H_ASCII(g_iStation, 16 + Index, strSet)
        End If

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            ComIsDisconnected()
            Exit Sub
        End If

        '在 "管理員、工程師" 權限下，只會傳送指令給某一個模組時，才會檢查回傳值，
        '在 "訪客權限" 底下，不論站號設定是否設定為某一非廣域站號，會將站號更改為廣域的站號 0
        '故會傳送廣域站號給所有模組，將所有模組設定為廣域站號之模組設定為開啟(燈號亮)
        '也故不判斷回傳結果

        If g_strErrMessage = "OK" AndAlso strFromSP <> "" Then

        Else
            ClearDIDOForTimeout("Disconnected")
            SettingForTimeout(g_strErrMessage, vbExclamation + vbOKOnly, TimerSearch, False)
            Exit Sub
        End If
        '----------------
        '顯示設定值
        '----------------
        '------
        '變更顯示之圖形、GRID進入轉換
        '------
        If cmdDO(Index).Tag = "0" Then
            cmdDO(Index).Image = frmMainMDI.Image16.Images(4)
            cmdDO(Index).Tag = "1"
            ' The grid row m_iDI + Index mirrors this output, following the inputs listed before
            ' it.
            GridMapping.Rows(m_iDI + Index).Cells(2).Value = 1
            GridMapping.Text = 11
        ElseIf cmdDO(Index).Tag = "1" Then
            cmdDO(Index).Image = frmMainMDI.Image16.Images(5)
            cmdDO(Index).Tag = "0"
            GridMapping.Rows(m_iDI + Index).Cells(2).Value = 0
            GridMapping.Text = 0
        End If

        strT = ""
        strHex1 = ""
        strCheck = ""
        ' Tags are read from the highest output down to 0, so the first bit is the most
        ' significant; every four bits become one hex digit via BinToHex.
        If m_iDO <= 8 Then
            ' Seven outputs are padded to eight with a zero Tag on button 7, and m_iDO itself
            ' stays at 8 afterwards.
            If m_iDO = 7 Then
                m_iDO = 8
                cmdDO(7).Tag = 0
            End If
            For intNo = m_iDO - 1 To 0 Step -1
                intCount = intCount + 1
                strT = strT & cmdDO(intNo).Tag
                If intCount = 4 Then
                    m_strHex = BinToHex(strT)
                    strCheck = strCheck & m_strHex
                    strT = ""
                    intCount = 0
                End If
            Next intNo
            ' Four outputs give one digit, e.g. Tags 3..0 of "0101" give "5", padded to "05".
            If Len(strCheck) = 1 Then
                strCheck = "0" & strCheck
            End If
        Else
            ' Above eight outputs the top nibble becomes strHex1 with a leading "0" and later
            ' nibbles are appended at counts 8 and 12; e.g. 12 outputs "0001 1010 1111" give
            ' "01AF".
            For intNo = m_iDO - 1 To 0 Step -1
                intCount = intCount + 1
                strT = strT & cmdDO(intNo).Tag
                If intCount = 4 Then
                    m_strHex = BinToHex(strT)
                    strHex1 = "0" & m_strHex
                    strT = ""
                Else
                    Select Case intCount
                        Case 8, 12
                            m_strHex = BinToHex(strT)
                            strCheck = strCheck & m_strHex
                            strT = ""
                    End Select
                End If
            Next intNo
            strCheck = strHex1 & strCheck
        End If
        txtDO.Text = "0x" & strCheck

        Me.Cursor = Cursors.Default
        ' Hands control back to the polling timer with the command-pressing flag cleared.
        g_iSignalFrom = 1
        '將 g_flgCmdPressing 設為 False，表示 "指令按鍵不為作用"
        g_flgCmdPressing = False
        TimerSearch.Enabled = True
    End Sub
    Private Sub cmdDO0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDO0.Click
        cmdDO_Click(0)
    End Sub
    Private Sub cmdDO1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDO1.Click
        cmdDO_Click(1)
    End Sub
    Private Sub cmdDO2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDO2.Click
        cmdDO_Click(2)
    End Sub
    Private Sub cmdDO3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDO3.Click
        cmdDO_Click(3)
    End Sub

    ''' <summary>
    ''' Toggles a comm fail-safe button's Tag and image locally; nothing is sent to the module here.
    ''' </summary>
    Private Sub cmdCommFailSafe_Click(ByVal Index As Integer)
        If g_isTreeProcessing = True Then
            Exit Sub
        End If

        '工程師權限不可點選
        If m_iLevel = 2 Then
            MsgBox(LoadLangString("9031") & Space(6), vbOKOnly + vbInformation, "ModuleTool")
            Exit Sub
        ElseIf g_strErrMessage <> "OK" Then
            Exit Sub
        End If

        If cmdCommFailSafe(Index).Tag = "0" Then
            cmdCommFailSafe(Index).Image = frmMainMDI.Image16.Images(4)
            cmdCommFailSafe(Index).Tag = "1"
        ElseIf cmdCommFailSafe(Index).Tag = "1" Then
            cmdCommFailSafe(Index).Image = frmMainMDI.Image16.Images(5)
            cmdCommFailSafe(Index).Tag = "0"
        End If

    End Sub
    Private Sub cmdCommFailSafe0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCommFailSafe0.Click
        cmdCommFailSafe_Click(0)
    End Sub
    Private Sub cmdCommFailSafe1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCommFailSafe1.Click
        cmdCommFailSafe_Click(1)
    End Sub
    Private Sub cmdCommFailSafe2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCommFailSafe2.Click
        cmdCommFailSafe_Click(2)
    End Sub
    Private Sub cmdCommFailSafe3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCommFailSafe3.Click
        cmdCommFailSafe_Click(3)
    End Sub
    Private Sub txtTimeoutCFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTimeoutCFS.KeyPress
        ' Allows the locale decimal separator, backspace (8) and the digits 0-9; any other key
        ' becomes Chr(0), which cancels the keystroke.
        If Asc(e.KeyChar) = Asc(g_sDecimalSeparator) Then Exit Sub
        If Asc(e.KeyChar) = 8 OrElse (Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57) Then
        Else
            e.KeyChar = Chr(0)
        End If
    End Sub
    Private Sub txtTimeoutCFS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTimeoutCFS.Leave
        ' The locale separator becomes "." so Val can parse it; Val reads only the leading number,
        ' so empty text gives 0 and "1.2.3" gives 1.2.
        sender.Text = Val(Replace(sender.Text, g_sDecimalSeparator, "."))
    End Sub

    ''' <summary>
    ''' Rereads the fail-safe values from the module, then reloads the form's parameters whether or
    ''' not the read succeeded.
    ''' </summary>
    Private Sub cmdRestoreCFS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestoreCFS.Click
        Dim isSuccess As Boolean

        If Not CommandButtonPreHandle(TimerSearch) Then Exit Sub

        On Error Resume Next
        '清除 SerialPort1 輸出與輸入緩衝區 (在傳送指令之前)
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()
        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            Exit Sub
        End If

        isSuccess = ReadCFS(True)
        '將控制器 COM 設定重新由暫存器中取出
        SettingParams(TimerSearch)
        ' The confirmation message appears only if ReadCFS reported success.
        If Not isSuccess Then
            Exit Sub
        End If
        '顯示成功訊息
        MsgBox(LoadLangString("0512") & Space(10), vbOKOnly + vbInformation, "ModuleTool")
    End Sub

End Class
