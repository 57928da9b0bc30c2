' Reads and writes a module's channel type codes and reads its Ethernet settings over Modbus,
' using the TCP helpers when _useTcp is set and the RTU helpers otherwise. Button handlers first
' pass CommandButtonPreHandle and, when Ethernet isn't connected, empty the serial buffers; then
' they call the readers, which fill form controls from replies made of 4-hex-character register
' groups. The writers build the same 4-character groups from the combo boxes and send them with
' function 10H, and the input writer chains into the output writer on success. The shared
' g_strErrMessage carries each call's outcome: a reader does nothing unless it is "OK" on entry,
' and a COM-disconnect message removes the module's nodes.
Option Strict Off
Option Explicit On

Imports System.Math
Imports System.Threading

Partial Public Class ModuleConfigForm
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The serial buffers are emptied first so that stale bytes don't mix into the reply. If that
    ''' fails, the port is treated as disconnected. The input and output types are both read with a
    ''' message box on failure. Because ReadAQType is skipped once g_strErrMessage isn't "OK", a
    ''' failed input read shows no second message. The success message is shown only when both
    ''' reads succeeded.
    ''' </summary>
    Private Sub cmdRestoreCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestoreCode.Click
        ' flgOK is taken before SettingParams runs, so the success message at 130 depends only on
        ' the message left by the two reads.
        Dim flgOK As Boolean

10:     If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub
20:     On Error Resume Next
30:     If g_isEthernetConnected = False Then
40:         SerialPort1.DiscardInBuffer()
50:         SerialPort1.DiscardOutBuffer()
60:         If Err.Number > 0 Then
70:             g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
80:             ComIsDisconnected()
90:             Exit Sub
            End If
        End If

100:    Call ReadAIType(True)
110:    Call ReadAQType(True)
115:    flgOK = (g_strErrMessage = "OK")
120:    Call SettingParams(TimerSearch)
125:    If flgOK = False Then Exit Sub
130:    MsgBox(LoadLangString("0512") & Space(10), vbInformation, "Brightline")

    End Sub

    ''' <summary>
    ''' Builds one 4-character group per channel and writes the groups as 4 registers from address
    ''' 64, the same layout ReadAIType parses. For example, "4~20 mA", "0~20 mA", "PT-1000
    ''' α=0.00385" and "PT-100 α=0.003916" give "0000" &amp; "0001" &amp; "0002" &amp; "0001" =
    ''' "0000000100020001". "PT-1000" is tested before "PT-100" because "PT-1000..." also starts
    ''' with "PT-100". A combo text that matches no option adds nothing, so later groups shift left.
    ''' flgRun holds 0 or 1 and is tested as a Boolean under Option Strict Off. On success, control
    ''' passes to cmdUpdateCodeOutput_Click, which writes the outputs and shows the only success
    ''' message.
    ''' </summary>
    Private Sub cmdUpdateCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdateCode.Click
10:     If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub
20:     If IsInitMode() = False Then Exit Sub
        '-----= Dim =----------------------------------------------
30:     Dim strData, strResult, flgRun, CodeType() As String, sCode As String
        '-----= Init =---------------------------------------------
40:     sCode = ""
50:     strData = ""
60:     ReDim CodeType(10)
70:     flgRun = ""
        '-----=== Start ===------------------------------------------
80:     On Error Resume Next
90:     If g_isEthernetConnected = False Then
100:        SerialPort1.DiscardInBuffer()
110:        SerialPort1.DiscardOutBuffer()
120:        If Err.Number > 0 Then
130:            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
140:            ComIsDisconnected()
150:            Exit Sub
            End If
        End If
        '=====  1/O CODE Input =================================
160:    If cboCode0.Text = "4~20 mA" Then
170:        sCode = "0000"
180:    ElseIf cboCode0.Text = "0~20 mA" Then
190:        sCode = "0001"
        End If
200:    If cboCode1.Text = "4~20 mA" Then
210:        sCode = sCode & "0000"
220:    ElseIf cboCode1.Text = "0~20 mA" Then
230:        sCode = sCode & "0001"
        End If

240:    If Mid(cboCode2.Text, 1, 7) = "PT-1000" Then
250:        If Strings.Right(cboCode2.Text, 8) = "0.003916" Then
260:            sCode = sCode & "0003"
270:        ElseIf Strings.Right(cboCode2.Text, 7) = "0.00385" Then
280:            sCode = sCode & "0002"
            End If
290:    ElseIf Mid(cboCode2.Text, 1, 6) = "PT-100" Then
300:        If Strings.Right(cboCode2.Text, 8) = "0.003916" Then
310:            sCode = sCode & "0001"
320:        ElseIf Strings.Right(cboCode2.Text, 7) = "0.00385" Then
330:            sCode = sCode & "0000"
            End If
        End If

340:    If Mid(cboCode3.Text, 1, 7) = "PT-1000" Then
350:        If Strings.Right(cboCode3.Text, 8) = "0.003916" Then
360:            sCode = sCode & "0003"
370:        ElseIf Strings.Right(cboCode3.Text, 7) = "0.00385" Then
380:            sCode = sCode & "0002"
            End If
390:    ElseIf Mid(cboCode3.Text, 1, 6) = "PT-100" Then
400:        If Strings.Right(cboCode3.Text, 8) = "0.003916" Then
410:            sCode = sCode & "0001"
420:        ElseIf Strings.Right(cboCode3.Text, 7) = "0.00385" Then
430:            sCode = sCode & "0000"
            End If
        End If

440:    If _useTcp Then
450:        strResult = Modbus10H_TCP(g_iStation, 64, 4, sCode)
460:    Else
470:        strResult = Modbus10H_RTU(g_iStation, 64, 4, sCode)
        End If
480:    Thread.Sleep(50)
490:    If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
500:        RemoveModuleNodes(g_SelectedNode)
505:        Exit Sub
510:    ElseIf g_strErrMessage = "OK" And strResult <> "" Then
520:        flgRun = 0
530:    Else
540:        flgRun = 1
        End If
550:    If flgRun Then
560:        ClearDIDOForTimeout("Disconnected")
570:        SettingForTimeout(g_strErrMessage, vbOKOnly + vbExclamation, TimerSearch, True)
580:        Exit Sub
        End If
590:    cmdUpdateCodeOutput_Click(sender, e)

    End Sub
    ''' <summary>
    ''' Reads 4 registers from address 64 and parses 4 characters per channel. Channels 0 and 1
    ''' treat "0000" as 4~20 mA and any other group as 0~20 mA, and they also record 0 or 1 in
    ''' m_iInputTypeCode0/1. Channels 2 and 3 set their combo only when GetHexValue gives 0 to 3, so
    ''' any other value leaves the combo as it was. For example, "0000000100030000" gives 4~20 mA,
    ''' 0~20 mA, "PT-1000 α=0.003916" and "PT-100 α=0.00385". On a failure other than a disconnect,
    ''' ClearDIDOForTimeout runs, and the message box appears only when flgAlarm is True.
    ''' </summary>
    Private Sub ReadAIType(ByVal flgAlarm As Boolean)

10:     If g_sGartatiaKey = "GartatiaKey" Then
20:         Exit Sub
30:     ElseIf g_strErrMessage <> "OK" Then
40:         Exit Sub
        End If
50:     Dim s As String, Addr As Integer, Total As Integer, Data As String
60:     s = ""
70:     Addr = 64
80:     Total = 4
90:     g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadAI"
100:    If _useTcp Then
110:        s = Modbus03H_TCP(g_iStation, Addr, Total, False)
120:    Else
130:        s = Modbus03H_RTU(g_iStation, Addr, Total, False)
        End If
140:    If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
150:        RemoveModuleNodes(g_SelectedNode)
155:        Exit Sub
160:    ElseIf g_strErrMessage = "OK" And s <> "" Then
            'nothing
170:    Else
180:        ClearDIDOForTimeout(g_strErrMessage)
190:        If flgAlarm Then
200:            MsgBox(g_strErrMessage & Space(6), vbExclamation, "Brightline")
            End If
210:        Exit Sub
        End If
        '=====----- Code-0 ---=================================
230:    Data = Mid(s, 1, 4)
260:    If Data = "0000" Then
270:        cboCode0.Text = "4~20 mA"
280:        m_iInputTypeCode0 = 0
290:    Else
300:        cboCode0.Text = "0~20 mA"
310:        m_iInputTypeCode0 = 1
        End If
        '=====----- Code-1 ---=================================
330:    Data = Mid(s, 5, 4)
360:    If Data = "0000" Then
370:        cboCode1.Text = "4~20 mA"
380:        m_iInputTypeCode1 = 0
390:    Else
400:        cboCode1.Text = "0~20 mA"
410:        m_iInputTypeCode1 = 1
        End If
        '=====----- Code-2 ---=================================
430:    Data = Mid(s, 9, 4)
460:    If GetHexValue(Data) = 0 Then
470:        cboCode2.Text = "PT-100 α=0.00385"
480:    ElseIf GetHexValue(Data) = 1 Then
490:        cboCode2.Text = "PT-100 α=0.003916"
500:    ElseIf GetHexValue(Data) = 2 Then
510:        cboCode2.Text = "PT-1000 α=0.00385"
520:    ElseIf GetHexValue(Data) = 3 Then
530:        cboCode2.Text = "PT-1000 α=0.003916"
        End If
        '=====----- Code-3 ---=================================
550:    Data = Mid(s, 13, 4)
580:    If GetHexValue(Data) = 0 Then
590:        cboCode3.Text = "PT-100 α=0.00385"
600:    ElseIf GetHexValue(Data) = 1 Then
610:        cboCode3.Text = "PT-100 α=0.003916"
620:    ElseIf GetHexValue(Data) = 2 Then
630:        cboCode3.Text = "PT-1000 α=0.00385"
640:    ElseIf GetHexValue(Data) = 3 Then
650:        cboCode3.Text = "PT-1000 α=0.003916"
        End If

    End Sub

    ''' <summary>
    ''' This handler calls only ReadAQType, with no CommandButtonPreHandle and no buffer emptying.
    ''' If g_strErrMessage isn't already "OK", ReadAQType returns at once and nothing changes.
    ''' </summary>
    Private Sub cmdRestoreCodeOutput_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestoreCodeOutput.Click
10:     Call ReadAQType(True)
    End Sub

    ''' <summary>
    ''' Writes 2 registers from address 80, one 4-character group per output. For example, "0~20 mA"
    ''' then "4~20 mA" gives "00010000". When it runs as its own button handler, it skips the
    ''' pre-handling, init-mode check and buffer emptying that cmdUpdateCode_Click does before
    ''' chaining here. A disconnect removes the module nodes without a message box. Any other
    ''' failure goes through ClearDIDOForTimeout and SettingForTimeout, and success goes through
    ''' SettingForUpdateOK.
    ''' </summary>
    Private Sub cmdUpdateCodeOutput_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdateCodeOutput.Click
        '-----= Dim =----------------------------------------------
10:     Dim strData, strResult, flgRun, CodeType() As String, sCode As String
        '-----= Init =---------------------------------------------
20:     sCode = ""
30:     strData = ""
40:     ReDim CodeType(10)
50:     flgRun = ""
        '-----=== Start ===------------------------------------------
        '=====  1/O CODE Output =================================
70:     If cboCodeOut0.Text = "4~20 mA" Then
80:         sCode = "0000"
90:     ElseIf cboCodeOut0.Text = "0~20 mA" Then
100:        sCode = "0001"
        End If
110:    If cboCodeOut1.Text = "4~20 mA" Then
120:        sCode = sCode & "0000"
130:    ElseIf cboCodeOut1.Text = "0~20 mA" Then
140:        sCode = sCode & "0001"
        End If

150:    If _useTcp Then
160:        strResult = Modbus10H_TCP(g_iStation, 80, 2, sCode)
170:    Else
180:        strResult = Modbus10H_RTU(g_iStation, 80, 2, sCode)
        End If
190:    If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
200:        RemoveModuleNodes(g_SelectedNode)
205:        Exit Sub
210:    ElseIf g_strErrMessage = "OK" And strResult <> "" Then
220:        flgRun = 0
230:    Else
240:        flgRun = 1
        End If
250:    If flgRun Then
260:        ClearDIDOForTimeout("Disconnected")
270:        SettingForTimeout(g_strErrMessage, vbOKOnly + vbExclamation, TimerSearch, True)
280:        Exit Sub
        End If
290:    Call SettingForUpdateOK(g_strUpdateSuccess & Space(6), vbOKOnly + vbInformation, TimerSearch, True)

    End Sub

    ''' <summary>
    ''' Reads 2 registers from address 80, the block cmdUpdateCodeOutput_Click writes. "0000" means
    ''' 4~20 mA (code 0) and any other group means 0~20 mA (code 1), stored in both the combo and
    ''' m_iOutputTypeCode0/1. For example, "00000001" gives 4~20 mA for output 0 and 0~20 mA for
    ''' output 1. On failure, unlike ReadAIType, it calls no ClearDIDOForTimeout and only shows a
    ''' message box when flgAlarm is set.
    ''' </summary>
    Private Sub ReadAQType(ByVal flgAlarm As Boolean)

        Dim s As String, Addr As Integer, Total As Integer, Data As String

