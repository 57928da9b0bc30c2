' Reads and writes a module's fail-safe output and power-on output settings, sending Modbus
' commands over TCP or RTU depending on _usingTcp. The button Tag values "0" and "1" hold the
' shared state. ReadCFS and ReadPODO fill them from coil reads at addresses 48 and 32, the click
' handlers toggle them, and the update handlers pack them into a bit string for a multiple-coil
' write. Updating fail-safe writes the coils, then the timeout register 176, then runs the
' power-on update, which reports success. Every step learns whether its call worked from the
' global g_strErrMessage.
Option Strict Off
Option Explicit On
Partial Public Class EthernetSettingsForm2
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Cleared only when a TCP read gives "Error" along with a non-empty response. Set to True once
    ''' the coil read returns by any other path; ReadPODO's flag on the next line works the same
    ''' way.
    ''' </summary>
    Private m_flgReadCFS As Boolean
    Private m_flgReadPODO As Boolean
 
    Private Sub cmdUpdateCFS_Click( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles cmdUpdateCFS.Click
        ' A False from the pre-handler aborts the click. Each validation failure below restores
        ' the default cursor and re-enables TimerSearch before leaving.
        If Not (CommandButtonPreHandle(Me.TimerSearch)) Then Exit Sub
        If IsInitMode() = False Then Exit Sub
        If Trim(txtTimeoutCFS.Text) = "" Then
            txtTimeoutCFS.Focus()
            MsgBox(LoadLangString("9032") & Space(6), MsgBoxStyle.Exclamation, "Module Utility")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Me.TimerSearch.Enabled = True
            Exit Sub
        ElseIf Not IsNumeric(txtTimeoutCFS.Text) Then
            txtTimeoutCFS.Focus()
            MsgBox(LoadLangString("9033") & Space(6), MsgBoxStyle.Exclamation, "Module Utility")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Me.TimerSearch.Enabled = True
            Exit Sub
        ElseIf Val(txtTimeoutCFS.Text) < 0 OrElse Val(txtTimeoutCFS.Text) > 65535 Then
            txtTimeoutCFS.Focus()
            MsgBox(LoadLangString("9034") & " 0 ~ 65535" & Space(6), MsgBoxStyle.Exclamation, "Module Utility")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Me.TimerSearch.Enabled = True
            Exit Sub
        End If

        Dim iTimeoutCFS As Integer
        Dim sTimeoutCFS As String
        Dim iIndex As Integer
        Dim sCmdResp As String
        Dim sExpectedEcho As String
        Dim sFSO As String
        Dim sFSO_Req As String

        sFSO = ""
        sFSO_Req = ""

        ' Errors are resumed silently, so each risky call is followed by an explicit Err.Number or
        ' g_strErrMessage check.
        On Error Resume Next
        If g_isEthernetConnected = False Then
            SerialPort1.DiscardInBuffer()   'COM port的資料buffer清乾淨
            SerialPort1.DiscardOutBuffer()  'COM port送出的buffer清乾淨
            ' Discarding the buffers fails when the serial port is not usable. That case is
            ' recorded as the COM-disconnected message and handled before anything is sent.
            If Err.Number > 0 Then
                g_strErrMessage = "COM" & CStr(g_iCOMPort) & " " & g_strIsDisconnected
                ComIsDisconnected()
                Exit Sub
            End If
        End If
        ''先換算byte format
        For iIndex = 0 To m_iDO - 1
            ' Each button's bit is prepended, so button 0 becomes the last character. With four
            ' buttons tagged 1,0,0,1 the string grows "1", "01", "001", "1001". A Tag other than
            ' "0" or "1" adds no bit.
            If cmdCommFailSafe(iIndex).Tag = "0" Then
                sFSO_Req = "0" & sFSO_Req
            ElseIf cmdCommFailSafe(iIndex).Tag = "1" Then
                sFSO_Req = "1" & sFSO_Req
            End If
        Next
        '二進制轉16進制
        sFSO = "0" & BinToHex(sFSO_Req)

        ' 選擇通訊協定
        If _usingTcp Then
            ' Writes m_iDO coils starting at address 48 with the packed value; station 0 is passed
            ' here rather than g_iStation.
            sCmdResp = Modbus0FH_TCP(0, CStr(48), m_iDO, sFSO)
        Else
            sCmdResp = Modbus0FH_RTU(0, CStr(48), m_iDO, sFSO)
        End If

        ' A 10 ms pause follows each write before the reply and error state are examined.
        System.Threading.Thread.Sleep(10)

        ' The expected reply is the start address and coil count as four hex digits each. For 48
        ' and four outputs that is "0030" & "0004" = "00300004".
        sExpectedEcho = Strings.Right("000" & Hex(48), 4) & Strings.Right("000" & Hex(m_iDO), 4)

        ' A disconnect is checked before the echo, so a lost COM port removes the module's tree
        ' nodes instead of raising the generic error.
        If g_strErrMessage = "COM" & CStr(g_iCOMPort) & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        End If

        If Not (sCmdResp = sExpectedEcho) Then
            ErrHandle()
            Exit Sub
        End If

        iTimeoutCFS = CInt(txtTimeoutCFS.Text)
        sTimeoutCFS = CStr(iTimeoutCFS)
        ' Hex of the numeric text gives the register value that the write should echo. For a
        ' timeout of 300 that is "12C", padded to "012C".
        sExpectedEcho = Strings.Right("000" & Hex(sTimeoutCFS), 4)

        If _usingTcp Then
            sCmdResp = Modbus06H_TCP(0, 176, sTimeoutCFS, False)
        Else
            sCmdResp = Modbus06H_RTU(0, 176, sTimeoutCFS, False)
        End If

        System.Threading.Thread.Sleep(10)

        If g_strErrMessage = "COM" & CStr(g_iCOMPort) & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        End If

        If Not (sCmdResp = sExpectedEcho) Then
            ErrHandle()
            Exit Sub
        End If

        ' The echoed hex is converted back to decimal for the text box, for example "012C" becomes
        ' 300.
        txtTimeoutCFS.Text = CStr(CInt("&H" & sCmdResp))

        ' Power-on outputs are written as the last part of this update. Its handler shows the
        ' success message, so this one shows none of its own.
        cmdUpdatePODO_Click(sender, e)

    End Sub

	Private Sub ReadVersion(ByRef txtPass As System.Windows.Forms.TextBox)
		Dim ResponseData As String
        Dim sVer, sSubVer As String

        sVer = ""
        sSubVer = ""

        ' Marks the log text with four characters taken from the group caption, starting at its
        ' second character, plus the step name.
        g_sLog = Mid(grpARModules.Text, 2, 4) + "ReadVersion"

        ''Read version
        If _usingTcp Then
            ResponseData = Modbus03H_TCP(g_iStation, 212, 1, False)

            ' Over TCP, an "Error" status with a non-empty response stops the read early. Only
            ' then does m_flgReadVer stay False.
            If g_strErrMessage = "Error" AndAlso Not (ResponseData = "") Then
                m_flgReadVer = False
                Exit Sub
            End If
        Else
            ResponseData = Modbus03H_RTU(g_iStation, 212, 1, False)
        End If


        m_flgReadVer = True

        If g_strErrMessage = "OK" AndAlso Not (ResponseData = "") Then       'Read data OK
            ' The single register comes back as four hex digits. The first two are the major and
            ' the last two the minor part, so "0105" is stored as "01.05".
            sVer = Mid(ResponseData, 1, 2)
            sSubVer = Mid(ResponseData, 3, 2)
            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer = sVer & "." & sSubVer
        ElseIf g_strErrMessage = "COM" & CStr(g_iCOMPort) & " " & g_strIsDisconnected Then
            If Not (g_isEthernetConnected) Then
                ComIsDisconnected()
            End If

        End If
        ''read version from array
        txtPass.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer

    End Sub

    Private Function ReadCFS(ByVal flgAlarm As Boolean) As Boolean

        Dim ResponseData As String
        Dim sDO() As String
        Dim iIndex As Integer


        ' When this key matches, the function leaves before any device access and returns the
        ' Boolean default, False.
        If g_sGartatiaKey = "GartatiaKey" Then
            'debug用若使用debug算不需要透過hardware可以用的關鍵參數，只是為了不想透過硬體問題，能讀取到資料，它的值可以隨意是哪一種
            Exit Function
        End If

        ' No read is tried unless the previous exchange left g_strErrMessage as "OK".
        If g_strErrMessage <> "OK" Then
            ReadCFS = False
            Exit Function
        End If

        ResponseData = ""
        ' The array holds one character per output, indices 0 to m_iDO - 1.
        ReDim sDO(m_iDO - 1)
        g_sLog = Mid(grpARModules.Text, 2, 4) + "ReadCFS1"

        If _usingTcp Then        'Ethernet
            ResponseData = Modbus01H_TCP(g_iStation, 48, m_iDO, False)

            If g_strErrMessage = "Error" AndAlso Not (ResponseData = "") Then
                m_flgReadCFS = False
                ReadCFS = False
                Exit Function
            End If
        Else        'COM port
            ResponseData = Modbus01H_RTU(g_iStation, 48, m_iDO, False)
        End If

        m_flgReadCFS = True

        ' When querying has been stopped, the result counts as success but no button or text box
        ' is updated.
        If g_flgStopQuerying Then
            ReadCFS = True
            Exit Function
        ElseIf g_strErrMessage <> "OK" OrElse ResponseData = "" Then
            If g_strErrMessage = "COM" & CStr(g_iCOMPort) & " " & g_strIsDisconnected Then
                RemoveModuleNodes(g_SelectedNode)
            End If
            ' Not binds looser than =, so this is true exactly when flgAlarm is True. Only
            ' alarming calls clear the DI/DO display and show the error.
            If Not flgAlarm = False Then
                ClearDIDOForTimeout("Disconnected")
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "Module Utility")
            End If
            ReadCFS = False
            Exit Function
        Else
            ' Up to eight outputs fit in one byte, turned into bits and reversed so that the first
            ' character belongs to button 0. This undoes the packing in the update handlers.
            If CInt(m_iDO) <= 8 Then
                ResponseData = HexToBin(ResponseData)
                ResponseData = Reverse(ResponseData)
            Else
                Dim Str As String
                Dim s As String

                ' With more outputs, each of the two bytes is reversed on its own, and only the
                ' first four bits of the second are kept. The result is 8 + 4 = 12 positions.
                Str = Mid(ResponseData, 1, 2)
                s = Mid(ResponseData, 3, 2)
                Str = HexToBin(Str)
                Str = Reverse(Str)
                s = HexToBin(s)
                s = Strings.Left(Reverse(s), 4)
                ResponseData = Str + s
            End If

            ''Display data for Fail Safe On/Off
            For iIndex = 0 To m_iDO - 1     'DO buttons
                ' A position beyond the built string yields "", and that button keeps its current
                ' image and Tag.
                sDO(iIndex) = Mid(ResponseData, iIndex + 1, 1)
                If sDO(iIndex) = "0" Then
                    ' Image 5 stands for off ("0") and image 4 for on ("1"), the same pairing used
                    ' by the power-on buttons.
                    cmdCommFailSafe(iIndex).Image = frmMainMDI.Image16.Images(5)
                    cmdCommFailSafe(iIndex).Tag = "0"
                ElseIf sDO(iIndex) = "1" Then
                    cmdCommFailSafe(iIndex).Image = frmMainMDI.Image16.Images(4)
                    cmdCommFailSafe(iIndex).Tag = "1"
                End If
            Next
            g_iSignalFrom = 2
            ''FSO timeout
            g_sLog = Mid(grpARModules.Text, 2, 4) + "ReadCFS2"
            If _usingTcp Then
                ' The second read fetches the fail-safe timeout from register 176, the same
                ' register that cmdUpdateCFS_Click writes.
                ResponseData = Modbus03H_TCP(g_iStation, 176, 1, False)
                If g_strErrMessage = "Error" AndAlso Not (ResponseData = "") Then
                    m_flgReadCFS = False
                    ReadCFS = False
                    Exit Function
                Else
                    m_flgReadCFS = True
                End If
            Else
                ResponseData = Modbus03H_RTU(g_iStation, 176, 1, False)
            End If
            If g_flgStopQuerying Then
                ReadCFS = True
                Exit Function

            ElseIf g_strErrMessage <> "OK" OrElse ResponseData = "" Then
                If g_strErrMessage = "COM" & CStr(g_iCOMPort) & " " & g_strIsDisconnected Then
                    RemoveModuleNodes(g_SelectedNode)
                End If
                If Not flgAlarm = False Then
                    ClearDIDOForTimeout("Disconnected")
                    MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "Module Utility")
                End If

                ReadCFS = False
                Exit Function
            Else
                ' The hex register text becomes a decimal string, for example "012C" becomes
                ' "300".
                ResponseData = CInt("&H" & ResponseData)
                txtTimeoutCFS.Text = ResponseData
            End If
        End If      'G_FLGSTOPQUERYING = FALSE AND READ CFS SUCCESSFULLY
        ReadCFS = True
    End Function

    Private Sub cmdPowerOnDO_Click(ByVal Index As Integer)
        '=====================================================
        ' 各Command Button去接收傳回來的資料
        '=====================================================
        If g_isTreeProcessing Then Exit Sub

        ' Changes are refused until a search has set g_flgUpdate.
        If Not g_flgUpdate Then     'Don't allow searching if selecting general ports
            'Display message to ask users to do Search
            MsgBox(LoadLangString("9031") & Space(6), MsgBoxStyle.Information, "Module Utility")
            Exit Sub
        End If

        If Not g_strErrMessage = "OK" Then
            Exit Sub
        End If

        ' Only the Tag and image change here. The module is not written until cmdUpdatePODO_Click
        ' packs the tags.
        If cmdPowerOnDO(Index).Tag = "0" Then
            cmdPowerOnDO(Index).Image = frmMainMDI.Image16.Images(4)
            cmdPowerOnDO(Index).Tag = "1"
        ElseIf cmdPowerOnDO(Index).Tag = "1" Then
            cmdPowerOnDO(Index).Image = frmMainMDI.Image16.Images(5)
            cmdPowerOnDO(Index).Tag = "0"
        End If
    End Sub
    ''' <summary>
    ''' This and the three handlers below route the four fixed buttons to indices 0 to 3 of the
    ''' shared toggle.
    ''' </summary>
    Private Sub cmdPowerOnDO0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles cmdPowerOnDO0.Click

        cmdPowerOnDO_Click(0)
    End Sub
    Private Sub cmdPowerOnDO1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles cmdPowerOnDO1.Click

        cmdPowerOnDO_Click(1)
    End Sub
    Private Sub cmdPowerOnDO2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles cmdPowerOnDO2.Click

        cmdPowerOnDO_Click(2)
    End Sub
    Private Sub cmdPowerOnDO3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles cmdPowerOnDO3.Click

        cmdPowerOnDO_Click(3)
    End Sub
    Private Sub cmdRestorePODO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles cmdRestorePODO.Click
        Dim flgSuccess As Boolean

        If Not (CommandButtonPreHandle(Me.TimerSearch)) Then Exit Sub

        On Error Resume Next

        If g_isEthernetConnected = False Then
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()
            If Err.Number > 0 Then
                g_strErrMessage = "COM" & CStr(g_iCOMPort) & " " & g_strIsDisconnected
                ComIsDisconnected()
                Exit Sub
            End If
        End If

        'Read previous setting from the module

        flgSuccess = ReadPODO(True)
        ' The timer is restarted whether or not the read succeeded, and the restore message
        ' appears only on success.
        SettingParams(Me.TimerSearch)      'Start Timer

        If Not flgSuccess Then
            Exit Sub
        End If

        MsgBox(LoadLangString("0512") & Space(10), MsgBoxStyle.Information, "Module Utility")
    End Sub

    Private Sub cmdUpdatePODO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles cmdUpdatePODO.Click

        Dim sHex() As String

        Dim sResp, sSend, sDO As String

        sSend = ""
        sDO = ""
        ' sHex is sized but not used in the rest of this method.
        ReDim sHex(10)


        On Error Resume Next  'COM port error

        '先換算byte format
        Dim iIndex As Integer
        ' Bits are packed as in the fail-safe update, button 0 ending up least significant. The
        ' write targets coil address 32.
        For iIndex = 0 To m_iDO - 1
            If cmdPowerOnDO(iIndex).Tag = "0" Then
                sDO = "0" & sDO
            ElseIf cmdPowerOnDO(iIndex).Tag = "1" Then
                sDO = "1" & sDO
            End If
        Next
        sSend = "0" & BinToHex(sDO)

        '選擇通訊協定
        If _usingTcp Then
            sResp = Modbus0FH_TCP(0, CStr(32), m_iDO, sSend)
        Else
            sResp = Modbus0FH_RTU(0, CStr(32), m_iDO, sSend)
        End If

        ' The expected echo is rebuilt in sSend, for example "0020" & "0004" for four outputs
        ' starting at 32.
        sSend = Strings.Right("000" & Hex(32), 4) & Strings.Right("000" & Hex(m_iDO), 4)
        If g_strErrMessage = "COM" & CStr(g_iCOMPort) & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        End If

        If Not (sResp = sSend) Then
            ErrHandle()
            Exit Sub
        End If

        ' Success is reported only when the echo matched; any mismatch goes through ErrHandle
        ' instead.
        SettingForUpdateOK(g_strUpdateSuccess & Space(6), MsgBoxStyle.Information, Me.TimerSearch, True)
    End Sub

    Private Function ReadPODO(ByVal flgAlarm As Boolean) As Boolean
        Dim ResponseData As String
        Dim sDO() As String
        Dim iIndex As Integer


        ' debug啟動
        If g_sGartatiaKey = "GartatiaKey" Then
            Exit Function
        End If

        If Not (g_strErrMessage = "OK") Then
            ReadPODO = False
            Exit Function
        End If

        ResponseData = ""
        ' Same flow as ReadCFS without the timeout register: one coil read at 32, then decoding
        ' into the power-on buttons.
        ReDim sDO(m_iDO - 1)
        g_sLog = Mid(grpARModules.Text, 2, 4) + "ReadPODO1"

        If _usingTcp Then        'Ethernet
            ResponseData = Modbus01H_TCP(g_iStation, 32, m_iDO, False)
            If g_strErrMessage = "Error" AndAlso Not (ResponseData = "") Then
                m_flgReadPODO = False
                ReadPODO = False
                Exit Function
            End If
        Else        'COM port
            ResponseData = Modbus01H_RTU(g_iStation, 32, m_iDO, False)
        End If

        m_flgReadPODO = True

        If g_flgStopQuerying Then
            ReadPODO = True
            Exit Function
        ElseIf Not (g_strErrMessage = "OK") OrElse ResponseData = "" Then
            If g_strErrMessage = "COM" & CStr(g_iCOMPort) & " " & g_strIsDisconnected Then
                RemoveModuleNodes(g_SelectedNode)
            End If
            If Not flgAlarm = False Then
                ClearDIDOForTimeout("Disconnected")
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "Module Utility")
            End If
            ReadPODO = False
            Exit Function
        Else
            If CInt(m_iDO) <= 8 Then
                ResponseData = HexToBin(ResponseData)
                ResponseData = Reverse(ResponseData)
            Else
                Dim Str As String
                Dim s As String

                Str = Mid(ResponseData, 1, 2)
                s = Mid(ResponseData, 3, 2)
                Str = HexToBin(Str)
                Str = Reverse(Str)
                s = HexToBin(s)
                s = Strings.Left(Reverse(s), 4)
                ResponseData = Str + s
            End If

            ''Display data for Power On DO
            For iIndex = 0 To m_iDO - 1     'DO buttons
                sDO(iIndex) = Mid(ResponseData, iIndex + 1, 1)
                If sDO(iIndex) = "0" Then
                    cmdPowerOnDO(iIndex).Image = frmMainMDI.Image16.Images(5)
                    cmdPowerOnDO(iIndex).Tag = "0"
                ElseIf sDO(iIndex) = "1" Then
                    cmdPowerOnDO(iIndex).Image = frmMainMDI.Image16.Images(4)
                    cmdPowerOnDO(iIndex).Tag = "1"
                End If
            Next
            ReadPODO = True
        End If

    End Function

    Private Sub cmdRestoreEthernet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles cmdRestoreEthernet.Click
        Dim flgSuccess As Boolean

        ' The IP-scan bypass flag is reset before the pre-handler runs, so it is cleared even when
        ' the click is rejected.
        m_flgBypassScanIP = False

        If Not (CommandButtonPreHandle(Me.TimerSearch)) Then Exit Sub

        On Error Resume Next

        If g_isEthernetConnected = False Then
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()
            If Err.Number > 0 Then
                g_strErrMessage = "COM" & CStr(g_iCOMPort) & " " & g_strIsDisconnected
                ComIsDisconnected()
                Exit Sub
            End If
        End If

        ' ReadEthernet(True) shows its own alarm on failure, so this handler only adds the success
        ' message.
        flgSuccess = ReadEthernet(True)
        SettingParams(Me.TimerSearch)      'Start Timer
        If Not flgSuccess Then
            Exit Sub
        End If

        MsgBox(LoadLangString("0512") & Space(10), MsgBoxStyle.Information, "Module Utility")
    End Sub

End Class
