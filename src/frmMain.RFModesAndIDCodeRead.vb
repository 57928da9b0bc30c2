' Reads and writes device settings over Modbus, using function 03H to read registers and 06H to
' write one register. m_sProtocol picks the RTU or ASCII helper on each call, and g_strErrMessage
' is checked after each call to choose between the error path and the success path. Each Restore
' button clears the serial buffers and calls a Read routine with both alarm and message box on.
' Each Update writes a value, treats anything but an echo of that value as a timeout, waits 1500
' ms and reads the register back. The option click handlers enable Restore and Update only while
' the selection differs from the state stored by the last read.
Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes sUpdate to register 0. Unlike the other update routines, it reports success before it
    ''' reads back, and the read-back shows its own confirming message.
    ''' </summary>
    Private Sub UpdateRFSwitch(ByVal sUpdate As String, ByVal sMessage As String)

        Dim sCommand As String = ""

        Threading.Thread.Sleep(100)
        ' If m_sProtocol is neither "RTU" nor "ASCII", sCommand stays empty, so unless sUpdate is
        ' also empty the mismatch branch below runs.
        If m_sProtocol = "RTU" Then
            sCommand = Modbus06H_RTU(m_iStation, 0, sUpdate, True)
        ElseIf m_sProtocol = "ASCII" Then
            sCommand = Modbus06H_ASCII(m_iStation, 0, sUpdate, True)
        End If
        ' The disconnected port is tested before the echo check, so it removes the module node and
        ' shows its own message instead of going through the timeout handling.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(m_SelectedNode)
            Me.Cursor = Cursors.Default
            MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Exit Sub
        End If
        ' The write's return value must equal the value sent; for example, sending "0001" and
        ' getting "" back is handled as a timeout.
        If sCommand <> sUpdate Then
            ClearDIDOForTimeout()
            SettingForTimeout_Main(g_strErrMessage, MsgBoxStyle.Exclamation, TimerSearch)
            Exit Sub
        End If

        'Delay and Check Message
        Threading.Thread.Sleep(1500)
        SettingForUpdateOK_Main(sMessage, MsgBoxStyle.Information, TimerSearch, False)

        ' flgAlarm False keeps a failed read silent, while flgMsgBox True shows message "0512"
        ' once the read succeeds.
        Call ReadRFSwitch(False, True)

    End Sub
    ''' <summary>
    ''' Reads one register at address 0 as a hex string: characters 1-2 hold the output option and
    ''' characters 3-4 hold the run state.
    ''' </summary>
    Private Sub ReadRFSwitch(ByVal flgAlarm As Boolean, ByVal flgMsgBox As Boolean)

        Dim sResult As String = ""

        ' When the port number is 99, the read returns at once and leaves every control as it was.
        If g_iCOMPort = 99 Then Exit Sub
        Threading.Thread.Sleep(100)
        If m_sProtocol = "RTU" Then
            sResult = Modbus03H_RTU(m_iStation, 0, 1, False)
        ElseIf m_sProtocol = "ASCII" Then
            sResult = Modbus03H_ASCII(m_iStation, 0, 1, False)
        End If
        ' Success needs both "OK" and a non-empty result; an "OK" with an empty string still takes
        ' the error path.
        If (g_strErrMessage = "OK" And sResult <> "") Then
            Threading.Thread.Sleep(500)
        Else
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then RemoveModuleNodes(m_SelectedNode)
            ' Only an alarming call resets both buttons to image 5 and shows the error; otherwise
            ' the failure is silent.
            If flgAlarm Then
                cmdRFRun.Image = Image16.Images(5)
                cmdRFStop.Image = Image16.Images(5)
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            End If
            Exit Sub
        End If
        ' Example: sResult "0001" gives "01" here, so Run gets image 4 and Tag 1. Any value other
        ' than "00" or "01" leaves the images and tags unchanged.
        If Mid(sResult, 3, 2) = "00" Then
            cmdRFStop.Image = Image16.Images(4)
            cmdRFRun.Image = Image16.Images(5)

            cmdRFStop.Tag = 1
            cmdRFRun.Tag = 0
        ElseIf Mid(sResult, 3, 2) = "01" Then
            cmdRFRun.Image = Image16.Images(4)
            cmdRFStop.Image = Image16.Images(5)

            cmdRFRun.Tag = 1
            cmdRFStop.Tag = 0
        End If

        ' The high byte is applied only when m_flgReadHigh is set. It refreshes m_flgKeepValue,
        ' which is the baseline the option handlers compare against, and disables Restore and
        ' Update because the options now match the device.
        If m_flgReadHigh Then
            If Mid(sResult, 1, 2) = "00" Then
                m_flgKeepValue = True
                optKeepRFValue.Checked = True
                m_sRFOutputOptions = "00"
            ElseIf Mid(sResult, 1, 2) = "01" Then
                m_flgKeepValue = False
                optClearRFValue.Checked = True
                m_sRFOutputOptions = "01"
            End If
            cmdRFRestore.Enabled = False
            cmdRFUpdate.Enabled = False
        End If
        If flgMsgBox Then MsgBox(LoadLangString("0512") & Space(10), MsgBoxStyle.Information, "DRADETO")
    End Sub

    ''' <summary>
    ''' If m_flgKeepValue is True, clicking Keep matches the device and disables both buttons;
    ''' clicking it while the device holds "01" enables them.
    ''' </summary>
    Private Sub optKeepRFValue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optKeepRFValue.Click
        If optKeepRFValue.Checked = m_flgKeepValue Then
            cmdRFRestore.Enabled = False
            cmdRFUpdate.Enabled = False
        Else
            cmdRFRestore.Enabled = True
            cmdRFUpdate.Enabled = True
        End If
    End Sub

    Private Sub optClearRFValue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optClearRFValue.Click
        ' This mirrors the Keep handler: Clear matches the device when m_flgKeepValue is False.
        If optClearRFValue.Checked = Not m_flgKeepValue Then
            cmdRFRestore.Enabled = False
            cmdRFUpdate.Enabled = False
        Else
            cmdRFRestore.Enabled = True
            cmdRFUpdate.Enabled = True
        End If
    End Sub
    'RTU Special

    Private Sub optLogicalGate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optLogicalGate.Click
        ' Same baseline rule as the Keep/Clear pair, using m_flgLogicalGateMode as set by
        ' ReadRFControlMode.
        If optLogicalGate.Checked = m_flgLogicalGateMode Then
            cmdRFControlModeRestore.Enabled = False
            cmdRFControlModeUpdate.Enabled = False
        Else
            cmdRFControlModeRestore.Enabled = True
            cmdRFControlModeUpdate.Enabled = True
        End If
    End Sub

    Private Sub optSpecial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optSpecial.Click
        If optSpecial.Checked = Not m_flgLogicalGateMode Then
            cmdRFControlModeRestore.Enabled = False
            cmdRFControlModeUpdate.Enabled = False
        Else
            cmdRFControlModeRestore.Enabled = True
            cmdRFControlModeUpdate.Enabled = True
        End If
    End Sub

    Private Sub cmdRFControlModeRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRFControlModeRestore.Click
        ' Nothing runs when CommandButtonPreHandle returns False.
        If Not CommandButtonPreHandle(TimerSearch) Then Exit Sub

        ' Resume Next lets a failed buffer discard show up in Err.Number, where it is handled as a
        ' disconnected port. It stays in effect for the rest of the procedure.
        On Error Resume Next
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()
        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            Exit Sub
        End If
        ReadRFControlMode(True, True)

        SettingParams_Main(TimerSearch)
    End Sub
    ''' <summary>
    ''' Reads register &amp;HFFFD. Only an exact "0000" (logical gate) or "3333" (special) changes
    ''' the option, the baseline flag and the four more-info buttons.
    ''' </summary>
    Private Sub ReadRFControlMode(ByVal flgAlarm As Boolean, ByVal flgMsgBox As Boolean)
        Dim sResult As String = ""

        If g_iCOMPort = 99 Then Exit Sub
        Threading.Thread.Sleep(100)
        If m_sProtocol = "RTU" Then
            sResult = Modbus03H_RTU(m_iStation, &HFFFD, 1, False)
        ElseIf m_sProtocol = "ASCII" Then
            sResult = Modbus03H_ASCII(m_iStation, &HFFFD, 1, False)
        End If
        If (g_strErrMessage = "OK" And sResult <> "") Then
            Threading.Thread.Sleep(100)
        Else
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then RemoveModuleNodes(m_SelectedNode)
            If flgAlarm Then MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Exit Sub
        End If

        ' The whole four-character string is compared, so "0033" matches neither branch and the
        ' previous mode is kept.
        If sResult = "0000" Then
            m_flgLogicalGateMode = True
            optLogicalGate.Checked = True
            m_sRFModeOptions = "00"

            btnRFMoreInfo1.Enabled = False
            btnRFMoreInfo2.Enabled = False
            btnRFMoreInfo3.Enabled = False
            btnRFMoreInfo4.Enabled = False
        ElseIf sResult = "3333" Then
            m_flgLogicalGateMode = False
            optSpecial.Checked = True
            m_sRFModeOptions = "01"
            btnRFMoreInfo1.Enabled = True
            btnRFMoreInfo2.Enabled = True
            btnRFMoreInfo3.Enabled = True
            btnRFMoreInfo4.Enabled = True
        End If
        ' Restore and Update are disabled even when the value matched neither mode, so the options
        ' can then differ from the device with no way to update until another click.
        cmdRFControlModeRestore.Enabled = False
        cmdRFControlModeUpdate.Enabled = False
        If flgMsgBox = True Then MsgBox(LoadLangString("0512") & Space(10), MsgBoxStyle.Information, "DRADETO")

    End Sub

    ''' <summary>
    ''' If neither option is checked, sUpdate stays "" and is still sent.
    ''' </summary>
    Private Sub cmdRFControlModeUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRFControlModeUpdate.Click
        If Not CommandButtonPreHandle(TimerSearch) Then Exit Sub

        Dim sUpdate As String = ""

        'RTU Special

        If optLogicalGate.Checked Then
            sUpdate = "0000"
        ElseIf optSpecial.Checked Then
            sUpdate = "3333"
        End If
        ' &HFFFD is the same register that ReadRFControlMode reads back.
        UpdateRFControlMode(sUpdate, g_strUpdateSuccess, &HFFFD)
    End Sub

    ''' <summary>
    ''' Writes sUpdate to iAddr, but the read-back always goes to ReadRFControlMode, so it only
    ''' suits the control-mode register.
    ''' </summary>
    Private Sub UpdateRFControlMode(ByVal sUpdate As String, ByVal sMessage As String, ByVal iAddr As Integer)

        Dim sCommand As String = ""

        Threading.Thread.Sleep(100)
        If m_sProtocol = "RTU" Then
            sCommand = Modbus06H_RTU(m_iStation, iAddr, sUpdate, True)
        ElseIf m_sProtocol = "ASCII" Then
            sCommand = Modbus06H_ASCII(m_iStation, iAddr, sUpdate, True)
        End If
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(m_SelectedNode)
            Me.Cursor = Cursors.Default
            MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Exit Sub
        End If
        If sCommand <> sUpdate Then
            ClearDIDOForTimeout()
            SettingForTimeout_Main(g_strErrMessage, MsgBoxStyle.Exclamation, TimerSearch)
            Exit Sub
        End If

        'Delay and Check Message
        Threading.Thread.Sleep(1500)
        ' The options are refreshed before the success message, so they already show the device's
        ' state when it appears; both flags are False so that message is the only one shown.
        Call ReadRFControlMode(False, False)
        SettingForUpdateOK_Main(sMessage, MsgBoxStyle.Information, TimerSearch, True)

    End Sub

    Private Sub cmdRFButtonRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRFButtonRestore.Click
        If Not CommandButtonPreHandle(TimerSearch) Then Exit Sub

        On Error Resume Next
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()
        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            Exit Sub
        End If
        ReadRFButtonControl(True, True)

        SettingParams_Main(TimerSearch)

    End Sub

    ''' <summary>
    ''' Reads register &amp;HFFFB: "0000" checks run-with-button and "0055" checks
    ''' run-without-button. No baseline flag or button enable state is touched, and other values
    ''' leave both options as they were.
    ''' </summary>
    Private Sub ReadRFButtonControl(ByVal flgAlarm As Boolean, ByVal flgMsgBox As Boolean)

        Dim sResult As String = ""

        If g_iCOMPort = 99 Then Exit Sub
        Threading.Thread.Sleep(100)
        If m_sProtocol = "RTU" Then
            sResult = Modbus03H_RTU(m_iStation, &HFFFB, 1, False)
        ElseIf m_sProtocol = "ASCII" Then
            sResult = Modbus03H_ASCII(m_iStation, &HFFFB, 1, False)
        End If
        If (g_strErrMessage = "OK" And sResult <> "") Then
            Threading.Thread.Sleep(100)
        Else
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then RemoveModuleNodes(m_SelectedNode)
            If flgAlarm Then MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Exit Sub
        End If
        If sResult = "0000" Then
            optRunWithButton.Checked = True
        ElseIf sResult = "0055" Then
            optRunWithoutButton.Checked = True
        End If
        If flgMsgBox = True Then MsgBox(LoadLangString("0512") & Space(10), MsgBoxStyle.Information, "DRADETO")

    End Sub

    ''' <summary>
    ''' Follows the same sequence as UpdateRFControlMode inline: write, disconnect check, echo
    ''' check, 1500 ms pause, silent read-back, success message.
    ''' </summary>
    Private Sub cmdRFButtonUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRFButtonUpdate.Click
        If Not CommandButtonPreHandle(TimerSearch) Then Exit Sub
        Dim sUpdate As String = ""
        Dim iAddr As Integer

        If optRunWithButton.Checked Then
            sUpdate = "0000"
        ElseIf optRunWithoutButton.Checked Then
            sUpdate = "0055"
        End If

        Dim sResult As String = ""

        ' Same register that ReadRFButtonControl reads back.
        iAddr = &HFFFB

        Threading.Thread.Sleep(100)
        If m_sProtocol = "RTU" Then
            sResult = Modbus06H_RTU(m_iStation, iAddr, sUpdate, True)
        ElseIf m_sProtocol = "ASCII" Then
            sResult = Modbus06H_ASCII(m_iStation, iAddr, sUpdate, True)
        End If
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(m_SelectedNode)
            Me.Cursor = Cursors.Default
            MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Exit Sub
        End If
        If sResult <> sUpdate Then
            ClearDIDOForTimeout()
            SettingForTimeout_Main(g_strErrMessage, MsgBoxStyle.Exclamation, TimerSearch)
            Exit Sub
        End If

        'Delay and Check Message
        Threading.Thread.Sleep(1500)
        Call ReadRFButtonControl(False, False)
        SettingForUpdateOK_Main(g_strUpdateSuccess, MsgBoxStyle.Information, TimerSearch, True)

    End Sub

    ''' <summary>
    ''' With m_flgUpdate False every key is replaced. Otherwise 'a'-'f' are upper-cased by
    ''' subtracting 32 (for example, 'c' 99 becomes 67 'C'), any other code above 102 is replaced,
    ''' and codes below 97 pass unchanged.
    ''' </summary>
    Private Sub txtIDCode1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIDCode1.KeyPress
        If Not m_flgUpdate Then
            e.KeyChar = ""
        Else
            If Asc(e.KeyChar) >= 97 Then    ' 'a'
                If Asc(e.KeyChar) <= 102 Then   ' 'f'
                    e.KeyChar = Chr(Asc(e.KeyChar) - 32)
                Else
                    e.KeyChar = ""
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same key rules as txtIDCode1.
    ''' </summary>
    Private Sub txtIDCode3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIDCode3.KeyPress
        If Not m_flgUpdate Then
            e.KeyChar = ""
        Else
            If Asc(e.KeyChar) >= 97 Then    ' 'a'
                If Asc(e.KeyChar) <= 102 Then   ' 'f'
                    e.KeyChar = Chr(Asc(e.KeyChar) - 32)
                Else
                    e.KeyChar = ""
                End If
            End If
        End If
    End Sub

    Private Sub cmdRestoreIDCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestoreIDCode.Click
        ' The port check comes before CommandButtonPreHandle here, so with port 99 the pre-handle
        ' is never run.
        If g_iCOMPort = 99 Then Exit Sub

        If Not CommandButtonPreHandle(TimerSearch) Then Exit Sub

        On Error Resume Next
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()
        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            Exit Sub
        End If

        ReadIDCode(True, True)

        SettingParams_Main(TimerSearch)
    End Sub

    ''' <summary>
    ''' Reads four registers from &amp;H18F (eight bytes, sixteen hex characters) and turns each
    ''' byte into one digit through the table below. Slots 1 to 8 are used; slot 0 is never filled.
    ''' </summary>
    Private Sub ReadIDCode(ByVal flgAlarm As Boolean, ByVal flgMsgBox As Boolean)
        Dim sResult As String = ""
        Dim sRFModeSwPoint(8) As String
        ' iIndex is a Double because Len / 2 is floating division. With 16 characters the loop
        ' runs 1 to 8; with 15 it stops at 7, since 7.5 bounds it.
        Dim iIndex As Double
        Dim sTemp As String

        If g_iCOMPort = 99 Then Exit Sub
        Threading.Thread.Sleep(100)
        If m_sProtocol = "RTU" Then
            sResult = Modbus03H_RTU(m_iStation, &H18F, 4, False)
        ElseIf m_sProtocol = "ASCII" Then
            sResult = Modbus03H_ASCII(m_iStation, &H18F, 4, False)
        End If

        ' Decoding runs before the error check. An empty result gives a bound of 0, so the body is
        ' skipped.
        For iIndex = 1 To Len(sResult) / 2
            sRFModeSwPoint(iIndex) = Mid(sResult, (iIndex - 1) * 2 + 1, 2)
            sTemp = sRFModeSwPoint(iIndex)
            ' A byte missing from the table keeps its two raw characters in the slot; for example,
            ' "12" stays "12" and lengthens the text.
            If sTemp = "00" Then
                sRFModeSwPoint(iIndex) = "0" '00000000
            ElseIf sTemp = "0F" Then
                sRFModeSwPoint(iIndex) = "1" '00001111
            ElseIf sTemp = "33" Then
                sRFModeSwPoint(iIndex) = "2" '00110011
            ElseIf sTemp = "3C" Then
                sRFModeSwPoint(iIndex) = "3" '00111100
            ElseIf sTemp = "55" Then
                sRFModeSwPoint(iIndex) = "4" '01010101
            ElseIf sTemp = "5A" Then
                sRFModeSwPoint(iIndex) = "5" '01011010
            ElseIf sTemp = "66" Then
                sRFModeSwPoint(iIndex) = "6" '01100110
            ElseIf sTemp = "69" Then
                sRFModeSwPoint(iIndex) = "7" '01101001
            ElseIf sTemp = "96" Then
                sRFModeSwPoint(iIndex) = "8" '10010110
            ElseIf sTemp = "99" Then
                sRFModeSwPoint(iIndex) = "9" '10011001
            ElseIf sTemp = "A5" Then
                sRFModeSwPoint(iIndex) = "A" '10100101
            ElseIf sTemp = "AA" Then
                sRFModeSwPoint(iIndex) = "B" '10101010
            ElseIf sTemp = "C3" Then
                sRFModeSwPoint(iIndex) = "C" '11000011
            ElseIf sTemp = "CC" Then
                sRFModeSwPoint(iIndex) = "D" '11001100
            ElseIf sTemp = "F0" Then
                sRFModeSwPoint(iIndex) = "E" '11110000
            ElseIf sTemp = "FF" Then
                sRFModeSwPoint(iIndex) = "F" '11111111
            End If
        Next

        ' An error leaves both text boxes unchanged even though the slots were already decoded.
        If (g_strErrMessage = "OK" And sResult <> "") Then
            Threading.Thread.Sleep(100)
        Else
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then RemoveModuleNodes(m_SelectedNode)
            If flgAlarm Then MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Exit Sub
        End If

        ' Digits are swapped in pairs. Example: bytes 0F 33 55 66 give slots "1","2","4","6", and
        ' 2+1+4+3 produces "2164".
        txtIDCode1.Text = sRFModeSwPoint(2) + sRFModeSwPoint(1) + sRFModeSwPoint(4) + sRFModeSwPoint(3)
        ' The last four bytes fill txtIDCode3 the same way; slots left empty by a short result add
        ' nothing to the text.
        txtIDCode3.Text = sRFModeSwPoint(6) + sRFModeSwPoint(5) + sRFModeSwPoint(8) + sRFModeSwPoint(7)

        If flgMsgBox Then MsgBox(LoadLangString("0512") & Space(10), MsgBoxStyle.Information, "DRADETO")
    End Sub


End Class