10:     If g_sGartatiaKey = "GartatiaKey" Then
20:         Exit Sub
30:     ElseIf g_strErrMessage <> "OK" Then
40:         Exit Sub
        End If

50:     s = ""
60:     Addr = 80
70:     Total = 2
80:     g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadAQ"
90:     If _useTcp Then
100:        s = Modbus03H_TCP(g_iStation, Addr, Total, False)
110:    Else
120:        s = Modbus03H_RTU(g_iStation, Addr, Total, False)
        End If
130:    If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
140:        RemoveModuleNodes(g_SelectedNode)
145:        Exit Sub
150:    ElseIf g_strErrMessage = "OK" And s <> "" Then
            'nothing
160:    Else
170:        If flgAlarm Then
180:            MsgBox(g_strErrMessage & Space(6), vbExclamation, "Brightline")
            End If
190:        Exit Sub
        End If
        '=====----- CodeOut-0 ---=================================
210:    Data = Mid(s, 1, 4)
240:    If Data = "0000" Then
250:        cboCodeOut0.Text = "4~20 mA"
260:        m_iOutputTypeCode0 = 0
270:    Else
280:        cboCodeOut0.Text = "0~20 mA"
290:        m_iOutputTypeCode0 = 1
        End If
        '=====----- CodeOut-1 ---=================================
