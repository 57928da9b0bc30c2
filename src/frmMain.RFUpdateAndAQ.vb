' Handles the RF settings page. cmdUpdateRF writes six settings (RF group, ID, power, channel,
' sync time and Slave/Master model) to registers 229–233 and 306 of station 0 over the RTU
' helpers. Each setting is written, then read back and compared with a four-digit hex string built
' from the same value. A readback mismatch jumps back to the write for that setting, while a
' write-echo mismatch or a disconnect ends the handler. The Modbus helpers report status through
' the shared g_strErrMessage, which both this handler and the AQ buttons check. ReadVersion reads
' register 212 and stores it as the module's version string.
Option Strict Off
Option Explicit On

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
#Region "Global variable"
#End Region

#Region "Windows Form Designer generated code "
#End Region

#Region "RF Events"
    'Button event on RF command page
    Private Sub cmdUpdateRF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUpdateRF.Click
        ' A COM port number of 99 makes the handler return before any validation or serial I/O;
        ' ReadVersion treats the same value by showing a fixed version without reading.
        If g_iCOMPort = 99 Then Exit Sub

        Dim iRetry As Integer, sW As String, sR As String
        Dim i As Integer, sID As String, sResult As String

        ' If CommandButtonPreHandle returns False the update is abandoned, before any field is
        ' normalised or sent.
        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub

        'Before update, check input status
        txtRFGroup_LostFocus(txtRFGroup, New System.EventArgs())
        txtRFID_LostFocus(txtRFID, New System.EventArgs())
        txtRFPower_LostFocus(txtRFPower, New System.EventArgs())
        txtRFSyncTime_LostFocus(txtRFSyncTime, New System.EventArgs())

        ' Parses the text as hex and writes it back in canonical uppercase form, so "0a" becomes
        ' "A"; text Val cannot parse yields 0 and becomes "0".
        txtRFChannel.Text = Hex(Val("&H" & txtRFChannel.Text))
        ' Values above hex 200 (512) are clamped to "200", so "3E8" (1000) is replaced while "200"
        ' itself passes unchanged.
        If Val("&H" & txtRFChannel.Text) > 512 Then
            txtRFChannel.Text = "200"
        End If

        ' On Error Resume Next stays active for the rest of the procedure, so any runtime error
        ' raised by the discard calls below is caught through Err.
        On Error Resume Next
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()
        ' An error while discarding the buffers means the port cannot be used, so it is handled as
        ' a disconnect before any register is written.
        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            m_flgExitUpdate = False
            Exit Sub
        End If

        sID = ""
        Me.Cursor = Cursors.WaitCursor

        iRetry = 0
        sID = txtRFGroup.Text
        ' Expected echo and readback: the value in hex, left-padded to four digits. For example,
        ' group 18 gives Hex "12", then "00012", and Right keeps "0012". Longer hex values keep
        ' only their last four digits.
        sW = Strings.Right("000" & Hex(sID), 4)
LblRFGroupRetry:
        ' Writes the group to register 229 of station 0. The helper's return value is compared
        ' with sW, and its status is read from g_strErrMessage.
        sR = Modbus06H_RTU(0, 229, sID, False)
        ' The g_iDelay pause follows every write and every read, giving the device time before the
        ' next frame.
        System.Threading.Thread.Sleep(g_iDelay)
        ' A disconnect is recognised by the helper having set g_strErrMessage to exactly this
        ' composed string. The module's tree nodes are then removed and the user is told.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(m_SelectedNode)
            Me.Cursor = Cursors.Default
            MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = Cursors.Default
            m_flgExitUpdate = False
            Exit Sub
        ElseIf sR <> sW Then
            ClearDIDOForTimeout()
            SettingForTimeout_Main(g_strErrMessage, MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, TimerSearch)
            Me.Cursor = Cursors.Default
            m_flgExitUpdate = False
            Exit Sub
        End If

        ' Reads one register back from the same address to confirm the device stored the value.
        sResult = Modbus03H_RTU(0, 229, 1, False)
        System.Threading.Thread.Sleep(g_iDelay)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(m_SelectedNode)
            Me.Cursor = Cursors.Default
            MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = Cursors.Default
            m_flgExitUpdate = False
            Exit Sub
        ElseIf sResult <> sW Then
            ' iRetry runs 0 to 3, so a setting gets at most four write/read attempts. The fourth
            ' mismatch, seen with iRetry already 3, reports a timeout.
            If iRetry < 3 Then
                iRetry = iRetry + 1
                GoTo LblRFGroupRetry
            Else
                g_strErrMessage = g_strTimeout
                ClearDIDOForTimeout()
                SettingForTimeout_Main(g_strErrMessage, MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, TimerSearch)
                Me.Cursor = Cursors.Default
                m_flgExitUpdate = False
                Exit Sub
            End If
        End If

        ' The same write, read back and retry pattern repeats for register 230 (RF ID), with
        ' iRetry reset so each setting has its own four attempts.
        iRetry = 0
        sID = txtRFID.Text
        sW = Strings.Right("000" & Hex(sID), 4)
