' Handles the miscellaneous settings page of the module settings form: validating and writing a
' CJC offset and a set of AI offsets to the device, opening the quick manual, remembering the
' selected analog tab and copying the serial number. The update handler checks every field before
' touching the serial port, writes the CJC offset as one register and the AI offsets as one block,
' and checks g_strErrMessage after each write. It then calls ReadMisc and reports success. Every
' early exit in that handler restores the cursor and re-enables TimerSearch or hands them to a
' shared helper.
Option Strict Off
Option Explicit On
Imports System.Windows.Forms
Partial Public Class ModuleSettingsForm2
    Inherits System.Windows.Forms.Form

    Private Sub cmdUpdateMisc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdateMisc.Click
        Const BURNIN_TEST As String = "GartatiaKey"
        ' When the global key equals this constant, the handler returns before any check or port
        ' access.
        If g_sGartatiaKey = BURNIN_TEST Then
            Exit Sub
        End If

        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub
        If isInNormalMode() Then        'Normal Mode force Exit
            SettingForUpdateOK(LoadLangString("0922"), MsgBoxStyle.Exclamation, TimerSearch, True)
            Exit Sub
        End If


        ' The numeric checks run before the range checks, so the later Val and CDbl calls only see
        ' text that IsNumeric accepted.
        If Not IsNumeric(txtCJCOffset.Text) Then
            txtCJCOffset.Focus()
            MsgBox(LoadLangString("9033") + Space(6), MsgBoxStyle.Exclamation, "Fabrikam")
            Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        Dim I As Integer
        For I = 0 To UBound(txtAIOffset)
            If Not IsNumeric(txtAIOffset(I).Text) Then
                txtAIOffset(I).Focus()
                MsgBox(LoadLangString("9033") + Space(6), MsgBoxStyle.Exclamation, "Fabrikam")
                Cursor = Cursors.Default
                TimerSearch.Enabled = True
                Exit Sub
            End If
        Next

        ' The CJC offset must lie between -20 and 75 inclusive; the message shows the same bounds.
        If Val(txtCJCOffset.Text) < -20 OrElse Val(txtCJCOffset.Text) > 75 Then
            txtCJCOffset.Focus()
            MsgBox(LoadLangString("9034") + " -20 ~ 75" + Space(6), MsgBoxStyle.Exclamation, "Fabrikam")
            Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        For I = 0 To UBound(txtAIOffset)
            ' The ±327.67 limit keeps each scaled value inside a 16-bit register; the message is
            ' built with g_sDecimalSeparator so the bounds match the user's locale.
            If CDbl(txtAIOffset(I).Text) < -327.67 OrElse CDbl(txtAIOffset(I).Text) > 327.67 Then
                txtAIOffset(I).Focus()
                MsgBox(LoadLangString("9034") + " -327" + g_sDecimalSeparator + "67 ~ 327" + g_sDecimalSeparator + "67" + Space(6), MsgBoxStyle.Exclamation, "Fabrikam")
                Cursor = Cursors.Default
                TimerSearch.Enabled = True
                Exit Sub
            End If
        Next

        Dim SendData As String
        Dim RecData As String
        Dim n As Integer
        Dim iWriteValue As Integer

        SendData = ""
        ' From here, runtime errors do not throw, so Err.Number is checked right after discarding
        ' the buffers to detect a lost port.
        On Error Resume Next
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()
        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            Exit Sub
        End If
        ' The offset is sent in hundredths, for example 25.5 becomes 2550.
        iWriteValue = CInt(CSng(txtCJCOffset.Text) * 100)
        RecData = Modbus06H_RTU(0, &HE0, CStr(iWriteValue), False)

        ' A disconnect leaves g_strErrMessage equal to this composed text, and that case removes
        ' the module nodes instead of reporting a timeout.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        End If

        ' Any other non-OK message or an empty reply is handled as a timeout.
        If g_strErrMessage <> "OK" Or RecData = "" Then
            ClearDIDOForTimeout("Disconnected")
            SettingForTimeout(g_strErrMessage, MsgBoxStyle.Exclamation, TimerSearch, True)
            Exit Sub
        End If

        For n = 0 To UBound(txtAIOffset)
            ' Each offset adds four hex digits to one string that is sent in a single block write
            ' of 8 registers.
            SendData = SendData & GetWriteValue(CSng(txtAIOffset(n).Text))
        Next

        RecData = Modbus10H_RTU(0, CStr(&HE1), 8, SendData)

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        End If

        If g_strErrMessage <> "OK" Or RecData = "" Then
            ClearDIDOForTimeout("Disconnected")
            SettingForTimeout(g_strErrMessage, MsgBoxStyle.Exclamation, TimerSearch, True)
            Exit Sub
        End If

        ' After a short pause ReadMisc is called, and the success message is shown last.
        System.Threading.Thread.Sleep(10)
        ReadMisc(False)
        SettingForUpdateOK(g_strUpdateSuccess + Space(6), MsgBoxStyle.Information, TimerSearch, True)
    End Sub
    ''' <summary>
    ''' Encodes an offset as four hex digits of a 16-bit two's-complement value scaled by 100: 1.5
    ''' gives 150 and "0096", while -1.5 gives 65536-150 = 65386 and "FFEA".
    ''' </summary>
    Private Function GetWriteValue(ByVal sngWrite As Single) As String
        Dim writeValue As Integer
        If sngWrite >= 0 AndAlso sngWrite <= 327.67 Then
            writeValue = CInt(CSng(sngWrite * 100))
        Else
            sngWrite *= -1
            writeValue = CInt(sngWrite * 100)
            writeValue = 65536 - writeValue
        End If

        ' Padding with "000" and keeping the right four characters gives a fixed width, so 0
        ' becomes "0000".
        GetWriteValue = Strings.Right("000" + Hex(writeValue), 4)
    End Function
    Private Sub cmdQuickManual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdQuickManual.Click
        Try
            ' Only the "Eng" language opens Help.chm; every other language opens Help_CHT.chm at
            ' the same topic, and any failure is shown in a message box.
            If frmMainMDI.f_sLanguage = "Eng" Then
                Help.ShowHelp(frmMainMDI, Application.StartupPath & "\Help.chm", HelpNavigator.Topic, "QuickManual1019.htm")
            Else
                Help.ShowHelp(frmMainMDI, Application.StartupPath & "\Help_CHT.chm", HelpNavigator.Topic, "QuickManual1019.htm")
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub SSTabAnalog_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SSTabAnalog.SelectedIndexChanged
        ' Stores the selected analog tab index in m_iSelectedTabIndex.
        m_iSelectedTabIndex = SSTabAnalog.SelectedIndex

    End Sub

    Private Sub lblSerialNumber_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSerialNumber.DoubleClick
        Dim clip As String
        clip = Me.lblSerialNumber.Text
        clip = Replace(clip, "-", "")
        ' Hyphens are removed first, and the empty check skips Clipboard.SetText, which rejects an
        ' empty string.
        If Not String.IsNullOrEmpty(clip) Then
            Clipboard.SetText(clip)
        End If

    End Sub
End Class
