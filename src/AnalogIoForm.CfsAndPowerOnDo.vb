' Reads and writes a module's communication fail-safe settings and power-on output settings over
' Modbus, on whichever protocol g_sProtocol selects for reads. ReadCFS and ReadPODO each send a
' coil read (01H) and a register read (03H), and ReadCFS adds a third read for the timeout; each
' read is checked before the next is sent. The output buttons keep their state in Tag as "0" or
' "1", which drives their image. Clicking a power-on button changes only that tag, and
' cmdUpdatePODO_Click later packs the tags into one coil write and follows it with two register
' writes. All methods share global state: g_strErrMessage must be "OK" on entry, and
' g_flgStopQuerying cuts a read short.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class AnalogIoForm
    Inherits System.Windows.Forms.Form
#Region "Designer Code"
#End Region

    ''' <summary>
    ''' Reads the fail-safe coils (from 48), the two analog fail-safe values (registers 48 and 49)
    ''' and the timeout (register 64, in tenths of a second) into the CFS tab.
    ''' </summary>
    Private Function ReadCFS(ByVal flgAlarm As Boolean) As Boolean
        Dim strData() As String
        Dim sReply As String
        Dim strFS_Start_IDO As String

        ' The key check leaves through Exit Function, so the default False is returned before any
        ' request is sent; a leftover error in g_strErrMessage also blocks every read.
        If g_sGartatiaKey = "GartatiaKey" Then Exit Function
        If g_strErrMessage <> "OK" Then Return False

        ' strData holds one "0" or "1" character per output, indexed like cmdCommFailSafe.
        ReDim strData(_doCount - 1)
        sReply = ""

        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadCFS1"
        If g_sProtocol = "RTU" Then
            sReply = Modbus01H_RTU(g_iStation, 48, _doCount, False)
        ElseIf g_sProtocol = "ASCII" Then
            sReply = Modbus01H_ASCII(g_iStation, 48, _doCount, False)
        End If
        ' A stop request counts as success and skips the remaining reads, so the caller gets True
        ' and the tab may be only partly filled.
        If g_flgStopQuerying Then Return True
        If g_strErrMessage <> "OK" OrElse sReply = "" Then
            ' Only the exact disconnect message for the current COM port drops the module's tree
            ' nodes; other errors leave the tree as it is.
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                RemoveModuleNodes(g_SelectedNode)
            End If
            ' With flgAlarm False, a failure returns False without a message or any clearing.
            If flgAlarm Then
                ClearDIDOForTimeout("Disconnected")
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "ATC")
            End If
            Return False
        End If

        ' Coil 0 is the lowest bit, so the reversed bit string reads output n at character n+1.
        sReply = Reverse(HexToBin(sReply))
        For i As Integer = 0 To _doCount - 1
            strData(i) = Mid(sReply, i + 1, 1)
            ' A character other than "0" or "1" leaves the button untouched; Mid returns "" past
            ' the end of a short reply.
            If strData(i) = "0" Then
                cmdCommFailSafe(i).Image = frmMainMDI.Image16.Images(5)
                cmdCommFailSafe(i).Tag = "0"
            ElseIf strData(i) = "1" Then
                cmdCommFailSafe(i).Image = frmMainMDI.Image16.Images(4)
                cmdCommFailSafe(i).Tag = "1"
            End If
        Next i

        strFS_Start_IDO = ""
        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadCFS2"
        If g_sProtocol = "RTU" Then
            strFS_Start_IDO = Modbus03H_RTU(g_iStation, 48, 2, False)
        ElseIf g_sProtocol = "ASCII" Then
            strFS_Start_IDO = Modbus03H_ASCII(g_iStation, 48, 2, False)
        End If
        If g_flgStopQuerying Then Return True
        If g_strErrMessage <> "OK" OrElse strFS_Start_IDO = "" Then
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                RemoveModuleNodes(g_SelectedNode)
            End If
            If flgAlarm Then
                ClearDIDOForTimeout("Disconnected")
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "ATC")
            End If
            Return False
        End If
        ' Each register is four hex characters, so a reply "03E80064" shows as 1000 and 100.
        txtAQ0CFS.Text = Val("&H" & Mid(strFS_Start_IDO, 1, 4))
        txtAQ1CFS.Text = Val("&H" & Mid(strFS_Start_IDO, 5, 4))
        ' This pause, scaled by Delay(g_iBaudRate), separates this read from the next request.
        Threading.Thread.Sleep(Delay(g_iBaudRate))

        g_iSignalFrom = 2
        strFS_Start_IDO = ""
        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadCFS3"
        If g_sProtocol = "RTU" Then
            strFS_Start_IDO = Modbus03H_RTU(g_iStation, 64, 1, False)
        ElseIf g_sProtocol = "ASCII" Then
            strFS_Start_IDO = Modbus03H_ASCII(g_iStation, 64, 1, False)
        End If
        If g_flgStopQuerying Then Return True
        If g_strErrMessage <> "OK" OrElse strFS_Start_IDO = "" Then
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                RemoveModuleNodes(g_SelectedNode)
            End If
            If flgAlarm Then
                ClearDIDOForTimeout("Disconnected")
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "ATC")
            End If
            Return False
        End If

        ' Same tenths decoding as cmdUpdateCFS_Click: 25 shows as 2.5.
        strFS_Start_IDO = CStr(CInt("&H" & strFS_Start_IDO))
        ' Integer division gives the whole seconds and the last digit gives the tenths, so 7 shows
        ' as 0.7 and 0 as 0.0.
        txtTimeoutCFS.Text = CStr(CInt(strFS_Start_IDO) \ 10) & g_sDecimalSeparator & VB.Right(strFS_Start_IDO, 1)

        Return True
    End Function

    ''' <summary>
    ''' Reads the power-on output coils (from 32) and the two power-on analog values (registers 32
    ''' and 33) into the PODO tab.
    ''' </summary>
    Private Function ReadPODO(ByVal flgAlarm As Boolean) As Boolean
        Dim sData As String

        ' ReadPODO follows the same guard, disconnect and alarm rules as ReadCFS, but with coils
        ' and registers at 32 instead of 48.
        If g_sGartatiaKey = "GartatiaKey" Then Exit Function
        If g_strErrMessage <> "OK" Then Return False

        sData = ""
        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadPODO1"
        If g_sProtocol = "RTU" Then
            sData = Modbus01H_RTU(g_iStation, 32, _doCount, False)
        ElseIf g_sProtocol = "ASCII" Then
            sData = Modbus01H_ASCII(g_iStation, 32, _doCount, False)
        End If
        ' ReadPODO pauses here after the coil read using g_iDelay, and after the register read
        ' using Delay(g_iBaudRate).
        Threading.Thread.Sleep(g_iDelay)
        If g_flgStopQuerying Then Return True
        If g_strErrMessage <> "OK" OrElse sData = "" Then
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                RemoveModuleNodes(g_SelectedNode)
            End If
            If flgAlarm Then
                ClearDIDOForTimeout("Disconnected")
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "ATC")
            End If
            Return False
        End If

        ' The bit order matches ReadCFS: after reversal, character k+1 is output k.
        sData = Reverse(HexToBin(sData))
        For k As Integer = 0 To _doCount - 1
            If Mid(sData, k + 1, 1) = "0" Then
                cmdPowerOnDO(k).Image = frmMainMDI.Image16.Images.Item(5)
                cmdPowerOnDO(k).Tag = "0"
            ElseIf Mid(sData, k + 1, 1) = "1" Then
                cmdPowerOnDO(k).Image = frmMainMDI.Image16.Images.Item(4)
                cmdPowerOnDO(k).Tag = "1"
            End If
        Next

        sData = ""
        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadPODO2"
        If g_sProtocol = "RTU" Then
            sData = Modbus03H_RTU(g_iStation, 32, 2, False)
        ElseIf g_sProtocol = "ASCII" Then
            sData = Modbus03H_ASCII(g_iStation, 32, 2, False)
        End If
        If g_flgStopQuerying Then Return True
        If g_strErrMessage <> "OK" OrElse sData = "" Then
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                RemoveModuleNodes(g_SelectedNode)
            End If
            If flgAlarm Then
                ClearDIDOForTimeout("Disconnected")
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "ATC")
            End If
            Return False
        End If
        ' Register 32 fills AQ0 and register 33 fills AQ1, each from four hex characters.
        txtAQ0POAO.Text = Val("&H" & Mid(sData, 1, 4))
        txtAQ1POAO.Text = Val("&H" & Mid(sData, 5, 4))
        Threading.Thread.Sleep(Delay(g_iBaudRate))

        Return True
    End Function

    ''' <summary>
    ''' Station and serial settings and the update button are enabled together, only in update mode.
    ''' </summary>
    Private Sub SetComponents(ByVal IsEnabled As Boolean)
        ' Passing False locks the station and serial settings together, so none of them can change
        ' outside update mode.
        txtDec.Enabled = IsEnabled
        cmdUp.Enabled = IsEnabled
        cmdDown.Enabled = IsEnabled
        cboBaudRate.Enabled = IsEnabled
        cboParity.Enabled = IsEnabled
        cboStopBits.Enabled = IsEnabled
        cboProtocol.Enabled = IsEnabled
        cmdUpdateModuleCommParameter.Enabled = IsEnabled
    End Sub

    ''' <summary>
    ''' Only flips the button's tag and image; cmdUpdatePODO_Click sends them. Needs update mode.
    ''' </summary>
    Private Sub cmdPowerOnDO_Click(ByVal Index As Integer)
        ' Clicks are ignored while the tree is being processed, and also after a communication
        ' error.
        If g_isTreeProcessing Then Exit Sub
        If g_flgUpdate = False Then
            MsgBox(LoadLangString("9031") & Space(6), MsgBoxStyle.Information, "ATC")
            Exit Sub
        End If
        If g_strErrMessage <> "OK" Then Exit Sub

        ' A tag other than "0" or "1" is left unchanged, so the button stays as ReadPODO last set
        ' it.
        If cmdPowerOnDO(Index).Tag = "0" Then
            cmdPowerOnDO(Index).Image = frmMainMDI.Image16.Images(4)
            cmdPowerOnDO(Index).Tag = "1"
        ElseIf cmdPowerOnDO(Index).Tag = "1" Then
            cmdPowerOnDO(Index).Image = frmMainMDI.Image16.Images(5)
            cmdPowerOnDO(Index).Tag = "0"
        End If
    End Sub

    ''' <summary>
    ''' Each designer button forwards its fixed index, which must match the cmdPowerOnDO array order
    ''' used by ReadPODO and cmdUpdatePODO_Click.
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

    Private Sub cmdRestorePODO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestorePODO.Click
        Dim bFlag As Boolean

        ' Returns before CommandButtonPreHandle runs, so SettingParams is not called on this path
        ' either.
        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub
        If Not CommandButtonPreHandle(TimerSearch) Then Exit Sub
        ' From here on, any runtime error in this sub is skipped rather than raised, so Err is
        ' checked straight after clearing the buffers.
        On Error Resume Next
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()
        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            Exit Sub
        End If

        bFlag = ReadPODO(True)
        ' SettingParams runs whether or not the read succeeded, after CommandButtonPreHandle let
        ' the click through; the success message shows only when the read succeeded.
        Call SettingParams(TimerSearch)
        If Not bFlag Then Exit Sub
        MsgBox(LoadLangString("0512") & Space(10), MsgBoxStyle.Information, "ATC")
    End Sub

    ''' <summary>
    ''' Writes the power-on coils (0FH from 32) and the two power-on analog values (06H registers
    ''' 32 and 33, capped at 1000) to station 0; each write is checked against its echo.
    ''' </summary>
    Private Sub cmdUpdatePODO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdatePODO.Click
        Dim sData As String
        Dim sCommandCode As String
        Dim sITemp As String
        Dim sValue As String
        Dim i As Integer

        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub
        If Not CommandButtonPreHandle(TimerSearch) Then Exit Sub

        On Error Resume Next
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()
        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            Exit Sub
        End If

        ' Output 0 ends up as the rightmost bit; the high nibble is "0", so tags 1,0,1,1 give "0D".
        sData = ""
        ' Each tag is put in front of the string, so the last output becomes the leftmost bit
        ' before BinToHex.
        For i = 0 To _doCount - 1
            If cmdPowerOnDO(i).Tag = "0" Then
                sData = "0" & sData
            ElseIf cmdPowerOnDO(i).Tag = "1" Then
                sData = "1" & sData
            End If
        Next i
        sData = "0" & BinToHex(sData)
        ' The write always goes to station 0 in RTU framing, whatever g_iStation and g_sProtocol
        ' hold.
        sCommandCode = Modbus0FH_RTU(0, 32, _doCount, sData)
        Threading.Thread.Sleep(10)
        ' The expected echo is the start address and the count as four hex digits each; with four
        ' outputs this gives "00200004".
        sITemp = VB.Right("000" & Hex(32), 4) & VB.Right("000" & Hex(_doCount), 4)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        End If
        ' A coil echo mismatch calls ErrHandle and stops before either analog value is written.
        If sCommandCode <> sITemp Then
            Call ErrHandle()
            Exit Sub
        End If

        ' Val turns the text into a number, so "12abc" becomes 12 and empty text becomes 0, before
        ' the cap is applied.
        txtAQ0POAO.Text = Val(txtAQ0POAO.Text)
        txtAQ1POAO.Text = Val(txtAQ1POAO.Text)
        ' Only values above 1000 are clamped, and the box shows the value actually sent.
        If Val(txtAQ0POAO.Text) > 1000 Then txtAQ0POAO.Text = "1000"
        If Val(txtAQ1POAO.Text) > 1000 Then txtAQ1POAO.Text = "1000"

        sValue = CStr(CInt(txtAQ0POAO.Text))
        ' The register echo is the value as four hex digits; 500 becomes "01F4".
        sITemp = VB.Right("000" & Hex(sValue), 4)
        sCommandCode = Modbus06H_RTU(0, 32, sValue, False)
        Threading.Thread.Sleep(10)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        End If
        If sCommandCode <> sITemp Then
            Call ErrHandle()
            Exit Sub
        End If

        sValue = CStr(CInt(txtAQ1POAO.Text))
        sITemp = VB.Right("000" & Hex(sValue), 4)
        ' Register 33 takes AQ1 and is written only after the AQ0 write was confirmed.
        sCommandCode = Modbus06H_RTU(0, 33, sValue, False)
        Threading.Thread.Sleep(10)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        End If
        If sCommandCode <> sITemp Then
            Call ErrHandle()
            Exit Sub
        End If

        ' SettingForUpdateOK is reached only when all three echoes matched.
        Call SettingForUpdateOK(g_strUpdateSuccess & Space(6), MsgBoxStyle.Information, TimerSearch, True)
    End Sub
End Class