LblRFIDRetry:
        sR = Modbus06H_RTU(0, 230, sID, False)
        System.Threading.Thread.Sleep(g_iDelay)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(m_SelectedNode)
            Me.Cursor = Cursors.Default
            MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = Cursors.Default
            m_flgExitUpdate = False
            Exit Sub
        ElseIf sR <> sW Then
            ClearDIDOForTimeout()
            SettingForTimeout_Main(g_strErrMessage, MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, TimerSearch)
            Me.Cursor = Cursors.Default
            m_flgExitUpdate = False
            Exit Sub
        End If

        sResult = Modbus03H_RTU(0, 230, 1, False)
        System.Threading.Thread.Sleep(g_iDelay)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(m_SelectedNode)
            Me.Cursor = Cursors.Default
            MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            m_flgExitUpdate = False
            Exit Sub
        ElseIf sResult <> sW Then
            If iRetry < 3 Then
                iRetry = iRetry + 1
                GoTo LblRFIDRetry
            Else
                g_strErrMessage = g_strTimeout
                ClearDIDOForTimeout()
                SettingForTimeout_Main(g_strErrMessage, MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, TimerSearch)
                Me.Cursor = Cursors.Default
                m_flgExitUpdate = False
                Exit Sub
            End If
        End If

        ' RF power goes to register 231 using the same pattern.
        iRetry = 0
        sID = txtRFPower.Text
        sW = Strings.Right("000" & Hex(sID), 4)
LblRFPowerRetry:
        sR = Modbus06H_RTU(0, 231, sID, False)
        System.Threading.Thread.Sleep(g_iDelay)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(m_SelectedNode)
            Me.Cursor = Cursors.Default
            MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = Cursors.Default
            m_flgExitUpdate = False
            Exit Sub
        ElseIf sR <> sW Then
            ClearDIDOForTimeout()
            SettingForTimeout_Main(g_strErrMessage, MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, TimerSearch)
            Me.Cursor = Cursors.Default
            m_flgExitUpdate = False
            Exit Sub
        End If

        sResult = Modbus03H_RTU(0, 231, 1, False)
        System.Threading.Thread.Sleep(g_iDelay)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(m_SelectedNode)
            Me.Cursor = Cursors.Default
            MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = Cursors.Default
            m_flgExitUpdate = False
            Exit Sub
        ElseIf sResult <> sW Then
            If iRetry < 3 Then
                iRetry = iRetry + 1
                GoTo LblRFPowerRetry
            Else
                g_strErrMessage = g_strTimeout
                ClearDIDOForTimeout()
                SettingForTimeout_Main(g_strErrMessage, MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, TimerSearch)
                Me.Cursor = Cursors.Default
                m_flgExitUpdate = False
                Exit Sub
            End If
        End If

        ' The channel sent here is the text normalised and clamped above.
        iRetry = 0
        sID = txtRFChannel.Text
        sW = Strings.Right("000" & Hex(sID), 4)
