' Handles the main window's controller-settings buttons and text boxes: writing a four-word ID
' code and an RF control mode to the selected Modbus station, filtering numeric entry fields,
' stopping logging when the interval changes, and opening the Wi-Fi and database windows. Each
' write button first passes CommandButtonPreHandle, which refuses while the tree is busy or a
' communication error is pending and otherwise stops the caller's timer and marks a command in
' progress. ID code words go out one register at a time through UpdateIDCode, which reports
' failure through the shared m_flgIDCodeWriteFailed field that the caller checks after every
' write. Opening the database window disables refresh, clock and tree controls, and
' DBControllerClosed turns them back on when that window closes. A chain of group-box clicks steps
' g_sGartatiaKey through a fixed sequence of values.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Management
Imports System.Net.Sockets
Imports System.Drawing.Color
Imports System.Threading
Imports System.Text

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ' RF module settings
    Private m_flgIDCodeWriteFailed As Boolean
#Region "Event handle... buttons, textBox"
    ''' <summary>
    ''' Reads two four-digit hex boxes and replaces each digit with a two-character code from a
    ''' fixed table. It writes the result as four words to addresses 399 to 402 and stops at the
    ''' first failed write; if all four succeed, it reads the code back and reports success. The
    ''' boxes are checked in order, so the focus lands on the first bad one.
    ''' </summary>
    Private Sub cmdUpdateIDCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdateIDCode.Click
        Dim sHex() As String
        Dim sByte1, sByte2, sByte3, sByte4 As String
        Dim i As Integer
        Dim flgNo0F As Boolean
        Dim IDCode(4) As String
        IDCode(1) = Mid(Me.txtIDCode1.Text, 1, 2)
        IDCode(2) = Mid(Me.txtIDCode1.Text, 3, 4)
        IDCode(3) = Mid(Me.txtIDCode3.Text, 1, 2)
        IDCode(4) = Mid(Me.txtIDCode3.Text, 3, 4)
        flgNo0F = False
        '  Validation
        Me.txtIDCode1.Text = Trim(Me.txtIDCode1.Text)
        ' The trimmed text must be exactly four characters long and must parse as hex once "&H" is
        ' put in front; "12ab" passes, while "123" and "12G4" fail, show message 9037 and leave
        ' the focus in this box.
        If Len(Me.txtIDCode1.Text) = 4 Then
            flgNo0F = IsNumeric("&H" & Me.txtIDCode1.Text)
            If flgNo0F Then GoTo Check2
        End If
        Me.txtIDCode1.Focus()
        MsgBox(modOperation.LoadLangString(9037) & Space(6), MsgBoxStyle.Exclamation, "ATC")
        Exit Sub
Check2:
        flgNo0F = False
        Me.txtIDCode3.Text = Trim(Me.txtIDCode3.Text)
        ' Same rule for the second box, which is checked only after the first one has passed.
        If Len(Me.txtIDCode3.Text) = 4 Then
            flgNo0F = IsNumeric("&H" & Me.txtIDCode3.Text)
            If flgNo0F Then GoTo Validation
        End If
        Me.txtIDCode3.Focus()
        MsgBox(modOperation.LoadLangString(9037) & Space(6), MsgBoxStyle.Exclamation, "ATC")
        Exit Sub