310:    Data = Mid(s, 5, 4)
340:    If Data = "0000" Then
350:        cboCodeOut1.Text = "4~20 mA"
360:        m_iOutputTypeCode1 = 0
370:    Else
380:        cboCodeOut1.Text = "0~20 mA"
390:        m_iOutputTypeCode1 = 1
        End If

    End Sub

    ''' <summary>
    ''' m_flgBypassScanIP is cleared before the pre-handle check, so it is reset even when that
    ''' check makes the handler return early.
    ''' </summary>
    Private Sub cmdRestoreEthernet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestoreEthernet.Click
        ' As in cmdRestoreCode_Click, the read result is kept before SettingParams runs, and it
        ' alone decides whether the success message is shown.
        Dim flgOK As Boolean

10:     m_flgBypassScanIP = False

20:     If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub
30:     On Error Resume Next
40:     If g_isEthernetConnected = False Then
50:         SerialPort1.DiscardInBuffer()
60:         SerialPort1.DiscardOutBuffer()
70:         If Err.Number > 0 Then
80:             g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
90:             ComIsDisconnected()
100:            Exit Sub
            End If
        End If

110:    flgOK = ReadEthernet(True)
120:    Call SettingParams(TimerSearch)

130:    If flgOK = False Then Exit Sub
140:    MsgBox(LoadLangString("0512") & Space(10), vbInformation, "Brightline")
    End Sub

    ''' <summary>
    ''' Returns True only when every field has been filled in. It returns False on a disconnect, on
    ''' an error message that isn't "OK", or when the main block at 499 comes back empty. The early
    ''' exit on g_sGartatiaKey also returns False, the default. Each register arrives as 4 hex
    ''' characters.
    ''' </summary>
    Private Function ReadEthernet(ByVal flgAlarm As Boolean) As Boolean
