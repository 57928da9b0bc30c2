' Digital outputs and their communication fail-safe (CFS) settings are driven over Modbus from
' buttons on the form. Each button's Tag, "0" or "1", holds its current state and is the source of
' the bits that get packed into hex. An output click writes one coil at once, then mirrors the
' result in the button image, the grid and a hex summary. CFS clicks only flip their Tags; Update
' writes all CFS bits and the timeout and reads the timeout back, while Restore reads both from
' the device. After every Modbus call the code checks g_strErrMessage to choose between success, a
' lost port and timeout handling.
Imports System
Imports Microsoft.Win32
Imports System.Threading

Partial Public Class DigitalOutputForm6
    Inherits System.Windows.Forms.Form
#Region "System Generated Code"
#End Region
#Region "Common Variables Declaration"
#End Region
    ''' <summary>
    ''' Index selects both the button and the coil address 16 + Index. The Tag is the state before
    ''' the click, so the opposite state is requested. Tag, image and grid change only after the
    ''' device answers with "OK" and a non-empty reply, so a failed write leaves the display
    ''' unchanged.
    ''' </summary>
    Private Sub cmdDO_Click(ByVal Index As Integer)
        Dim i As Integer
        Dim j As Integer
        Dim strTmp As String
        Dim strSend As String
        Dim strRecv As String
        Dim strDOSend As String
        Dim strDORecv As String
        Dim strTmp1 As String
        Dim intTimeCounter As Integer

        ' Clicks do nothing while g_sGartatiaKey holds this value.
        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub

        ' A False result ends the click before the serial port is touched.
        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub

        strRecv = ""
        strTmp = ""
        ' An off output ("0") sends "FF" to switch the coil on, and an on output ("1") sends "00".
        ' Any other Tag leaves strTmp empty.
        If cmdDO(Index).Tag = "0" Then
            strTmp = "FF"
        ElseIf cmdDO(Index).Tag = "1" Then
            strTmp = "00"
        End If

        ' While g_flgUpdate is set, the write goes to station 0, and the test below then always
        ' uses the RTU call, whatever g_sProtocol says.
        If g_flgUpdate = True Then g_iStation = 0

        strDOSend = strTmp + "00"

        ' Resume Next stays active for the rest of the sub. A failure to clear either buffer is
        ' treated as a lost COM port.
        On Error Resume Next
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()
        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            Exit Sub
        End If

        Thread.Sleep(Delay(g_iBaudRate))

        ' If g_sProtocol is neither "RTU" nor "ASCII" and the station is not 0, nothing is sent
        ' and strRecv stays empty, which leads to the timeout branch.
        If g_sProtocol = "RTU" Or g_iStation = 0 Then
            strRecv = Modbus05H_RTU(g_iStation, 16 + Index, strTmp)
        ElseIf g_sProtocol = "ASCII" Then
            strRecv = Modbus05H_ASCII(g_iStation, 16 + Index, strTmp)
        End If

        ' There are three outcomes: the port is gone, the write succeeded (pause before
        ' continuing), or anything else, which is reported through the timeout handling.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            ComIsDisconnected()
            Exit Sub
        ElseIf g_strErrMessage = "OK" And strRecv <> "" Then
            Thread.Sleep(Delay(g_iBaudRate))
        Else
            ClearDIDOForTimeout("Disconnected")
            SettingForTimeout(g_strErrMessage, vbExclamation + vbOKOnly, TimerSearch, False)
            Exit Sub
        End If

        ' The grid rows for outputs come after the _diCount input rows, so output Index sits at
        ' row _diCount + Index.
        If cmdDO(Index).Tag = "0" Then
            cmdDO(Index).Image = frmMainMDI.Image16.Images(4)
            cmdDO(Index).Tag = "1"
            GridMapping.Rows(_diCount + Index).Cells(2).Value = 1
            GridMapping.Text = 11
        ElseIf cmdDO(Index).Tag = "1" Then
            cmdDO(Index).Image = frmMainMDI.Image16.Images(5)
            cmdDO(Index).Tag = "0"
            GridMapping.Rows(_diCount + Index).Cells(2).Value = 0
            GridMapping.Text = 0
        End If

        i = DoCount
        strDOSend = ""
        strDORecv = ""
        strTmp1 = ""
        ' Tags are read from the highest output down, and each group of four becomes one hex
        ' digit. Example with 8 outputs: DO7..DO4 = 0000 and DO3..DO0 = 0101 give "0" then "5",
        ' shown as 0x05.
        If DoCount <= 8 Then
            ' Seven outputs get an off eighth bit so that the loop ends on a full group of four.
            If DoCount = 7 Then
                DoCount = 8
                cmdDO(7).Tag = 0
            End If

            For j = DoCount - 1 To 0 Step -1
                intTimeCounter = intTimeCounter + 1
                strDOSend = strDOSend & cmdDO(j).Tag

                If intTimeCounter = 4 Then
                    strSend = BinToHex(strDOSend)
                    strDORecv = strDORecv & strSend
                    strDOSend = ""
                    intTimeCounter = 0
                End If
            Next
            ' A single group, for example 4 outputs with bits 0101, yields "5", which is padded to
            ' "05".
            If Len(strDORecv) = 1 Then strDORecv = "0" & strDORecv
        Else
            ' Here the counter is not reset, so it runs 1..12. The first group (the highest four
            ' outputs) gets a leading "0", and groups 8 and 12 follow. For 12 outputs with bits
            ' 1010 1111 0011 the result is "0" & "A", then "F3", giving 0x0AF3.
            For j = DoCount - 1 To 0 Step -1
                intTimeCounter = intTimeCounter + 1
                strDOSend = strDOSend & cmdDO(j).Tag
                If intTimeCounter = 4 Then
                    strSend = BinToHex(strDOSend)
                    strTmp1 = "0" & strSend
                    strDOSend = ""
                ElseIf intTimeCounter = 8 Or intTimeCounter = 12 Then
                    strSend = BinToHex(strDOSend)
                    strDORecv = strDORecv & strSend
                    strDOSend = ""
                End If
            Next
            strDORecv = strTmp1 & strDORecv
        End If
        DoCount = i
        txtDO.Text = "0x" & strDORecv

        ' TimerSearch is re-enabled only on this success path. The failure exits above leave it to
        ' ComIsDisconnected or SettingForTimeout.
        Me.Cursor = System.Windows.Forms.Cursors.Default
        g_iSignalFrom = 1
        g_flgCmdPressing = False
        TimerSearch.Enabled = True
    End Sub
    Private Sub cmdDO0_Click(ByVal sender As Object, _
        ByVal e As System.EventArgs) Handles cmdDO0.Click
        cmdDO_Click(0)
    End Sub
    Private Sub cmdDO1_Click(ByVal sender As Object, _
        ByVal e As System.EventArgs) Handles cmdDO1.Click
        cmdDO_Click(1)
    End Sub
    Private Sub cmdDO2_Click(ByVal sender As Object, _
        ByVal e As System.EventArgs) Handles cmdDO2.Click
        cmdDO_Click(2)
    End Sub
    Private Sub cmdDO3_Click(ByVal sender As Object, _
        ByVal e As System.EventArgs) Handles cmdDO3.Click
        cmdDO_Click(3)
    End Sub
    Private Sub cmdDO4_Click(ByVal sender As Object, _
        ByVal e As System.EventArgs) Handles cmdDO4.Click
        cmdDO_Click(4)
    End Sub
    Private Sub cmdDO5_Click(ByVal sender As Object, _
        ByVal e As System.EventArgs) Handles cmdDO5.Click
        cmdDO_Click(5)
    End Sub
    Private Sub cmdDO6_Click(ByVal sender As Object, _
        ByVal e As System.EventArgs) Handles cmdDO6.Click
        cmdDO_Click(6)
    End Sub

    ''' <summary>
    ''' Only the local Tag and image flip here, and nothing is sent until Update is pressed. A
    ''' device search must have run (g_flgUpdate), and the last exchange must have ended "OK".
    ''' </summary>
    Private Sub cmdCommFailSafe_Click(ByVal Index As Integer)
        If g_isTreeProcessing Then Exit Sub
        'Launch search dialog, otherwise, cannot write any data to device.
        If g_flgUpdate = True Then
        Else
            MsgBox(LoadLangString("9031") & Space(6), _
                    MsgBoxStyle.OkOnly + vbInformation, "Contoso")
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
    Private Sub cmdCommFailSafe0_Click(ByVal sender As Object, _
        ByVal e As System.EventArgs) Handles cmdCommFailSafe0.Click
        cmdCommFailSafe_Click(0)
    End Sub
    Private Sub cmdCommFailSafe1_Click(ByVal sender As Object, _
        ByVal e As System.EventArgs) Handles cmdCommFailSafe1.Click
        cmdCommFailSafe_Click(1)
    End Sub
    Private Sub cmdCommFailSafe2_Click(ByVal sender As Object, _
        ByVal e As System.EventArgs) Handles cmdCommFailSafe2.Click
        cmdCommFailSafe_Click(2)
    End Sub
    Private Sub cmdCommFailSafe3_Click(ByVal sender As Object, _
        ByVal e As System.EventArgs) Handles cmdCommFailSafe3.Click
        cmdCommFailSafe_Click(3)
    End Sub
    Private Sub cmdCommFailSafe4_Click(ByVal sender As Object, _
        ByVal e As System.EventArgs) Handles cmdCommFailSafe4.Click
        cmdCommFailSafe_Click(4)
    End Sub
    Private Sub cmdCommFailSafe5_Click(ByVal sender As Object, _
        ByVal e As System.EventArgs) Handles cmdCommFailSafe5.Click
        cmdCommFailSafe_Click(5)
    End Sub
    Private Sub cmdCommFailSafe6_Click(ByVal sender As Object, _
        ByVal e As System.EventArgs) Handles cmdCommFailSafe6.Click
        cmdCommFailSafe_Click(6)
    End Sub
    Private Sub cmdCommFailSafe7_Click(ByVal sender As Object, _
        ByVal e As System.EventArgs) Handles cmdCommFailSafe7.Click
        cmdCommFailSafe_Click(7)
    End Sub
    Private Sub txtTimeoutCFS_KeyPress(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTimeoutCFS.KeyPress
        ' The decimal separator and backspace (8) pass through. Any other key outside "0"-"9" is
        ' replaced by ChrW(0), which suppresses it.
        If Asc(e.KeyChar) = Asc(g_sDecimalSeparator) Then
        ElseIf Asc(e.KeyChar) <> 8 Then
            'If user key in something illegal, ignore them.
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then e.KeyChar = ChrW(0)
        End If
    End Sub
    Private Sub txtTimeoutCFS_Leave(ByVal sender As Object, _
            ByVal e As System.EventArgs) Handles txtTimeoutCFS.Leave
        ' A number is read with the current decimal separator; anything else goes through Val.
        ' An empty box becomes "0".
        If IsNumeric(sender.Text) Then sender.Text = CDbl(sender.Text) Else sender.Text = Val(sender.Text)
    End Sub
    ''' <summary>
    ''' Reads the CFS bits and timeout back from the device into the buttons and text box,
    ''' discarding any unsent local edits.
    ''' </summary>
    Private Sub cmdRestoreCFS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestoreCFS.Click
        Dim flgOK As Boolean

        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub

        On Error Resume Next
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()
        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            Exit Sub
        End If

        flgOK = ReadCFS(True)
        ' SettingParams runs whether or not the read succeeded. The confirmation box appears only
        ' on success.
        SettingParams(TimerSearch)
        If flgOK = False Then Exit Sub

        MsgBox(LoadLangString("0512") & Space(10), vbOKOnly + vbInformation, "Contoso")
    End Sub

    ''' <summary>
    ''' Validates the timeout, writes all CFS bits as coils, writes the timeout in tenths of a unit
    ''' to register 64, then reads it back to confirm. Each failure exits through RemoveModuleNodes
    ''' or the timeout handling.
    ''' </summary>
    Private Sub cmdUpdateCFS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdUpdateCFS.Click
        Dim j As Integer
        Dim k As Integer
        Dim intResult As Integer
        Dim arrData() As String
        Dim strInd As String
        Dim strDOSend As String
        Dim strDORecv As String
        Dim strSend As String
        Dim intTimeOutCFS As Integer
        Dim strTimeOutCFS As String
        Dim i2 As Integer

        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub

        If Trim(txtTimeoutCFS.Text) = "" Then
            txtTimeoutCFS.Focus()
            MsgBox(LoadLangString("9032") & Space(6), vbOKOnly + vbExclamation, "Contoso")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        ElseIf IsNumeric(txtTimeoutCFS.Text) = False Then
            txtTimeoutCFS.Focus()
            MsgBox(LoadLangString("9033") & Space(6), vbOKOnly + vbExclamation, "Contoso")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        ElseIf CSng(txtTimeoutCFS.Text) < 0 Or CSng(txtTimeoutCFS.Text) > 6553.5 Then
            txtTimeoutCFS.Focus()
            MsgBox(LoadLangString("9034") & " 0 ~ 6553" & g_sDecimalSeparator & "5" & Space(6), vbExclamation + vbOKOnly, "Contoso")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        strDOSend = ""
        strInd = ""
        ReDim arrData(2)
        i2 = Delay(g_iBaudRate)
        ' i2 is the post-write pause, with a floor of 10 ms whatever the baud rate.
        If i2 < 10 Then i2 = 10

        On Error Resume Next
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()
        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            Exit Sub
        End If

        'Read CFS status
        k = 0
        ' Each bit is prepended, so within a group of four the highest index comes first. Every
        ' fourth button closes a group into arrData(k), starting at k = 1. Example: CFS0 and CFS5
        ' on gives "0001" → "1" and "0010" → "2".
        For j = 0 To UBound(cmdCommFailSafe)
            If cmdCommFailSafe(j).Tag = "0" Then
                strInd = "0" & strInd
            ElseIf cmdCommFailSafe(j).Tag = "1" Then
                strInd = "1" & strInd
            End If
            If (j + 1) Mod 4 = 0 Then
                k = k + 1
                arrData(k) = BinToHex(strInd)
                strInd = ""
            End If
        Next j
        ' The high group comes first, so the example above sends "21".
        strDOSend = arrData(2) & arrData(1)

        ' Multiple coils are written at address 48 on station 0. A good reply echoes the address
        ' and quantity as four hex digits each; for 8 coils that is "0030" & "0008" = "00300008",
        ' which is built on the next line.
        strDORecv = Modbus0FH_RTU(0, 48, DoCount, strDOSend)
        strSend = Microsoft.VisualBasic.Right("000" & Hex(48), 4) & Microsoft.VisualBasic.Right("000" & Hex(DoCount), 4)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        ElseIf strDORecv <> strSend Then
            ClearDIDOForTimeout("Disconnected")
            SettingForTimeout(g_strErrMessage, vbExclamation + vbOKOnly, TimerSearch, True)
            Exit Sub
        End If

        'Write Timeout to CFS
        intTimeOutCFS = CInt(CSng(txtTimeoutCFS.Text) * 10)
        ' The tenths value becomes a decimal string for the write, while the expected echo is its
        ' hex form. Example: 12.5 → 125 → "125", and Hex gives "7D", so the echo is "007D".
        strTimeOutCFS = (intTimeOutCFS)
        strSend = Microsoft.VisualBasic.Right("000" & Hex(strTimeOutCFS), 4)
        Thread.Sleep(300)
        strDORecv = Modbus06H_RTU(0, 64, strTimeOutCFS, False)
        Thread.Sleep(i2)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        ElseIf strDORecv <> strSend Then 'Error handle
            ' If the call left "OK" but the echo did not match, the timeout text is substituted so
            ' the alert has a message.
            If g_strErrMessage = "OK" Then g_strErrMessage = g_strTimeout
            ClearDIDOForTimeout("Disconnected")
            SettingForTimeout(g_strErrMessage, vbExclamation + vbOKOnly, TimerSearch, True)
            Exit Sub
        End If
        'Search timeout after updating it
        g_iSignalFrom = 2
        ' The pause before the read-back is longer for module types "3016" and "3016U". The read
        ' then goes to g_iStation, although both writes above went to station 0.
        If g_sModuleType = "3016" Or g_sModuleType = "3016U" Then
            Thread.Sleep(2000)
        Else
            Thread.Sleep(500)
        End If
        g_flgRedo = True
        strDORecv = Modbus03H_RTU(g_iStation, 64, 1, False)
        g_flgRedo = False
        If g_strErrMessage = "OK" And strDORecv <> "" Then
            Thread.Sleep(i2)
        Else
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                RemoveModuleNodes(g_SelectedNode)
                Exit Sub
            End If
            ClearDIDOForTimeout("Disconnected")
            SettingForTimeout(g_strErrMessage, vbExclamation + vbOKOnly, TimerSearch, True)
            Exit Sub
        End If
        ' The hex reply is turned into a decimal string, and its last digit becomes the tenths.
        ' Example: "007D" → "125" → 125 \ 10 = 12 → "12" & separator & "5". "0005" gives "0" &
        ' separator & "5".
        strDORecv = CInt("&H" & strDORecv)
        intResult = CInt(strDORecv)
        intResult = intResult \ 10 'cut right most digit
        txtTimeoutCFS.Text = intResult & g_sDecimalSeparator & Microsoft.VisualBasic.Right(strDORecv, 1)
        SettingForUpdateOK(g_strUpdateSuccess & Space(6), vbOKOnly + vbInformation, TimerSearch, True)
    End Sub

    ''' <summary>
    ''' Reads register 212 and shows it as two two-digit parts joined by a dot. The value is also
    ''' stored in the current module's info entry.
    ''' </summary>
    Private Sub ReadVersion(ByRef txtPass As System.Windows.Forms.TextBox)
        Dim strRecv As String
        Dim strVer1, strVer2 As String

        strVer1 = ""
        strVer2 = ""

        g_sLog = Mid(grpARModules.Text, 2, 4) + "ReadVersion"
        If g_sProtocol = "RTU" Then
            strRecv = Modbus03H_RTU(g_iStation, 212, 1, False)
        Else
            strRecv = Modbus03H_ASCII(g_iStation, 212, 1, False)
        End If
        If g_strErrMessage = "OK" And strRecv <> "" Then
            ' Example: the reply "0102" becomes version "01.02".
            strVer1 = Mid(strRecv, 1, 2) 'Write version 2 bytes in active module.
            strVer2 = Mid(strRecv, 3, 2)
            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer = strVer1 & "." & strVer2
        ElseIf g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            ComIsDisconnected()
        End If

        ' The box shows the stored value even when the read failed, so it keeps whatever was
        ' stored earlier.
        txtPass.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer
    End Sub

    ''' <summary>
    ''' Loads the CFS coils (address 48, DoCount bits) into the buttons and register 64 into the
    ''' timeout box. It returns True on success or when querying was stopped, and False on any
    ''' failed read. flgAlarm controls whether a failure is also cleared and shown to the user.
    ''' </summary>
    Private Function ReadCFS(ByVal flgAlarm As Boolean) As Boolean
        Dim arrTmp() As String
        Dim strDOSend As String
        Dim strDORecv As String
        Dim i As Integer
        Dim n As Integer

        ' Leaving here returns the default False.
        If g_sGartatiaKey = "GartatiaKey" Then Exit Function
        If g_strErrMessage <> "OK" Then
            ReadCFS = False
            Exit Function
        End If
        strDOSend = ""

        ' g_flgRedo stays True across both reads and is cleared on every later exit path.
        g_flgRedo = True
        ReDim arrTmp(DoCount - 1)
        strDORecv = ""
        g_sLog = Mid(grpARModules.Text, 2, 4) + "ReadCFS1"
        If g_sProtocol = "RTU" Then
            strDORecv = Modbus01H_RTU(g_iStation, 48, DoCount, False)
        ElseIf g_sProtocol = "ASCII" Then
            strDORecv = Modbus01H_ASCII(g_iStation, 48, DoCount, False)
        End If

        Thread.Sleep(g_iDelay)
        ' When querying has been stopped, the function reports success without touching the
        ' buttons or the text box.
        If g_flgStopQuerying Then
            g_flgRedo = False
            ReadCFS = True
            Exit Function
        ElseIf g_strErrMessage = "OK" And strDORecv <> "" Then
        Else
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                RemoveModuleNodes(g_SelectedNode)
            End If
            If flgAlarm Then
                ClearDIDOForTimeout("Disconnected")
                MsgBox(g_strErrMessage & Space(6), vbExclamation + vbOKOnly, "Contoso")
            End If
            g_flgRedo = False
            ReadCFS = False
            Exit Function
        End If

        Dim strTmp1 As String
        Dim strTmp2 As String
        'If there are 8 or less CFS modules, i3016 doesn't return any bytes for empty space.
        If DoCount <= 8 Then
            ' Coil 0 is the lowest bit of the first byte, so the binary string is reversed to make
            ' character i+1 describe CFS i. Example: "05" → "00000101" → "10100000", which turns
            ' on CFS0 and CFS2.
            strDORecv = HexToBin(strDORecv) 'We converted to binary, and then the MSB first
            strDORecv = Reverse(strDORecv)  '01100011 but we display 11000110
        Else

            ' With more than 8 coils, the first byte gives CFS0-7 after reversal. The second byte
            ' is reversed too, and only its first four characters (CFS8-11) are kept.
            strTmp1 = Mid(strDORecv, 1, 2)
            strTmp2 = Mid(strDORecv, 3, 2)
            strTmp1 = HexToBin(strTmp1)
            strTmp1 = Reverse(strTmp1)
            strTmp2 = HexToBin(strTmp2)
            strTmp2 = Microsoft.VisualBasic.Left(Reverse(strTmp2), 4)
            strDORecv = strTmp1 & strTmp2
        End If

        ' Characters other than "0" or "1" leave that button's Tag and image unchanged.
        For i = 0 To DoCount - 1
            arrTmp(i) = Mid(strDORecv, i + 1, 1)
            If arrTmp(i) = "0" Then
                cmdCommFailSafe(i).Image = frmMainMDI.Image16.Images(5)
                cmdCommFailSafe(i).Tag = "0"
            ElseIf arrTmp(i) = "1" Then
                cmdCommFailSafe(i).Image = frmMainMDI.Image16.Images(4)
                cmdCommFailSafe(i).Tag = "1"
            End If
        Next
        g_iSignalFrom = 2

        'Read timeout value of CFS
        strDORecv = ""
        g_sLog = Mid(grpARModules.Text, 2, 4) + "ReadCFS2"
        If g_sProtocol = "RTU" Then
            ' The timeout register is read and decoded the same way as in cmdUpdateCFS_Click; for
            ' example, "0032" becomes "5" & separator & "0".
            strDORecv = Modbus03H_RTU(g_iStation, 64, 1, False)
        ElseIf g_sProtocol = "ASCII" Then
            strDORecv = Modbus03H_ASCII(g_iStation, 64, 1, False)
        End If

        Thread.Sleep(g_iDelay)
        If g_flgStopQuerying Then
            g_flgRedo = False
            ReadCFS = True
            Exit Function
        ElseIf g_strErrMessage = "OK" And strDORecv <> "" Then
        Else
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                RemoveModuleNodes(g_SelectedNode)
            End If
            If flgAlarm Then
                ClearDIDOForTimeout("Disconnected")
                MsgBox(g_strErrMessage & Space(6), vbExclamation + vbOKOnly, "Contoso")
            End If
            g_flgRedo = False
            ReadCFS = False
            Exit Function
        End If

        strDORecv = CInt("&H" & strDORecv)
        n = CInt(strDORecv)
        n = n \ 10 'cut right most digit
        txtTimeoutCFS.Text = n & g_sDecimalSeparator & Microsoft.VisualBasic.Right(strDORecv, 1)

        g_flgRedo = False
        ReadCFS = True
    End Function
End Class
