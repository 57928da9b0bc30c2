' Reads a module's communication fail-safe outputs, analog fail-safe values, fail-safe timeout and
' RF settings over Modbus into form controls. It also lets the user toggle power-on DO buttons and
' writes those states, plus analog power-on values, back to the module. Every Modbus call is
' followed by a check of the shared g_strErrMessage, which must read "OK" with a non-empty reply.
' A reply that matches the disconnected-port text removes the module's tree nodes.
' g_flgStopQuerying aborts a read quietly. Power-on DO buttons keep their state in Tag ("0"/"1"),
' which cmdUpdatePODO_Click later turns into coil data.
Imports System.Security.Cryptography
Imports System.Text
Imports System.Threading
Imports System.Management
Imports AxviewEdit
Imports System.Drawing.Imaging
Imports System.Math
Imports Microsoft.Win32
Imports System.Threading.Timer
Imports Microsoft.VisualBasic
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Web.Mail
Imports System.Security.Cryptography.X509Certificates
Imports JRO
Imports System.Data.OleDb

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "(I). Methods"

#Region "     Read the fail safe settings from CW module Main Form"

    ''' <summary>
    ''' Returns True when the reads succeed, when querying is stopped or when reading is skipped,
    ''' and False on any failed read. flgAlarm decides whether a failure also clears the DI/DO
    ''' display and shows the error in a message box.
    ''' </summary>
    Private Function ReadCFS(ByVal flgAlarm As Boolean) As Boolean
        Dim strInputData As String
        Dim strInputAO As String
        Dim iTimeout As Integer
        Dim arrCFS() As String
        Dim iDOCH As Integer
        Dim strTemp, strTemp1 As String
        Dim iLoopC As Integer
        Dim iLoopD As Integer

        ' Module type "3450" returns at once without touching any control.
        If m_sModuleType = "3450" Then
            Return True
        End If

        strInputData = ""
        ' g_flgRedo stays True while the queries run; the read paths reset it to False before
        ' returning.
        g_flgRedo = True

        ' For "1011" on a port other than 99, the coil read is skipped and reading starts at the
        ' analog block.
        If m_sModuleType = "1011" AndAlso g_iCOMPort <> 99 Then
            GoTo SkipReadDO
        End If

        iDOCH = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(f_iModInfoIndex).iDOCh

        ' With no DO channels on a port other than 99, both the coil and analog reads are skipped
        ' and only the timeout register is read.
        If iDOCH = 0 AndAlso g_iCOMPort > 0 AndAlso g_iCOMPort <> 99 Then
            GoTo SkipReadCFS
        End If

        ' Only the first iDOCH fail-safe buttons are shown; for example, iDOCH = 6 shows buttons 0
        ' to 5.
        For iLoopC = LBound(cmdCommFailSafe) To UBound(cmdCommFailSafe)
            If iLoopC < iDOCH Then
                cmdCommFailSafe(iLoopC).Visible = True
            Else
                cmdCommFailSafe(iLoopC).Visible = False
            End If
        Next

        ' On port 99 the fields are filled with zeros and no query is sent.
        If g_iCOMPort = 99 Then
            txtTimeoutCFS.Text = "0.0"

            If m_sModuleType = "1010" OrElse m_sModuleType = "1011" Then
                txtAQ0CFS.Text = 0
                txtAQ1CFS.Text = 0
                txtAQ0POAO.Text = 0
                txtAQ1POAO.Text = 0
            End If

            Return True
        End If

        ReDim arrCFS(iDOCH - 1)
        strTemp1 = ""

        ' Function 01 reads iDOCH coils starting at address 48. If the protocol is neither RTU nor
        ' ASCII, strTemp1 stays empty and the check below treats that as a failure.
        If m_sProtocol = "RTU" Then
            strTemp1 = Modbus01H_RTU(m_iStation, 48, iDOCH, False)
        ElseIf m_sProtocol = "ASCII" Then
            strTemp1 = Modbus01H_ASCII(m_iStation, 48, iDOCH, False)
        End If

        Thread.Sleep(g_iDelay)

        If g_flgStopQuerying = True Then
            g_flgRedo = False
            Return True
        End If

        ' The empty Then branch lets success fall through; only the Else branch acts.
        If g_strErrMessage = "OK" AndAlso strTemp1 <> "" Then
        Else
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                RemoveModuleNodes(m_SelectedNode)
            End If

            If flgAlarm = True Then
                ClearDIDOForTimeout()
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATC")
            End If

            g_flgRedo = False
            Return False
        End If

        ' Up to 8 channels come in one byte, turned into a bit string and reversed so that
        ' character n+1 is read as channel n. With more than 8, the first two hex characters give
        ' channels 0-7 and only the first 4 reversed bits of the second byte are kept, so at most
        ' 12 channels are decoded.
        If iDOCH <= 8 Then
            strTemp1 = HexToBin(strTemp1)
            strTemp1 = Reverse(strTemp1)
        Else
            strTemp = Mid$(strTemp1, 1, 2)
            strTemp1 = Mid$(strTemp1, 3, 2)

            strTemp = HexToBin(strTemp)
            strTemp = Reverse(strTemp)

            strTemp1 = HexToBin(strTemp1)
            strTemp1 = Strings.Left(Reverse(strTemp1), 4)

            strTemp1 = strTemp & strTemp1
        End If

        ' A "1" gives image 4 and Tag "1", and a "0" gives image 5 and Tag "0". Any other
        ' character leaves the button unchanged.
        For iLoopD = 0 To iDOCH - 1
            arrCFS(iLoopD) = Mid(strTemp1, iLoopD + 1, 1)

            If arrCFS(iLoopD) = "0" Then
                cmdCommFailSafe(iLoopD).Image = Image16.Images(5)
                cmdCommFailSafe(iLoopD).Tag = "0"
            ElseIf arrCFS(iLoopD) = "1" Then
                cmdCommFailSafe(iLoopD).Image = Image16.Images(4)
                cmdCommFailSafe(iLoopD).Tag = "1"
            End If
        Next

SkipReadDO:
        ' Only 1010/1011 read two holding registers at 48. Each 4-hex-character slice is one
        ' analog value; for example, "03E80000" shows 1000 and 0.
        If m_sModuleType = "1010" OrElse m_sModuleType = "1011" Then
            g_flgRedo = True
            System.Threading.Thread.Sleep(1)

            If m_sProtocol = "RTU" Then
                strInputAO = Modbus03H_RTU(m_iStation, 48, 2, False)
            ElseIf m_sProtocol = "ASCII" Then
                strInputAO = Modbus03H_ASCII(m_iStation, 48, 2, False)
            End If

            If g_flgStopQuerying = True Then
                g_flgRedo = False
                Return True
            End If

            If g_strErrMessage = "OK" AndAlso strInputAO <> "" Then
                strTemp = Mid$(strInputAO, 1, 4)
                txtAQ0CFS.Text = Val("&H" & strTemp)
                strTemp = Mid$(strInputAO, 5, 4)
                txtAQ1CFS.Text = Val("&H" & strTemp)

                ' The pause length comes from Delay for the current baud rate.
                Thread.Sleep(Delay(m_iBaudRate))
            Else
                If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                    RemoveModuleNodes(m_SelectedNode)
                End If

                If flgAlarm = True Then
                    ClearDIDOForTimeout()
                    MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATC")
                End If

                g_flgRedo = False
                Return False
            End If
        End If

SkipReadCFS:
        g_iSignalFrom = 2  'means query signal come from Read CFS timeout
        strInputData = ""

        ' The timeout is one holding register at address 64, held in tenths of a second.
        If m_sProtocol = "RTU" Then
            strInputData = Modbus03H_RTU(m_iStation, 64, 1, False)
        ElseIf m_sProtocol = "ASCII" Then
            strInputData = Modbus03H_ASCII(m_iStation, 64, 1, False)
        End If

        Thread.Sleep(g_iDelay)

        If g_flgStopQuerying = True Then
            g_flgRedo = False
            Return True
        End If

        If g_strErrMessage = "OK" AndAlso strInputData <> "" Then
        Else
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                RemoveModuleNodes(m_SelectedNode)
            End If

            If flgAlarm = True Then
                ClearDIDOForTimeout()
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATC")
            End If

            g_flgRedo = False
            Return False
        End If

        ' The hex reply becomes a decimal string. The integer part is the value divided by 10 and
        ' the last decimal digit becomes the fraction; for example, "0023" gives 35, shown as 3,
        ' separator, 5.
        strInputData = CInt("&H" & strInputData)
        iTimeout = CInt(strInputData)
        iTimeout = iTimeout \ 10
        txtTimeoutCFS.Text = iTimeout & g_sDecimalSeparator & Strings.Right(strInputData, 1)
        g_flgRedo = False
        Return True

    End Function

#End Region

#Region "     Read RF setting from CW module"

    ''' <summary>
    ''' Reads five consecutive registers from 229 and then one at 306. It returns False on a failed
    ''' read and True otherwise, including when querying is stopped. Unlike ReadCFS, it leaves
    ''' g_flgRedo alone.
    ''' </summary>
    Private Function ReadRFSettings(ByVal flgAlarm As Boolean) As Boolean
        Dim strTemp As String
        Dim strInputData As String

        strInputData = ""
        Thread.Sleep(1)

        If m_sProtocol = "RTU" Then
            strInputData = Modbus03H_RTU(m_iStation, 229, 5, False)
        ElseIf m_sProtocol = "ASCII" Then
            strInputData = Modbus03H_ASCII(m_iStation, 229, 5, False)
        End If

        If g_flgStopQuerying = True Then
            Return True
        End If

        If g_strErrMessage = "OK" AndAlso strInputData <> "" Then
            Thread.Sleep(Delay(m_iBaudRate))
        Else
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                RemoveModuleNodes(m_SelectedNode)
            End If

            If flgAlarm = True Then
                ClearRFSettings()
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATC")
            End If

            Return False
        End If

        ' The flag is raised around the programmatic assignments to the RF fields and lowered once
        ' they are done.
        m_flgExitTextChanged = True

        ' Each 4-hex-character slice is one register, in order: group, ID, power, channel and
        ' mode. Each is decoded by GetHexValue.
        strTemp = Mid$(strInputData, 1, 4)
        txtRFGroup.Text = GetHexValue(strTemp)

        strTemp = Mid$(strInputData, 5, 4)
        txtRFID.Text = GetHexValue(strTemp)

        strTemp = Mid$(strInputData, 9, 4)
        txtRFPower.Text = GetHexValue(strTemp)

        strTemp = Mid$(strInputData, 13, 4)
        txtRFChannel.Text = GetHexValue(strTemp)

        strTemp = Mid$(strInputData, 17, 4)
        ' A mode register of 0 selects Slave and 1 selects Master. Any other value leaves the
        ' combo box text as it was.
        If strTemp = "0000" Then
            cboRFModel.Text = "Slave"
        ElseIf strTemp = "0001" Then
            cboRFModel.Text = "Master"
        End If

        ' In Master mode the ID is forced to 0 and locked. Otherwise the read ID is kept in
        ' m_iPreRFID and the tooltip gives the allowed range.
        If cboRFModel.Text = "Master" Then
            txtRFID.Enabled = False
            txtRFID.Text = 0
            ToolTip1.SetToolTip(txtRFID, "0")
        Else
            txtRFID.Enabled = True
            m_iPreRFID = CInt(txtRFID.Text)
            ToolTip1.SetToolTip(txtRFID, "1 ~ 65535")
        End If

        ' The data rate is not read from the module; it is always shown as 250.
        txtRFDataRate.Text = "250"

        m_flgExitTextChanged = False

        ' The sync time register is written to its box before the reply is checked.
        If m_sProtocol = "RTU" Then
            strInputData = Modbus03H_RTU(m_iStation, 306, 1, False)
        ElseIf m_sProtocol = "ASCII" Then
            strInputData = Modbus03H_ASCII(m_iStation, 306, 1, False)
        End If
        txtRFSyncTime.Text = GetHexValue(strInputData)

        If g_strErrMessage = "OK" AndAlso strInputData <> "" Then
            Thread.Sleep(Delay(m_iBaudRate))
        Else
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                RemoveModuleNodes(m_SelectedNode)
            End If

            If flgAlarm = True Then
                ClearRFSettings()
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATC")
            End If

            Return False
        End If

        Return True
    End Function

