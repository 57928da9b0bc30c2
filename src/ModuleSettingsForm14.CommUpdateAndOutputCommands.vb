' Handlers on this form send the module's serial settings and switch its outputs over the serial
' port, using Modbus write-register and write-coil helpers. A typical handler runs
' CommandButtonPreHandle, clears the port buffers and checks Err. It then sends its frames and
' reads the shared g_strErrMessage to tell a disconnected port from a timeout. ErrHandle and
' DisconnectedHandle are the failure exits for the settings update, and the output handlers
' restart TimerSearch once a write succeeds. Button on/off state lives in each button's Tag ("0"
' or "1"), which decides both the value sent and the image shown.
Partial Public Class ModuleSettingsForm14
    Inherits System.Windows.Forms.Form
#Region "Windows 窗体设计器生成的代码 "

#End Region


    ''' <summary>
    ''' Writes five holding registers on station 0 in a fixed order: 299 from txtDec, then 300
    ''' protocol, 301 baud rate, 302 parity and 303 stop bits. It stops at the first write whose
    ''' reply does not echo the sent value, so the later registers are left unwritten.
    ''' </summary>
    Private Sub cmdUpdateModuleCommParameter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdateModuleCommParameter.Click
        Dim strRequest, strResponse, strCmdResult As String

        ' This exit comes before the guard is set, so m_flgExitUpdate is untouched; every later
        ' exit path clears it again.
        If Not CommandButtonPreHandle(TimerSearch) Then Exit Sub

        On Error Resume Next

        ' Re-entrancy guard: a second click while an update is running returns here without doing
        ' anything.
        If m_flgExitUpdate Then Exit Sub
        m_flgExitUpdate = True

        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()
        ' With On Error Resume Next active, a failed buffer discard is the only sign that the port
        ' is gone.
        If (Err.Number > 0) Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()

            m_flgExitUpdate = False
            Exit Sub
        End If

        strCmdResult = ""

        Me.Cursor = Cursors.WaitCursor
        strCmdResult = txtDec.Text
        ' Expected echo is the decimal text turned into four hex digits, e.g. txtDec "26" gives
        ' Hex "1A" and then Right("0001A", 4) = "001A". Non-numeric text makes Hex fail, which On
        ' Error Resume Next swallows.
        strRequest = Microsoft.VisualBasic.Right("000" & Hex(strCmdResult), 4)
        strResponse = Modbus06H_RTU(0, 299, strCmdResult, False)
        Threading.Thread.Sleep(10)
        ' Disconnection is detected only by this exact message text, which the Modbus helper or
        ' port code leaves in g_strErrMessage.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            DisconnectedHandle()
            Exit Sub
        Else
            If strResponse <> strRequest Then
                ErrHandle()
                Exit Sub
            End If
        End If
        ' Shows only the low byte of the echoed reply, e.g. "001A" gives "*1A".
        txtHex.Text = "*" & Microsoft.VisualBasic.Right(strResponse, 2)

        ' Any protocol text other than the two Modbus names is written as code 2.
        If cboProtocol.Text = "Modbus-RTU" Then
            strCmdResult = "0000"
        ElseIf cboProtocol.Text = "Modbus-ASCII" Then
            strCmdResult = "0001"
        Else
            strCmdResult = "0002"
        End If
        strResponse = Modbus06H_RTU(0, 300, strCmdResult, False)
        Threading.Thread.Sleep(10)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            DisconnectedHandle()
            Exit Sub
        Else
            If strResponse <> strCmdResult Then
                ErrHandle()
                Exit Sub
            End If
        End If

        ' If no baud entry matches, strCmdResult keeps the protocol code from the previous step
        ' and that value is written to register 301.
        If cboBaudRate.Text = "1200" Then
            strCmdResult = "0000"
        ElseIf cboBaudRate.Text = "2400" Then
            strCmdResult = "0001"
        ElseIf cboBaudRate.Text = "4800" Then
            strCmdResult = "0002"
        ElseIf cboBaudRate.Text = "9600" Then
            strCmdResult = "0003"
        ElseIf cboBaudRate.Text = "14400" Then
            strCmdResult = "0004"
        ElseIf cboBaudRate.Text = "19200" Then
            strCmdResult = "0005"
        ElseIf cboBaudRate.Text = "28800" Then
            strCmdResult = "0006"
        ElseIf cboBaudRate.Text = "38400" Then
            strCmdResult = "0007"
        ElseIf cboBaudRate.Text = "57600" Then
            strCmdResult = "0008"
        ElseIf cboBaudRate.Text = "115200" Then
            strCmdResult = "0009"
        ElseIf cboBaudRate.Text = "230400" Then
            strCmdResult = "0010"
        ElseIf cboBaudRate.Text = "460800" Then
            strCmdResult = "0011"
        ElseIf cboBaudRate.Text = "921600" Then
            strCmdResult = "0012"
        ElseIf cboBaudRate.Text = "1843200" Then
            strCmdResult = "0013"
        ElseIf cboBaudRate.Text = "3686400" Then
            strCmdResult = "0014"
        ElseIf cboBaudRate.Text = "4500000" Then
            strCmdResult = "0015"
        End If
        ' A short pause after each write comes before the next frame is sent.
        strResponse = Modbus06H_RTU(0, 301, strCmdResult, False)
        Threading.Thread.Sleep(10)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            DisconnectedHandle()
            Exit Sub
        Else
            ' The reply is read as hex and the sent code as decimal, so 230400 sends "0010" and
            ' matches a reply of "000A" (both 10). An empty reply is rejected first because Val
            ' would turn it into 0.
            If strResponse = "" Or Val("&H" & strResponse) <> Val(strCmdResult) Then
                ErrHandle()
                Exit Sub
            End If
        End If

        ' An unmatched parity text leaves the baud code in strCmdResult, and an unmatched
        ' stop-bits text leaves the parity code in place.
        If cboParity.Text = "None" Then
            strCmdResult = "0000"
        ElseIf cboParity.Text = "Odd" Then
            strCmdResult = "0001"
        ElseIf cboParity.Text = "Even" Then
            strCmdResult = "0002"
        End If
        strResponse = Modbus06H_RTU(0, 302, strCmdResult, False)
        Threading.Thread.Sleep(10)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            DisconnectedHandle()
            Exit Sub
        Else
            ' Plain string comparison is enough here because codes 0 to 2 look the same in hex and
            ' in decimal.
            If strResponse <> strCmdResult Then
                ErrHandle()
                Exit Sub
            End If
        End If

        If cboStopBits.Text = "1" Then
            strCmdResult = "0000"
        ElseIf cboStopBits.Text = "2" Then
            strCmdResult = "0001"
        End If
        strResponse = Modbus06H_RTU(0, 303, strCmdResult, False)
        Threading.Thread.Sleep(10)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            DisconnectedHandle()
            Exit Sub
        Else
            If strResponse <> strCmdResult Then
                ErrHandle()
                Exit Sub
            End If
        End If

        Me.Cursor = Cursors.Default
        m_flgExitUpdate = False

        ' Reached only after all five registers echoed correctly.
        SettingForUpdateOK(g_strUpdateSuccess, vbInformation + vbOKOnly, TimerSearch, True)

    End Sub

    ''' <summary>
    ''' Timeout exit for the settings update: it replaces any message with g_strTimeout, marks DI/DO
    ''' as disconnected, reports the timeout and releases the cursor and the update guard.
    ''' </summary>
    Private Sub ErrHandle()

        g_strErrMessage = g_strTimeout

        ClearDIDOForTimeout("Disconnected")

        SettingForTimeout(g_strErrMessage, vbExclamation + vbOKOnly, TimerSearch, True)

        Me.Cursor = Cursors.Default
        m_flgExitUpdate = False

    End Sub

    ''' <summary>
    ''' Disconnection exit for the settings update: it removes the selected module's tree nodes and
    ''' shows the stored disconnect message. Unlike the output handlers, it does not call
    ''' ComIsDisconnected.
    ''' </summary>
    Private Sub DisconnectedHandle()

        RemoveModuleNodes(g_SelectedNode)

        Me.Cursor = Cursors.Default
        MsgBox(g_strErrMessage & Space(6), vbExclamation + vbOKOnly, "Config Utility")
        Me.Cursor = Cursors.Default

        m_flgExitUpdate = False

    End Sub

    ''' <summary>
    ''' Toggles one digital output by writing coil 16 + Index. The button's Tag and image change
    ''' only after the device answers, so the display never shows a state that was not confirmed.
    ''' </summary>
    Private Sub cmdDO_Click(ByVal Index As Integer)
        Dim strCmdResult, strResponse, strHexValue, strCmdValue, strData As String
        Dim i As Integer

        ' Returns at once when g_sGartatiaKey holds the literal "GartatiaKey".
        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub
        If Not CommandButtonPreHandle(TimerSearch) Then Exit Sub

        strResponse = ""
        strData = ""
        ' Tag "0" (off) sends "FF" to switch on and Tag "1" sends "00". Any other Tag leaves
        ' strData empty.
        If cmdDO(Index).Tag = "0" Then
            strData = "FF"
        ElseIf cmdDO(Index).Tag = "1" Then
            strData = "00"
        End If

        ' In update mode the module is addressed as station 0, which also forces the RTU branch
        ' below.
        If g_flgUpdate Then g_iStation = 0

        strCmdValue = strData & "00"

        On Error Resume Next
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()
        If (Err.Number > 0) Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()

            Exit Sub
        End If

        ' When the protocol is neither "RTU" nor "ASCII" and the station is not 0, no frame is
        ' sent and the empty reply takes the timeout path.
        If g_sProtocol = "RTU" OrElse g_iStation = 0 Then
            'RTU 05H
            strResponse = Modbus05H_RTU(g_iStation, 16 + Index, strData)
        Else
            'Ascii
            If g_sProtocol = "ASCII" Then strResponse = Modbus05H_ASCII(g_iStation, 16 + Index, strData)
        End If

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            ComIsDisconnected()

            Exit Sub
        ElseIf g_strErrMessage <> "OK" OrElse strResponse = "" Then
            ClearDIDOForTimeout("Disconnected")

            SettingForTimeout(g_strErrMessage, vbExclamation + vbOKOnly, TimerSearch, False)

            Exit Sub
        End If

        If cmdDO(Index).Tag = "0" Then
            cmdDO(Index).Image = frmMainMDI.Image16.Images(4)
            cmdDO(Index).Tag = "1"
        ElseIf cmdDO(Index).Tag = "1" Then
            cmdDO(Index).Image = frmMainMDI.Image16.Images(5)
            cmdDO(Index).Tag = "0"
        End If

        strHexValue = ""
        ' Joins the Tags from index DoIndex - 1 down to 0, so output 0 is the rightmost bit. With
        ' two outputs, DO1 on and DO0 off give "10", which is padded to "0010" before BinToHex.
        For i = DoIndex - 1 To 0 Step -1
            strHexValue = strHexValue & cmdDO(i).Tag
        Next i
        strCmdResult = "0" & BinToHex("00" & strHexValue)
        txtDO.Text = "0x" & strCmdResult


        Me.Cursor = Cursors.Default
        ' Hands control back to the polling timer, which command handling paused through
        ' CommandButtonPreHandle.
        g_iSignalFrom = 1
        g_flgCmdPressing = False
        TimerSearch.Enabled = True

    End Sub

    Private Sub cmdDO0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDO0.Click

        cmdDO_Click(0)

    End Sub

    Private Sub cmdDO1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDO1.Click

        cmdDO_Click(1)

    End Sub

    ''' <summary>
    ''' Same write-then-toggle flow as cmdDO_Click, but it uses coils 64 + Index and refuses to run
    ''' outside update mode.
    ''' </summary>
    Private Sub cmdMotor_Click(ByVal Index As Integer)
        Dim strCmdResult, strCmdValue, strData As String

        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub
        ' Motor outputs can be switched only in update mode.
        If Not g_flgUpdate Then
            MsgBox(LoadLangString("9031") & Space(6), vbInformation + vbOKOnly, "Config Utility")
            Exit Sub
        End If
        If Not CommandButtonPreHandle(TimerSearch) Then Exit Sub

        strCmdResult = ""
        strData = ""
        If cmdMotor(Index).Tag = "0" Then
            strData = "FF"
        ElseIf cmdMotor(Index).Tag = "1" Then
            strData = "00"
        End If

        If g_flgUpdate Then g_iStation = 0

        strCmdValue = strData & "00"

        On Error Resume Next
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()
        If (Err.Number > 0) Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()

            Exit Sub
        End If

        If g_sProtocol = "RTU" OrElse g_iStation = 0 Then
            'RTU
            strCmdResult = Modbus05H_RTU(g_iStation, 64 + Index, strData)
        Else
            'Ascii
            If g_sProtocol = "ASCII" Then strCmdResult = Modbus05H_ASCII(g_iStation, 64 + Index, strData)
        End If

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            ComIsDisconnected()

            Exit Sub
        ElseIf g_strErrMessage <> "OK" OrElse strCmdResult = "" Then
            ClearDIDOForTimeout("Disconnected")

            SettingForTimeout(g_strErrMessage, vbExclamation + vbOKOnly, TimerSearch, False)

            Exit Sub
        End If

        ' Buttons 1 and 3 take their on/off images from Image28, and the others use the shared
        ' images that the DO buttons also use.
        Select Case Index
            Case 1, 3
                If cmdMotor(Index).Tag = "0" Then
                    cmdMotor(Index).Image = Image28.Images(1)
                    cmdMotor(Index).Tag = "1"
                ElseIf cmdMotor(Index).Tag = "1" Then
                    cmdMotor(Index).Image = Image28.Images(0)
                    cmdMotor(Index).Tag = "0"
                End If
            Case Else
                If cmdMotor(Index).Tag = "0" Then
                    cmdMotor(Index).Image = frmMainMDI.Image16.Images(4)
                    cmdMotor(Index).Tag = "1"
                ElseIf cmdMotor(Index).Tag = "1" Then
                    cmdMotor(Index).Image = frmMainMDI.Image16.Images(5)
                    cmdMotor(Index).Tag = "0"
                End If
        End Select

        Me.Cursor = Cursors.Default
        g_iSignalFrom = 1
        g_flgCmdPressing = False
        TimerSearch.Enabled = True

    End Sub

    Private Sub cmdMotor0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMotor0.Click

        cmdMotor_Click(0)

    End Sub

    Private Sub cmdMotor1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMotor1.Click

        cmdMotor_Click(1)

    End Sub

    Private Sub cmdMotor2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMotor2.Click

        cmdMotor_Click(2)

    End Sub

    Private Sub cmdMotor3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMotor3.Click

        cmdMotor_Click(3)

    End Sub

    Private Sub cmdMotor4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMotor4.Click

        cmdMotor_Click(4)

    End Sub

    Private Sub cmdMotor5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMotor5.Click

        cmdMotor_Click(5)

    End Sub

    Private Sub cmdMotor6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMotor6.Click

        cmdMotor_Click(6)

    End Sub

    Private Sub cmdMotor7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMotor7.Click

        cmdMotor_Click(7)

    End Sub

    ''' <summary>
    ''' Toggles only the on-screen fail-safe flag; nothing is sent to the device. It is blocked
    ''' while the tree is busy, outside update mode, or when the last serial exchange did not end
    ''' with "OK".
    ''' </summary>
    Private Sub cmdCommFailSafe_Click(ByVal Index As Integer)

        If g_isTreeProcessing Then Exit Sub
        If Not g_flgUpdate Then
            MsgBox(LoadLangString("9031") & Space(6), vbInformation + vbOKOnly, "Config Utility")
            Exit Sub
        End If
        If g_strErrMessage <> "OK" Then Exit Sub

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

    Private Sub txtTimeoutCFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTimeoutCFS.KeyPress

        ' Lets through the locale decimal separator, backspace (8) and digits 0 to 9. Any other
        ' key becomes Chr(0), which cancels it. The separator may be typed more than once; the
        ' Leave handler then parses the text.
        If Asc(e.KeyChar) = Asc(g_sDecimalSeparator) Then Exit Sub
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < Asc("0") Or Asc(e.KeyChar) > Asc("9") Then
                e.KeyChar = Chr(0)
            End If
        End If

    End Sub

    Private Sub txtTimeoutCFS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTimeoutCFS.Leave

        ' Normalises text that bypassed the key filter, such as pasted text: "12abc" becomes 12
        ' and empty becomes 0. The locale decimal separator is read as the decimal point, so the
        ' fractional part is kept.
        sender.Text = Val(Replace(sender.Text, g_sDecimalSeparator, "."))

    End Sub

    ''' <summary>
    ''' Reads the fail-safe settings from the device through ReadCFS(True).
    ''' </summary>
    Private Sub cmdRestoreCFS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestoreCFS.Click
        Dim isOK As Boolean

        If Not CommandButtonPreHandle(TimerSearch) Then Exit Sub

        On Error Resume Next
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()
        If (Err.Number > 0) Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()

            Exit Sub
        End If

        isOK = ReadCFS(True)

        ' Runs whether or not the read worked, so the form's parameter state is reset even on
        ' failure; the confirmation message appears only when ReadCFS returned True.
        SettingParams(TimerSearch)
        If Not isOK Then Exit Sub

        MsgBox(LoadLangString("0512") & Space(10), vbInformation + vbOKOnly, "Config Utility")

    End Sub

End Class
