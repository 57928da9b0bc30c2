' Writes a module's communication settings as a chain of Modbus 06H single-register writes to
' registers 299 through 304 (address, protocol, baud rate, parity, stop bits, timeout), checking
' each returned value before the next write. It can also read the version register and restore
' WiFi settings. Every write goes over TCP or RTU depending on _useTcp. m_flgExitUpdate blocks a
' second update while one runs. Every exit after it is set clears it again, either directly or
' through ErrHandle or DisconnectedHandle.
Imports System.Threading

Partial Public Class ModuleSettingsForm8
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stops at the first failed step, so registers already written keep their new values.
    ''' </summary>
    Private Sub cmdUpdateModuleCommParameter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdateModuleCommParameter.Click
        Dim sModbusAddr As String
        Dim sRtnValue As String
        Dim m_chStart As String

        If Not CommandButtonPreHandle(TimerSearch) Then
            Exit Sub
        End If

        If isInitMode() = False Then
            Exit Sub
        End If

        'Checking PC COM port linking state
        On Error Resume Next
        ' The flag is set before any device I/O, so a repeated click during the update exits here.
        If m_flgExitUpdate = True Then Exit Sub
        m_flgExitUpdate = True
        If g_isEthernetConnected = False Then
            ' Under On Error Resume Next, discarding the buffers also tests the port: a port that
            ' cannot be used sets Err.Number, which is read as a disconnection.
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()
            If Err.Number > 0 Then
                g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
                Call ComIsDisconnected()
                m_flgExitUpdate = False
                Exit Sub
            End If
        End If


        m_chStart = ""
        Me.Cursor = Cursors.WaitCursor

        m_chStart = txtDec.Text
        Err.Clear()
        ' Builds the expected return value as four hex digits, e.g. "17" gives Hex "11", then
        ' "00011", then "0011"; non-numeric text raises an error caught below.
        sModbusAddr = Strings.Right("000" & Hex(m_chStart), 4)
        If Err.Number <> 0 Then
            Me.Cursor = Cursors.Default
            m_flgExitUpdate = False
            Call SettingParams(TimerSearch)
            Exit Sub
        End If

        If _useTcp = True Then
            ' Unlike ReadVersion, the first argument is 0 rather than g_iStation.
            sRtnValue = Modbus06H_TCP(0, 299, m_chStart, False)
        Else
            sRtnValue = Modbus06H_RTU(0, 299, m_chStart, False)
        End If

        ' A disconnection is recognised only when g_strErrMessage equals this exact COM text; any
        ' other mismatch of the returned value goes to ErrHandle.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call DisconnectedHandle()
            Exit Sub
        ElseIf sRtnValue <> sModbusAddr Then
            Call ErrHandle()
            Exit Sub
        Else
            ' Shows "*" plus the last two hex digits of the returned value, e.g. "0011" gives
            ' "*11".
            txtHex.Text = "*" & Microsoft.VisualBasic.Right(sRtnValue, 2)
        End If

        ' A 50 ms pause separates each pair of register writes.
        Thread.Sleep(50)
        ' Any protocol text other than RTU or ASCII is written as code 0002.
        If cboProtocol.Text = "Modbus-RTU" Then
            m_chStart = "0000"
        ElseIf cboProtocol.Text = "Modbus-ASCII" Then
            m_chStart = "0001"
        Else
            m_chStart = "0002"
        End If

        If _useTcp = True Then
            sRtnValue = Modbus06H_TCP(0, 300, m_chStart, False)
        Else
            sRtnValue = Modbus06H_RTU(0, 300, m_chStart, False)
        End If

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call DisconnectedHandle()
            Exit Sub
        ElseIf sRtnValue <> m_chStart Then
            Call ErrHandle()
            Exit Sub
        End If

        Thread.Sleep(50)
        ' If no entry matches, m_chStart still holds the protocol code from the previous step and
        ' that value is written.
        If cboBaudRate.Text = "1200" Then
            m_chStart = "0000"
        ElseIf cboBaudRate.Text = "2400" Then
            m_chStart = "0001"
        ElseIf cboBaudRate.Text = "4800" Then
            m_chStart = "0002"
        ElseIf cboBaudRate.Text = "9600" Then
            m_chStart = "0003"
        ElseIf cboBaudRate.Text = "14400" Then
            m_chStart = "0004"
        ElseIf cboBaudRate.Text = "19200" Then
            m_chStart = "0005"
        ElseIf cboBaudRate.Text = "28800" Then
            m_chStart = "0006"
        ElseIf cboBaudRate.Text = "38400" Then
            m_chStart = "0007"
        ElseIf cboBaudRate.Text = "57600" Then
            m_chStart = "0008"
        ElseIf cboBaudRate.Text = "115200" Then
            m_chStart = "0009"
        ElseIf cboBaudRate.Text = "230400" Then
            m_chStart = "0010"
        ElseIf cboBaudRate.Text = "460800" Then
            m_chStart = "0011"
        ElseIf cboBaudRate.Text = "921600" Then
            m_chStart = "0012"
        ElseIf cboBaudRate.Text = "1843200" Then
            m_chStart = "0013"
        ElseIf cboBaudRate.Text = "3686400" Then
            m_chStart = "0014"
        ElseIf cboBaudRate.Text = "4500000" Then
            m_chStart = "0015"
        End If

        If _useTcp = True Then
            sRtnValue = Modbus06H_TCP(0, 301, m_chStart, False)
        Else
            sRtnValue = Modbus06H_RTU(0, 301, m_chStart, False)
        End If

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call DisconnectedHandle()
            Exit Sub
        ElseIf sRtnValue = "" Or Val("&H" & sRtnValue) <> Val(m_chStart) Then
            Call ErrHandle()
            Exit Sub
        End If

        Thread.Sleep(50)
        If cboParity.Text = "None" Then
            m_chStart = "0000"
        ElseIf cboParity.Text = "Odd" Then
            m_chStart = "0001"
        ElseIf cboParity.Text = "Even" Then
            m_chStart = "0002"
        End If

        If _useTcp = True Then
            sRtnValue = Modbus06H_TCP(0, 302, m_chStart, False)
        Else
            sRtnValue = Modbus06H_RTU(0, 302, m_chStart, False)
        End If

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call DisconnectedHandle()
            Exit Sub
        ElseIf sRtnValue <> m_chStart Then
            Call ErrHandle()
            Exit Sub
        End If

        Thread.Sleep(50)
        If cboStopBits.Text = "1" Then
            m_chStart = "0000"
        ElseIf cboStopBits.Text = "2" Then
            m_chStart = "0001"
        End If

        If _useTcp = True Then
            sRtnValue = Modbus06H_TCP(0, 303, m_chStart, False)
        Else
            sRtnValue = Modbus06H_RTU(0, 303, m_chStart, False)
        End If

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call DisconnectedHandle()
            Exit Sub
        ElseIf sRtnValue <> m_chStart Then
            Call ErrHandle()
            Exit Sub
        End If

        Thread.Sleep(50)
        ' The timeout is written as the raw text of the box, not converted to hex here.
        m_chStart = txtTimeout.Text


        If _useTcp = True Then
            sRtnValue = Modbus06H_TCP(0, 304, m_chStart, False)
        Else
            sRtnValue = Modbus06H_RTU(0, 304, m_chStart, False)
        End If


        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call DisconnectedHandle()
            Exit Sub
        ElseIf Val("&H" & sRtnValue) <> m_chStart Then
            Call ErrHandle()
            Exit Sub
        End If

        Me.Cursor = Cursors.Default
        m_flgExitUpdate = False

        ' Runs only after all six writes returned matching values.
        Call SettingForUpdateOK(g_strUpdateSuccess, MsgBoxStyle.Information, TimerSearch, True)

    End Sub

    ''' <summary>
    ''' Reports every mismatch as a timeout, clears DI/DO display state, then restores the cursor
    ''' and releases the re-entry flag.
    ''' </summary>
    Private Sub ErrHandle()

        g_strErrMessage = g_strTimeout
        Call ClearDIDOForTimeout("Disconnected")
        Call SettingForTimeout(g_strErrMessage, MsgBoxStyle.Exclamation, TimerSearch, True)
        Me.Cursor = Cursors.Default
        m_flgExitUpdate = False
        Return

    End Sub


    ''' <summary>
    ''' Removes the selected module's nodes from the tree before showing the disconnection message,
    ''' then releases the re-entry flag.
    ''' </summary>
    Private Sub DisconnectedHandle()

        RemoveModuleNodes(g_SelectedNode)
        Me.Cursor = Cursors.Default
        MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
        Me.Cursor = Cursors.Default
        m_flgExitUpdate = False
        Return

    End Sub

    ''' <summary>
    ''' Reads one register (212) from g_iStation using TCP, RTU or ASCII. It joins the first two and
    ''' next two characters with a dot, e.g. "0102" gives "01.02". On failure the box shows the
    ''' version already stored for the module.
    ''' </summary>
    Private Sub ReadVersion(ByRef txtPass As TextBox)
        Dim sRcv As String
        Dim sModule As String
        Dim sYear As String

        sModule = ""
        sYear = ""
        ' The log tag is characters 2 to 5 of the group caption followed by "ReadVersion".
        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadVersion"


        If _useTcp = True Then
            sRcv = Modbus03H_TCP(g_iStation, 212, 1, False)
        ElseIf g_sProtocol = "RTU" Then
            sRcv = Modbus03H_RTU(g_iStation, 212, 1, False)
        Else
            sRcv = Modbus03H_ASCII(g_iStation, 212, 1, False)
        End If

        If g_strErrMessage = "OK" And sRcv <> "" Then
            sModule = Mid(sRcv, 1, 2)
            sYear = Mid(sRcv, 3, 2)
            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer = sModule & "." & sYear
        ElseIf g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            If g_isEthernetConnected = False Then
                Call ComIsDisconnected()
            End If
        End If

        txtPass.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer

    End Sub

    ''' <summary>
    ''' Restores WiFi settings by calling ReadWiFi(True), then reports the outcome; it does not use
    ''' m_flgExitUpdate.
    ''' </summary>
    Private Sub cmdRestoreWiFi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestoreWiFi.Click

        Dim flgSuccess As Boolean

        m_flgBypassScanIP = False
        If Not CommandButtonPreHandle(TimerSearch) Then
            Exit Sub
        End If
        'Checking PC COM port linking state
        On Error Resume Next
        If g_isEthernetConnected = False Then
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()
            If Err.Number > 0 Then
                g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
                Call ComIsDisconnected()
                Exit Sub
            End If
        End If

        Err.Clear()
        ' Errors raised inside ReadWiFi are held by On Error Resume Next, so SettingParams still
        ' runs before any message is shown.
        flgSuccess = ReadWiFi(True)
        Call SettingParams(TimerSearch)
        If Err.Number <> 0 Then MsgBox(Err.Description & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
        If flgSuccess = False Then Exit Sub
        ' The success message appears only when ReadWiFi returned True.
        MsgBox(LoadLangString("0512") & Space(10), MsgBoxStyle.Information, "DRADETO")

    End Sub

End Class