#End Region

#Region "Read Power On/ Fail Safe of DIO"
    ''' <summary>
    ''' Only flips the local state of one power-on DO button; nothing is sent until
    ''' cmdUpdatePODO_Click runs. Nothing happens on port 99, while the tree is being processed or
    ''' after a failed exchange. If m_flgUpdate is False, the message for "9031" is shown instead.
    ''' </summary>
    Private Sub cmdPowerOnDO_Click(ByVal Index As Integer)
        If g_iCOMPort = 99 Then
            Exit Sub
        End If

        If g_isTreeProcessing = True Then
            Exit Sub
        End If

        If m_flgUpdate = False Then
            MsgBox(LoadLangString("9031") & Space(6), MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "ATC")

        Else
            If g_strErrMessage <> "OK" Then
                Exit Sub
            End If

            ' The image pairing matches ReadCFS: Tag "1" shows image 4 and Tag "0" shows image 5.
            If cmdPowerOnDO(Index).Tag = "0" Then
                cmdPowerOnDO(Index).Image = Image16.Images(4)
                cmdPowerOnDO(Index).Tag = "1"

            ElseIf cmdPowerOnDO(Index).Tag = "1" Then
                cmdPowerOnDO(Index).Image = Image16.Images(5)
                cmdPowerOnDO(Index).Tag = "0"

            End If
        End If
    End Sub

    ''' <summary>
    ''' Each of the twelve button handlers forwards its own fixed index, 0 to 11.
    ''' </summary>
    Private Sub cmdPowerOnDO0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPowerOnDO0.Click
        cmdPowerOnDO_Click(0)
    End Sub

    Private Sub cmdPowerOnDO1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPowerOnDO1.Click
        cmdPowerOnDO_Click(1)
    End Sub

    Private Sub cmdPowerOnDO2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPowerOnDO2.Click
        cmdPowerOnDO_Click(2)
    End Sub

    Private Sub cmdPowerOnDO3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPowerOnDO3.Click
        cmdPowerOnDO_Click(3)
    End Sub

    Private Sub cmdPowerOnDO4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPowerOnDO4.Click
        cmdPowerOnDO_Click(4)
    End Sub

    Private Sub cmdPowerOnDO5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPowerOnDO5.Click
        cmdPowerOnDO_Click(5)
    End Sub

    Private Sub cmdPowerOnDO6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPowerOnDO6.Click
        cmdPowerOnDO_Click(6)
    End Sub

    Private Sub cmdPowerOnDO7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPowerOnDO7.Click
        cmdPowerOnDO_Click(7)
    End Sub

    Private Sub cmdPowerOnDO8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPowerOnDO8.Click
        cmdPowerOnDO_Click(8)
    End Sub

    Private Sub cmdPowerOnDO9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPowerOnDO9.Click
        cmdPowerOnDO_Click(9)
    End Sub

    Private Sub cmdPowerOnDO10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPowerOnDO10.Click
        cmdPowerOnDO_Click(10)
    End Sub

    Private Sub cmdPowerOnDO11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPowerOnDO11.Click
        cmdPowerOnDO_Click(11)
    End Sub

    ''' <summary>
    ''' Clears both serial buffers, reloads the power-on values through ReadPODO(True) and then
    ''' calls SettingParams_Main. The confirmation for "0512" appears only when the read returned
    ''' True.
    ''' </summary>
    Private Sub cmdRestorePODO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestorePODO.Click
        Dim flgRead As Boolean

        If g_iCOMPort = 99 Then
            Exit Sub
        End If

        If CommandButtonPreHandle(TimerSearch) = False Then
            Exit Sub
        End If

        ' Any error from discarding the buffers is taken as a lost port. The disconnect handling
        ' runs and nothing is read.
        On Error Resume Next
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()

        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            Exit Sub
        End If

        flgRead = ReadPODO(True)

        SettingParams_Main(TimerSearch)

        If flgRead = True Then
            MsgBox(LoadLangString("0512") & Space(10), MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "ATC")
        End If
    End Sub

    ''' <summary>
    ''' Writes power-on coils with function 0F at address 32. For 1010/1011 it also writes two
    ''' analog values with function 06 to registers 32 and 33. The RTU functions and station 0 are
    ''' used regardless of m_sProtocol and m_iStation. A write counts as good only when the reply
    ''' echoes the expected value.
    ''' </summary>
    Private Sub cmdUpdatePODO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdatePODO.Click
        Dim iLoopC As Integer
        Dim iAQValue As Integer
        Dim iDOCh As Integer
        Dim strTemp As String
        Dim strTemp1 As String
        Dim strTemp2 As String
        Dim strTemp3 As String
        Dim strSendData As String
        Dim arrDataHex() As String
        Dim strReceiveData As String
        Dim iNumber As Integer

        If CommandButtonPreHandle(TimerSearch) = False Then
            Exit Sub
        End If

        strSendData = ""
        strTemp = ""
        ' Slots 1 to 10 hold one hex nibble each, covering up to 40 channels. Slot 0 is never
        ' used, and unfilled slots add nothing to the send string.
        ReDim arrDataHex(10)

        iDOCh = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(f_iModInfoIndex).iDOCh

        ' From here on, run-time errors are skipped and execution continues with the next
        ' statement.
        On Error Resume Next

        If m_sModuleType = "1011" Then
            GoTo SkipUpdateDODO
        End If

        iNumber = 0

        ' Each channel's bit is prepended, so within a group of four the highest channel is
        ' leftmost. A nibble is stored after every fourth channel and after the last one. For
        ' example, with iDOCh = 9, slots 1 and 2 hold channels 0-3 and 4-7, and slot 3 holds
        ' channel 8.
        For iLoopC = 0 To iDOCh - 1
            If cmdPowerOnDO(iLoopC).Tag = "0" Then
                strTemp = "0" & strTemp
            ElseIf cmdPowerOnDO(iLoopC).Tag = "1" Then
                strTemp = "1" & strTemp
            End If

            If (iLoopC + 1) Mod 4 = 0 Then
                iNumber = iNumber + 1
                arrDataHex(iNumber) = BinToHex(strTemp)
                strTemp = ""
            ElseIf iLoopC = iDOCh - 1 Then
                iNumber = iNumber + 1
                arrDataHex(iNumber) = BinToHex(strTemp)
            End If
        Next

        ' An odd nibble count is padded with "0", so iDOCh = 9 sends slot 4 as "0" ahead of slot
        ' 3.
        If iNumber Mod 2 = 1 Then
            arrDataHex(iNumber + 1) = "0"
        End If

        ' Within each pair, the higher-channel nibble goes first, so each byte is sent high nibble
        ' first, in channel order.
        strSendData = arrDataHex(2) & arrDataHex(1) & arrDataHex(4) & arrDataHex(3) & _
                arrDataHex(6) & arrDataHex(5) & arrDataHex(8) & arrDataHex(7) & arrDataHex(10) & arrDataHex(9)

        strReceiveData = Modbus0FH_RTU(0, 32, iDOCh, strSendData)

        ' The reply must echo the start address and coil count as two 4-digit hex words; for
        ' example, 12 coils expect "0020000C".
        strTemp1 = Strings.Right("000" & Hex(32), 4)
        strTemp2 = Strings.Right("000" & Hex(iDOCh), 4)
        strTemp3 = strTemp1 & strTemp2

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(m_SelectedNode)
            Exit Sub
        End If

        If strReceiveData <> strTemp3 Then
            ClearDIDOForTimeout()
            SettingForTimeout_Main(g_strErrMessage, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, TimerSearch)
            Exit Sub
        End If

        ' Types 3016 and 3016U wait 3 seconds after the coil write; all others wait 1 second.
        If m_sModuleType = "3016" OrElse m_sModuleType = "3016U" Then
            System.Threading.Thread.Sleep(3000)
        Else
            System.Threading.Thread.Sleep(1000)
        End If

SkipUpdateDODO:

        ' Each analog entry is normalized with Val and limited to 1000 before it is sent.
        If m_sModuleType = "1010" OrElse m_sModuleType = "1011" Then
            txtAQ0POAO.Text = Val(txtAQ0POAO.Text)
            txtAQ1POAO.Text = Val(txtAQ1POAO.Text)

            If Val(txtAQ0POAO.Text) > 1000 Then
                txtAQ0POAO.Text = "1000"
            End If

            If Val(txtAQ1POAO.Text) > 1000 Then
                txtAQ1POAO.Text = "1000"
            End If

            ' The value is sent as a decimal string but its echo is compared as 4-digit hex; for
            ' example, 750 expects "02EE".
            iAQValue = CInt(txtAQ0POAO.Text)
            strTemp = CStr(iAQValue)
            strTemp2 = Strings.Right("000" & Hex(strTemp), 4)

            System.Threading.Thread.Sleep(500)
            strReceiveData = Modbus06H_RTU(0, 32, strTemp, False)

            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                RemoveModuleNodes(m_SelectedNode)
                Exit Sub
            End If

            If strReceiveData <> strTemp2 Then
                ClearDIDOForTimeout()
                SettingForTimeout_Main(g_strErrMessage, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, TimerSearch)
                Exit Sub
            End If

            ' The second value follows the same steps at register 33.
            iAQValue = CInt(txtAQ1POAO.Text)
            strTemp = CStr(iAQValue)
            strTemp2 = Strings.Right("000" & Hex(strTemp), 4)

            System.Threading.Thread.Sleep(500)
            strReceiveData = Modbus06H_RTU(0, 33, strTemp, False)

            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                RemoveModuleNodes(m_SelectedNode)
                Exit Sub
            End If

            If strReceiveData <> strTemp2 Then
                ClearDIDOForTimeout()
                SettingForTimeout_Main(g_strErrMessage, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, TimerSearch)
                Exit Sub
            End If

            System.Threading.Thread.Sleep(100)

        End If

        ' The success message is reached only after every write for this module type got its
        ' expected echo.
        SettingForUpdateOK_Main(g_strUpdateSuccess & Space(6), MsgBoxStyle.OkOnly + MsgBoxStyle.Information, TimerSearch, True)
    End Sub

#End Region

#End Region

#Region "(II). Public Variables, Controls array and Properties"


#End Region

End Class
