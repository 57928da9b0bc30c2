' Reads and writes two per-output settings of a digital output module over Modbus, by TCP or RTU
' according to m_flgTCP. The first is the communication fail-safe states (coils from address 48)
' with their timeout (register 176), and the second is the power-on states (coils from address
' 32). Each setting is shown as a row of image buttons whose Tag holds "0" or "1"; the Read
' functions fill those Tags from the device, and the Update handlers pack the Tags into hex and
' write them back. Saving the fail-safe values writes the coils, then the timeout, then chains
' into the power-on update, and stops at the first failed or mismatched echo. ReadVersion stores
' the firmware version and shows the automatic-mode controls only for versions at or above C3.22.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Threading.Thread
Imports System.IO.Ports

Partial Public Class DigitalOutputForm5
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the fail-safe output states and the fail-safe timeout to the device, then hands over
    ''' to cmdUpdatePODO_Click, so one click saves both output rows; every failure path exits before
    ''' the next write.
    ''' </summary>
    Private Sub cmdUpdateCFS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUpdateCFS.Click

        ' Each validation failure below re-enables TimerSearch and resets the cursor before
        ' leaving, so these early exits do not leave the timer off.
        If Not CommandButtonPreHandle(TimerSearch) Then
            Exit Sub
        End If

        If Not IsInitMode() Then
            Exit Sub
        End If

        If Trim(Me.txtTimeoutCFS.Text) = "" Then
            Me.txtTimeoutCFS.Focus()
            MsgBox(LoadLangString("9032") & Space(6), MsgBoxStyle.Exclamation, "ATC")

            Me.Cursor = System.Windows.Forms.Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        ElseIf Not IsNumeric(txtTimeoutCFS.Text) Then
            Me.txtTimeoutCFS.Focus()
            MsgBox(LoadLangString("9033") & Space(6), MsgBoxStyle.Exclamation, "ATC")

            Me.Cursor = System.Windows.Forms.Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        ElseIf Val(txtTimeoutCFS.Text) < 0 OrElse Val(txtTimeoutCFS.Text) > 65535 Then
            Me.txtTimeoutCFS.Focus()
            MsgBox(LoadLangString("9034") & " 0 ~ 65535" & Space(6), MsgBoxStyle.Exclamation, "ATC")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        Dim strValue As String = "", strCommands As String = "", arrCommand(10) As String
        ' From here on, runtime errors do not stop the handler. Err.Number is checked right after
        ' the serial buffers are discarded, and a nonzero value is treated as a lost COM port;
        ' over Ethernet the buffers are not touched.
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

        Dim iIndex As Integer = 0
        ' Each Tag is prepended, so within a group of four the highest output ends up leftmost.
        ' Every fourth output, and the last output, closes a group, which BinToHex stores as
        ' arrCommand(1), arrCommand(2) and so on. A Tag other than "0" or "1" adds no bit.
        For K As Integer = 0 To m_iDO - 1
            If cmdCommFailSafe(K).Tag = "0" Then
                strCommands = "0" & strCommands
            ElseIf cmdCommFailSafe(K).Tag = "1" Then
                strCommands = "1" & strCommands
            End If

            If (K + 1) Mod 4 = 0 Then
                iIndex = iIndex + 1
                arrCommand(iIndex) = BinToHex(strCommands)
                strCommands = ""
            ElseIf K = m_iDO - 1 Then
                iIndex = iIndex + 1
                arrCommand(iIndex) = BinToHex(strCommands)
            End If
        Next

        ' An odd group count leaves the last byte with only a low nibble, so a "0" high nibble is
        ' supplied.
        If iIndex Mod 2 = 1 Then
            arrCommand(iIndex + 1) = "0"
        End If

        ' Swapping each pair puts the nibble for the higher four outputs before the lower four,
        ' forming bytes in output order. Example with 12 outputs where only outputs 0 and 9 are
        ' set: the groups give "1", "0", "2" and the pad "0", so strValue is "0102". Unused slots
        ' are Nothing and concatenate as empty text.
        strValue = arrCommand(2) & arrCommand(1) & arrCommand(4) & arrCommand(3) & arrCommand(6) & arrCommand(5) & arrCommand(8) & arrCommand(7) & arrCommand(10) & arrCommand(9)

        Dim strResponse As String
        If m_flgTCP Then
            ' Function 0FH writes m_iDO coils starting at address 48 with unit 0; the returned
            ' string is compared with the expected echo below.
            strResponse = Modbus0FH_TCP(0, 48, m_iDO, strValue)
        Else
            strResponse = Modbus0FH_RTU(0, 48, m_iDO, strValue)
        End If
        Sleep(10)

        'send command: address, command id, quantity of data, byte count, data
        'e.g. 0001 0030 0008 00',01,02,03,04,05,06,07,08',0D0A

        'Response: address, command id, high word of address, low word of address
        'e.g. 0001 0030 0008',0D0A
        Dim strExpectValue As String
        ' A 0FH reply echoes the start address and the quantity as four hex digits each, so 8
        ' outputs expect "00300008".
        strExpectValue = VB.Right("000" & Hex(48), 4) & VB.Right("000" & Hex(m_iDO), 4)

        ' The disconnect text takes precedence over a response mismatch: the module's tree nodes
        ' are removed instead of running ErrHandle.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        ElseIf strResponse <> strExpectValue Then
            Call ErrHandle()
            Exit Sub
        End If

        Dim strTimeout As String

        ' With Option Strict Off, the text converts implicitly to Integer and then back to a
        ' decimal string.
        Dim iTimeout As Integer = txtTimeoutCFS.Text
        strTimeout = iTimeout
        ' Function 06H echoes the written value. For example, a timeout of 300 is Hex "12C", so
        ' "012C" is expected.
        strExpectValue = VB.Right("000" & Hex(strTimeout), 4)

        If m_flgTCP Then
            strResponse = Modbus06H_TCP(0, 176, strTimeout, False)
        Else
            strResponse = Modbus06H_RTU(0, 176, strTimeout, False)
        End If
        Sleep(10)

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        ElseIf strResponse <> strExpectValue Then
            Call ErrHandle()
            Exit Sub
        End If
        ' The echoed hex is turned back into decimal for display, so "012C" gives 300.
        txtTimeoutCFS.Text = CInt("&H" & strResponse)

        ' Reusing the power-on handler writes that row too and produces its update-success result;
        ' the event arguments are passed through.
        Call cmdUpdatePODO_Click(eventSender, eventArgs)

    End Sub

    ''' <summary>
    ''' Reads one register at address 212, stores it as the module's version text in the shared
    ''' module table and shows it in txtPass. The first character and the digit after it, plus the
    ''' numeric value of characters three and four, decide whether the automatic-mode controls are
    ''' visible.
    ''' </summary>
    Private Sub ReadVersion(ByRef txtPass As TextBox)

        Dim strResponse As String, strPass As String = "", strTest As String = ""

        ' g_sLog is tagged with characters 2 to 5 of the group box caption plus the step name
        ' before the request.
        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadVersion"

        If m_flgTCP Then
            strResponse = Modbus03H_TCP(g_iStation, 212, 1, False)
        Else
            strResponse = Modbus03H_RTU(g_iStation, 212, 1, False)
        End If

        ' Example: a reply of "C322" gives version "C3.22", and C, 3 and Val("22") = 22 enable
        ' automatic mode. "C321" and any C2 reply disable it, while a D1 reply enables it.
        If g_strErrMessage = "OK" AndAlso strResponse <> "" Then
            strPass = Mid(strResponse, 1, 2)
            strTest = Mid(strResponse, 3, 2)
            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer = strPass & "." & strTest

            Dim strVer1 As String, iVer23 As Integer

            strVer1 = Mid(strResponse, 1, 1)
            iVer23 = CInt(Mid(strResponse, 2, 1))

            ' Asc compares character codes, so a leading digit 0 to 9, or A or B, counts as below
            ' C.
            If Asc(strVer1) < Asc("C") Then
                m_flgAuto = False
            ElseIf Asc(strVer1) = Asc("C") Then
                If iVer23 < 3 Then
                    m_flgAuto = False
                ElseIf iVer23 = 3 Then
                    If Val(strTest) >= 22 Then
                        m_flgAuto = True
                    Else
                        m_flgAuto = False
                    End If
                ElseIf iVer23 > 3 Then
                    m_flgAuto = True
                End If
            ElseIf Asc(strVer1) > Asc("C") Then
                m_flgAuto = True
            End If

            lblAuto.Visible = m_flgAuto
            chkAuto.Visible = m_flgAuto
            txtAuto.Visible = m_flgAuto
            lblAutoSec.Visible = m_flgAuto
        ElseIf g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            ' Over Ethernet the disconnect message is left as it is; only the serial path calls
            ' ComIsDisconnected.
            If Not g_isEthernetConnected Then
                ComIsDisconnected()
            End If
        End If
        ' This runs on every path, so after a failed read the box shows whatever version the table
        ' already held.
        txtPass.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer
    End Sub

    ''' <summary>
    ''' Reads the fail-safe coils from address 48 into the cmdCommFailSafe buttons, then the timeout
    ''' register 176 into txtTimeoutCFS. Returns True on success, or when g_flgStopQuerying is set
    ''' after a request, and False on a failed read. When flgAlarm is True, a failure also clears
    ''' the display and shows the error message.
    ''' </summary>
    Private Function ReadCFS(ByVal flgAlarm As Boolean) As Boolean

        ' When the key matches, the function exits with its default value False without touching
        ' the device.
        If g_sGartatiaKey = "GartatiaKey" Then
            Exit Function
        ElseIf g_strErrMessage <> "OK" Then
            ReadCFS = False
            Exit Function
        End If

        Dim strRespond3_3Bytes As String = "", arrRespond(m_iDO - 1) As String
        Dim strResponse As String = "", strBin1 As String, strBin2 As String

        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadCFS1"
        If m_flgTCP Then
            strResponse = Modbus01H_TCP(g_iStation, 48, m_iDO, False)
        Else
            strResponse = Modbus01H_RTU(g_iStation, 48, m_iDO, False)
        End If
        ' A stop request makes the read report success without updating the buttons.
        If g_flgStopQuerying Then
            Return True
        ElseIf g_strErrMessage <> "OK" OrElse strResponse = "" Then
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then RemoveModuleNodes(g_SelectedNode)
            If flgAlarm Then
                ClearDIDOForTimeout("Disconnected")
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "ATC")
            End If
            Return False
        End If

        ' Coil replies pack the first output into the lowest bit of each byte, so the binary text
        ' is reversed to put output K at character K+1.
        If m_iDO <= 8 Then
            strResponse = HexToBin(strResponse)
            strResponse = Reverse(strResponse)
        Else
            ' Above 8 outputs, the two bytes are reversed separately and only four bits of the
            ' second byte are kept, so this path maps at most 12 outputs. A character past the end
            ' is empty, matches neither case and leaves that button as it was.
            strBin1 = Mid(strResponse, 1, 2)
            strBin2 = Mid(strResponse, 3, 2)

            strBin1 = HexToBin(strBin1)
            strBin1 = Reverse(strBin1)

            strBin2 = HexToBin(strBin2)
            strBin2 = VB.Left(Reverse(strBin2), 4)

            strResponse = strBin1 & strBin2
        End If

        For K As Integer = 0 To m_iDO - 1
            arrRespond(K) = Mid(strResponse, K + 1, 1)
            If arrRespond(K) = "0" Then
                cmdCommFailSafe(K).Image = frmMainMDI.Image16.Images(5)
                cmdCommFailSafe(K).Tag = "0"

            ElseIf arrRespond(K) = "1" Then
                cmdCommFailSafe(K).Image = frmMainMDI.Image16.Images(4)
                cmdCommFailSafe(K).Tag = "1"
            End If
        Next

        g_iSignalFrom = 2

        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadCFS2"

        ' The same single register written by cmdUpdateCFS_Click is read back here.
        If m_flgTCP Then
            strRespond3_3Bytes = Modbus03H_TCP(g_iStation, 176, 1, False)
        Else
            strRespond3_3Bytes = Modbus03H_RTU(g_iStation, 176, 1, False)
        End If

        If g_flgStopQuerying Then
            Return True
        ElseIf g_strErrMessage <> "OK" OrElse strRespond3_3Bytes = "" Then
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then RemoveModuleNodes(g_SelectedNode)
            If flgAlarm Then
                ClearDIDOForTimeout("Disconnected")
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "ATC")
            End If
            Return False
        End If

        ' The hex register value is converted to decimal text, so "003C" becomes 60.
        strRespond3_3Bytes = CInt("&H" & strRespond3_3Bytes)
        txtTimeoutCFS.Text = strRespond3_3Bytes
        Return True

    End Function

    ''' <summary>
    ''' Toggles one power-on button between Tag "0" (image 5) and Tag "1" (image 4). Only the screen
    ''' changes; the device is written when cmdUpdatePODO_Click runs. Clicks are ignored during tree
    ''' processing, when g_flgUpdate is off (with a notice), and after a communication error.
    ''' </summary>
    Private Sub cmdPowerOnDO_Click(ByVal Index As Integer)

        If g_isTreeProcessing Then
            Exit Sub
        End If

        If Not g_flgUpdate Then
            MsgBox(LoadLangString("9031") & Space(6), MsgBoxStyle.Information, "ATC")
            Exit Sub
        End If

        If g_strErrMessage <> "OK" Then
            Exit Sub
        ElseIf cmdPowerOnDO(Index).Tag = "0" Then

            cmdPowerOnDO(Index).Image = frmMainMDI.Image16.Images(4)
            cmdPowerOnDO(Index).Tag = "1"

        ElseIf cmdPowerOnDO(Index).Tag = "1" Then

            cmdPowerOnDO(Index).Image = frmMainMDI.Image16.Images(5)
            cmdPowerOnDO(Index).Tag = "0"

        End If

    End Sub

    ''' <summary>
    ''' The eight button handlers forward a fixed index, so only outputs 0 to 7 can be toggled here.
    ''' </summary>
    Private Sub cmdPowerOnDO0_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPowerOnDO0.Click
        Call cmdPowerOnDO_Click(0)
    End Sub
    Private Sub cmdPowerOnDO1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPowerOnDO1.Click
        Call cmdPowerOnDO_Click(1)
    End Sub
    Private Sub cmdPowerOnDO2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPowerOnDO2.Click
        Call cmdPowerOnDO_Click(2)
    End Sub
    Private Sub cmdPowerOnDO3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPowerOnDO3.Click
        Call cmdPowerOnDO_Click(3)
    End Sub
    Private Sub cmdPowerOnDO4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPowerOnDO4.Click
        Call cmdPowerOnDO_Click(4)
    End Sub
    Private Sub cmdPowerOnDO5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPowerOnDO5.Click
        Call cmdPowerOnDO_Click(5)
    End Sub
    Private Sub cmdPowerOnDO6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPowerOnDO6.Click
        Call cmdPowerOnDO_Click(6)
    End Sub
    Private Sub cmdPowerOnDO7_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPowerOnDO7.Click
        Call cmdPowerOnDO_Click(7)
    End Sub

    ''' <summary>
    ''' Reloads the power-on states from the device and confirms success with a message.
    ''' </summary>
    Private Sub cmdRestorePODO_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRestorePODO.Click

        If Not CommandButtonPreHandle(TimerSearch) Then
            Exit Sub
        End If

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

        Dim flgSuccess As Boolean

        flgSuccess = ReadPODO(True)

        ' SettingParams runs before the result is checked, so it also runs after a failed read.
        SettingParams(TimerSearch)

        If Not flgSuccess Then
            Exit Sub
        End If

        MsgBox(LoadLangString("0512") & Space(10), MsgBoxStyle.Information, "ATC")

    End Sub

    ''' <summary>
    ''' Packs the power-on Tags the same way cmdUpdateCFS_Click packs the fail-safe Tags, then
    ''' writes them as coils from address 32. Besides its own button, this is the last step of
    ''' cmdUpdateCFS_Click, and it has no CommandButtonPreHandle call or buffer discard of its own.
    ''' </summary>
    Private Sub cmdUpdatePODO_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUpdatePODO.Click

        Dim strValue As String = "", strCommands As String = "", arrCommand(10) As String
        On Error Resume Next

        Dim iIndex As Integer = 0
        For K As Integer = 0 To m_iDO - 1
            If cmdPowerOnDO(K).Tag = "0" Then
                strCommands = "0" & strCommands
            ElseIf cmdPowerOnDO(K).Tag = "1" Then
                strCommands = "1" & strCommands
            End If

            If (K + 1) Mod 4 = 0 Then
                iIndex = iIndex + 1
                arrCommand(iIndex) = BinToHex(strCommands)
                strCommands = ""
            ElseIf K = m_iDO - 1 Then
                iIndex = iIndex + 1
                arrCommand(iIndex) = BinToHex(strCommands)
            End If
        Next

        If iIndex Mod 2 = 1 Then
            arrCommand(iIndex + 1) = "0"
        End If

        strValue = arrCommand(2) & arrCommand(1) & arrCommand(4) & arrCommand(3) & arrCommand(6) & arrCommand(5) & arrCommand(8) & arrCommand(7) & arrCommand(10) & arrCommand(9)
        Dim strResponse As String
        If m_flgTCP Then
            strResponse = Modbus0FH_TCP(0, 32, m_iDO, strValue)
        Else
            strResponse = Modbus0FH_RTU(0, 32, m_iDO, strValue)
        End If

        Dim strExpectValue As String
        ' The expected echo is start address 32 plus the quantity, so 8 outputs expect "00200008".
        strExpectValue = VB.Right("000" & Hex(32), 4) & VB.Right("000" & Hex(m_iDO), 4)

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        ElseIf strResponse <> strExpectValue Then
            Call ErrHandle()
            Exit Sub
        End If

        ' The two branches differ only in their last argument, which equals m_flgShowMsg.
        If m_flgShowMsg Then
            SettingForUpdateOK(g_strUpdateSuccess & Space(6), MsgBoxStyle.OkOnly + MsgBoxStyle.Information, TimerSearch, True)
        Else
            SettingForUpdateOK(g_strUpdateSuccess & Space(6), MsgBoxStyle.OkOnly + MsgBoxStyle.Information, TimerSearch, False)
        End If

    End Sub

    ''' <summary>
    ''' Uses the same read and bit mapping as the first half of ReadCFS, applied to the power-on
    ''' coils at address 32 and the cmdPowerOnDO buttons. Returns True on success or when querying
    ''' is stopped, and False otherwise, including when the key matches.
    ''' </summary>
    Private Function ReadPODO(ByVal flgAlarm As Boolean) As Boolean
        If g_sGartatiaKey = "GartatiaKey" Then
            Exit Function
        ElseIf g_strErrMessage <> "OK" Then
            ReadPODO = False
            Exit Function
        End If

        Dim strResponse As String = "", arrRespond(m_iDO - 1) As String, strBin1 As String, strBin2 As String

        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadPODO1"

        If m_flgTCP Then
            strResponse = Modbus01H_TCP(g_iStation, 32, m_iDO, False)
        Else
            strResponse = Modbus01H_RTU(g_iStation, 32, m_iDO, False)
        End If

        If g_flgStopQuerying Then
            Return True
        ElseIf g_strErrMessage <> "OK" OrElse strResponse = "" Then
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then RemoveModuleNodes(g_SelectedNode)
            If flgAlarm Then
                ClearDIDOForTimeout("Disconnected")
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "ATC")
            End If
            Return False
        End If

        If m_iDO <= 8 Then

            strResponse = HexToBin(strResponse)
            strResponse = Reverse(strResponse)
        Else
            strBin1 = Mid(strResponse, 1, 2)
            strBin2 = Mid(strResponse, 3, 2)

            strBin1 = HexToBin(strBin1)
            strBin1 = Reverse(strBin1)

            strBin2 = HexToBin(strBin2)
            strBin2 = VB.Left(Reverse(strBin2), 4)

            strResponse = strBin1 & strBin2
        End If

        For K As Integer = 0 To m_iDO - 1
            arrRespond(K) = Mid(strResponse, K + 1, 1)
            If arrRespond(K) = "0" Then
                cmdPowerOnDO(K).Image = frmMainMDI.Image16.Images(5)
                cmdPowerOnDO(K).Tag = "0"

            ElseIf arrRespond(K) = "1" Then
                cmdPowerOnDO(K).Image = frmMainMDI.Image16.Images(4)
                cmdPowerOnDO(K).Tag = "1"
            End If
        Next
        ReadPODO = True
    End Function

    ''' <summary>
    ''' Reloads the Ethernet settings through ReadEthernet and confirms with the same message as the
    ''' power-on restore.
    ''' </summary>
    Private Sub cmdRestoreEthernet_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRestoreEthernet.Click

        ' The flag is cleared before the pre-handle check, so it is reset even when the handler
        ' leaves early.
        m_flgBypassScanIP = False

        If Not CommandButtonPreHandle(TimerSearch) Then
            Exit Sub
        End If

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

        Dim flgSuccess As Boolean

        flgSuccess = ReadEthernet(True)

        SettingParams(TimerSearch)

        If Not flgSuccess Then
            Exit Sub
        End If

        MsgBox(LoadLangString("0512") & Space(10), MsgBoxStyle.Information, "ATC")

    End Sub

End Class