LblRFChannelRetry:
        sR = Modbus06H_RTU(0, 232, sID, False)
        System.Threading.Thread.Sleep(g_iDelay)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(m_SelectedNode)
            Me.Cursor = Cursors.Default
            MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = Cursors.Default
            m_flgExitUpdate = False
            Exit Sub
        ElseIf sR <> sW Then
            ClearDIDOForTimeout()
            SettingForTimeout_Main(g_strErrMessage, MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, TimerSearch)
            Me.Cursor = Cursors.Default
            m_flgExitUpdate = False
            Exit Sub
        End If

        sResult = Modbus03H_RTU(0, 232, 1, False)
        System.Threading.Thread.Sleep(g_iDelay)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(m_SelectedNode)
            Me.Cursor = Cursors.Default
            MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = Cursors.Default
            m_flgExitUpdate = False
            Exit Sub
        ElseIf sResult <> sW Then
            If iRetry < 3 Then
                iRetry = iRetry + 1
                GoTo LblRFChannelRetry
            Else
                g_strErrMessage = g_strTimeout
                ClearDIDOForTimeout()
                SettingForTimeout_Main(g_strErrMessage, MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, TimerSearch)
                Me.Cursor = Cursors.Default
                m_flgExitUpdate = False
                Exit Sub
            End If
        End If

        ' Sync time is written to register 306, out of sequence with the 229–233 block, before the
        ' model.
        iRetry = 0
        sID = txtRFSyncTime.Text
        sW = Strings.Right("000" & Hex(sID), 4)
LblRFSyncTimeRetry:
        sR = Modbus06H_RTU(0, 306, sID, False)
        System.Threading.Thread.Sleep(g_iDelay)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(m_SelectedNode)
            Me.Cursor = Cursors.Default
            MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = Cursors.Default
            m_flgExitUpdate = False
            Exit Sub
        ElseIf sR <> sW Then
            ClearDIDOForTimeout()
            SettingForTimeout_Main(g_strErrMessage, MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, TimerSearch)
            Me.Cursor = Cursors.Default
            m_flgExitUpdate = False
            Exit Sub
        End If

        sResult = Modbus03H_RTU(0, 306, 1, False)
        System.Threading.Thread.Sleep(g_iDelay)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(m_SelectedNode)
            Me.Cursor = Cursors.Default
            MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = Cursors.Default
            m_flgExitUpdate = False
            Exit Sub
        ElseIf sResult <> sW Then
            If iRetry < 3 Then
                iRetry = iRetry + 1
                GoTo LblRFSyncTimeRetry
            Else
                g_strErrMessage = g_strTimeout
                ClearDIDOForTimeout()
                SettingForTimeout_Main(g_strErrMessage, MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, TimerSearch)
                Me.Cursor = Cursors.Default
                m_flgExitUpdate = False
                Exit Sub
            End If
        End If

        iRetry = 0
        ' The model combo maps "Slave" to 0 and "Master" to 1, with sW set directly to the
        ' matching four-digit form.
        If cboRFModel.Text = "Slave" Then
            sID = "0"
            sW = "0000"
        ElseIf cboRFModel.Text = "Master" Then
            sID = "1"
            sW = "0001"
        End If