Validation:
        '   Button Pre-handle
        If CommandButtonPreHandle(Me.TimerSearch) = False Then
            Exit Sub
        End If
        '  Input
        ReDim sHex(8)
        ' Splits the validated text into eight single characters: indexes 1 to 4 come from the
        ' first box and 5 to 8 from the second, and index 0 is unused.
        sHex(1) = Mid(Me.txtIDCode1.Text, 1, 1)
        sHex(2) = Mid(Me.txtIDCode1.Text, 2, 1)
        sHex(3) = Mid(Me.txtIDCode1.Text, 3, 1)
        sHex(4) = Mid(Me.txtIDCode1.Text, 4, 1)
        sHex(5) = Mid(Me.txtIDCode3.Text, 1, 1)
        sHex(6) = Mid(Me.txtIDCode3.Text, 2, 1)
        sHex(7) = Mid(Me.txtIDCode3.Text, 3, 1)
        sHex(8) = Mid(Me.txtIDCode3.Text, 4, 1)
        '  Transfer Hex to Binary
        For i = 1 To 8
            ' UCase lets lower-case hex digits map the same way as upper-case ones; each listed
            ' digit is replaced by a two-character string.
            Select Case UCase(sHex(i))
                Case "0"
                    sHex(i) = "00"
                Case "1"
                    sHex(i) = "0F"
                Case "2"
                    sHex(i) = "33"
                Case "3"
                    sHex(i) = "3C"
                Case "4"
                    sHex(i) = "55"
                Case "5"
                    sHex(i) = "5A"
                Case "6"
                    sHex(i) = "66"
                Case "7"
                    sHex(i) = "69"
                Case "8"
                    sHex(i) = "96"
                Case "9"
                    sHex(i) = "99"
                Case "A"
                    sHex(i) = "A5"
                Case "B"
                    sHex(i) = "AA"
                Case "C"
                    sHex(i) = "C3"
                Case "D"
                    sHex(i) = "CC"
                Case "E"
                    sHex(i) = "F0"
                Case "F"
                    sHex(i) = "FF"
            End Select
        Next

        '  Write to Controller
        '  R - IDCode bit0 to bit11
        sByte1 = sHex(2) & sHex(1)   'Temporary High byte first, Low byte later on
        ' Within each pair the digits are swapped, so the second digit's code goes first. For a
        ' first box of "12AB", sByte1 is the code of "2" followed by the code of "1", and sByte2
        ' is the code of "B" followed by the code of "A"; the second box fills sByte3 and sByte4
        ' the same way.
        UpdateIDCode(sByte1, 399)   'R _ID10
        ' On failure UpdateIDCode has already shown its message or run the timeout handling, so
        ' the remaining words are skipped and no read-back happens; words already written stay on
        ' the controller.
        If m_flgIDCodeWriteFailed Then Exit Sub
        ' Gap between register writes, added to the pauses inside UpdateIDCode.
        System.Threading.Thread.Sleep(200)
        '  R - IDCode bit12 to bit23
        sByte2 = sHex(4) & sHex(3)   '   Temporary High byte first, Low byte later on
        UpdateIDCode(sByte2, 400)   'R _ID20
        If m_flgIDCodeWriteFailed Then Exit Sub
        System.Threading.Thread.Sleep(200)
        '  R - IDCode bit24 to bit35
        sByte3 = sHex(6) & sHex(5)   '    Temporary High byte first, Low byte later on
        UpdateIDCode(sByte3, 401)   'R _ID30
        If m_flgIDCodeWriteFailed Then Exit Sub
        System.Threading.Thread.Sleep(200)
        '  R - IDCode bit36 to bit47
        sByte4 = sHex(8) & sHex(7)   '  Temporary High byte first, Low byte later on
        UpdateIDCode(sByte4, 402)   'R _ID40
        If m_flgIDCodeWriteFailed Then Exit Sub
        System.Threading.Thread.Sleep(200)

        ' Extra wait after the last word before the code is read back.
        Thread.Sleep(1500)
        '   Controller value vs Display PC
        ReadIDCode(False, False)   '  Don't transfer display PC
        '  SettingForUpdateOK
        SettingForUpdateOK_Main(modOperation.g_strUpdateSuccess, 64, Me.TimerSearch, True)
    End Sub
    ''' <summary>
    ''' Writes one register with Modbus function 06H over the protocol named in m_sProtocol, and
    ''' counts the write as good only when the returned string equals the value sent. It clears
    ''' m_flgIDCodeWriteFailed on entry and sets it on either failure path, so callers must check
    ''' the flag after each call.
    ''' </summary>
    Private Sub UpdateIDCode(ByVal sUpdate As String, ByVal iAddr As Integer)
        Dim sResult As String = ""
        Dim iRepeat As Integer
        Dim iLen As Integer
        Dim i As Integer
        Dim sInput As String
        Dim iBaudRate As Integer
        Dim sSettings As String
        Dim iFileNum As Integer

        m_flgIDCodeWriteFailed = False
        Thread.Sleep(100)
        ' With a protocol other than "RTU" or "ASCII", no request is sent, sResult stays empty,
        ' and the mismatch check below treats the call as failed.
        If m_sProtocol = "RTU" Then
            sResult = modModbusRTU.Modbus06H_RTU(m_iStation, iAddr, sUpdate, True)
        ElseIf m_sProtocol = "ASCII" Then
            sResult = modModbusASCII.Modbus06H_ASCII(m_iStation, iAddr, sUpdate, True)
        End If

        ' A lost COM port is recognised by the exact text "COM", the port number, a space and
        ' g_strIsDisconnected in g_strErrMessage; the module node is removed from the tree and the
        ' message is shown, and the timeout handling below is skipped.
        If g_strErrMessage = ("COM" & g_iCOMPort) & " " & g_strIsDisconnected Then
            m_flgIDCodeWriteFailed = True
            RemoveModuleNodes(m_SelectedNode)
            Cursor = Cursors.Default
            MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "ATC")
            Exit Sub
        End If

        '   Update fail
        If sResult <> sUpdate Then
            m_flgIDCodeWriteFailed = True
            ClearDIDOForTimeout()
            SettingForTimeout_Main(modOperation.g_strErrMessage, 16 + 32, Me.TimerSearch)
            Exit Sub
        End If

        ' Pause after a successful write before the next request.
        Thread.Sleep(200)
    End Sub
    ''' <summary>
    ''' After the same pre-handling as the ID code button, sends "01" followed by m_sRFModeOptions
    ''' to address 65532 through UpdateRFControlMode.
    ''' </summary>
    Private Sub cmdRFWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRFWrite.Click
        Dim sHexRFParameters As String

        If CommandButtonPreHandle(Me.TimerSearch) = False Then
            Exit Sub
        End If

        ' RF Mode
        sHexRFParameters = "01" & m_sRFModeOptions
        UpdateRFControlMode(sHexRFParameters, g_strUpdateSuccess, 65532)   '  R _RF_CTRL_PARAM

    End Sub

    ''' <summary>
    ''' Accepts only backspace (8) and the digits 0 to 9 (48 to 57); any other key is replaced with
    ''' Chr(0), so it never reaches the box.
    ''' </summary>
    Private Sub txtAQ0CFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ0CFS.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.KeyChar = Chr(0)
            End If
        End If
    End Sub
    Private Sub txtAQ0CFS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ0CFS.Leave
        ' Val normalises the text when the box loses focus: "007" becomes "7" and an empty box
        ' becomes "0".
        sender.Text = Val(sender.Text)
    End Sub
    ''' <summary>
    ''' Same digits-only filter as txtAQ0CFS.
    ''' </summary>
    Private Sub txtAQ1CFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ1CFS.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.KeyChar = Chr(0)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same Val normalisation when the box loses focus.
    ''' </summary>
    Private Sub txtAQ1CFS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ1CFS.Leave
        sender.Text = Val(sender.Text)
    End Sub
    ''' <summary>
    ''' Same digits-only filter as txtAQ0CFS.
    ''' </summary>
    Private Sub txtAQ0POAO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ0POAO.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.KeyChar = Chr(0)
            End If
        End If
    End Sub
    Private Sub txtAQ0POAO_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ0POAO.Leave
        sender.Text = Val(sender.Text)
    End Sub
    ''' <summary>
    ''' Same digits-only filter as txtAQ0CFS.
    ''' </summary>
    Private Sub txtAQ1POAO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ1POAO.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.KeyChar = Chr(0)
            End If
        End If
    End Sub
    Private Sub txtAQ1POAO_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ1POAO.Leave
        sender.Text = Val(sender.Text)
    End Sub

    ''' <summary>
    ''' Gatekeeper for command buttons. It returns False while the tree is processing or while
    ''' g_strErrMessage is not "OK". Otherwise it sets the wait cursor, raises g_flgCmdPressing,
    ''' sets g_iSignalFrom to 2 and disables the given timer before returning True; nothing here
    ''' restores the cursor or timer on that path.
    ''' </summary>
    Private Function CommandButtonPreHandle(ByRef TimerPass As System.Windows.Forms.Timer) As Boolean
        If g_isTreeProcessing = True Then
            CommandButtonPreHandle = False
            Exit Function
        End If

        ' On a pending error the timer is stopped for a second and the timeout message is shown
        ' unless Status4 reads "Polling"; the timer always ends up enabled on this path.
        If g_strErrMessage <> "OK" Then    ' If timeout error
            Cursor = Cursors.WaitCursor
            g_isTreeProcessing = False
            TimerPass.Enabled = False
            Thread.Sleep(1000)
            If Status4.Text <> "Polling" Then   '   Just message once
                MsgBox(g_strTimeout & Space(6), MsgBoxStyle.Exclamation, "ATC")
            End If
            TimerPass.Enabled = True
            Cursor = Cursors.Default
            CommandButtonPreHandle = False
            Exit Function
        End If

        Cursor = Cursors.WaitCursor
        g_flgCmdPressing = True
        g_iSignalFrom = 2   '---From ATC_Main
        TimerPass.Enabled = False

        CommandButtonPreHandle = True
    End Function
    Private Sub cmdDataBase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDataBase.Click

    End Sub

    ''' <summary>
    ''' Toggles the detailed-description panel; the button shows "&lt;&lt;" while the panel is open
    ''' and "&gt;&gt;" while it is closed, in blue either way.
    ''' </summary>
    Private Sub cmdDetailedDesc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDetailedDesc.Click
        If panDetailedDesc.Visible = False Then
            panDetailedDesc.Visible = True
            cmdDetailedDesc.ForeColor = System.Drawing.Color.Blue
            cmdDetailedDesc.Text = "<<"
        Else
            panDetailedDesc.Visible = False
            cmdDetailedDesc.ForeColor = System.Drawing.Color.Blue
            cmdDetailedDesc.Text = ">>"
        End If
    End Sub

    ''' <summary>
    ''' Same digits-only filter as the analog boxes.
    ''' </summary>
    Private Sub txtInterval_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInterval.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.KeyChar = Chr(0)
            End If
        End If
    End Sub
    ''' <summary>
    ''' An empty or zero interval becomes 1, so the interval is never left at 0; Val then strips
    ''' leading zeros, so "005" becomes "5".
    ''' </summary>
    Private Sub txtInterval_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInterval.Leave
        If Me.txtInterval.Text = "" Then
            Me.txtInterval.Text = 1
        ElseIf Val(Me.txtInterval.Text) = 0 Then
            Me.txtInterval.Text = 1
        End If
        Me.txtInterval.Text = Val(Me.txtInterval.Text)
    End Sub
    Private Sub txtInterval_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInterval.TextChanged
        ' Any edit while logging is active stops logging through the stop button's own handler,
        ' and only then sets m_flgMandatoryStop to True.
        If m_flgWriteToDB Then   '   If DB is writing, stop it
            '   If db is writing to internet, stop it first to prevent that internet is in use
            cmdDBStop_Click(sender, e)
            ' m_flgMandatoryStop (use for transfer to EthernetSocket000Click) must be "False" after Stop
            m_flgMandatoryStop = True
        End If
    End Sub
    ''' <summary>
    ''' Switching the interval unit stops active logging the same way that editing the interval
    ''' does.
    ''' </summary>
    Private Sub optSec_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optSec.CheckedChanged
        If m_flgWriteToDB Then   '   If DB is writing, stop it
            '   If db is writing to internet, stop it first to prevent that internet is in use
            cmdDBStop_Click(sender, e)
            ' m_flgMandatoryStop (use for transfer to EthernetSocket000Click) must be "False" after Stop
            m_flgMandatoryStop = True
        End If
    End Sub
    ''' <summary>
    ''' Same stop as for the seconds option, so a change in either direction is caught.
    ''' </summary>
    Private Sub optMin_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optMin.CheckedChanged
        If m_flgWriteToDB Then   '   If DB is writing, stop it
            '   If db is writing to internet, stop it first to prevent that internet is in use
            cmdDBStop_Click(sender, e)
            ' m_flgMandatoryStop (use for transfer to EthernetSocket000Click) must be "False" after Stop
            m_flgMandatoryStop = True
        End If
    End Sub
    ''' <summary>
    ''' Opens the Wi-Fi settings dialog for the current station; it does nothing when g_iCOMPort is
    ''' 99 and refuses with message 9038 while a communication error is pending.
    ''' </summary>
    Private Sub cmdWiFiSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdWiFiSettings.Click
        If g_iCOMPort = 99 Then Exit Sub   '  Internet

        If g_strErrMessage <> "OK" Then
            System.Threading.Thread.Sleep(1000)
            MsgBox(LoadLangString(9038) & Space(6), MsgBoxStyle.Exclamation, "ATC")
            Exit Sub
        End If

        ' Both polling timers are paused for the modal dialog; ShowDialog blocks until the dialog
        ' closes, so the timers resume only afterwards.
        Me.TimerDisplay.Enabled = False
        Me.TimerSearch1188.Enabled = False
        frmWiFi.f_iStation = m_iStation
        ' frmWiFi enables OK by g_flgUpdate; this window keeps the node's update mode in m_flgUpdate.
        g_flgUpdate = m_flgUpdate
        frmWiFi.ShowDialog()
        Me.TimerDisplay.Enabled = True
        Me.TimerSearch1188.Enabled = True
    End Sub
    ''' <summary>
    ''' Opens the database window for the current station: DatabaseForm3 for Ethernet connections
    ''' and for the module types 5288, 5289, 5290, 5388, 5389 and 5390, and DatabaseForm otherwise.
    ''' The window is shown modeless, so the controls disabled here stay disabled until
    ''' DBControllerClosed runs.
    ''' </summary>
    Private Sub cmdDBController_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDBController.Click
        Dim strConn As String

        If g_iCOMPort = 99 Then Exit Sub   '  Internet

        If g_strErrMessage <> "OK" Then
            System.Threading.Thread.Sleep(1000)
            MsgBox(LoadLangString(9038) & Space(6), MsgBoxStyle.Exclamation, "ATC")
            Exit Sub
        End If

        ' Jet 4.0 OLE DB connection to ARController.mdb in the program folder; once open it is
        ' kept in g_cnControl.
        strConn = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\ARController.mdb"
        Try
            g_cnControl = New OleDb.OleDbConnection(strConn)
            g_cnControl.Open()
        Catch mySqlError As Exception
            MsgBox(LoadLangString(9002) & " " & Application.StartupPath & "\ARController.mdb" & Space(6), MsgBoxStyle.Critical, "ATC")
            Exit Sub
        End Try
        Cursor = Cursors.WaitCursor
        Me.TreeView1.Enabled = False
        Me.TimerDisplay.Enabled = False
        Me.TimerSearch1188.Enabled = False
        g_flgRedo = True

        If g_isEthernetConnected Then   '   Ethernet connection
            DatabaseForm3.f_sProtocol = m_sProtocol
            DatabaseForm3.f_iBaudRate = m_iBaudRate
            DatabaseForm3.f_iStation = m_iStation
            ' For Ethernet, the serial settings and COM write fields are filled with "--"
            ' placeholders.
            DatabaseForm3.f_sSettings = "--"   '   don't show settings on form
            DatabaseForm3.f_sModuleType = m_sModuleType
            DatabaseForm3.f_sDatabaseFile = Application.StartupPath & "\ARController.mdb"
            '---WiFi Protocol
            DatabaseForm3.f_sProtocolEthernet = m_sProtocol
            ' The IP address is taken from the text of the selected node's parent.
            DatabaseForm3.f_sIPEthernet = m_SelectedNode.Parent.Text
            DatabaseForm3.f_sServerIPEthernet = m_sServerIP
            '---Serail COM Protocol
            DatabaseForm3.f_sCOMPortWrite = "--"
            DatabaseForm3.f_sProtocolWrite = "--"
        Else                             '   COM connection
            ' On a serial connection, these module types use DatabaseForm3 with the COM port and
            ' protocol for writing; other types use DatabaseForm, which gets no COM write fields.
            If m_sModuleType = "5288" Or m_sModuleType = "5289" Or m_sModuleType = "5290" _
                Or m_sModuleType = "5388" Or m_sModuleType = "5389" Or m_sModuleType = "5390" Then

                DatabaseForm3.f_sProtocol = m_sProtocol
                DatabaseForm3.f_iBaudRate = m_iBaudRate
                DatabaseForm3.f_iStation = m_iStation
                ' Joins the baud rate and m_sSettings with a comma, so 9600 and "N,8,1" give
                ' "9600,N,8,1".
                DatabaseForm3.f_sSettings = m_iBaudRate & "," & m_sSettings
                DatabaseForm3.f_sModuleType = m_sModuleType
                DatabaseForm3.f_sDatabaseFile = Application.StartupPath & "\ARController.mdb"
                '---WiFi Protocol
                g_strClientType = "--"
                '---Serail COM Protocol
                DatabaseForm3.f_sCOMPortWrite = CStr(g_iCOMPort)
                DatabaseForm3.f_sProtocolWrite = m_sProtocol

            Else
                DatabaseForm.f_sProtocol = m_sProtocol
                DatabaseForm.f_iBaudRate = m_iBaudRate
                DatabaseForm.f_iStation = m_iStation
                DatabaseForm.f_sSettings = m_iBaudRate & "," & m_sSettings
                DatabaseForm.f_sModuleType = m_sModuleType
                DatabaseForm.f_sDatabaseFile = Application.StartupPath & "\ARController.mdb"

            End If
        End If
        '   Don't let fast switch thru SearchForm until finish initialzation of DBControllerForm
        MenuItemRefresh.Enabled = False
        ToolbarRefresh.Enabled = False
        cboControllerRTCYear.Enabled = False
        cboControllerRTCMonth.Enabled = False
        cboControllerRTCDay.Enabled = False
        txtControllerRTCHour.Enabled = False
        txtControllerRTCMin.Enabled = False
        txtControllerRTCSec.Enabled = False
        cmdControllerSyncRTC.Enabled = False
        cmdDBController.Enabled = False

        ' m_sOpenDBForm records which window is open: "5288" for DatabaseForm3 and "1188" for
        ' DatabaseForm, whatever the selected module type.
        f_flgFormDBControllerIsOpen = True
        If g_isEthernetConnected Then
            cmdWiFiSettings.Enabled = False
            m_sOpenDBForm = "5288"
            DatabaseForm3.Show()
        Else
            If m_sModuleType = "5288" Or m_sModuleType = "5289" Or m_sModuleType = "5290" _
                Or m_sModuleType = "5388" Or m_sModuleType = "5389" Or m_sModuleType = "5390" Then
                cmdWiFiSettings.Enabled = False
                m_sOpenDBForm = "5288"
                DatabaseForm3.Show()
            Else
                m_sOpenDBForm = "1188"
                DatabaseForm.Show()
            End If
        End If
        ' Show returns at once, so the cursor is restored while the database window is still open.
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Called by the database window that cmdDBController_Click opened, when it closes: what the
    ''' button disabled comes back, after the same baud-dependent delay as the MDI screens.
    ''' </summary>
    Friend Sub DBControllerClosed(ByVal iBaudRate As Integer)
        f_flgFormDBControllerIsOpen = False
        MenuItemRefresh.Enabled = True : ToolbarRefresh.Enabled = True
        cboControllerRTCYear.Enabled = True : cboControllerRTCMonth.Enabled = True : cboControllerRTCDay.Enabled = True
        txtControllerRTCHour.Enabled = True : txtControllerRTCMin.Enabled = True : txtControllerRTCSec.Enabled = True
        cmdControllerSyncRTC.Enabled = True : cmdDBController.Enabled = True
        ' This runs on the UI thread, so the window blocks for Delay(iBaudRate); the tree and
        ' polling timers come back only after this pause, while the menu, toolbar and clock
        ' controls are already enabled.
        System.Threading.Thread.Sleep(Delay(iBaudRate))
        TreeView1.Enabled = True : TimerSearch1188.Enabled = True : TimerDisplay.Enabled = True
    End Sub

    ''' <summary>
    ''' All four specification labels open the same image page inside Help.chm in the program
    ''' folder.
    ''' </summary>
    Private Sub lbl_1057_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_1057.Click
        Dim sHelpFile As String

        sHelpFile = Application.StartupPath & "\Help.chm"
        Help.ShowHelp(Me, sHelpFile, sHelpFile & "::/Specifications/AR1057586869.jpg")
    End Sub

    Private Sub lbl_1058_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_1058.Click
        Dim sHelpFile As String

        sHelpFile = Application.StartupPath & "\Help.chm"
        Help.ShowHelp(Me, sHelpFile, sHelpFile & "::/Specifications/AR1057586869.jpg")
    End Sub

    Private Sub lbl_1068_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_1068.Click
        Dim sHelpFile As String

        sHelpFile = Application.StartupPath & "\Help.chm"
        Help.ShowHelp(Me, sHelpFile, sHelpFile & "::/Specifications/AR1057586869.jpg")
    End Sub

    Private Sub lbl_1069_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_1069.Click
        Dim sHelpFile As String

        sHelpFile = Application.StartupPath & "\Help.chm"
        Help.ShowHelp(Me, sHelpFile, sHelpFile & "::/Specifications/AR1057586869.jpg")
    End Sub

    Private Sub TreeView1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TreeView1.Click

    End Sub
    ''' <summary>
    ''' Clicking any of the three pictures resets g_sGartatiaKey to empty.
    ''' </summary>
    Private Sub picRoot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRoot.Click
        g_sGartatiaKey = ""
    End Sub
    Private Sub picCOM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picCOM.Click
        g_sGartatiaKey = ""
    End Sub
    Private Sub picModule_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picModule.Click
        g_sGartatiaKey = ""
    End Sub
    ''' <summary>
    ''' A click on grpModbus always starts the sequence at "AAA", whatever the current value.
    ''' </summary>
    Private Sub grpModbus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grpModbus.Click
        g_sGartatiaKey = "AAA"
    End Sub
    ''' <summary>
    ''' Each later group box moves the key one step forward only if it holds the previous step's
    ''' value, and resets it otherwise. As a result, only the click order grpModbus, grpStationNo,
    ''' grpSettings, grpTimeout, grpBaudRate leaves "EEE", and an out-of-order click starts over.
    ''' </summary>
    Private Sub grpStationNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grpStationNo.Click
        If g_sGartatiaKey = "AAA" Then
            g_sGartatiaKey = "BBB"
        Else
            g_sGartatiaKey = ""
        End If
    End Sub
    Private Sub grpSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grpSettings.Click
        If g_sGartatiaKey = "BBB" Then
            g_sGartatiaKey = "CCC"
        Else
            g_sGartatiaKey = ""
        End If
    End Sub
    Private Sub grpTimeout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grpTimeout.Click
        If g_sGartatiaKey = "CCC" Then
            g_sGartatiaKey = "DDD"
        Else
            g_sGartatiaKey = ""
        End If
    End Sub
    Private Sub grpBaudRate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grpBaudRate.Click
        If g_sGartatiaKey = "DDD" Then
            g_sGartatiaKey = "EEE"
        Else
            g_sGartatiaKey = ""
        End If
    End Sub

    ''' <summary>
    ''' The three analog-info buttons share one handler, cmdAnaloInfoClick.
    ''' </summary>
    Private Sub cmdAnaloInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnaloInfo.Click
        cmdAnaloInfoClick()
    End Sub
    Private Sub cmdAnaloInfo2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnaloInfo2.Click
        cmdAnaloInfoClick()
    End Sub
    Private Sub cmdAnaloInfo3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnaloInfo3.Click
        cmdAnaloInfoClick()
    End Sub

#End Region

End Class
