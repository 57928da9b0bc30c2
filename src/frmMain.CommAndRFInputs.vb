' Handles the communication and RF setting inputs on the main form. It keeps numeric text boxes to
' digits and clamps each to a fixed range when focus leaves, and it blocks typed edits in the
' model, baud rate, parity, stop bits and protocol combo boxes. It also checks a server IP held in
' four boxes, blinks a status icon from the connection state, and reads or writes a controller's
' clock. The four serial combo boxes share m_sPreCboText and m_flgPressDel, so a Delete press
' recorded on KeyDown is undone on KeyUp of the same box. Both clock handlers pass
' CommandButtonPreHandle, clear serial buffers when not on Ethernet, then hand off to the shared
' Setting*_Main helpers with TimerSearch1188.
Option Strict Off
Option Explicit On
Imports System.Threading
Imports System.Text.Encoding
Imports System.Management
Imports System.Net.NetworkInformation

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private Function IsEthernet(ByVal sNode As String, ByVal IsServer As Boolean) As Boolean

        If IsServer = False Then
            If InStr(sNode, ".") = 0 Then
                Return False
            End If
        Else
            ' Runs before the checks, which read only txtIP1 to txtIP4.
            DivideServerIP()
            If txtIP1.Text = "" Then
                txtIP1.Focus()
                Return False
            End If
            If txtIP2.Text = "" Then
                txtIP2.Focus()
                Return False
            End If
            If txtIP3.Text = "" Then
                txtIP3.Focus()
                Return False
            End If
            If txtIP4.Text = "" Then
                txtIP4.Focus()
                Return False
            End If
            ' Val reads the leading number of the text, so "300" fails here and "12a" counts as
            ' 12.
            If Val(txtIP1.Text) > 255 Then
                txtIP1.Focus()
                Return False
            End If
            If Val(txtIP2.Text) > 255 Then
                txtIP2.Focus()
                Return False
            End If
            If Val(txtIP3.Text) > 255 Then
                txtIP3.Focus()
                Return False
            End If
            If Val(txtIP4.Text) > 255 Then
                txtIP4.Focus()
                Return False
            End If
        End If
        Return True

    End Function

    ''' <summary>
    ''' Hides every settings group and the RF tab, so a single panel can be shown afterwards through
    ''' SetPanelsVisibleTrue.
    ''' </summary>
    Private Sub SetPanelsVisibleFalse()

        grpARController.Visible = False
        GridControllerCOM.Visible = False
        grpARModules.Visible = False
        grpAudio.Visible = False
        grpTimeSwitch.Visible = False
        grpDI.Visible = False
        grpDO.Visible = False
        grpAI_BurnOutSignal.Visible = False
        grpAI.Visible = False
        grpAO.Visible = False
        SSTabRFValue.Visible = False

    End Sub

    ''' <summary>
    ''' grpPass is late-bound under Option Strict Off, so any object with a Visible property is
    ''' accepted; one without it fails at run time.
    ''' </summary>
    Private Sub SetPanelsVisibleTrue(ByRef grpPass As Object)

        grpPass.Visible = True

    End Sub

    ''' <summary>
    ''' Wraps upward, so 254 becomes 255 and 255 becomes 1. Only an exact 255 wraps; any other value
    ''' just gains one.
    ''' </summary>
    Private Sub cmdUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUp.Click

        If Val(txtDec.Text) = 255 Then
            txtDec.Text = 1
        Else
            txtDec.Text = Val(txtDec.Text) + 1
        End If

    End Sub

    ''' <summary>
    ''' Wraps downward, so 2 becomes 1 and 1 becomes 255.
    ''' </summary>
    Private Sub cmdDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDown.Click

        If Val(txtDec.Text) = 1 Then
            txtDec.Text = 255
        Else
            txtDec.Text = Val(txtDec.Text) - 1
        End If

    End Sub

    ''' <summary>
    ''' For module types 2401U and 3450 the value is left as typed. Otherwise empty text or 0
    ''' becomes 1 (Val of "" is 0), and anything over 255 becomes 255, which keeps the value in 1 to
    ''' 255.
    ''' </summary>
    Private Sub txtDec_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDec.Leave

        If m_sModuleType = "2401U" Or m_sModuleType = "3450" Then Exit Sub
        If Val(txtDec.Text) = 0 Then
            txtDec.Text = 1
        ElseIf Val(txtDec.Text) > 255 Then
            txtDec.Text = 255
        End If

    End Sub

    ''' <summary>
    ''' Backspace (code 8) always passes. Any other character outside '0' to '9' (48 to 57) is
    ''' replaced with ChrW(0), so it is not entered. The same filter guards the RF boxes below.
    ''' </summary>
    Private Sub txtDec_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDec.KeyPress

        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then e.KeyChar = ChrW(0)
        End If

    End Sub

    Private Sub txtRFWait_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRFWait.KeyPress

        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then e.KeyChar = ChrW(0)
        End If

    End Sub

    Private Sub txtRFWait_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRFWait.LostFocus

        ' Rewriting the text through Val normalises it: "007" becomes "7", empty becomes "0", and
        ' pasted "12ab" becomes "12". The cap then limits the value to 0 to 65535.
        txtRFWait.Text = Val(txtRFWait.Text)
        If Val(txtRFWait.Text) > 65535 Then txtRFWait.Text = "65535"

    End Sub

    Private Sub txtRFGroup_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRFGroup.KeyPress

        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then e.KeyChar = ChrW(0)
        End If

    End Sub

    Private Sub txtRFGroup_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRFGroup.LostFocus

        ' The same normalisation as the wait box, with a range of 0 to 65535.
        txtRFGroup.Text = Val(txtRFGroup.Text)
        If Val(txtRFGroup.Text) > 65535 Then txtRFGroup.Text = "65535"

    End Sub

    Private Sub txtRFID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRFID.KeyPress

        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then e.KeyChar = ChrW(0)
        End If

    End Sub

    ''' <summary>
    ''' In Master mode cboRFModel_TextChanged has already forced 0 and disabled the box, so the text
    ''' is only normalised. Otherwise the result is kept in 1 to 65535, and "70000" becomes "65535".
    ''' </summary>
    Private Sub txtRFID_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRFID.LostFocus

        If cboRFModel.Text = "Master" Then
            txtRFID.Text = Val(txtRFID.Text)
        Else
            txtRFID.Text = Val(txtRFID.Text)
            ' The test runs after Val, so "", "0" and "00" all end as "1".
            If txtRFID.Text = "0" Then txtRFID.Text = "1"
            If Val(txtRFID.Text) > 65535 Then txtRFID.Text = "65535"
        End If

    End Sub

    Private Sub txtRFPower_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRFPower.KeyPress

        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then e.KeyChar = ChrW(0)
        End If

    End Sub

    Private Sub txtRFPower_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRFPower.LostFocus

        ' The power value is kept in 0 to 6.
        txtRFPower.Text = Val(txtRFPower.Text)
        If Val(txtRFPower.Text) > 6 Then txtRFPower.Text = "6"

    End Sub

    Private Sub txtRFChannel_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRFChannel.KeyPress

        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then e.KeyChar = ChrW(0)
        End If

    End Sub

    Private Sub txtRFChannel_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRFChannel.LostFocus

        ' The channel is kept in 0 to 200.
        txtRFChannel.Text = Val(txtRFChannel.Text)
        If Val(txtRFChannel.Text) > 200 Then txtRFChannel.Text = "200"

    End Sub

    Private Sub txtRFSyncTime_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRFSyncTime.KeyPress

        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then e.KeyChar = ChrW(0)
        End If

    End Sub

    Private Sub txtRFSyncTime_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRFSyncTime.LostFocus

        ' The sync time is kept in 0 to 3600.
        txtRFSyncTime.Text = Val(txtRFSyncTime.Text)
        If Val(txtRFSyncTime.Text) > 3600 Then txtRFSyncTime.Text = "3600"

    End Sub

    Private Sub cboRFModel_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboRFModel.KeyPress

        ' The empty string converts to a null character under Option Strict Off, so typed
        ' characters are dropped and the model can only be picked from the list.
        e.KeyChar = ""

    End Sub

    Private Sub cboRFModel_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboRFModel.TextChanged

        ' m_flgExitTextChanged lets other code set the text without triggering the RFID swap
        ' below.
        If m_flgExitTextChanged = True Then Exit Sub
        ' Switching to Master saves the current ID in m_iPreRFID and shows 0. Switching back
        ' restores it, using 1 if the saved value is 0. For example, ID 25 shows 0 under Master
        ' and 25 again after switching away.
        If cboRFModel.Text = "Master" Then
            txtRFID.Enabled = False
            m_iPreRFID = Val(txtRFID.Text)
            txtRFID.Text = "0"
            ToolTip1.SetToolTip(txtRFID, "0")
        Else
            txtRFID.Enabled = True
            If m_iPreRFID = 0 Then m_iPreRFID = 1
            txtRFID.Text = m_iPreRFID
            ToolTip1.SetToolTip(txtRFID, "1 ~ 65535")
        End If

    End Sub

    ''' <summary>
    ''' Delete could change the text even though KeyPress blocks characters. KeyDown saves the text
    ''' and sets the flag, and KeyUp writes it back. Any other key clears the flag, so its KeyUp
    ''' leaves the text alone.
    ''' </summary>
    Private Sub cboBaudRate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboBaudRate.KeyDown

        If e.KeyCode = Keys.Delete Then
            m_sPreCboText = cboBaudRate.Text
            m_flgPressDel = True
        Else
            m_flgPressDel = False
        End If

    End Sub

    ''' <summary>
    ''' The restore works with the shared fields because KeyDown and KeyUp of one press reach the
    ''' same focused box.
    ''' </summary>
    Private Sub cboBaudRate_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboBaudRate.KeyUp

        If m_flgPressDel = True Then cboBaudRate.Text = m_sPreCboText

    End Sub

    Private Sub cboBaudRate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboBaudRate.KeyPress

        e.KeyChar = ""

    End Sub

    ''' <summary>
    ''' The same Delete guard as cboBaudRate, using the same shared fields.
    ''' </summary>
    Private Sub cboParity_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboParity.KeyDown

        If e.KeyCode = Keys.Delete Then
            m_sPreCboText = cboParity.Text
            m_flgPressDel = True
        Else
            m_flgPressDel = False
        End If

    End Sub

    Private Sub cboParity_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboParity.KeyUp

        If m_flgPressDel = True Then cboParity.Text = m_sPreCboText

    End Sub

    Private Sub cboParity_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboParity.KeyPress

        e.KeyChar = ""

    End Sub

    ''' <summary>
    ''' The same Delete guard, shared fields.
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

        If m_flgPressDel = True Then cboStopBits.Text = m_sPreCboText

    End Sub

    Private Sub cboStopBits_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboStopBits.KeyPress

        e.KeyChar = ""

    End Sub

    ''' <summary>
    ''' The same Delete guard, shared fields.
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

        If m_flgPressDel = True Then cboProtocol.Text = m_sPreCboText

    End Sub

    Private Sub cboProtocol_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboProtocol.KeyPress

        e.KeyChar = ""

    End Sub

    ''' <summary>
    ''' Each tick flips m_flgImage, so alternating between images 0 and 1, or 2 and 3, makes Status4
    ''' blink. Images 0 and 1 are used while the last message is "OK" or a search is running. On
    ''' Ethernet, images 2 and 3 appear only for TCP_RTU or UDP_RTU once m_iDisconnectedCount
    ''' reaches m_iDisconnectedLimit; otherwise the icon keeps its last image. Off Ethernet, any
    ''' other message shows images 2 and 3 at once.
    ''' </summary>
    Private Sub TimerDisplay_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerDisplay.Tick

        ' With port 99 neither the icon nor m_flgImage changes.
        If g_iCOMPort = 99 Then Exit Sub

        m_flgImage = Not m_flgImage

        If g_strErrMessage = "OK" Or g_isInSearching = True Then
            If m_flgImage = True Then
                Status4.Image = Image16.Images(0)
            ElseIf m_flgImage = False Then
                Status4.Image = Image16.Images(1)
            End If
        Else
            If g_isEthernetConnected = True Then
                If g_strClientType = "TCP_RTU" Then
                    If m_iDisconnectedCount >= m_iDisconnectedLimit Then
                        If m_flgImage = True Then
                            Status4.Image = Image16.Images(2)
                        Else
                            Status4.Image = Image16.Images(3)
                        End If
                    End If
                ElseIf g_strClientType = "UDP_RTU" Then
                    If m_iDisconnectedCount >= m_iDisconnectedLimit Then
                        If m_flgImage = True Then
                            Status4.Image = Image16.Images(2)
                        Else
                            Status4.Image = Image16.Images(3)
                        End If
                    End If
                End If
            Else
                If m_flgImage = True Then
                    Status4.Image = Image16.Images(2)
                Else
                    Status4.Image = Image16.Images(3)
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Re-reads the controller clock through ReadRTC1188(True) and drops pending edits. The edit
    ''' flag is cleared, both clock buttons are disabled and focus moves to cmdDBController before
    ''' the link is used.
    ''' </summary>
    Private Sub cmdControllerRestoreRTC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdControllerRestoreRTC.Click

        If CommandButtonPreHandle(TimerSearch1188) = False Then Exit Sub

        m_flgControllerRTCTextChanged = False
        cmdControllerRestoreRTC.Enabled = False
        cmdControllerUpdateRTC.Enabled = False
        cmdDBController.Enabled = True
        cmdDBController.Focus()

        ' Stays active for the rest of the procedure, so later failures are not raised. Err.Number
        ' below reflects the buffer discards.
        On Error Resume Next

        ' The empty Then branch means Ethernet needs no buffer clearing; only the serial path
        ' drops stale bytes before the request.
        If g_isEthernetConnected = True Then
        Else
            If g_isEthernetConnected = False Then
                SerialPort1.DiscardInBuffer()
                SerialPort1.DiscardOutBuffer()
            End If
        End If

        ' Any error from the discards is treated as a lost port. The message is built as "COM",
        ' then the port number and g_strIsDisconnected, so port 3 gives "COM3 " followed by that
        ' text.
        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            Exit Sub
        End If

        Dim isOk As Boolean = ReadRTC1188(True)
        Thread.Sleep(150)

        ' Runs before the isOk test, so the form is reset even after a failed read; the success
        ' message appears only when the read succeeded.
        SettingParams_Main(TimerSearch1188)
        If isOk = False Then Exit Sub

        MsgBox(LoadLangString("0512") & Space(10), MsgBoxStyle.Information, "DRADETO")

    End Sub

    ''' <summary>
    ''' Checks the entered date and time, then writes them to the controller as 16-bit hex words.
    ''' The date is checked by parsing an English month-name string with CDate, so month 2 and day
    ''' 30 gives "February 30, …", which fails and shows a message.
    ''' </summary>
    Private Sub cmdControllerUpdateRTC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdControllerUpdateRTC.Click

        Dim strMonth As String
        Dim strDay As String
        Dim strYear As String
        Dim strDate As String
        Dim strTemp1 As String
        Dim strTemp2 As String
        Dim udtDate As Date
        Dim strFunctionCode As String

        ' Under Option Strict Off the text is compared as a number, so "1" to "11" match. Any
        ' other numeric value is taken as December.
        Select Case cboControllerRTCMonth.Text
            Case 1
                strMonth = "January"
            Case 2
                strMonth = "February"
            Case 3
                strMonth = "March"
            Case 4
                strMonth = "April"
            Case 5
                strMonth = "May"
            Case 6
                strMonth = "June"
            Case 7
                strMonth = "July"
            Case 8
                strMonth = "August"
            Case 9
                strMonth = "September"
            Case 10
                strMonth = "October"
            Case 11
                strMonth = "November"
            Case Else
                strMonth = "December"
        End Select
        strDate = strMonth & " " & cboControllerRTCDay.Text & ", " & cboControllerRTCYear.Text

        ' From here, errors from CDate and Hex do not throw; they are detected through Err.Number.
        On Error Resume Next

        udtDate = CDate(strDate)

        If Err.Number > 0 Then
            MsgBox(Chr(34) & strDate & Chr(34) & "  " & LoadLangString("9014") & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Exit Sub
        End If

        ' Hex needs numeric text, so a non-numeric hour, minute or second raises an error that is
        ' caught below. The result is only a test and is cleared later.
        strTemp1 = Hex(txtControllerRTCHour.Text) & Hex(txtControllerRTCMin.Text) & Hex(txtControllerRTCSec.Text)
        If Err.Number > 0 Then
            MsgBox(Chr(34) & txtControllerRTCHour.Text & ":" & txtControllerRTCMin.Text & ":" & txtControllerRTCSec.Text & Chr(34) & "  " & LoadLangString("9014") & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Exit Sub
        End If

        ' Placed after validation, so bad input never reaches the link.
        If CommandButtonPreHandle(TimerSearch1188) = False Then Exit Sub

        m_flgControllerRTCTextChanged = False
        cmdControllerRestoreRTC.Enabled = False
        cmdControllerUpdateRTC.Enabled = False
        cmdDBController.Enabled = True
        cmdDBController.Focus()

        ' strFunctionCode starts empty; it stays empty when no write is sent, and the test before
        ' the timeout branch depends on that.
        strFunctionCode = ""
        strTemp2 = ""
        strTemp1 = ""
        strYear = ""

        If g_isEthernetConnected = True Then
        Else
            If g_isEthernetConnected = False Then
                SerialPort1.DiscardInBuffer()
                SerialPort1.DiscardOutBuffer()
            End If
        End If

        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            Exit Sub
        End If

        ' Each field becomes Right("000" & Hex(value), 4), so hour 13 gives "000D" and minute 5
        ' gives "0005". Together they form 24 hex characters in the order year, month, day, hour,
        ' minute, second.
        strTemp1 = cboControllerRTCYear.Text
        strYear = Microsoft.VisualBasic.Right("000" & Hex(strTemp1), 4)
        strTemp1 = cboControllerRTCMonth.Text
        strYear = strYear & Microsoft.VisualBasic.Right("000" & Hex(strTemp1), 4)
        strTemp1 = cboControllerRTCDay.Text
        strYear = strYear & Microsoft.VisualBasic.Right("000" & Hex(strTemp1), 4)
        strTemp1 = txtControllerRTCHour.Text
        strYear = strYear & Microsoft.VisualBasic.Right("000" & Hex(strTemp1), 4)
        strTemp1 = txtControllerRTCMin.Text
        strYear = strYear & Microsoft.VisualBasic.Right("000" & Hex(strTemp1), 4)
        strTemp1 = txtControllerRTCSec.Text
        strYear = strYear & Microsoft.VisualBasic.Right("000" & Hex(strTemp1), 4)

        Thread.Sleep(1)

        ' The 1188/1189/2188/2189 family takes six registers from address 301. The 5188-style
        ' family takes seven, with a leading word for the weekday of the entered date (Sunday 0)
        ' before the same six. Any other module type, or a protocol other than RTU or ASCII,
        ' leaves strFunctionCode empty and ends in the timeout branch.
        If m_sModuleType = "1188" Or m_sModuleType = "1189" Or m_sModuleType = "2188" Or m_sModuleType = "2189" Then
            If m_sProtocol = "RTU" Then
                strFunctionCode = ModbusDCH_RTU(m_iStation, 301, 6, strYear)
            ElseIf m_sProtocol = "ASCII" Then
                strFunctionCode = ModbusDCH_ASCII(m_iStation, 301, 6, strYear)
            End If
        ElseIf m_sModuleType = "5188" Or m_sModuleType = "5189" Or m_sModuleType = "5190" Or m_sModuleType = "5191" Or m_sModuleType = "5288" Or m_sModuleType = "5289" Or m_sModuleType = "5290" Or m_sModuleType = "5388" Or m_sModuleType = "5389" Or m_sModuleType = "5390" Or m_sModuleType = "6188" Or m_sModuleType = "6189" Then
            If m_sProtocol = "RTU" Then
                strFunctionCode = ModbusDCH5188_RTU(m_iStation, 301, 7, Strings.Right("000" & Hex(CInt(udtDate.DayOfWeek)), 4) & strYear)
            ElseIf m_sProtocol = "ASCII" Then
                strFunctionCode = ModbusDCH5188_ASCII(m_iStation, 301, 7, Strings.Right("000" & Hex(CInt(udtDate.DayOfWeek)), 4) & strYear)
            End If
        End If

        ' If the write lost the COM port, RemoveModuleNodes is called for m_SelectedNode, the
        ' cursor is reset and the message is shown.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(m_SelectedNode)
            Me.Cursor = Cursors.Default
            MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Exit Sub
        End If

        ' Success needs both a non-empty reply and g_strErrMessage equal to "OK". Anything else
        ' runs Clear1188ForTimeout and the timeout message.
        If strFunctionCode <> "" And g_strErrMessage = "OK" Then
        Else
            Clear1188ForTimeout()
            SettingForTimeout_Main(g_strTimeout, MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, TimerSearch1188)
            Exit Sub
        End If

        ' Thread.Sleep takes milliseconds, so Delay(m_iBaudRate) gives a baud-rate dependent pause
        ' before success is reported.
        System.Threading.Thread.Sleep(Delay(m_iBaudRate))
        SettingForUpdateOK_Main(g_strUpdateSuccess & Space(6), MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, TimerSearch1188, True)

    End Sub

End Class
