' Reads, checks and writes two sets of analog output settings for one module over Modbus, using
' TCP or RTU according to _useTcp: the CFS set (AQ0/AQ1 at registers 48–49, timeout at 176) and
' the POAO set (AQ0/AQ1 at registers 32–33). The restore button reads with ReadCFS and then
' ReadPODO, and the update button writes the CFS registers before handing off to
' cmdUpdatePODO_Click, which writes the POAO registers and reports success. Each write is
' confirmed by comparing the reply with the four-digit hex of the value sent, and a mismatch goes
' to ErrHandle. The global g_strErrMessage carries the link status: "OK" is required before
' reading or forcing outputs, and the COM disconnection text makes the code remove the module
' node. The form also keeps its scrollable layout in step with the scroll bar and uses the
' firmware version to show or hide the auto controls.
Partial Public Class ModuleConfigForm
    Inherits System.Windows.Forms.Form

    Private Sub frm1812_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Resize events can arrive before the form marks itself loaded, and those are ignored.
        If Not m_flgLoaded Then Exit Sub
        Me.picModule.Height = Me.Height - 8
        Me.picModule.Width = Me.Width - 8
        Me.VScrollBar1.Left = Me.picModule.Width - Me.VScrollBar1.Width - 3
        Me.VScrollBar1.Top = 0
        Me.VScrollBar1.Height = Me.picModule.Height - 3
    End Sub

    Private Sub VScrollBar1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles VScrollBar1.ValueChanged
        ' Each iTopN holds a group's unscrolled top, so moving the bar shifts every group up by
        ' the bar value; with value 50 the AR group sits at iTop1 - 50.
        Me.grpARModules.Top = iTop1 - VScrollBar1.Value
        Me.SSTabModule.Top = iTop2 - VScrollBar1.Value
        Me.DiGroup.Top = iTop3 - VScrollBar1.Value
        Me.grpBurnoutSignal.Top = iTop4 - VScrollBar1.Value
        Me.AoGroup.Top = iTop5 - VScrollBar1.Value
        Me.SSTabAnalog.Top = iTop6 - VScrollBar1.Value
    End Sub

    'add read CFS function
    Private Sub cmdRestoreCFS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdRestoreCFS.Click
        Dim flg As Boolean
        If Not CommandButtonPreHandle(TimerSearch) Then
            Exit Sub
        End If

        ' From here on, a failed buffer discard only sets Err.Number, and a nonzero value is taken
        ' to mean the COM port is gone.
        On Error Resume Next
        'check com port
        If g_isEthernetConnected = False Then
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()
            If Err.Number > 0 Then
                g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
                ComIsDisconnected()
                Exit Sub
            End If
        End If

        ' ReadPODO runs only when ReadCFS succeeded, so flg holds False if either read failed.
        flg = ReadCFS(True)
        If flg = False Then
        Else
            flg = ReadPODO(True)
        End If

        ' SettingParams runs on success and failure alike, so the search timer state is restored
        ' either way, while the completion message appears only on success.
        SettingParams(TimerSearch)
        If flg = False Then Exit Sub
        MsgBox(LoadLangString("0512") & Space(10), MsgBoxStyle.Information, "Contoso") '還原CFS資料完成
    End Sub

    Private Sub cmdUpdateCFS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdUpdateCFS.Click

        Dim iData As Integer
        Dim strTemp, strSend, strRecv As String

        If Not CommandButtonPreHandle(TimerSearch) Then
            Exit Sub
        End If

        ' Validation order is timeout first (required, numeric, 0–65535), then the four AQ fields
        ' (0–4000). Each failure focuses the field, restores the cursor and search timer, and
        ' writes nothing.
        If Not IsInitMode() Then Exit Sub

        If Trim(txtTimeoutCFS.Text) = "" Then
            txtTimeoutCFS.Focus()
            MsgBox(LoadLangString("9032") & Space(6), MsgBoxStyle.Exclamation, "Contoso") 'Timeout為必填欄位
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        ElseIf Not IsNumeric(txtTimeoutCFS.Text) Then
            txtTimeoutCFS.Focus()
            MsgBox(LoadLangString("9033") & Space(6), MsgBoxStyle.Exclamation, "Contoso") 'Timeout為數值欄位
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        ElseIf Val(txtTimeoutCFS.Text) < 0 OrElse Val(txtTimeoutCFS.Text) > 65535 Then
            txtTimeoutCFS.Focus()
            MsgBox(LoadLangString("9034") & " 0 ~ 65535" & Space(6), MsgBoxStyle.Exclamation, "Contoso") '請輸入
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        ' Val of blank or non-numeric text is 0, so an empty AQ field passes this range check and
        ' is later written as 0.
        If Val(txtAQ0CFS.Text) < 0 OrElse Val(txtAQ0CFS.Text) > 4000 Then
            txtAQ0CFS.Focus()
            MsgBox(LoadLangString("9034") & " 0 ~ 4000" & Space(6), MsgBoxStyle.Exclamation, "Contoso") '請輸入
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        If Val(txtAQ1CFS.Text) < 0 OrElse Val(txtAQ1CFS.Text) > 4000 Then
            txtAQ1CFS.Focus()
            MsgBox(LoadLangString("9034") & " 0 ~ 4000" & Space(6), MsgBoxStyle.Exclamation, "Contoso") '請輸入
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        If Val(txtAQ0POAO.Text) < 0 OrElse Val(txtAQ0POAO.Text) > 4000 Then
            txtAQ0POAO.Focus()
            MsgBox(LoadLangString("9034") & " 0 ~ 4000" & Space(6), MsgBoxStyle.Exclamation, "Contoso") '請輸入
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        If Val(txtAQ1POAO.Text) < 0 OrElse Val(txtAQ1POAO.Text) > 4000 Then
            txtAQ1POAO.Focus()
            MsgBox(LoadLangString("9034") & " 0 ~ 4000" & Space(6), MsgBoxStyle.Exclamation, "Contoso") '請輸入
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        strRecv = ""

        'check com port
        On Error Resume Next
        If g_isEthernetConnected = False Then
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()
            If Err.Number > 0 Then
                g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
                ComIsDisconnected()
                Exit Sub
            End If
        End If

        ' Rewrites the boxes with their Val results, so text such as "12abc" becomes "12" before
        ' conversion to Integer.
        txtAQ0CFS.Text = Val(txtAQ0CFS.Text)
        txtAQ1CFS.Text = Val(txtAQ1CFS.Text)

        If Val(txtAQ0CFS.Text) > 4000 Then txtAQ0CFS.Text = "4000"
        If Val(txtAQ1CFS.Text) > 4000 Then txtAQ1CFS.Text = "4000"

        iData = txtAQ0CFS.Text
        strTemp = CStr(iData)
        ' The expected reply is the value as four-digit uppercase hex: 1000 gives Hex "3E8", then
        ' "0003E8", and Right keeps "03E8".
        strSend = Strings.Right("000" & Hex(strTemp), 4)
        If _useTcp = True Then
            strRecv = Modbus06H_TCP(g_iStation, 48, strTemp, False)
        Else
            strRecv = Modbus06H_RTU(g_iStation, 48, strTemp, False)
        End If

        ' The 50 ms pause separates consecutive writes. The disconnection string is then checked
        ' before the echo, so a lost port removes the node instead of raising the timeout path.
        System.Threading.Thread.Sleep(50)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        End If

        ' Any reply other than the expected hex, including an empty one, is handled as a timeout
        ' and stops the remaining writes.
        If strRecv <> strSend Then
            ErrHandle()
            Exit Sub
        End If

        iData = txtAQ1CFS.Text
        strTemp = CStr(iData)
        strSend = Strings.Right("000" & Hex(strTemp), 4)
        If _useTcp = True Then
            strRecv = Modbus06H_TCP(g_iStation, 49, strTemp, False)
        Else
            strRecv = Modbus06H_RTU(g_iStation, 49, strTemp, False)
        End If

        System.Threading.Thread.Sleep(50)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        End If

        If strRecv <> strSend Then
            ErrHandle()
            Exit Sub
        End If

        iData = txtTimeoutCFS.Text
        strTemp = CStr(iData)
        strSend = Strings.Right("000" & Hex(strTemp), 4)
        If _useTcp = True Then
            strRecv = Modbus06H_TCP(g_iStation, 176, strTemp, False)
        Else
            strRecv = Modbus06H_RTU(g_iStation, 176, strTemp, False)
        End If

        System.Threading.Thread.Sleep(50)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        End If

        If strRecv <> strSend Then
            ErrHandle()
            Exit Sub
        End If

        ' The confirmed timeout echo is converted back to decimal for display, so "03E8" shows as
        ' 1000.
        txtTimeoutCFS.Text = CInt("&H" & strRecv)

        ' A successful CFS write continues straight into the POAO write, which shows the single
        ' success message for both.
        cmdUpdatePODO_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Shared failure path for write mismatches: it replaces the status with the timeout text,
    ''' clears the DI/DO display as disconnected, shows the timeout through SettingForTimeout and
    ''' clears m_flgExitUpdate.
    ''' </summary>
    Private Sub ErrHandle()
        g_strErrMessage = g_strTimeout
        ClearDIDOForTimeout("Disconnected")
        SettingForTimeout(g_strErrMessage, MsgBoxStyle.Exclamation, TimerSearch, True)
        Me.Cursor = Cursors.Default
        m_flgExitUpdate = False
    End Sub

    Private Sub cmdAQ0_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAQ0.Click

        Me.Cursor = Cursors.WaitCursor
        ' Forcing is offered only while the last communication reported "OK". Otherwise the user
        ' is told to check again after a short pause.
        If g_strErrMessage <> "OK" Then
            System.Threading.Thread.Sleep(100)
            MsgBox(LoadLangString("9035") & Space(6), MsgBoxStyle.Exclamation, "Contoso") '請再確認
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ' Configures the modal force dialog for AQ0 with range 0–4000, register 16, and the
        ' current station, protocol and transport, then re-enables the search timer once it
        ' closes.
        frmForceAOMDI.f_strForm = "1812"
        frmForceAOMDI.f_sTag = "AQ0"
        frmForceAOMDI.f_iIndex = 0
        frmForceAOMDI.f_iValue = Val(txtAQ0.Text)
        frmForceAOMDI.f_iMinValue = 0
        frmForceAOMDI.f_iMaxValue = 4000
        frmForceAOMDI.f_iAddr = 16
        frmForceAOMDI.f_iStation = g_iStation
        frmForceAOMDI.f_sProtocol = g_sProtocol
        frmForceAOMDI.f_flgTCP = _useTcp
        frmForceAOMDI.ShowDialog()
        Me.Cursor = Cursors.Default
        TimerSearch.Enabled = True
    End Sub

    Private Sub cmdAQ1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAQ1.Click
        Me.Cursor = Cursors.WaitCursor
        If g_strErrMessage <> "OK" Then
            System.Threading.Thread.Sleep(100)
            MsgBox(LoadLangString("9035") & Space(6), MsgBoxStyle.Exclamation, "Contoso") '請再確認
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ' Same as AQ0 but for AQ1, index 1 and register 17.
        frmForceAOMDI.f_strForm = "1812"
        frmForceAOMDI.f_sTag = "AQ1"
        frmForceAOMDI.f_iIndex = 1
        frmForceAOMDI.f_iValue = Val(txtAQ1.Text)
        frmForceAOMDI.f_iMinValue = 0
        frmForceAOMDI.f_iMaxValue = 4000
        frmForceAOMDI.f_iAddr = 17
        frmForceAOMDI.f_iStation = g_iStation
        frmForceAOMDI.f_sProtocol = g_sProtocol
        frmForceAOMDI.f_flgTCP = _useTcp
        frmForceAOMDI.ShowDialog()
        Me.Cursor = Cursors.Default
        TimerSearch.Enabled = True
    End Sub

    Private Sub ReadVersion(ByRef txtPass As System.Windows.Forms.TextBox)
        Dim strTemp As String
        Dim strVer1, strVer2 As String
        Dim iVer1 As Integer
        Dim sVer As String
        strVer1 = ""
        strVer2 = ""

        ' g_sLog is tagged with four characters of the group caption plus the operation name.
        g_sLog = Mid(Me.grpARModules.Text, 2, 4) & "ReadVersion"
        If _useTcp = True Then
            ' Reads the single version register 212. Its first two characters and next two are
            ' joined with a dot, so "C322" becomes "C3.22".
            strTemp = Modbus03H_TCP(g_iStation, 212, 1, False)
        Else
            strTemp = Modbus03H_RTU(g_iStation, 212, 1, False)
        End If

        If g_strErrMessage = "OK" AndAlso strTemp <> "" Then
            strVer1 = Mid(strTemp, 1, 2)
            strVer2 = Mid(strTemp, 3, 2)
            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer = strVer1 & "." & strVer2

            sVer = Mid(strTemp, 1, 1)
            iVer1 = CInt(Mid(strTemp, 2, 1))
            ' Auto controls are shown when the first character sorts above "C" (ASCII 67), when it
            ' is "C" with a digit above 3, or when it is "C3" with a minor of 22 or more. So
            ' "C321" hides them, while "C322" and "D100" show them.
            If Asc(sVer) < 67 Then
                m_flgAuto = False
            ElseIf Asc(sVer) = 67 Then
                If iVer1 < 3 Then
                    m_flgAuto = False
                ElseIf iVer1 = 3 Then
                    If Val(strVer2) >= 22 Then
                        m_flgAuto = True
                    Else
                        m_flgAuto = False
                    End If
                ElseIf iVer1 > 3 Then
                    m_flgAuto = True
                End If
            ElseIf Asc(sVer) > 67 Then
                m_flgAuto = True
            End If
            Me.lblAuto.Visible = m_flgAuto
            Me.chkAuto.Visible = m_flgAuto
            Me.txtAuto.Visible = m_flgAuto
            Me.lblAutoSec.Visible = m_flgAuto

        ElseIf g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            If g_isEthernetConnected = False Then ComIsDisconnected()
        End If
        ' The box gets the stored version even when the read failed, so it shows whatever was
        ' recorded for this module before.
        txtPass.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer
    End Sub

    'add read CFS function
    Private Function ReadCFS(ByVal flgAlarm As Boolean) As Boolean
        Dim strData, strTemp As String

        ' When the key matches this literal, the function returns without reading and its Boolean
        ' result stays at the default False.
        If g_sGartatiaKey = "GartatiaKey" Then Exit Function
        If g_strErrMessage <> "OK" Then
            ReadCFS = False
            Exit Function
        End If

        strTemp = ""
        g_sLog = Mid(Me.grpARModules.Text, 2, 4) & "ReadCFS1"
        If _useTcp = True Then
            ' Two registers from 48 come back as eight hex characters, four per register.
            ' "0FA00000" gives AQ0 = 4000 and AQ1 = 0.
            strTemp = Modbus03H_TCP(g_iStation, 48, 2, False)
        Else
            strTemp = Modbus03H_RTU(g_iStation, 48, 2, False)
        End If

        ' When querying is being stopped, the read counts as successful and the text boxes are
        ' left unchanged.
        If g_flgStopQuerying Then
            ReadCFS = True
            Exit Function
        End If
        If g_strErrMessage = "OK" AndAlso strTemp <> "" Then
            strData = Mid(strTemp, 1, 4)
            Me.txtAQ0CFS.Text = Val("&H" & strData)

            strData = Mid(strTemp, 5, 4)
            Me.txtAQ1CFS.Text = Val("&H" & strData)
        ElseIf g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            If flgAlarm Then
                ClearDIDOForTimeout("Disconnected")
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "Contoso")
            End If
            ReadCFS = False
            Exit Function
        Else
            If flgAlarm Then
                ClearDIDOForTimeout("Disconnected")
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "Contoso")
            End If
            ReadCFS = False
            Exit Function
        End If

        g_iSignalFrom = 2
        g_sLog = Mid(Me.grpARModules.Text, 2, 4) & "ReadCFS2"
        If _useTcp = True Then
            strTemp = Modbus03H_TCP(g_iStation, 176, 1, False)
        Else
            strTemp = Modbus03H_RTU(g_iStation, 176, 1, False)
        End If

        If g_flgStopQuerying Then
            ReadCFS = True
            Exit Function
        End If
        If g_strErrMessage = "OK" AndAlso strTemp <> "" Then
            ' Converts the hex timeout register to decimal text before display.
            strTemp = CInt("&H" & strTemp)
            txtTimeoutCFS.Text = strTemp
            ReadCFS = True
        ElseIf g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            If flgAlarm Then
                ClearDIDOForTimeout("Disconnected")
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "Contoso")
            End If
            ReadCFS = False
            Exit Function
        Else
            If flgAlarm Then
                ClearDIDOForTimeout("Disconnected")
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "Contoso")
            End If
            ReadCFS = False
            Exit Function
        End If
    End Function

    Private Sub cmdUpdatePODO_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdUpdatePODO.Click
        Dim iData As Integer
        Dim strTemp, strSend, strRecv As String
        Dim arrData(10) As String
        strRecv = ""
        strTemp = ""

        On Error Resume Next
        ' Unlike the CFS path, out-of-range values are clamped into 0–4000 instead of rejected,
        ' since this button can also be clicked directly without the earlier validation.
        txtAQ0POAO.Text = Val(txtAQ0POAO.Text)
        txtAQ1POAO.Text = Val(txtAQ1POAO.Text)

        If Val(txtAQ0POAO.Text) > 4000 Then txtAQ0POAO.Text = "4000"
        If Val(txtAQ1POAO.Text) > 4000 Then txtAQ1POAO.Text = "4000"
        If Val(txtAQ0POAO.Text) < 0 Then txtAQ0POAO.Text = "0"
        If Val(txtAQ1POAO.Text) < 0 Then txtAQ1POAO.Text = "0"

        iData = CInt(txtAQ0POAO.Text)
        strTemp = CStr(iData)
        strSend = Strings.Right("000" & Hex(strTemp), 4)
        If _useTcp = True Then
            ' Registers 32 and 33 take AQ0 and AQ1. Each is confirmed against its four-digit hex
            ' echo in the same way as the CFS writes.
            strRecv = Modbus06H_TCP(g_iStation, 32, strTemp, False)
        Else
            strRecv = Modbus06H_RTU(g_iStation, 32, strTemp, False)
        End If

        System.Threading.Thread.Sleep(50)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        End If

        If strRecv <> strSend Then
            ErrHandle()
            Exit Sub
        End If

        iData = CInt(txtAQ1POAO.Text)
        strTemp = CStr(iData)
        strSend = Strings.Right("000" & Hex(strTemp), 4)
        If _useTcp = True Then
            strRecv = Modbus06H_TCP(g_iStation, 33, strTemp, False)
        Else
            strRecv = Modbus06H_RTU(g_iStation, 33, strTemp, False)
        End If

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        End If

        If strRecv <> strSend Then
            ErrHandle()
            Exit Sub
        End If
        ' Runs only after both POAO echoes matched. It reports success for the whole update,
        ' including the CFS part when it was reached from cmdUpdateCFS_Click.
        SettingForUpdateOK(g_strUpdateSuccess & Space(6), MsgBoxStyle.Information, TimerSearch, True)
    End Sub

    Private Function ReadPODO(ByVal flgAlarm As Boolean) As Boolean
        Dim strData, strTemp As String

        If g_sGartatiaKey = "GartatiaKey" Then Exit Function
        If g_strErrMessage <> "OK" Then
            ReadPODO = False
            Exit Function
        End If

        strTemp = ""
        g_sLog = Mid(Me.grpARModules.Text, 2, 4) & "ReadPODO1"
        If _useTcp = True Then
            ' Reads both POAO registers from 32 in one request and splits the reply into
            ' four-character hex fields, the same way ReadCFS does.
            strTemp = Modbus03H_TCP(g_iStation, 32, 2, False)
        Else
            strTemp = Modbus03H_RTU(g_iStation, 32, 2, False)
        End If

        If g_flgStopQuerying Then
            ReadPODO = True
            Exit Function
        End If
        If g_strErrMessage = "OK" AndAlso strTemp <> "" Then
            strData = Mid(strTemp, 1, 4)
            Me.txtAQ0POAO.Text = Val("&H" & strData)

            strData = Mid(strTemp, 5, 4)
            Me.txtAQ1POAO.Text = Val("&H" & strData)
        ElseIf g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            If flgAlarm Then
                ClearDIDOForTimeout("Disconnected")
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "Contoso")
            End If
            ReadPODO = False
            Exit Function
        Else
            If flgAlarm Then
                ClearDIDOForTimeout("Disconnected")
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "Contoso")
            End If
            ReadPODO = False
            Exit Function
        End If

        ' Success is returned only after both values were parsed into the text boxes.
        ReadPODO = True
    End Function

End Class