LblRFModelRetry:
        sR = Modbus06H_RTU(0, 233, sID, False)
        System.Threading.Thread.Sleep(g_iDelay)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(m_SelectedNode)
            Me.Cursor = Cursors.Default
            MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = Cursors.Default
            m_flgExitUpdate = False
            Exit Sub
        ElseIf sR <> sW Then
            ClearDIDOForTimeout()
            SettingForTimeout_Main(g_strErrMessage, MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, TimerSearch)
            Me.Cursor = Cursors.Default
            m_flgExitUpdate = False
            Exit Sub
        End If

        sResult = Modbus03H_RTU(0, 233, 1, False)
        System.Threading.Thread.Sleep(g_iDelay)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(m_SelectedNode)
            Me.Cursor = Cursors.Default
            MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = Cursors.Default
            m_flgExitUpdate = False
            Exit Sub
        ElseIf sResult <> sW Then
            If iRetry < 3 Then
                iRetry = iRetry + 1
                GoTo LblRFModelRetry
            Else
                g_strErrMessage = g_strTimeout
                ClearDIDOForTimeout()
                SettingForTimeout_Main(g_strErrMessage, MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, TimerSearch)
                Me.Cursor = Cursors.Default
                m_flgExitUpdate = False
                Exit Sub
            End If
        End If

        ' sW equals the confirmed readback at this point, so the combo is rewritten from the value
        ' the device holds.
        If sW = "0000" Then
            cboRFModel.Text = "Slave"
        ElseIf sW = "0001" Then
            cboRFModel.Text = "Master"
        End If

        ' Every exit path of this handler clears m_flgExitUpdate, including the successful one.
        Me.Cursor = Cursors.Default
        m_flgExitUpdate = False
        m_flgByPass = True
        ' Now.Ticks counts 100-nanosecond units, so dividing by 10000 gives milliseconds. Int
        ' truncates, so 25,000 ticks gives 2 ms.
        m_dwTimeOutTick = Int(Now.Ticks / 10000)
        ' The success message is shown only after all six settings have passed their readback
        ' checks.
        SettingForUpdateOK_Main(g_strUpdateSuccess, MsgBoxStyle.Information + MsgBoxStyle.OKOnly, TimerSearch, True)
    End Sub

    'Button event on RF command page
    Private Sub cmdAQ0_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAQ0.Click
        ' Sends nothing to the device and only inspects g_strErrMessage from the last operation.
        ' If that is not "OK", it waits one second and shows language string 9035; the cursor is
        ' restored on both paths.
        Me.Cursor = Cursors.WaitCursor
        If g_strErrMessage <> "OK" Then
            System.Threading.Thread.Sleep(1000)
            MsgBox(LoadLangString("9035") & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = Cursors.Default
        Else
            Me.Cursor = Cursors.Default
        End If
    End Sub

    'Button event on RF command page
    Private Sub cmdAQ1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAQ1.Click
        ' Behaves the same as cmdAQ0: no I/O, just the status check, delay and message.
        Me.Cursor = Cursors.WaitCursor
        If g_strErrMessage <> "OK" Then
            System.Threading.Thread.Sleep(1000)
            MsgBox(LoadLangString("9035") & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = Cursors.Default
        Else
            Me.Cursor = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' Reads register 212 from m_iStation with the RTU or ASCII helper, chosen by m_sProtocol. The
    ''' first two characters of the returned hex text become the major part and the next two the
    ''' minor part, so "0310" becomes "03.10". The result is stored in the current module's info
    ''' entry and shown in the given text box.
    ''' </summary>
    Private Sub ReadVersion(ByRef txtPass As System.Windows.Forms.TextBox)
        Dim sData As String, sR1 As String, sR2 As String

        If g_iCOMPort = 99 Then
            ' With port 99 the fixed version is shown without updating the stored module info.
            txtPass.Text = "A3.00"
            Exit Sub
        End If

        Dim iResult As Integer

        sR1 = ""
        sR2 = ""

        If m_sProtocol = "RTU" Then
            sData = Modbus03H_RTU(m_iStation, 212, 1, False)
        Else
            sData = Modbus03H_ASCII(m_iStation, 212, 1, False)
        End If

        ' Success needs both an "OK" status and non-empty data. iResult is an Integer flag, tested
        ' as a Boolean below under Option Strict Off.
        iResult = If(g_strErrMessage = "OK" And sData <> "", 1, 0)

        If iResult Then
            sR1 = Mid(sData, 1, 2)
            sR2 = Mid(sData, 3, 2)
            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(f_iModInfoIndex).sVer = sR1 & "." & sR2
        ElseIf g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            ComIsDisconnected()
        End If

        ' The text box always shows the stored value, so after a failed read it displays the
        ' previously recorded version.
        txtPass.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(f_iModInfoIndex).sVer

    End Sub
#End Region

End Class
