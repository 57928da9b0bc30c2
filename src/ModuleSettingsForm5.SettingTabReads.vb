Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class ModuleSettingsForm5
    Inherits System.Windows.Forms.Form

    ' The reads of the 1060N setting tabs (counter and timer setting values, remarks, password,
    ' stop control) and the password prompt, written for this screen from their callers.
    ' Known from the rest of the program: the password is four registers from &HF0, two
    ' characters each, low byte first (frmMainMDI module search); the current counters are 119 to
    ' 134 and the current timers 139 to 154. The other addresses appear nowhere else in the
    ' program; they are set here, one block of 20 registers before each current-value block, and
    ' are the only place to change if the module's map says otherwise.
    Private Const COUNTER_SET_REG As Integer = 79
    Private Const TIMER_SET_REG As Integer = 99
    Private Const STOP_CONTROL_REG As Integer = 155
    Private Const REMARKS_REG As Integer = 160
    Private Const PASSWORD_REG As Integer = &HF0

    ''' <summary>
    ''' Asks for the module password at level 3. A match marks the module verified for the rest
    ''' of the session and keeps the password as the token the writes send to register 48 first.
    ''' Cancel or a wrong password returns False and nothing is written.
    ''' </summary>
    Private Function VerifiedPwd() As Boolean
        Dim sInput As String

        sInput = InputBox(LoadLangString("1501"), "Module Setup")
        If sInput = "" Then Return False

        If sInput <> m_sPassword Then
            MsgBox(LoadLangString("1502") & Space(6), MsgBoxStyle.Exclamation, "Module Setup")
            Return False
        End If

        m_sVerified = sInput
        m_isVerified = True
        g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVerified = m_sVerified
        g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).isVerified = True
        Return True
    End Function

    ''' <summary>
    ''' Reads iCount holding registers from iAddr with the screen's protocol. An empty string
    ''' means the read failed; the failure is then handled as in ReadCFS.
    ''' </summary>
    Private Function ReadRegisters(ByVal iAddr As Integer, ByVal iCount As Integer, ByVal flgAlarm As Boolean) As String
        Dim sReceive As String = ""

        If g_sProtocol = "RTU" Then
            sReceive = Modbus03H_RTU(g_iStation, iAddr, iCount, False)
        ElseIf g_sProtocol = "ASCII" Then
            sReceive = Modbus03H_ASCII(g_iStation, iAddr, iCount, False)
            System.Threading.Thread.Sleep(10)
        End If

        If g_strErrMessage <> "OK" OrElse sReceive = "" Then
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then RemoveModuleNodes(g_SelectedNode)
            If flgAlarm Then
                ClearDIDOForTimeout("Disconnected")
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "Module Setup")
            End If
            Return ""
        End If
        Return sReceive
    End Function

    ''' <summary>
    ''' Text kept two characters per register, low byte first, zero bytes dropped: register
    ''' "3132" gives "21", as the module search decodes the password.
    ''' </summary>
    Private Function RegistersToText(ByVal sReceive As String) As String
        Dim i As Integer
        Dim sLow, sHigh, sText As String

        sText = ""
        For i = 0 To Len(sReceive) \ 4 - 1
            sLow = Mid(sReceive, i * 4 + 3, 2)
            sHigh = Mid(sReceive, i * 4 + 1, 2)
            If sLow <> "00" Then sText = sText & Chr(CInt(Val("&H" & sLow)))
            If sHigh <> "00" Then sText = sText & Chr(CInt(Val("&H" & sHigh)))
        Next i
        Return sText
    End Function

    Private Function ReadCounter(ByVal flgAlarm As Boolean) As Boolean
        Dim sReceive As String
        Dim i As Integer

        If g_sGartatiaKey = "GartatiaKey" Then Return False
        If g_strErrMessage <> "OK" Then Return False

        g_sLog = Mid(Me.grpARModules.Text, 2, 4) & "ReadCounter"
        sReceive = ReadRegisters(COUNTER_SET_REG, 16, flgAlarm)
        If g_flgStopQuerying Then Return True
        If sReceive = "" Then Return False

        ' One register per counter, shown in decimal: "00FF" shows 255.
        For i = 0 To UBound(txtC)
            txtC(i).Text = Val("&H" & Mid(sReceive, i * 4 + 1, 4))
        Next i
        Return True
    End Function

    Private Function ReadTimer(ByVal flgAlarm As Boolean) As Boolean
        Dim sReceive As String
        Dim i As Integer

        If g_sGartatiaKey = "GartatiaKey" Then Return False
        If g_strErrMessage <> "OK" Then Return False

        g_sLog = Mid(Me.grpARModules.Text, 2, 4) & "ReadTimer"
        sReceive = ReadRegisters(TIMER_SET_REG, 16, flgAlarm)
        If g_flgStopQuerying Then Return True
        If sReceive = "" Then Return False

        For i = 0 To UBound(txtT)
            txtT(i).Text = Val("&H" & Mid(sReceive, i * 4 + 1, 4))
        Next i
        Return True
    End Function

    Private Function ReadRemarks(ByVal flgAlarm As Boolean) As Boolean
        Dim sReceive As String

        If g_sGartatiaKey = "GartatiaKey" Then Return False
        If g_strErrMessage <> "OK" Then Return False

        ' 64 characters at most (txtRemarks.MaxLength), two per register.
        g_sLog = Mid(Me.grpARModules.Text, 2, 4) & "ReadRemarks"
        sReceive = ReadRegisters(REMARKS_REG, 32, flgAlarm)
        If g_flgStopQuerying Then Return True
        If sReceive = "" Then Return False

        txtRemarks.Text = RegistersToText(sReceive)
        Return True
    End Function

    Private Function ReadPassword(ByVal flgAlarm As Boolean) As Boolean
        Dim sReceive As String

        If g_sGartatiaKey = "GartatiaKey" Then Return False
        If g_strErrMessage <> "OK" Then Return False

        ' Eight characters at most (txtPassword.MaxLength), two per register.
        g_sLog = Mid(Me.grpARModules.Text, 2, 4) & "ReadPassword"
        sReceive = ReadRegisters(PASSWORD_REG, 4, flgAlarm)
        If g_flgStopQuerying Then Return True
        If sReceive = "" Then Return False

        txtPassword.Text = RegistersToText(sReceive)
        Return True
    End Function

    Private Function ReadStopControl(ByVal flgAlarm As Boolean) As Boolean
        Dim sReceive As String

        If g_sGartatiaKey = "GartatiaKey" Then Return False
        If g_strErrMessage <> "OK" Then Return False

        g_sLog = Mid(Me.grpARModules.Text, 2, 4) & "ReadStopControl"
        sReceive = ReadRegisters(STOP_CONTROL_REG, 1, flgAlarm)
        If g_flgStopQuerying Then Return True
        If sReceive = "" Then Return False

        ' 0 is "non-Stop" and 1 is "Stop", the two items of cboStopControl.
        If Val("&H" & sReceive) = 0 Then
            cboStopControl.Text = "non-Stop"
        Else
            cboStopControl.Text = "Stop"
        End If
        Return True
    End Function

End Class
