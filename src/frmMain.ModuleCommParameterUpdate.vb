' Writes the serial communication settings entered on the form into the selected module and
' confirms each one, then hands control back to a polling timer. The click handler goes through
' holding registers at address 0 in a fixed order: 299 device address, 300 protocol, 301 baud
' rate, 302 parity, 303 stop bits and 304 RF wait time, skipping some by module type. Each step
' writes with Modbus06H_RTU and checks the echoed value, then reads back with Modbus03H_RTU until
' it matches or the retries run out. Every exit taken after m_flgExitUpdate is set clears it
' again, and the mismatch, error and success paths end in a Setting procedure that re-enables the
' chosen timer.
Imports System.Threading
Imports System.Text
Imports System.Convert
Imports Microsoft.Office.Interop
Imports System.Runtime.InteropServices

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Set module params"
    ''' <summary>
    ''' Each register step has three possible endings. A disconnect removes the module's tree nodes
    ''' and shows a message. A wrong echo or repeated wrong readback goes through
    ''' SettingForTimeout_Main. Otherwise the sequence moves on to the next register, and after the
    ''' last one it reports success.
    ''' </summary>
    Private Sub cmdUpdateModuleCommParameter_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdUpdateModuleCommParameter.Click
        ' Retry counter for the readback loops, reset to 0 before each register step.
        Dim i As Integer
        Dim sData As String
        Dim sMsgReturn As String
        Dim sOriginalData As String
        ' Holds the readback of the register being verified; in the address and baud steps it is
        ' compared as a number rather than as text.
        Dim sWriteBack As String

        ' Command Pre-handle
        Dim TimerToUse As System.Windows.Forms.Timer
        ' Module type "3030" is polled by TimerSearchAudio, and every other type by TimerSearch.
        ' The timer chosen here is the one the Setting procedures switch back on when the sequence
        ' ends.
        If m_sModuleType = "3030" Then
            TimerToUse = TimerSearchAudio
        Else
            TimerToUse = TimerSearch
        End If

        ' When the pre-handling call returns False, the handler leaves before touching the port or
        ' the reentry flag.
        If CommandButtonPreHandle(TimerToUse) = False Then Exit Sub

        ' Up to the buffer discard, runtime errors do not raise. A failing port call only sets Err,
        ' which is tested right after the buffer discard.
        On Error Resume Next
        ' m_flgExitUpdate guards against reentry. A second click while an update is still running
        ' leaves at once. Because of that, every later exit path has to set the flag back to
        ' False.
        If m_flgExitUpdate = True Then Exit Sub
        m_flgExitUpdate = True
        ''''''''''''''''''
        SerialPort1.DiscardInBuffer()
        ' Both buffers are emptied so stale bytes from earlier polling cannot be taken as the
        ' reply to the first write.
        SerialPort1.DiscardOutBuffer()
        ''''''''''''''''''
        ' COM port is disconnected
        If Err.Number > 0 Then
            ' The disconnect message is built in the same "COM<port> <text>" form that every later
            ' step compares g_strErrMessage against.
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            m_flgExitUpdate = False
            Exit Sub
        End If

        ' From here on, a runtime error ends the sequence through UpdateFailed.
        On Error GoTo UpdateFailed

        sOriginalData = ""
        ' The wait cursor stays on until one of the exits below restores it.
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        ' Module types 2401U and 3450 skip the address register, so their address is left
        ' unchanged.
        If (m_sModuleType = "2401U" OrElse m_sModuleType = "3450") = False Then

            'update device Address 新地址(模块命令设置的第一个参数)
            i = 0

            ' The new address is taken from the decimal text box.
            sOriginalData = txtDec.Text
            ' This builds the four-digit hex text the module is expected to echo. For example, 18
            ' becomes Hex "12", then "00012", and the right four characters give "0012".
            sData = Strings.Right("000" & Hex(sOriginalData), 4)

            ' Writes register 299 with function 06, slave address 0. The step only goes on if the
            ' returned text equals sData exactly.
            sMsgReturn = Modbus06H_RTU(0, 299, sOriginalData, False)
            ' g_iDelay pauses between frames. It is used after every write and read in this
            ' handler.
            Thread.Sleep(g_iDelay)

            ' module is disconnected or timeout 
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then

                ' Disconnection is detected only when g_strErrMessage equals the disconnect text
                ' exactly. Any other error text falls through to the echo comparison.
                RemoveModuleNodes(m_SelectedNode)

                Me.Cursor = System.Windows.Forms.Cursors.Default

                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
                Me.Cursor = System.Windows.Forms.Cursors.Default
                m_flgExitUpdate = False
                Exit Sub
            ElseIf sMsgReturn <> sData Then

                ' A wrong echo is reported with whatever g_strErrMessage already holds. Only the
                ' readback loops replace it with g_strTimeout.
                ClearDIDOForTimeout()
                SettingForTimeout_Main(g_strErrMessage, MsgBoxStyle.Exclamation, TimerToUse)
                Me.Cursor = System.Windows.Forms.Cursors.Default
                m_flgExitUpdate = False
                Exit Sub
            Else
                'Display translate data
                txtHex.Text = "*" & Strings.Right(sMsgReturn, 2)
            End If

            ' Readback loop. Each mismatch raises i and waits 100 ms. The first three mismatches
            ' take i to 3, and the fourth ends in a timeout, so at most four reads are made.
            Do
                sWriteBack = Modbus03H_RTU(0, 299, 1, False)
                Thread.Sleep(g_iDelay)

                ' The hex reply is turned into a number, so for example "0012" becomes 18, which
                ' can then be compared with the decimal entry from the text box.
                sWriteBack = Val("&H" & sWriteBack)

                ' module is disconnected or timeout 
                If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then

                    RemoveModuleNodes(m_SelectedNode)

                    Me.Cursor = System.Windows.Forms.Cursors.Default

                    MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
                    Me.Cursor = System.Windows.Forms.Cursors.Default
                    m_flgExitUpdate = False
                    Exit Sub
                End If

                If sWriteBack <> Val(sOriginalData) Then
                    If i < 3 Then
                        i = i + 1
                    Else
                        ' Time out
                        g_strErrMessage = g_strTimeout

                        ClearDIDOForTimeout()
                        SettingForTimeout_Main(g_strErrMessage, MsgBoxStyle.Exclamation, TimerToUse)
                        Me.Cursor = System.Windows.Forms.Cursors.Default
                        m_flgExitUpdate = False
                        'When has timeout, then quit
                        Exit Sub

                    End If

                    Thread.Sleep(100)
                Else
                    Exit Do
                End If

            Loop

        End If

        ' Communication protocol (Modbus original protocol)
        If m_sModuleType <> "3450" Then
            ' The protocol register 300 is written for every type except 3450. The codes are 0 for
            ' Modbus-RTU, 1 for Modbus-ASCII and 2 for any other selection.
            i = 0

            If cboProtocol.Text = "Modbus-RTU" Then
                sOriginalData = "0000"
            ElseIf cboProtocol.Text = "Modbus-ASCII" Then
                sOriginalData = "0001"
            Else
                sOriginalData = "0002"
            End If

            ' For this step both the echo and the readback are compared as text, so the reply must
            ' be exactly the four characters "0000", "0001" or "0002".
            sMsgReturn = Modbus06H_RTU(0, 300, sOriginalData, False)
            Thread.Sleep(g_iDelay)

            ' module is disconnected or timeout 
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then

                RemoveModuleNodes(m_SelectedNode)

                Me.Cursor = System.Windows.Forms.Cursors.Default

                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
                Me.Cursor = System.Windows.Forms.Cursors.Default
                m_flgExitUpdate = False
                Exit Sub
            ElseIf sMsgReturn <> sOriginalData Then

                ClearDIDOForTimeout()
                SettingForTimeout_Main(g_strErrMessage, MsgBoxStyle.Exclamation, TimerToUse)
                Me.Cursor = System.Windows.Forms.Cursors.Default
                m_flgExitUpdate = False
                Exit Sub
            End If

            Do
                sWriteBack = Modbus03H_RTU(0, 300, 1, False)
                Thread.Sleep(g_iDelay)

                ' module is disconnected or timeout 
                If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then

                    RemoveModuleNodes(m_SelectedNode)

                    Me.Cursor = System.Windows.Forms.Cursors.Default

                    MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
                    Me.Cursor = System.Windows.Forms.Cursors.Default
                    m_flgExitUpdate = False
                    Exit Sub
                End If

                If sWriteBack <> sOriginalData Then
                    If i < 3 Then
                        i = i + 1
                    Else
                        g_strErrMessage = g_strTimeout

                        ClearDIDOForTimeout()
                        SettingForTimeout_Main(g_strErrMessage, MsgBoxStyle.Exclamation, TimerToUse)
                        Me.Cursor = System.Windows.Forms.Cursors.Default
                        m_flgExitUpdate = False
                        'When has timeout, then quit
                        Exit Sub
                    End If

                    Thread.Sleep(100)
                Else
                    Exit Do
                End If
            Loop
        End If ' communication procotol

        ' update device Baud rate
        i = 0

        ' Baud rate register 301 uses two code tables. Type 3450 counts from 300 baud, and all
        ' other types count from 1200 baud up to 4500000. The same rate can therefore map to
        ' different codes, for example 9600 is "0005" for 3450 and "0003" for the rest.
        If m_sModuleType = "3450" Then
            If cboBaudRate.Text = "300" Then
                sOriginalData = "0000"
            ElseIf cboBaudRate.Text = "600" Then
                sOriginalData = "0001"
            ElseIf cboBaudRate.Text = "1200" Then
                sOriginalData = "0002"
            ElseIf cboBaudRate.Text = "2400" Then
                sOriginalData = "0003"
            ElseIf cboBaudRate.Text = "4800" Then
                sOriginalData = "0004"
            ElseIf cboBaudRate.Text = "9600" Then
                sOriginalData = "0005"
            ElseIf cboBaudRate.Text = "14400" Then
                sOriginalData = "0006"
            ElseIf cboBaudRate.Text = "19200" Then
                sOriginalData = "0007"
            ElseIf cboBaudRate.Text = "28800" Then
                sOriginalData = "0008"
            ElseIf cboBaudRate.Text = "38400" Then
                sOriginalData = "0009"
            ElseIf cboBaudRate.Text = "57600" Then
                sOriginalData = "0010"
            ElseIf cboBaudRate.Text = "115200" Then
                sOriginalData = "0011"
            End If
        Else
            If cboBaudRate.Text = "1200" Then
                sOriginalData = "0000"
            ElseIf cboBaudRate.Text = "2400" Then
                sOriginalData = "0001"
            ElseIf cboBaudRate.Text = "4800" Then
                sOriginalData = "0002"
            ElseIf cboBaudRate.Text = "9600" Then
                sOriginalData = "0003"
            ElseIf cboBaudRate.Text = "14400" Then
                sOriginalData = "0004"
            ElseIf cboBaudRate.Text = "19200" Then
                sOriginalData = "0005"
            ElseIf cboBaudRate.Text = "28800" Then
                sOriginalData = "0006"
            ElseIf cboBaudRate.Text = "38400" Then
                sOriginalData = "0007"
            ElseIf cboBaudRate.Text = "57600" Then
                sOriginalData = "0008"
            ElseIf cboBaudRate.Text = "115200" Then
                sOriginalData = "0009"
            ElseIf cboBaudRate.Text = "230400" Then
                sOriginalData = "0010"
            ElseIf cboBaudRate.Text = "460800" Then
                sOriginalData = "0011"
            ElseIf cboBaudRate.Text = "921600" Then
                sOriginalData = "0012"
            ElseIf cboBaudRate.Text = "1843200" Then
                sOriginalData = "0013"
            ElseIf cboBaudRate.Text = "3686400" Then
                sOriginalData = "0014"
            ElseIf cboBaudRate.Text = "4500000" Then
                sOriginalData = "0015"
            End If
        End If

        ' From here the echo and the readback are read as hex and compared with Val of the code.
        ' An empty reply also counts as a mismatch, so it leads to the timeout handling instead of
        ' passing as zero.
        sMsgReturn = Modbus06H_RTU(0, 301, sOriginalData, False)
        Thread.Sleep(g_iDelay)

        ' module is disconnected or timeout 
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then

            RemoveModuleNodes(m_SelectedNode)

            Me.Cursor = System.Windows.Forms.Cursors.Default

            MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            m_flgExitUpdate = False
            Exit Sub
        ElseIf sMsgReturn = "" Or Val("&H" & sMsgReturn) <> Val(sOriginalData) Then

            ClearDIDOForTimeout()
            SettingForTimeout_Main(g_strErrMessage, MsgBoxStyle.Exclamation, TimerToUse)
            Me.Cursor = System.Windows.Forms.Cursors.Default
            m_flgExitUpdate = False
            Exit Sub
        End If

        Do
            sWriteBack = Modbus03H_RTU(0, 301, 1, False)
            Thread.Sleep(g_iDelay)

            ' module is disconnected or timeout 
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then

                RemoveModuleNodes(m_SelectedNode)

                Me.Cursor = System.Windows.Forms.Cursors.Default

                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
                Me.Cursor = System.Windows.Forms.Cursors.Default
                m_flgExitUpdate = False
                Exit Sub
            End If

            If sWriteBack = "" Or Val("&H" & sWriteBack) <> Val(sOriginalData) Then
                If i < 3 Then
                    i = i + 1
                Else
                    g_strErrMessage = g_strTimeout

                    ClearDIDOForTimeout()
                    SettingForTimeout_Main(g_strErrMessage, MsgBoxStyle.Exclamation, TimerToUse)
                    Me.Cursor = System.Windows.Forms.Cursors.Default
                    m_flgExitUpdate = False
                    'When has timeout, then quit
                    Exit Sub
                End If

                Thread.Sleep(100)
            Else
                Exit Do
            End If

        Loop

        'update device Parity
        i = 0

        ' Parity codes for register 302 are None 0, Odd 1 and Even 2. The echo and readback checks
        ' compare text, as in the protocol step.
        If cboParity.Text = "None" Then
            sOriginalData = "0000"
        ElseIf cboParity.Text = "Odd" Then
            sOriginalData = "0001"
        ElseIf cboParity.Text = "Even" Then
            sOriginalData = "0002"
        End If

        sMsgReturn = Modbus06H_RTU(0, 302, sOriginalData, False)
        Thread.Sleep(g_iDelay)

        ' module is disconnected or timeout 
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then

            RemoveModuleNodes(m_SelectedNode)

            Me.Cursor = System.Windows.Forms.Cursors.Default

            MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            m_flgExitUpdate = False
            Exit Sub
        ElseIf sMsgReturn <> sOriginalData Then

            ClearDIDOForTimeout()
            SettingForTimeout_Main(g_strErrMessage, MsgBoxStyle.Exclamation, TimerToUse)
            Me.Cursor = System.Windows.Forms.Cursors.Default
            m_flgExitUpdate = False
            Exit Sub
        End If

        Do
            sWriteBack = Modbus03H_RTU(0, 302, 1, False)
            Thread.Sleep(g_iDelay)

            ' module is disconnected or timeout 
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then

                RemoveModuleNodes(m_SelectedNode)

                Me.Cursor = System.Windows.Forms.Cursors.Default

                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
                Me.Cursor = System.Windows.Forms.Cursors.Default
                m_flgExitUpdate = False
                Exit Sub
            End If

            If sWriteBack <> sOriginalData Then
                If i < 3 Then
                    i = i + 1
                Else
                    g_strErrMessage = g_strTimeout

                    ClearDIDOForTimeout()
                    SettingForTimeout_Main(g_strErrMessage, MsgBoxStyle.Exclamation, TimerToUse)
                    Me.Cursor = System.Windows.Forms.Cursors.Default
                    m_flgExitUpdate = False
                    'When has timeout, then quit
                    Exit Sub
                End If

                Thread.Sleep(100)
            Else
                Exit Do
            End If
        Loop

        'update device Stop Bit
        i = 0

        ' Stop bit codes for register 303 are 0 for one stop bit and 1 for two.
        If cboStopBits.Text = "1" Then
            sOriginalData = "0000"
        ElseIf cboStopBits.Text = "2" Then
            sOriginalData = "0001"
        End If

        sMsgReturn = Modbus06H_RTU(0, 303, sOriginalData, False)

        ' longer delay for the 3016 modules
        If (m_sModuleType = "3016" OrElse m_sModuleType = "3016U") Then
            ' Types 3016 and 3016U get a fixed 3000 ms wait after this write, instead of g_iDelay,
            ' before the reply is checked.
            Thread.Sleep(3000)
        Else
            Thread.Sleep(g_iDelay)
        End If

        ' module is disconnected or timeout 
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then

            RemoveModuleNodes(m_SelectedNode)

            Me.Cursor = System.Windows.Forms.Cursors.Default

            MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            m_flgExitUpdate = False
            Exit Sub
        ElseIf sMsgReturn <> sOriginalData Then

            ClearDIDOForTimeout()
            SettingForTimeout_Main(g_strErrMessage, MsgBoxStyle.Exclamation, TimerToUse)
            Me.Cursor = System.Windows.Forms.Cursors.Default
            m_flgExitUpdate = False
            Exit Sub
        End If

        Do
            sWriteBack = Modbus03H_RTU(0, 303, 1, False)
            Thread.Sleep(g_iDelay)

            ' module is disconnected or timeout 
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then

                RemoveModuleNodes(m_SelectedNode)

                Me.Cursor = System.Windows.Forms.Cursors.Default

                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
                Me.Cursor = System.Windows.Forms.Cursors.Default
                m_flgExitUpdate = False
                Exit Sub
            End If

            If sWriteBack <> sOriginalData Then
                If i < 3 Then
                    i = i + 1
                Else
                    g_strErrMessage = g_strTimeout

                    ClearDIDOForTimeout()
                    SettingForTimeout_Main(g_strErrMessage, MsgBoxStyle.Exclamation, TimerToUse)
                    Me.Cursor = System.Windows.Forms.Cursors.Default
                    m_flgExitUpdate = False
                    'When has timeout, then quit
                    Exit Sub
                End If

                Thread.Sleep(100)
            Else
                Exit Do
            End If
        Loop

        ' update device RF wait time
        If m_sModuleType = "3450" Then
            i = 0
            ' The RF wait time register 304 is written only for type 3450. The decimal entry is
            ' converted to four hex digits the same way as the address.
            sOriginalData = txtRFWait.Text
            sData = Strings.Right("000" & Hex(sOriginalData), 4)

            sMsgReturn = Modbus06H_RTU(0, 304, sOriginalData, False)
            Thread.Sleep(g_iDelay)

            ' module is disconnected or timeout 
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then

                RemoveModuleNodes(m_SelectedNode)

                Me.Cursor = System.Windows.Forms.Cursors.Default

                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
                Me.Cursor = System.Windows.Forms.Cursors.Default
                m_flgExitUpdate = False
                Exit Sub
            ElseIf sMsgReturn <> sData Then

                ClearDIDOForTimeout()
                SettingForTimeout_Main(g_strErrMessage, MsgBoxStyle.Exclamation, TimerToUse)
                Me.Cursor = System.Windows.Forms.Cursors.Default
                m_flgExitUpdate = False
                Exit Sub
            End If

            Do
                sWriteBack = Modbus03H_RTU(0, 304, 1, False)
                Thread.Sleep(g_iDelay)

                ' module is disconnected or timeout 
                If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then

                    RemoveModuleNodes(m_SelectedNode)

                    Me.Cursor = System.Windows.Forms.Cursors.Default

                    MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
                    Me.Cursor = System.Windows.Forms.Cursors.Default
                    m_flgExitUpdate = False
                    Exit Sub
                End If

                ' Unlike the address step, the readback here is compared as text against the
                ' padded hex string sData.
                If sWriteBack <> sData Then
                    If i < 3 Then
                        i = i + 1
                    Else
                        ' Time out
                        g_strErrMessage = g_strTimeout

                        ClearDIDOForTimeout()
                        SettingForTimeout_Main(g_strErrMessage, MsgBoxStyle.Exclamation, TimerToUse)
                        Me.Cursor = System.Windows.Forms.Cursors.Default
                        m_flgExitUpdate = False
                        'When has timeout, then quit
                        Exit Sub

                    End If

                    Thread.Sleep(100)
                Else
                    Exit Do
                End If

            Loop

        End If

        ' Every register was written and confirmed, so the cursor and the reentry flag are reset
        ' before success is reported.
        Me.Cursor = System.Windows.Forms.Cursors.Default
        m_flgExitUpdate = False

        m_flgByPass = True
        ' Ticks count 100-nanosecond units, so dividing by 10000 gives milliseconds. For example,
        ' 12,345,678 ticks gives Int(1234.5678), which is 1234.
        m_dwTimeOutTick = Int(Now.Ticks / 10000)

        ' On success the timer is re-enabled before the message box opens, which is the reverse of
        ' the timeout path.
        SettingForUpdateOK_Main(g_strUpdateSuccess, MsgBoxStyle.Information, TimerToUse)
        Exit Sub