10:     If g_sGartatiaKey = "GartatiaKey" Then
20:         Exit Function
30:     ElseIf g_strErrMessage <> "OK" Then
40:         ReadEthernet = False
50:         Exit Function
        End If

        ' s holds 24 registers from 499, as 96 characters. Characters 1-16 are the IP, 17-32 the
        ' mask, 33-48 the gateway, 49-52 the ID and 53-56 the port. Characters 61-64 hold the DHCP
        ' flag, 65-68 the protocol and 73-96 the MAC; 57-60 are never read, and 69-72 are read but
        ' at once overwritten. After the reads, these variables are reused as scratch, and their
        ' names no longer match their contents.
        Dim s As String, sIP As String, sMask As String, sGway As String, sMac As String
        ' sIP, the 32 registers from 402, is decoded as the SSID. sTmp, the mask and gateway
        ' blocks from 434 and 466 joined into 64 registers, is decoded as the password. Each group
        ' is one character code, and decoding stops at the first "0000"; for example,
        ' "004100420000..." gives "AB". The IP octets come from the hex groups, so
        ' "00C000A80001000A" shows 192, 168, 1 and 10.
        Dim sTmp As String
        ' i is first the loop index, then the auto value. The hex string from register 523
        ' converts to an integer under Option Strict Off and is divided by 100. Math.Round rounds
        ' halves to even, so 3050 gives 30.5, which becomes 30, and 3000 gives 30; both lie in the
        ' 30-600 range that enables chkAuto. A value such as 300 gives 3, so auto is turned off
        ' and "- - - -" is shown.
        Dim i As Integer, Data As String
