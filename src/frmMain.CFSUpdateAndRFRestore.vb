' Two button handlers push settings to a serial-connected module and refresh the form from it.
' Both share the same entry guards: exit when g_iCOMPort is 99, exit when CommandButtonPreHandle
' refuses, and treat a failure to clear the SerialPort1 buffers as a disconnect. The update
' handler validates the timeout box, then writes the digital-output channel states, the analog
' values for types 1010 and 1011, and the timeout, using Modbus RTU calls. It then reads the
' timeout back into the box. Each step compares the reply with the expected echo and aborts on a
' mismatch.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class frmMain
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Any step that fails exits at once, so later registers are written only after the earlier
    ''' writes have echoed correctly.
    ''' </summary>
    Private Sub cmdUpdateCFS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdateCFS.Click
        Dim Value As Integer
        Dim j As Integer
        Dim CFSD(10) As String
        Dim CFSDArray As String
        Dim ReplyValue As String
        Dim ReplyHexValue As String
        Dim DO_Checking As String
        Dim Loc As Integer
        Dim l As Integer
        Dim ByteCounter As Integer
        Dim SerialData As String

        If g_iCOMPort = 99 Then Exit Sub

        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub

        If Trim(txtTimeoutCFS.Text) = "" Then
            txtTimeoutCFS.Focus()
            VB.MsgBox(LoadLangString("9032") & VB.Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        If Not VB.IsNumeric(txtTimeoutCFS.Text) Then
            txtTimeoutCFS.Focus()
            VB.MsgBox(LoadLangString("9033") & VB.Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        ' The upper limit follows from the later scaling by ten: 6553.5 becomes 65535, which is
        ' the largest value that fits in one 16-bit register.
        If CSng(txtTimeoutCFS.Text) < 0 OrElse CSng(txtTimeoutCFS.Text) > 6553.5 Then
            txtTimeoutCFS.Focus()
            VB.MsgBox(LoadLangString("9034") & " 0 ~ 6553" & g_sDecimalSeparator & "5" & VB.Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        CFSDArray = ""
        DO_Checking = ""
        ' j is the post-transfer wait used after the timeout write and the read-back, and it is
        ' never shorter than 10.
        j = Delay(m_iBaudRate)
        If j < 10 Then
            j = 10
        End If
        Loc = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(f_iModInfoIndex).iDOCh

        On Error Resume Next
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()
        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            Exit Sub
        End If

        If Loc > 0 Then
            ByteCounter = 0
            ' Each tag bit is prepended, so within a group of four the highest channel ends up
            ' leftmost. Each full group, and the final partial group, becomes one hex digit in
            ' CFSD, starting at index 1.
            For l = 0 To Loc - 1
                If cmdCommFailSafe(l).Tag = "0" Then
                    DO_Checking = "0" & DO_Checking
                Else
                    If cmdCommFailSafe(l).Tag = "1" Then
                        DO_Checking = "1" & DO_Checking
                    End If
                End If
                If (l + 1) Mod 4 = 0 Then
                    ByteCounter = ByteCounter + 1
                    CFSD(ByteCounter) = BinToHex(DO_Checking)
                    DO_Checking = ""
                Else
                    If l = Loc - 1 Then
                        ByteCounter = ByteCounter + 1
                        CFSD(ByteCounter) = BinToHex(DO_Checking)
                    End If
                End If
            Next l

            ' An odd digit count gets a "0" partner so the pairwise swap below always completes a
            ' byte.
            If ByteCounter Mod 2 = 1 Then
                CFSD(ByteCounter + 1) = "0"
            End If
            ' The digits of each pair are swapped, so the higher channels of every byte come
            ' first. For example, with 8 channels, channels 4-7 form the first character and
            ' channels 0-3 form the second.
            CFSDArray = CFSD(2) & CFSD(1) & CFSD(4) & CFSD(3) & CFSD(6) & CFSD(5) & CFSD(8) & CFSD(7) & CFSD(10) & CFSD(9)

            ReplyValue = Modbus0FH_RTU(0, 48, Loc, CFSDArray)
            ' The expected reply is the start address followed by the count, each as four hex
            ' digits. For 6 channels this is "0030" & "0006".
            ReplyHexValue = VB.Right("000" & Hex(48), 4) & VB.Right("000" & Hex(Loc), 4)

            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                Call RemoveModuleNodes(m_SelectedNode)
                Exit Sub
            ElseIf ReplyValue <> ReplyHexValue Then
                ClearDIDOForTimeout()
                SettingForTimeout_Main(g_strErrMessage, MsgBoxStyle.Exclamation, TimerSearch)
                Exit Sub
            End If
        End If

        ' Only these module types get the two analog values, written to registers 48 and 49 after
        ' being capped at 1000.
        If m_sModuleType = "1010" OrElse m_sModuleType = "1011" Then
            txtAQ0CFS.Text = VB.Val(txtAQ0CFS.Text)
            txtAQ1CFS.Text = VB.Val(txtAQ1CFS.Text)
            If VB.Val(txtAQ0CFS.Text) > 1000 Then txtAQ0CFS.Text = "1000"
            If VB.Val(txtAQ1CFS.Text) > 1000 Then txtAQ1CFS.Text = "1000"

            Value = txtAQ0CFS.Text
            SerialData = CStr(Value)
            ' The expected echo is the written value as four hex digits, for example 500 gives
            ' "01F4".
            ReplyHexValue = VB.Right("000" & Hex(SerialData), 4)

            System.Threading.Thread.Sleep(500)
            ReplyValue = Modbus06H_RTU(0, 48, SerialData, False)
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                Call RemoveModuleNodes(m_SelectedNode)
                Exit Sub
            ElseIf ReplyValue <> ReplyHexValue Then
                ClearDIDOForTimeout()
                SettingForTimeout_Main(g_strErrMessage, MsgBoxStyle.Exclamation, TimerSearch)
                Exit Sub
            End If

            Value = txtAQ1CFS.Text
            SerialData = CStr(Value)
            ReplyHexValue = VB.Right("000" & Hex(SerialData), 4)

            System.Threading.Thread.Sleep(300)
            ReplyValue = Modbus06H_RTU(0, 49, SerialData, False)
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                Call RemoveModuleNodes(m_SelectedNode)
                Exit Sub
            ElseIf ReplyValue <> ReplyHexValue Then
                ClearDIDOForTimeout()
                SettingForTimeout_Main(g_strErrMessage, MsgBoxStyle.Exclamation, TimerSearch)
                Exit Sub
            End If
        End If

        ' The timeout is sent in tenths, so 12.3 becomes 123, and the expected echo is "007B".
        Value = CInt(CSng(txtTimeoutCFS.Text) * 10)
        SerialData = CStr(Value)
        ReplyHexValue = VB.Right("000" & Hex(SerialData), 4)
        System.Threading.Thread.Sleep(300)
        ReplyValue = Modbus06H_RTU(0, 64, SerialData, False)
        System.Threading.Thread.Sleep(j)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call RemoveModuleNodes(m_SelectedNode)
            Exit Sub
        ElseIf ReplyValue <> ReplyHexValue Then
            ' A reply mismatch while the message still reads "OK" is reported as a timeout, so the
            ' user does not see a success text.
            If g_strErrMessage = "OK" Then g_strErrMessage = g_strTimeout
            ClearDIDOForTimeout()
            SettingForTimeout_Main(g_strErrMessage, MsgBoxStyle.Exclamation, TimerSearch)
            Exit Sub
        End If

        g_iSignalFrom = 2

        ' Types 3016 and 3016U get a longer pause before the read-back.
        If m_sModuleType = "3016" OrElse m_sModuleType = "3016U" Then
            System.Threading.Thread.Sleep(2000)
        Else
            System.Threading.Thread.Sleep(500)
        End If
        ' g_flgRedo is set only for the duration of this read and is cleared right after it.
        g_flgRedo = True
        ReplyValue = Modbus03H_RTU(m_iStation, 64, 1, False)
        g_flgRedo = False
        If g_strErrMessage = "OK" AndAlso ReplyValue <> "" Then
            System.Threading.Thread.Sleep(j)
        ElseIf g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call RemoveModuleNodes(m_SelectedNode)
            Exit Sub
        Else
            ClearDIDOForTimeout()
            SettingForTimeout_Main(g_strErrMessage, MsgBoxStyle.Exclamation, TimerSearch)
            Exit Sub
        End If

        ' The hex reply is turned back into tenths and shown with the locale separator. For
        ' example, "007B" becomes 123, which displays as "12" & sep & "3", and a value of 5
        ' displays as "0" & sep & "5".
        ReplyValue = CStr(CInt("&H" & ReplyValue))
        Value = CInt(ReplyValue)
        Value = Value \ 10
        txtTimeoutCFS.Text = CStr(Value) & g_sDecimalSeparator & VB.Right(ReplyValue, 1)

        SettingForUpdateOK_Main(g_strUpdateSuccess & VB.Space(6), MsgBoxStyle.Information, TimerSearch, True)
    End Sub

    Private Sub cmdRestoreRF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestoreRF.Click
        Dim i As Boolean

        If g_iCOMPort = 99 Then Exit Sub

        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub

        On Error Resume Next
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()
        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            Exit Sub
        End If

        ' ReadRFSettings returns whether the read succeeded.
        i = ReadRFSettings(True)

        ' The form parameters are refreshed even when the read failed, and only the confirmation
        ' message depends on the result.
        SettingParams_Main(TimerSearch)

        If i = False Then Exit Sub

        VB.MsgBox(LoadLangString("0512") & VB.Space(10), MsgBoxStyle.Information, "DRADETO")
    End Sub
End Class