' Any runtime error after On Error GoTo lands here. Its description becomes the message, and the
' cleanup matches the timeout path.
UpdateFailed:
        g_strErrMessage = Err.Description
        Me.Cursor = System.Windows.Forms.Cursors.Default
        m_flgExitUpdate = False
        ClearDIDOForTimeout()
        SettingForTimeout_Main(g_strErrMessage, MsgBoxStyle.Exclamation, TimerToUse)

    End Sub

#End Region

#Region "Setting procedure"
    ''' <summary>
    ''' Used for every failure except a disconnect. It restores the cursor and shows the message,
    ''' and then resets g_iSignalFrom to 1 and clears g_flgCmdPressing.
    ''' </summary>
    Private Sub SettingForTimeout_Main(ByVal sMessage As String, ByVal stylePass As MsgBoxStyle, _
                                  ByRef TimerPass As System.Windows.Forms.Timer)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        ' Space(6) pads the text inside the message box. Because MsgBox blocks, the timer stays
        ' off until the user closes the dialog.
        MsgBox(sMessage & Space(6), stylePass, "DRADETO")
        g_iSignalFrom = 1
        g_flgCmdPressing = False
        ' trun on timer to ByPass
        TimerPass.Enabled = True
    End Sub

    ''' <summary>
    ''' Same reset as the timeout procedure, but the timer is re-enabled first. The message box is
    ''' shown only when flgMsgBox is True, which is the default.
    ''' </summary>
    Private Sub SettingForUpdateOK_Main(ByVal sMessage As String, ByVal stylePass As MsgBoxStyle, _
                                      ByRef TimerPass As System.Windows.Forms.Timer, Optional ByVal flgMsgBox As Boolean = True)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        g_iSignalFrom = 1
        g_flgCmdPressing = False
        ' trun on timer to ByPass
        TimerPass.Enabled = True
        If flgMsgBox Then MsgBox(sMessage & Space(6), stylePass, "DRADETO")
    End Sub

    ''' <summary>
    ''' Performs the same state reset and timer restart as the other two procedures, without showing
    ''' any message.
    ''' </summary>
    Private Sub SettingParams_Main(ByRef TimerPass As System.Windows.Forms.Timer)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        g_iSignalFrom = 1
        g_flgCmdPressing = False
        ' trun on timer to ByPass
        TimerPass.Enabled = True
    End Sub
#End Region


End Class