60:     s = ""
70:     sIP = ""
80:     sMask = ""
90:     sGway = ""
100:    sMac = ""
110:    If _useTcp Then
120:        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadEthernet1"
130:        sIP = Modbus03H_TCP(g_iStation, 402, 32, False)
140:        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadEthernet2"
150:        If sIP <> "" Then sMask = Modbus03H_TCP(g_iStation, 434, 32, False)
160:        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadEthernet3"
170:        If sMask <> "" Then sGway = Modbus03H_TCP(g_iStation, 466, 32, False)
180:        sTmp = sMask & sGway
190:        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadEthernet4"
200:        s = Modbus03H_TCP(g_iStation, 499, 24, False)
210:    Else
220:        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadEthernet1"
230:        sIP = Modbus03H_RTU(g_iStation, 402, 32, False)
240:        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadEthernet2"
250:        If sIP <> "" Then sMask = Modbus03H_RTU(g_iStation, 434, 32, False)
260:        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadEthernet3"
270:        If sMask <> "" Then sGway = Modbus03H_RTU(g_iStation, 466, 32, False)
280:        sTmp = sMask & sGway
290:        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadEthernet4"
300:        s = Modbus03H_RTU(g_iStation, 499, 24, False)
        End If
310:    If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
320:        Call RemoveModuleNodes(g_SelectedNode)
330:        ReadEthernet = False
340:        Exit Function
350:    ElseIf g_strErrMessage = "OK" And s <> "" Then
            'nothing
360:    Else
370:        Call ClearDIDOForTimeout(g_strErrMessage)
380:        If flgAlarm Then
390:            MsgBox(g_strErrMessage & Space(6), vbExclamation, "Brightline")
            End If
400:        ReadEthernet = False
410:        Exit Function
        End If

        '=====----- SSID ---=================================
420:    sGway = ""
430:    For i = 0 To 31
440:        Data = Mid(sIP, (i * 4) + 1, 4)
450:        If Data = "0000" Then Exit For
460:        sGway = sGway & Chr(Val("&H" & Data))
        Next
470:    txtSSID.Text = sGway     '(屬性 SSID)
        '=====----- Password ---=================================
480:    sGway = ""
490:    For i = 0 To 63
500:        Data = Mid(sTmp, (i * 4) + 1, 4)
510:        If Data = "0000" Then Exit For
520:        sGway = sGway & Chr(Val("&H" & Data))
        Next
530:    txtPassword.Text = sGway
        '=====----- IP-Address ---=================================
540:    sIP = Mid(s, 1, 16)
550:    Data = Mid(sIP, 1, 4)
560:    sTmp = Mid(sIP, 5, 4)
570:    sGway = Mid(sIP, 9, 4)
580:    sMask = Mid(sIP, 13, 4)
590:    txtIP1.Text = Val("&H" & Data)
600:    txtIP2.Text = Val("&H" & sTmp)
610:    txtIP3.Text = Val("&H" & sGway)
620:    txtIP4.Text = Val("&H" & sMask)
        '=====----- Mask ---=================================
630:    sGway = Mid(s, 17, 16)
640:    sTmp = Mid(sGway, 1, 4)
650:    Data = Mid(sGway, 5, 4)
660:    sIP = Mid(sGway, 9, 4)
670:    sMask = Mid(sGway, 13, 4)
680:    txtMask1.Text = Val("&H" & sTmp)
690:    txtMask2.Text = Val("&H" & Data)
700:    txtMask3.Text = Val("&H" & sIP)
710:    txtMask4.Text = Val("&H" & sMask)
        '=====----- Default Gateway ---=================================
