' Handles the settings form's commands that write communication parameters and analog-input type
' codes to a module over the serial port, and read the codes and a version value back. Each
' command first clears the serial buffers and treats an error there as a lost COM port. After
' every Modbus exchange it checks the shared g_strErrMessage for the disconnected text before it
' judges the reply. The parameter update writes registers 299 to 304 one at a time and checks each
' echo, sending failures to ErrHandle or DisconnectedHandle. Input codes are written as eight
' registers starting at 0x40, and ReadAIType reads that same block back.
Partial Public Class ModuleSettingsForm2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes station, protocol, baud rate, parity, stop bits and timeout in that fixed order, each
    ''' to its own register (299 to 304). Any failed or mismatched echo stops the sequence, so
    ''' registers already written stay changed and the rest are skipped.
    ''' </summary>
    Private Sub cmdUpdateModuleCommParameter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdateModuleCommParameter.Click
        Dim sAdr As String
        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub

        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub

        ' The parameters may only be changed while the module is not in normal mode; otherwise a
        ' message is shown and nothing is sent.
        If isInNormalMode() Then
            SettingForUpdateOK(LoadLangString("0922"), MsgBoxStyle.Exclamation, TimerSearch, True)
            Exit Sub
        End If

        Dim sEcho As String
        Dim sData As String
        ' From here on, errors do not throw; Err.Number is read explicitly after the buffer calls
        ' to detect a port that can no longer be used.
        On Error Resume Next
        ' m_flgExitUpdate blocks a second run while one is in progress. Every exit path after this
        ' point must reset it to False, or the button stays dead; ErrHandle and DisconnectedHandle
        ' do this.
        If m_flgExitUpdate = True Then Exit Sub
        m_flgExitUpdate = True

        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()

        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            Call ComIsDisconnected()
            m_flgExitUpdate = False
            Exit Sub
        End If

        sData = ""

        Me.Cursor = Cursors.WaitCursor

        Dim sStation As String

        sStation = txtDec.Text
        ' Expected echo for the station write, as four hex digits. For example, "18" gives Hex
        ' "12", then "00012", and the right four characters are "0012".
        sAdr = Microsoft.VisualBasic.Right("000" & Hex(sStation), 4)

        ' Sends the new station number to register 299 using station argument 0, so the write does
        ' not depend on the module's current address.
        sEcho = Modbus06H_RTU(0, 299, sStation, False)

        System.Threading.Thread.Sleep(10)

        ' The Modbus helpers report a lost port only through g_strErrMessage. This text check must
        ' come before the echo comparison so that a disconnect is not reported as a timeout.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            DisconnectedHandle()
            Exit Sub
        End If

        If sEcho <> sAdr Then
            ErrHandle()
            Exit Sub
        End If
        ' Shows the new address as "*" plus its last two hex digits, for example "*12" for station
        ' 18.
        txtHex.Text = "*" & Microsoft.VisualBasic.Right(sEcho, 2)


        '============================================================
        'Protocol
        '============================================================
        If cboProtocol.Text = "Modbus-RTU" Then
            sData = "0000"
        ElseIf cboProtocol.Text = "Modbus-ASCII" Then
            sData = "0001"
        Else
            ' Any protocol text other than the two Modbus entries is sent as code 2.
            sData = "0002"
        End If

        sEcho = Modbus06H_RTU(0, 300, sData, False)

        System.Threading.Thread.Sleep(10)

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            DisconnectedHandle()
            Exit Sub
        End If

        If sEcho <> sData Then
            ErrHandle()
            Exit Sub
        End If


        '============================================================
        'Baud Rate
        '============================================================
        If cboBaudRate.Text = "1200" Then
            sData = "0000"
        ElseIf cboBaudRate.Text = "2400" Then
            sData = "0001"
        ElseIf cboBaudRate.Text = "4800" Then
            sData = "0002"
        ElseIf cboBaudRate.Text = "9600" Then
            sData = "0003"
        ElseIf cboBaudRate.Text = "14400" Then
            sData = "0004"
        ElseIf cboBaudRate.Text = "19200" Then
            sData = "0005"
        ElseIf cboBaudRate.Text = "28800" Then
            sData = "0006"
        ElseIf cboBaudRate.Text = "38400" Then
            sData = "0007"
        ElseIf cboBaudRate.Text = "57600" Then
            sData = "0008"
        ElseIf cboBaudRate.Text = "115200" Then
            sData = "0009"
        ElseIf cboBaudRate.Text = "230400" Then
            sData = "0010"
        ElseIf cboBaudRate.Text = "460800" Then
            sData = "0011"
        ElseIf cboBaudRate.Text = "921600" Then
            sData = "0012"
        ElseIf cboBaudRate.Text = "1843200" Then
            sData = "0013"
        ElseIf cboBaudRate.Text = "3686400" Then
            sData = "0014"
        ElseIf cboBaudRate.Text = "4500000" Then
            sData = "0015"
        End If
        sEcho = Modbus06H_RTU(0, 301, sData, False)

        System.Threading.Thread.Sleep(10)

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            DisconnectedHandle()
            Exit Sub
        End If

        ' The baud rate echo is read as hex and the sent code as a decimal string. An empty echo
        ' is rejected first, because Val of a bare "&H" gives 0 and would match code "0000".
        If sEcho = "" Or Val("&H" & sEcho) <> Val(sData) Then
            ErrHandle()
            Exit Sub
        End If


        '============================================================
        'Parity
        '============================================================
        If cboParity.Text = "None" Then
            sData = "0000"
        ElseIf cboParity.Text = "Odd" Then
            sData = "0001"
        ElseIf cboParity.Text = "Even" Then
            sData = "0002"
        End If
        sEcho = Modbus06H_RTU(0, 302, sData, False)

        System.Threading.Thread.Sleep(10)

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            DisconnectedHandle()
            Exit Sub
        End If

        If sEcho <> sData Then
            ErrHandle()
            Exit Sub
        End If

        '============================================================
        'Stop Bits
        '============================================================
        If cboStopBits.Text = "1" Then
            sData = "0000"
        ElseIf cboStopBits.Text = "2" Then
            sData = "0001"
        End If
        sEcho = Modbus06H_RTU(0, 303, sData, False)

        System.Threading.Thread.Sleep(10)

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            DisconnectedHandle()
            Exit Sub
        End If

        If sEcho <> sData Then
            ErrHandle()
            Exit Sub
        End If


        '============================================================
        'Timeout
        '============================================================
        sData = txtTimeout.Text
        sEcho = Modbus06H_RTU(0, 304, sData, False)

        System.Threading.Thread.Sleep(10)

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            DisconnectedHandle()
            Exit Sub
        End If

        ' The timeout box holds a decimal number and the echo is read as hex. For example, an
        ' entry of 100 matches an echo of "0064".
        If Val("&H" & sEcho) <> CDbl(sData) Then
            ErrHandle()
            Exit Sub
        End If


        Me.Cursor = Cursors.Default
        m_flgExitUpdate = False


        ' After success, records the current time in milliseconds (ticks are 100 ns, so dividing
        ' by 10000 gives ms) together with the bypass flag, for use by other parts of the form.
        m_flgByPass = True
        m_dwTimeOutTick = Int(Now.Ticks / 10000)

        SettingForUpdateOK(g_strUpdateSuccess, MsgBoxStyle.Information, TimerSearch, True)

    End Sub
    ''' <summary>
    ''' Common failure path for a missing or mismatched echo: reports it as a timeout, passes
    ''' "Disconnected" to ClearDIDOForTimeout, restores the cursor and releases the update guard.
    ''' </summary>
    Private Sub ErrHandle()

        g_strErrMessage = g_strTimeout
        ClearDIDOForTimeout("Disconnected")
        SettingForTimeout(g_strErrMessage, MsgBoxStyle.Exclamation, TimerSearch, True)
        Me.Cursor = Cursors.Default
        m_flgExitUpdate = False

    End Sub

    ''' <summary>
    ''' Failure path for a lost COM port: calls RemoveModuleNodes on the selected node, shows the
    ''' stored error text, restores the cursor and releases the update guard.
    ''' </summary>
    Private Sub DisconnectedHandle()

        RemoveModuleNodes(g_SelectedNode)
        Me.Cursor = Cursors.Default
        MsgBox(g_strErrMessage & Space(6), vbExclamation, "Northwind")
        Me.Cursor = Cursors.Default
        m_flgExitUpdate = False

    End Sub
    ''' <summary>
    ''' Reads one register at 0xD4, using RTU or ASCII framing according to g_sProtocol. It stores
    ''' the result as "major.minor" in the current module's info entry and then copies that entry
    ''' into the given text box.
    ''' </summary>
    Private Sub ReadVersion(ByRef txtPass As TextBox)
        Dim Result As String
        Dim sVer As String
        Dim sReversion As String
        Dim i As Integer

        sVer = ""
        sReversion = ""

        If g_sProtocol = "RTU" Then
            Result = Modbus03H_RTU(g_iStation, &HD4, 1, False)
        Else
            Result = Modbus03H_ASCII(g_iStation, &HD4, 1, False)
        End If

        If g_strErrMessage = "OK" And Result <> "" Then
            i = 1
        Else
            i = 0
        End If


        If i = 1 Then

            ' The first two characters become the part before the dot and the next two the part
            ' after it; for example, "0102" is stored as "01.02".
            sVer = Mid(Result, 1, 2)
            sReversion = Mid(Result, 3, 2)
            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer = sVer & "." & sReversion

        Else

            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                Call ComIsDisconnected()
            End If

        End If
        ' This runs on failure too, so the box then shows whatever version was stored earlier.
        txtPass.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer

    End Sub

    ''' <summary>
    ''' Reloads the input type codes from the module into the combo boxes. SettingParams runs
    ''' whether or not the read succeeded; the confirmation message appears only on success.
    ''' </summary>
    Private Sub cmdRestoreCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestoreCode.Click
        Dim flg As Boolean
        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub

        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub

        On Error Resume Next

        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()

        If Err.Number > 0 Then

            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            Call ComIsDisconnected()

            Exit Sub
        End If

        ' With flgAlarm True, a failed read shows its message box from ReadAIType.
        flg = ReadAIType(True)

        Call SettingParams(TimerSearch)

        If flg = False Then
            Exit Sub
        End If

        MsgBox(LoadLangString("0512") & Space(10), vbInformation, "Northwind")

    End Sub

    ''' <summary>
    ''' Converts each input channel's selected type into a four-digit hex code and writes all of
    ''' them in one multi-register write (function 10H) starting at 0x40.
    ''' </summary>
    Private Sub cmdUpdateCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdateCode.Click
        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub
        Dim i As Integer
        Dim iJBit As Integer

        Dim sCode(10) As String

        Dim sHighByte As String
        Dim sLowByte As String

        Dim sData As String
        Dim sNewValue As String

        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub


        If isInNormalMode() Then
            SettingForUpdateOK(LoadLangString("0922"), MsgBoxStyle.Exclamation, TimerSearch, True)
            Exit Sub
        End If

        sHighByte = ""
        sLowByte = ""
        sData = ""

        '============================================================
        'Calculate Delay
        '============================================================
        iJBit = Delay(g_iBaudRate)
        If iJBit < 10 Then
            iJBit = 10
        End If

        On Error Resume Next

        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()

        If Err.Number > 0 Then

            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            Call ComIsDisconnected()

            Exit Sub
        End If

        ' Each pass appends exactly four characters when its text matches, so channel i's code
        ' ends up at position i*4+1. This is the same layout that ReadAIType decodes. For example,
        ' "4~20 mA" followed by a K type gives "00000003".
        For i = 0 To UBound(cboInputCode)

            If cboInputCode(i).Text = "4~20 mA" Then
                sData = sData & "0000"
            ElseIf cboInputCode(i).Text = "0~20 mA" Then
                sData = sData & "0001"
            ElseIf Mid(cboInputCode(i).Text, 1, 1) = "J" Then
                sData = sData & "0002"
            ElseIf Mid(cboInputCode(i).Text, 1, 1) = "K" Then
                sData = sData & "0003"
            ElseIf Mid(cboInputCode(i).Text, 1, 3) = "T (" Then
                sData = sData & "0004"
            ElseIf Mid(cboInputCode(i).Text, 1, 1) = "E" Then
                sData = sData & "0005"
            ElseIf Mid(cboInputCode(i).Text, 1, 1) = "R" Then
                sData = sData & "0006"
            ElseIf Mid(cboInputCode(i).Text, 1, 1) = "S" Then
                sData = sData & "0007"
            ElseIf Mid(cboInputCode(i).Text, 1, 1) = "B" Then
                sData = sData & "0008"
            ElseIf Mid(cboInputCode(i).Text, 1, 5) = "10K-2" Then
                sData = sData & "0009"
            ElseIf Mid(cboInputCode(i).Text, 1, 5) = "10K-3" Then
                sData = sData & "000A"
            ElseIf Mid(cboInputCode(i).Text, 1, 4) = "6.8K" Then
                sData = sData & "000B"
            ElseIf Mid(cboInputCode(i).Text, 1, 4) = "4.7K" Then
                sData = sData & "000C"
            ElseIf Mid(cboInputCode(i).Text, 1, 4) = "3.3K" Then
                sData = sData & "000D"
            ElseIf Mid(cboInputCode(i).Text, 1, 2) = "3K" Then
                sData = sData & "000E"
            ElseIf Mid(cboInputCode(i).Text, 1, 4) = "2.7K" Then
                sData = sData & "000F"
            ElseIf Mid(cboInputCode(i).Text, 1, 6) = "2.252K" Then
                sData = sData & "0010"
            ElseIf Mid(cboInputCode(i).Text, 1, 4) = "2.1K" Then
                sData = sData & "0011"
            ElseIf Mid(cboInputCode(i).Text, 1, 2) = "2K" Then
                sData = sData & "0012"
            ElseIf Mid(cboInputCode(i).Text, 1, 4) = "1.5K" Then
                sData = sData & "0013"
            ElseIf Mid(cboInputCode(i).Text, 1, 2) = "1K" Then
                sData = sData & "0014"
            End If

            ' Called once for each channel after that channel's code has been appended.
            Call ChangeGridAIUnit(i)
        Next


        sNewValue = Modbus10H_RTU(g_iStation, &H40, 8, sData)

        ' When the port is lost, the selected module's nodes are removed and the command ends
        ' without a message box.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        End If

        ' An empty reply counts as a failure even when the error text says "OK".
        If g_strErrMessage <> "OK" Or sNewValue = "" Then

            Call ClearDIDOForTimeout("Disconnected")
            Call SettingForTimeout(g_strErrMessage, MsgBoxStyle.Exclamation, TimerSearch, True)

        Else

            Call SettingForUpdateOK(g_strUpdateSuccess & Space(6), MsgBoxStyle.Information, TimerSearch, True)

        End If

    End Sub

    ''' <summary>
    ''' Reads the eight input-code registers from 0x40 and selects the matching entry in each combo
    ''' box. Returns True only when the read succeeds and the boxes are filled. flgAlarm decides
    ''' whether a failure is also shown in a message box.
    ''' </summary>
    Private Function ReadAIType(ByVal flgAlarm As Boolean) As Boolean
        Dim Code As String
        Dim iRegAddress As Integer
        Dim iData As Integer
        Dim sVal As String
        Dim i As Integer

        If g_sGartatiaKey = "GartatiaKey" Then Exit Function

        ' Precondition: the previous exchange must have left g_strErrMessage as "OK". Otherwise
        ' nothing is sent and the function returns False.
        If g_strErrMessage <> "OK" Then
            ReadAIType = False
            Exit Function
        End If


        Code = ""
        iRegAddress = &H40
        iData = 8

        ' When g_sProtocol is neither "RTU" nor "ASCII", Code stays empty and the read is treated
        ' as a failure below.
        If g_sProtocol = "RTU" Then
            Code = Modbus03H_RTU(g_iStation, iRegAddress, iData, False)
        ElseIf g_sProtocol = "ASCII" Then
            Code = Modbus03H_ASCII(g_iStation, iRegAddress, iData, False)
        End If

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            ReadAIType = False
            Exit Function
        End If

        If g_strErrMessage <> "OK" Or Code = "" Then


            Call ClearDIDOForTimeout(g_strErrMessage)

            If flgAlarm = True Then
                MsgBox(g_strErrMessage & Space(6), vbExclamation, "Northwind")
            End If

            ReadAIType = False
            Exit Function
        End If

        ' Each channel takes its own four hex characters, and the value is used directly as the
        ' list index. For example, "000A" selects item 10, which must match the order of the codes
        ' written by cmdUpdateCode.
        For i = 0 To UBound(cboInputCode)
            sVal = Mid(Code, (i * 4) + 1, 4)
            cboInputCode(i).SelectedIndex = Val("&H" & sVal)
            cboInputCode(i).Text = cboInputCode(i).Items(cboInputCode(i).SelectedIndex)

        Next

        ReadAIType = True

    End Function

    ''' <summary>
    ''' Enables or disables every control used to edit and send the communication parameters
    ''' together, including the update button itself.
    ''' </summary>
    Private Sub SetComponents(ByVal IsEnabled As Boolean)

        txtDec.Enabled = IsEnabled
        cmdUp.Enabled = IsEnabled
        cmdDown.Enabled = IsEnabled
        cboBaudRate.Enabled = IsEnabled
        cboParity.Enabled = IsEnabled
        cboStopBits.Enabled = IsEnabled
        cboProtocol.Enabled = IsEnabled
        txtTimeout.Enabled = IsEnabled
        cmdUpdateModuleCommParameter.Enabled = IsEnabled

    End Sub

End Class
