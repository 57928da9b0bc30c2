' Reads and writes a module's communication fail-safe outputs, their fail-safe timeout, and its
' power-on outputs over Modbus, taking the TCP or RTU variant of each call according to m_flgTCP.
' Each output button keeps its state in Tag ("0" or "1") with a matching image. ReadCFS and
' ReadPODO fill the buttons from coil reads, and the update handlers pack the Tags back into coil
' data and check the device's echo. Updating the fail-safe group writes its coils, then the
' timeout register, then chains into cmdUpdatePODO_Click. Every step checks the shared
' g_strErrMessage, and the COM-disconnected text there makes the handlers remove the selected
' module's tree nodes.
Option Strict Off
Option Explicit On

Imports System.Windows.Forms.Cursor

Partial Public Class EthernetSettingsForm
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' One click writes both groups. Fail-safe coils go first, then the timeout register, then the
    ''' power-on coils through cmdUpdatePODO_Click, which shows the only success message.
    ''' </summary>
    Private Sub cmdUpdateCFS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdateCFS.Click
        Dim intTimeoutCFS As Integer
        Dim strValue As String
        Dim strData As String
        Dim strReadBack As String
        Dim strTempt As String
        Dim strNewData As String
        Dim i As Integer

        If modOperation.CommandButtonPreHandle(TimerSearch) = False Then
            Exit Sub
        End If
        If IsInitMode() = False Then Exit Sub

        ' Each validation failure restores the default cursor and re-enables TimerSearch before
        ' leaving.
        If Trim(txtTimeoutCFS.Text) = "" Then
            txtTimeoutCFS.Focus()
            MsgBox(LoadLangString("9032") & Space(6), MsgBoxStyle.Exclamation, "ModuleUtility")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If
        If Not IsNumeric(txtTimeoutCFS.Text) Then
            txtTimeoutCFS.Focus()
            MsgBox(LoadLangString("9033") & Space(6), MsgBoxStyle.Exclamation, "ModuleUtility")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If
        ' The timeout is written to a single 16-bit register, so it must fit 0 to 65535. For
        ' example, "70000" is rejected here.
        If Val(txtTimeoutCFS.Text) < 0 Or Val(txtTimeoutCFS.Text) > 65535 Then
            txtTimeoutCFS.Focus()
            MsgBox(LoadLangString("9034") & " 0 ~ 65535" & Space(6), MsgBoxStyle.Exclamation, "ModuleUtility")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        strNewData = ""
        strValue = ""
        strData = ""
        
        ' Once this runs, every later runtime error in this procedure is skipped silently, so
        ' failures show up only through g_strErrMessage and the echo checks.
        On Error Resume Next
        ' Serial buffers are cleared only for a COM link. An error while clearing counts as a lost
        ' port.
        If g_isEthernetConnected = False Then
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()
            If Err.Number > 0 Then
                g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
                ComIsDisconnected()
                Exit Sub
            End If
        End If
        ' Each new bit is prefixed, so output 0 ends up rightmost. With 4 outputs tagged 1,0,0,1
        ' the string grows "1", "01", "001", "1001". A Tag other than "0" or "1" adds nothing and
        ' shortens the string.
        For i = 0 To m_iDO - 1
            If cmdCommFailSafe(i).Tag = "0" Then
                strValue = "0" & strValue
            ElseIf cmdCommFailSafe(i).Tag = "1" Then
                strValue = "1" & strValue
            End If
        Next
        strNewData = "0" & BinToHex(strValue)
        If m_flgTCP = True Then
            strReadBack = Modbus0FH_TCP(0, 48, m_iDO, strNewData)
        Else
            strReadBack = Modbus0FH_RTU(0, 48, m_iDO, strNewData)
        End If
        System.Threading.Thread.Sleep(10)
        ' A Modbus write-multiple-coils reply echoes the start address and the count, each as four
        ' hex digits. For 48 and 4 outputs: Hex(48)="30" becomes "0030", giving "00300004".
        strTempt = Strings.Right("000" & Hex(48), 4) & Strings.Right("000" & Hex(m_iDO), 4)
        ' The disconnect check comes before the echo comparison. That way a lost COM port removes
        ' the module node instead of going through ErrHandle.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        End If
        If strReadBack <> strTempt Then
            ErrHandle()
            Exit Sub
        End If

        intTimeoutCFS = CInt(Me.txtTimeoutCFS.Text)
        strData = CStr(intTimeoutCFS)
        ' With Option Strict Off, Hex converts the decimal string numerically. For example, 300
        ' gives "12C", padded to "012C", which is the echo expected from the single-register
        ' write.
        strTempt = Strings.Right("000" & Hex(strData), 4)

        If m_flgTCP = True Then
            strReadBack = Modbus06H_TCP(0, 176, strData, False)
        Else
            strReadBack = Modbus06H_RTU(0, 176, strData, False)
        End If
        System.Threading.Thread.Sleep(10)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        End If
        If strReadBack <> strTempt Then
            ErrHandle()
            Exit Sub
        End If
        ' The echoed hex is shown as decimal, so "012C" puts 300 back in the box.
        txtTimeoutCFS.Text = CStr(CInt("&H" & strReadBack))
        cmdUpdatePODO_Click(sender, e)

    End Sub
    ''' <summary>
    ''' Reads one register at 212 on g_iStation. The first two characters become the major version
    ''' and the next two the minor, stored as "major.minor" in the module info. The reading also
    ''' decides whether the auto controls are shown.
    ''' </summary>
    Private Sub ReadVersion(ByRef txtPass As Windows.Forms.TextBox)
        Dim strInput As String
        Dim majorVer As String = ""
        Dim minorVer As String = ""
        Dim strHighChar As String
        Dim nLowChar As Integer

        g_sLog = Mid(Me.grpARModules.Text, 2, 4) & "ReadVersion"

        ' On TCP, only the "Error" state with a non-empty reply clears m_flgReadVer and aborts.
        ' Every other outcome sets the flag True, even when the read failed.
        If m_flgTCP = True Then
            strInput = Modbus03H_TCP(g_iStation, 212, 1, False)
            If g_strErrMessage = "Error" And strInput <> "" Then
                m_flgReadVer = False
                Exit Sub
            End If
        Else
            strInput = Modbus03H_RTU(g_iStation, 212, 1, False)
        End If
        m_flgReadVer = True
        If g_strErrMessage = "OK" And strInput <> "" Then

            majorVer = Mid(strInput, 1, 2)
            minorVer = Mid(strInput, 3, 2)
            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer = majorVer & "." & minorVer

            strHighChar = Mid(strInput, 1, 1)
            nLowChar = CInt(Mid(strInput, 2, 1))
            ' The first character is compared by code with "C", so digits "0" to "9" rank below
            ' it. Traced cases: "C316" gives major C3, minor 16 < 22, so auto stays off. "C322"
            ' gives on. "C4xx" and "Dxxx" give on.
            If Asc(strHighChar) < Asc("C") Then
                m_flgAuto = False
            ElseIf Asc(strHighChar) = Asc("C") Then
                If nLowChar < 3 Then
                    m_flgAuto = False
                ElseIf nLowChar = 3 Then
                    If Val(minorVer) >= 22 Then
                        m_flgAuto = True
                    Else
                        m_flgAuto = False
                    End If
                ElseIf nLowChar > 3 Then
                    m_flgAuto = True
                End If
            ElseIf Asc(strHighChar) > Asc("C") Then
                m_flgAuto = True
            End If
            lblAuto.Visible = m_flgAuto
            chkAuto.Visible = m_flgAuto
            txtAuto.Visible = m_flgAuto
            lblAutoSec.Visible = m_flgAuto
        Else
            ' On failure, ComIsDisconnected runs only for a lost serial port. An Ethernet link
            ' just falls through.
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                If g_isEthernetConnected = False Then
                    ComIsDisconnected()
                End If
            End If
        End If
        ' The box shows the stored sVer even after a failed read, so it then keeps whatever value
        ' was stored before.
        txtPass.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer
    End Sub
    ''' <summary>
    ''' If the key matches, Exit Function returns the default False. Otherwise it reads m_iDO coils
    ''' at 48 into the fail-safe buttons, then register 176 into the timeout box. A set
    ''' g_flgStopQuerying after either read returns True without decoding. flgAlarm decides whether
    ''' a failure also clears the DI/DO display and shows a message.
    ''' </summary>
    Private Function ReadCFS(ByVal flgAlarm As Boolean) As Boolean
        If g_sGartatiaKey = "GartatiaKey" Then Exit Function
        If g_strErrMessage <> "OK" Then Return False
        Dim strInput, strTempHi, strTempLow As String
        Dim arrData() As String
        Dim j As Integer
        strInput = ""
        ReDim arrData(m_iDO - 1)
        'Failsafe
        '******************************************************
        g_sLog = Mid(Me.grpARModules.Text, 2, 4) & "ReadCFS1"
        If m_flgTCP = True Then
            strInput = Modbus01H_TCP(g_iStation, 48, m_iDO, False)
            If g_strErrMessage = "Error" And strInput <> "" Then
                m_flgReadCFS = False
                Return False
            End If
        Else
            strInput = Modbus01H_RTU(g_iStation, 48, m_iDO, False)
        End If
        m_flgReadCFS = True
        If g_flgStopQuerying = True Then
            Return True
        End If
        If g_strErrMessage <> "OK" OrElse strInput = "" Then
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                RemoveModuleNodes(g_SelectedNode)
            End If
            If flgAlarm = True Then
                ClearDIDOForTimeout("Disconnected")
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "ModuleUtility")
            End If
            Return False
        Else
            ' Modbus packs the first coil into the least significant bit, so reversing the bit
            ' string puts output 0 at position 1, where Mid(strInput, j + 1, 1) reads output j.
            If m_iDO <= 8 Then
                strInput = HexToBin(strInput)
                strInput = Reverse(strInput)
            Else
                ' Above 8 outputs, the first byte gives 8 bits and only 4 bits are kept from the
                ' second byte, so decoding covers at most 12 outputs.
                strTempHi = Mid(strInput, 1, 2)
                strTempLow = Mid(strInput, 3, 2)
                strTempHi = HexToBin(strTempHi)
                strTempHi = Reverse(strTempHi)

                strTempLow = HexToBin(strTempLow)
                strTempLow = Strings.Left(Reverse(strTempLow), 4)

                strInput = strTempHi & strTempLow
            End If
        End If

        ' A character other than "0" or "1" leaves that button unchanged.
        For j = 0 To m_iDO - 1
            arrData(j) = Mid(strInput, j + 1, 1)
            If arrData(j) = "0" Then
                Me.cmdCommFailSafe(j).Image = My.Forms.frmMainMDI.Image16.Images.Item(5)
                Me.cmdCommFailSafe(j).Tag = "0"
            ElseIf arrData(j) = "1" Then
                Me.cmdCommFailSafe(j).Image = My.Forms.frmMainMDI.Image16.Images.Item(4)
                Me.cmdCommFailSafe(j).Tag = "1"
            End If
        Next

        g_iSignalFrom = 2
        '******************************************************
        'timeout to failsafe
        '******************************************************
        g_sLog = Mid(Me.grpARModules.Text, 2, 4) & "ReadCFS2"
        If m_flgTCP = True Then
            strInput = Modbus03H_TCP(g_iStation, 176, 1, False)
            If g_strErrMessage = "Error" And strInput <> "" Then
                m_flgReadCFS = False
                Return False
            End If
            ' Only the TCP path sets m_flgReadCFS again here. RTU keeps the value set after the
            ' coil read.
            m_flgReadCFS = True
        Else
            strInput = Modbus03H_RTU(g_iStation, 176, 1, False)
        End If
        If g_flgStopQuerying = True Then
            Return True
        End If
        If g_strErrMessage <> "OK" OrElse strInput = "" Then
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                RemoveModuleNodes(g_SelectedNode)
            End If
            If flgAlarm = True Then
                ClearDIDOForTimeout("Disconnected")
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "ModuleUtility")
            End If
            Return False
        Else
            ' The hex reply is converted to a number and stored back into the string through
            ' Option Strict Off, so the box shows decimal.
            strInput = CInt("&H" & strInput)
            txtTimeoutCFS.Text = strInput
            ReadCFS = True
        End If
    End Function
    ''' <summary>
    ''' Toggles only the button's Tag and image, and nothing is sent until cmdUpdatePODO_Click. It
    ''' is ignored during tree processing or when the error state isn't "OK", and it shows a notice
    ''' when g_flgUpdate is False.
    ''' </summary>
    Private Sub cmdPowerOnDO_Click(ByVal Index As Integer)
        If g_isTreeProcessing Then Exit Sub
        If g_flgUpdate = False Then
            MsgBox(LoadLangString("9031") & Space(6), MsgBoxStyle.Information, "ModuleUtility")
            Exit Sub
        End If
        If g_strErrMessage <> "OK" Then Exit Sub
        If cmdPowerOnDO(Index).Tag = "0" Then
            Me.cmdPowerOnDO(Index).Image = My.Forms.frmMainMDI.Image16.Images.Item(4)
            Me.cmdPowerOnDO(Index).Tag = "1"
        ElseIf cmdPowerOnDO(Index).Tag = "1" Then
            Me.cmdPowerOnDO(Index).Image = My.Forms.frmMainMDI.Image16.Images.Item(5)
            Me.cmdPowerOnDO(Index).Tag = "0"
        End If
    End Sub

    ''' <summary>
    ''' Each of these handlers forwards its fixed index. Only indices 0 to 3 are wired.
    ''' </summary>
    Private Sub cmdPowerOnDO0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPowerOnDO0.Click
        Call cmdPowerOnDO_Click(0)
    End Sub

    Private Sub cmdPowerOnDO1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPowerOnDO1.Click
        Call cmdPowerOnDO_Click(1)
    End Sub

    Private Sub cmdPowerOnDO2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPowerOnDO2.Click
        Call cmdPowerOnDO_Click(2)
    End Sub
    Private Sub cmdPowerOnDO3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPowerOnDO3.Click
        Call cmdPowerOnDO_Click(3)
    End Sub
  
    ''' <summary>
    ''' Re-reads the power-on states from the device, which overwrites toggles that were never sent.
    ''' SettingParams runs whether or not the read worked, and the confirmation appears only on
    ''' success.
    ''' </summary>
    Private Sub cmdRestorePODO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestorePODO.Click
        Dim flgResult As Boolean
        If modOperation.CommandButtonPreHandle(TimerSearch) = False Then
            Exit Sub
        End If

        On Error Resume Next
        If g_isEthernetConnected = False Then
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()
            If Err.Number > 0 Then
                g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
                ComIsDisconnected()
                Exit Sub
            End If
        End If

        flgResult = ReadPODO(True)
        SettingParams(TimerSearch)
        If flgResult = False Then
            Exit Sub
        End If

        MsgBox(LoadLangString("0512") & Space(10), MsgBoxStyle.Information, "ModuleUtility")
    End Sub

    ''' <summary>
    ''' Packs the power-on Tags the same way as the fail-safe update and writes them as coils at 32.
    ''' It runs no precondition or input checks of its own, and it is also the final step of
    ''' cmdUpdateCFS_Click.
    ''' </summary>
    Private Sub cmdUpdatePODO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdatePODO.Click
        Dim strValue As String
        Dim strReadBack As String
        Dim strNewData As String
        Dim strTempt As String

        Dim i As Integer

        strNewData = ""
        strValue = ""
        Dim arrData(10) As String

        On Error Resume Next
        For i = 0 To m_iDO - 1
            If cmdPowerOnDO(i).Tag = "0" Then
                strValue = "0" & strValue
            ElseIf cmdPowerOnDO(i).Tag = "1" Then
                strValue = "1" & strValue
            End If
        Next
        strNewData = "0" & BinToHex(strValue)
        If m_flgTCP = True Then
            strReadBack = Modbus0FH_TCP(0, 32, m_iDO, strNewData)
        Else
            strReadBack = Modbus0FH_RTU(0, 32, m_iDO, strNewData)
        End If

        ' For 4 outputs the expected echo is "0020" & "0004" = "00200004".
        strTempt = Strings.Right("000" & Hex(32), 4) & Strings.Right("000" & Hex(m_iDO), 4)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        End If
        If strReadBack <> strTempt Then
            ErrHandle()
            Exit Sub
        End If
        ' This is the only success report, both for this button and for the chained fail-safe
        ' update.
        SettingForUpdateOK(g_strUpdateSuccess & Space(6), MsgBoxStyle.OkOnly Or MsgBoxStyle.Information, TimerSearch, True)
    End Sub
    ''' <summary>
    ''' Mirrors the coil half of ReadCFS for the power-on outputs at 32. It returns True after
    ''' filling the buttons, and False on an error state, an empty reply, or a TCP "Error".
    ''' </summary>
    Private Function ReadPODO(ByVal flgAlarm As Boolean) As Boolean
        If g_sGartatiaKey = "GartatiaKey" Then Exit Function
        If g_strErrMessage <> "OK" Then Return False

        Dim strInput, strTempHi, strTempLow As String
        Dim arrData() As String
        Dim j As Integer
        strInput = ""
        ReDim arrData(m_iDO - 1)

        g_sLog = Mid(Me.grpARModules.Text, 2, 4) & "ReadPODO1"
        If m_flgTCP = True Then
            strInput = Modbus01H_TCP(g_iStation, 32, m_iDO, False)
            If g_strErrMessage = "Error" And strInput <> "" Then
                m_flgReadPODO = False
                Return False
            End If

        Else
            strInput = Modbus01H_RTU(g_iStation, 32, m_iDO, False)
        End If
        m_flgReadPODO = True
        If g_flgStopQuerying = True Then
            Return True
        End If
        If g_strErrMessage <> "OK" OrElse strInput = "" Then
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                RemoveModuleNodes(g_SelectedNode)
            End If
            If flgAlarm = True Then
                ClearDIDOForTimeout("Disconnected")
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "ModuleUtility")
            End If
            Return False
        Else
            If m_iDO <= 8 Then
                strInput = HexToBin(strInput)
                strInput = Reverse(strInput)
            Else
                strTempHi = Mid(strInput, 1, 2)
                strTempLow = Mid(strInput, 3, 2)
                strTempHi = HexToBin(strTempHi)
                strTempHi = Reverse(strTempHi)

                strTempLow = HexToBin(strTempLow)
                strTempLow = Strings.Left(Reverse(strTempLow), 4)

                strInput = strTempHi & strTempLow
            End If
        End If

        For j = 0 To m_iDO - 1
            arrData(j) = Mid(strInput, j + 1, 1)
            If arrData(j) = "0" Then
                Me.cmdPowerOnDO(j).Image = My.Forms.frmMainMDI.Image16.Images.Item(5)
                Me.cmdPowerOnDO(j).Tag = "0"
            ElseIf arrData(j) = "1" Then
                Me.cmdPowerOnDO(j).Image = My.Forms.frmMainMDI.Image16.Images.Item(4)
                Me.cmdPowerOnDO(j).Tag = "1"
            End If
        Next
        ReadPODO = True
    End Function
  
    ''' <summary>
    ''' m_flgBypassScanIP is cleared before the precondition check, so it stays cleared even when
    ''' the handler aborts. Settings are then re-read with ReadEthernet(True), and as in the
    ''' power-on restore, SettingParams runs regardless of the result.
    ''' </summary>
    Private Sub cmdRestoreEthernet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestoreEthernet.Click
        m_flgBypassScanIP = False
        Dim flgResult As Boolean
        If modOperation.CommandButtonPreHandle(TimerSearch) = False Then
            Exit Sub
        End If

        On Error Resume Next
        If g_isEthernetConnected = False Then
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()
            If Err.Number > 0 Then
                g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
                ComIsDisconnected()
                Exit Sub
            End If
        End If

        flgResult = ReadEthernet(True)
        SettingParams(TimerSearch)
        If flgResult = False Then
            Exit Sub
        End If

        MsgBox(LoadLangString("0512") & Space(10), MsgBoxStyle.Information, "ModuleUtility")
    End Sub
    
End Class