720:    sGway = Mid(s, 33, 16)
730:    sTmp = Mid(sGway, 1, 4)
740:    Data = Mid(sGway, 5, 4)
750:    sIP = Mid(sGway, 9, 4)
760:    sMask = Mid(sGway, 13, 4)
770:    txtGway1.Text = Val("&H" & sTmp)
780:    txtGway2.Text = Val("&H" & Data)
790:    txtGway3.Text = Val("&H" & sIP)
800:    txtGway4.Text = Val("&H" & sMask)
        '=====----- Local ID ---=================================
810:    sGway = Mid(s, 49, 4)
820:    txtID.Text = Val("&H" & sGway)
        '=====----- Local port ---=================================
830:    sGway = Mid(s, 53, 4)
840:    txtLPort.Text = CInt(GetHexValue(sGway))
        '=====----- DHCP Status ---=================================
850:    sGway = Mid(s, 61, 4)
860:    Select Case sGway
            ' "0001" selects a fixed IP and "0000" selects DHCP; any other value leaves both
            ' options as they were before SetIP runs. The protocol group is parsed by Val as a
            ' decimal number, so "0001" becomes 1, and that number is an index into
            ' cboProtocolEthernet's items. Each of the six MAC registers gives only its low two
            ' hex characters, so "0012" adds "12" to the dash-separated address.
            Case "0001"
870:            optDHCP.Checked = False
880:            optUseIP.Checked = True
890:        Case "0000"
900:            optDHCP.Checked = True
910:            optUseIP.Checked = False
        End Select
920:    Call SetIP()
930:    optDHCP.Enabled = g_flgUpdate
940:    optUseIP.Enabled = g_flgUpdate
        '=====----- protocol ---=================================
950:    sGway = Mid(s, 65, 4)
960:    cboProtocolEthernet.Text = CType(cboProtocolEthernet.Items(Val(sGway)), String)
        '=====----- MAC Address ---=================================
970:    sGway = Mid(s, 69, 4)
980:    sGway = Mid(s, 73, 24)
990:    sTmp = Mid(sGway, 1, 4)
1000:   sTmp = Mid(sTmp, 3, 2)
1010:   sIP = Mid(sGway, 5, 4)
1020:   sIP = Mid(sIP, 3, 2)
1030:   sMask = Mid(sGway, 9, 4)
1040:   sMask = Mid(sMask, 3, 2)
1050:   Data = Mid(sGway, 13, 4)
1060:   Data = Mid(Data, 3, 2)
1062:   sMac = Mid(sGway, 17, 4)
1064:   sMac = Mid(sMac, 3, 2)
1070:   s = Mid(sGway, 21, 4)
1080:   s = Mid(s, 3, 2)
1090:   txtMAC.Text = (sTmp & "-" & sIP & "-" & sMask & "-" & Data & "-" & sMac & "-" & s)
1100:   If _useTcp Then
1110:       sMac = Modbus03H_TCP(g_iStation, 523, 1, False)
1120:   Else
1130:       sMac = Modbus03H_RTU(g_iStation, 523, 1, False)
        End If
1132:   If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
1134:       Call RemoveModuleNodes(g_SelectedNode)
1136:       Exit Function
1137:   ElseIf g_strErrMessage <> "OK" Or sMac = "" Then
1138:       Call ClearDIDOForTimeout(g_strErrMessage)
1139:       If flgAlarm Then MsgBox(g_strErrMessage & Space(6), vbExclamation, "Brightline")
            ' By this point the form already shows every field from block 499. A failed read of
            ' register 523 therefore leaves those fields updated while the function returns the
            ' default False, and so does the disconnect branch above.
            Exit Function
        End If
1140:   i = "&H" & sMac
1150:   i = Round(i / 100, 0)
1160:   If i < 30 Or i > 600 Then
1170:       chkAuto.Checked = False
1180:       txtAuto.Text = "- - - -"
1190:       txtAuto.Enabled = False
1200:   Else
1210:       chkAuto.Checked = True
1220:       txtAuto.Text = i
1230:       txtAuto.Enabled = True
        End If
1240:   m_sPreAuto = txtAuto.Text
1250:   ReadEthernet = True
    End Function

End Class
