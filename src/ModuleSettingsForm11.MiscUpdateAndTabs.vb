' Validates and writes the module's miscellaneous offsets, and handles a few small UI events on
' the settings form. The update button checks the CJC offset and every AI offset box first. It
' then writes the CJC value to one Modbus register and the AI offsets as a block starting at the
' next register, choosing TCP or RTU from _useTcp. After each write the handler checks the shared
' g_strErrMessage, so a disconnection or timeout stops the sequence before the next write. Once
' both writes succeed it waits briefly and rereads the settings with ReadMisc.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Math
Partial Public Class ModuleSettingsForm11
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Text put back into txtAuto when chkAuto is checked again, replacing the placeholder shown
    ''' while unchecked.
    ''' </summary>
    Private m_sPreAuto As String

    Private Sub cmdUpdateMisc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUpdateMisc.Click
        Dim iCJCOffset As Integer
        Dim sResponse As String
        Dim sData As String
        Dim i, y, j As Integer

        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub

        If isInNormalMode() Then
            SettingForUpdateOK(LoadLangString("0922"), vbExclamation, TimerSearch, True)
            Exit Sub
        End If

        ' The numeric checks on every box run before any range check, so the CDbl conversions
        ' below never see non-numeric text.
        If IsNumeric(txtCJCOffset.Text) = False Then
            txtCJCOffset.Focus()
            MsgBox(LoadLangString("9033") & Space(6), MsgBoxStyle.Exclamation, "IO Utility")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        For i = 0 To UBound(txtAIOffset)
            If IsNumeric(txtAIOffset(i).Text) = False Then
                txtAIOffset(i).Focus()
                MsgBox(LoadLangString("9033") & Space(6), MsgBoxStyle.Exclamation, "IO Utility")
                Me.Cursor = System.Windows.Forms.Cursors.Default
                TimerSearch.Enabled = True
                Exit Sub
            End If
        Next i


        ' The CJC offset is later scaled by 100, so this range maps to -2000..7500 on the wire.
        If CDbl(txtCJCOffset.Text) >= -20 AndAlso CDbl(txtCJCOffset.Text) <= 75 Then

        Else
            txtCJCOffset.Focus()
            MsgBox(LoadLangString("9034") & " -20 ~ 75" & Space(6), MsgBoxStyle.Exclamation, "IO Utility")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        ' 327.67 times 100 is 32767, the largest magnitude a signed 16-bit register holds.
        For y = 0 To UBound(txtAIOffset)
            If CDbl(txtAIOffset(y).Text) >= -327.67 AndAlso CDbl(txtAIOffset(y).Text) <= 327.67 Then

            Else
                txtAIOffset(y).Focus()
                ' The limits are built with the current decimal separator so the message matches
                ' the user's number format.
                MsgBox(LoadLangString("9034") & " -327" & g_sDecimalSeparator & "67 ~ 327" & g_sDecimalSeparator & "67" & Space(6), MsgBoxStyle.Exclamation, "IO Utility")
                Me.Cursor = System.Windows.Forms.Cursors.Default
                TimerSearch.Enabled = True
                Exit Sub
            End If
        Next y

        sData = ""
        ' On Error Resume Next stays active for the rest of the method, so only this Err check
        ' reacts to runtime errors; the later writes are judged by g_strErrMessage and the
        ' response.
        On Error Resume Next
        If Not g_isEthernetConnected Then
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()
            If Err.Number > 0 Then
                g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
                ComIsDisconnected()
                Exit Sub
            End If
        End If

        ' Example: 12.34 becomes 1234 and -5.5 becomes -550, sent as decimal text to register 224
        ' with function 06.
        iCJCOffset = CInt(CSng(txtCJCOffset.Text) * 100)

        If _useTcp Then
            sResponse = Modbus06H_TCP(0, 224, CStr(iCJCOffset), False)
        Else
            sResponse = Modbus06H_RTU(0, 224, CStr(iCJCOffset), False)
        End If

        ' A dropped COM link removes the module from the tree instead of taking the timeout path
        ' below.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        End If

        ' Any other error text or an empty reply is treated as a timeout, and the AI write is
        ' skipped.
        If g_strErrMessage <> "OK" OrElse sResponse = "" Then
            ClearDIDOForTimeout("Disconnected")
            SettingForTimeout(g_strErrMessage, vbExclamation, TimerSearch, True)
            Exit Sub
        End If

        ' Each AI offset becomes one 4-digit hex word, concatenated in box order.
        For j = 0 To UBound(txtAIOffset)
            sData = sData & GetWriteValue(CSng(txtAIOffset(j).Text))
        Next j

        If _useTcp Then
            ' Function 10 writes the words starting at register 225 with a register count of 8.
            sResponse = Modbus10H_TCP(0, CStr(225), 8, sData)
        Else
            sResponse = Modbus10H_RTU(0, CStr(225), 8, sData)
        End If

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        End If

        If g_strErrMessage <> "OK" OrElse sResponse = "" Then
            ClearDIDOForTimeout("Disconnected")
            SettingForTimeout(g_strErrMessage, vbExclamation, TimerSearch, True)
            Exit Sub
        End If


        ' The short pause comes before the reread, so the form then shows the values read back
        ' from the module.
        System.Threading.Thread.Sleep(100)
        Call ReadMisc(False)

        SettingForUpdateOK(g_strUpdateSuccess & Space(6), vbInformation, TimerSearch, True)
    End Sub

    Private Function GetWriteValue(ByVal sngWrite As Single) As String
        Dim iIntValue As Integer

        ' Builds a 16-bit two's complement word: 1.5 gives 150, hex 0096; -1.5 gives
        ' 65536-150=65386, hex FF6A.
        If sngWrite >= 0 AndAlso sngWrite <= 327.67 Then
            iIntValue = CInt(sngWrite * 100)
        Else
            sngWrite = sngWrite * -1
            iIntValue = CInt(sngWrite * 100)
            iIntValue = 65536 - iIntValue
        End If

        ' Prefixing "000" pads short hex to four digits, and Right keeps the last four.
        GetWriteValue = VB.Right("000" & Hex(iIntValue), 4)
    End Function

    Private Sub cmdQuickManual_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdQuickManual.Click
        Try
            ' Both branches open the same topic and differ only in the help file; any exception is
            ' shown in a message box.
            If frmMainMDI.f_sLanguage = "Eng" Then
                Help.ShowHelp(frmMainMDI, Application.StartupPath & "\Help.chm", HelpNavigator.Topic, "QuickManual1819.htm")
            Else
                Help.ShowHelp(frmMainMDI, Application.StartupPath & "\Help_CHT.chm", HelpNavigator.Topic, "QuickManual1819.htm")
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub SSTabAnalog_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SSTabAnalog.SelectedIndexChanged
        ' Keeps the chosen tab index in the form-level field.
        m_iSelectedTabIndex = SSTabAnalog.SelectedIndex
    End Sub

    Private Sub lblSerialNumber_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSerialNumber.DoubleClick
        Dim sSerial As String = lblSerialNumber.Text
        ' Dashes are stripped before copying, and an empty result skips the copy, since
        ' Clipboard.SetText rejects an empty string.
        sSerial = Replace(sSerial, "-", "")
        If Not String.IsNullOrEmpty(sSerial) Then
            Clipboard.SetText(sSerial)
        End If
    End Sub

    Private Sub chkAuto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAuto.Click
        ' Unchecking disables the box behind a placeholder; checking restores m_sPreAuto and
        ' re-enables editing.
        If chkAuto.Checked = False Then
            txtAuto.Text = "- - - -"
            txtAuto.Enabled = False
        Else
            txtAuto.Text = m_sPreAuto
            txtAuto.Enabled = True
        End If
    End Sub
End Class
