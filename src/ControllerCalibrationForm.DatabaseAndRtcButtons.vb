' Handles three buttons on the controller form: one opens a controller database window, one reads
' the controller's real-time clock back, and one writes a date and time entered by the user to it.
' The window and database file are chosen by module type and by two flags, g_isEthernetConnected
' and _useTcp. Before anything is opened, the settings are copied into that window's f_ fields.
' The two clock handlers share the same steps: CommandButtonPreHandle on TimerSearch1188, a reset
' of the button states, and a flush of the serial buffers with a disconnect check.
Partial Public Class ControllerCalibrationForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Cleared by both clock handlers once their checks pass, before they talk to the controller.
    ''' </summary>
    Private m_flgControllerRTCTextChanged As Boolean
    ''' <summary>
    ''' When Ethernet is connected, this selects DatabaseForm3 with Modbus TCP instead of
    ''' DatabaseForm2. The clock write always uses ModbusDCH5188_TCP for the 5188-family types when
    ''' this is set.
    ''' </summary>
    Private _useTcp As Boolean

    ''' <summary>
    ''' Opens the shared g_cnControl connection, fills the chosen database window's settings, and
    ''' locks the clock controls and refresh commands. It then shows the window and records which
    ''' one it is in g_sOpenDBForm.
    ''' </summary>
    Private Sub cmdDBController_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDBController.Click
        Dim strTemp As String
        Dim strDatabaseFileName As String

        ' The handler does nothing while g_sGartatiaKey holds this literal value; both clock
        ' handlers use the same check.
        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub

        ' Any error text left by an earlier exchange blocks the window from opening, after a
        ' one-second pause.
        If g_strErrMessage <> "OK" Then
            System.Threading.Thread.Sleep(1000)
            MsgBox(LoadLangString("9038") & Space(6), MsgBoxStyle.Exclamation, "ATC")
            Exit Sub
        End If

        strTemp = ""
        strDatabaseFileName = ""
        ' The 5388 family uses ARController_53.mdb, and every other type uses ARController.mdb.
        If g_sModuleType = "5288" OrElse _
           g_sModuleType = "5289" OrElse _
           g_sModuleType = "5290" Then
            strTemp = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\ARController.mdb"
            strDatabaseFileName = "\ARController.mdb"
        ElseIf g_sModuleType = "5388" OrElse _
               g_sModuleType = "5389" OrElse _
               g_sModuleType = "5390" Then
            strTemp = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\ARController_53.mdb"
            strDatabaseFileName = "\ARController_53.mdb"
        Else
            strTemp = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\ARController.mdb"
            strDatabaseFileName = "\ARController.mdb"
        End If

        Try
            ' g_cnControl is global and stays open after this handler returns, so the database
            ' window can use it. If the open fails, the path of the .mdb file is shown and nothing
            ' else changes.
            g_cnControl = New OleDb.OleDbConnection(strTemp)
            g_cnControl.Open()
        Catch ex As Exception
            MsgBox(LoadLangString("9002") & " " & Application.StartupPath & "\" & strDatabaseFileName & Space(6), MsgBoxStyle.Critical, "ATC")
            Exit Sub
        End Try

        ' From here on the UI is disabled before the window appears. The wait cursor is reset only
        ' at the end of the handler.
        Me.Cursor = Cursors.WaitCursor
        frmTree.TreeView1.Enabled = False
        frmMainMDI.TimerDisplay.Enabled = False
        TimerSearch1188.Enabled = False

        g_flgRedo = True

        ' On Ethernet the window depends only on _useTcp, not on the module type, and its database
        ' file is fixed per window. Serial settings become "--", and the device address is the
        ' text of the selected tree node's parent.
        If g_isEthernetConnected = True Then
            If _useTcp = True Then
                DatabaseForm3.UseTcp = True
                DatabaseForm3.f_sProtocol = g_sProtocol
                DatabaseForm3.f_iBaudRate = g_iBaudRate
                DatabaseForm3.f_iStation = g_iStation
                DatabaseForm3.f_sSettings = "--"
                DatabaseForm3.f_sModuleType = g_sModuleType
                DatabaseForm3.f_sDatabaseFile = Application.StartupPath & "\ARController_53.mdb"
                DatabaseForm3.f_sProtocolEthernet = g_sProtocol
                DatabaseForm3.f_sIPEthernet = g_SelectedNode.Parent.Text
                DatabaseForm3.f_sServerIPEthernet = g_sServerIP
                DatabaseForm3.f_sCOMPortWrite = "--"
                DatabaseForm3.f_sProtocolWrite = "Modbus TCP"
            Else
                DatabaseForm2.f_sProtocol = g_sProtocol
                DatabaseForm2.f_iBaudRate = g_iBaudRate
                DatabaseForm2.f_iStation = g_iStation
                DatabaseForm2.f_sSettings = "--"
                DatabaseForm2.f_sModuleType = g_sModuleType
                DatabaseForm2.f_sDatabaseFile = Application.StartupPath & "\ARController.mdb"
                DatabaseForm2.f_sProtocolEthernet = g_sProtocol
                DatabaseForm2.f_sIPEthernet = g_SelectedNode.Parent.Text
                DatabaseForm2.f_sServerIPEthernet = g_sServerIP
                DatabaseForm2.f_sCOMPortWrite = "--"
                DatabaseForm2.f_sProtocolWrite = g_strConnectType
            End If
        Else
            ' On serial, f_sSettings joins the baud rate and g_sSettings with a comma. For
            ' example, 9600 and "N,8,1" give "9600,N,8,1". Types outside both families fall
            ' through to DatabaseForm, which gets no write-port or write-protocol values.
            If g_sModuleType = "5288" OrElse _
               g_sModuleType = "5289" OrElse _
               g_sModuleType = "5290" Then
                DatabaseForm2.f_sProtocol = g_sProtocol
                DatabaseForm2.f_iBaudRate = g_iBaudRate
                DatabaseForm2.f_iStation = g_iStation
                DatabaseForm2.f_sSettings = g_iBaudRate & "," & g_sSettings
                DatabaseForm2.f_sModuleType = g_sModuleType
                DatabaseForm2.f_sDatabaseFile = Application.StartupPath & "\ARController.mdb"
                g_strClientType = "--"
                DatabaseForm2.f_sCOMPortWrite = g_iCOMPort
                DatabaseForm2.f_sProtocolWrite = g_sProtocol
            ElseIf g_sModuleType = "5388" OrElse _
                   g_sModuleType = "5389" OrElse _
                   g_sModuleType = "5390" Then
                DatabaseForm3.UseTcp = False
                DatabaseForm3.f_sProtocol = g_sProtocol
                DatabaseForm3.f_iBaudRate = g_iBaudRate
                DatabaseForm3.f_iStation = g_iStation
                DatabaseForm3.f_sSettings = g_iBaudRate & "," & g_sSettings
                DatabaseForm3.f_sModuleType = g_sModuleType
                DatabaseForm3.f_sDatabaseFile = Application.StartupPath & "\ARController_53.mdb"
                g_strClientType = "--"
                DatabaseForm3.f_sCOMPortWrite = g_iCOMPort
                DatabaseForm3.f_sProtocolWrite = g_sProtocol
            Else
                DatabaseForm.f_sProtocol = g_sProtocol
                DatabaseForm.f_iBaudRate = g_iBaudRate
                DatabaseForm.f_iStation = g_iStation
                DatabaseForm.f_sSettings = g_iBaudRate & "," & g_sSettings
                DatabaseForm.f_sModuleType = g_sModuleType
                DatabaseForm.f_sDatabaseFile = Application.StartupPath & "\ARController.mdb"
            End If
        End If

        frmMainMDI.MenuItemRefresh.Enabled = False
        frmMainMDI.ToolbarRefresh.Enabled = False

        ' The date, time and sync controls, and this button itself, are disabled. A second window
        ' therefore cannot be opened, and the clock cannot be edited while one is shown. The two
        ' clock handlers turn cmdDBController back on.
        cboYear.Enabled = False
        cboMonth.Enabled = False
        cboDay.Enabled = False
        txtHour.Enabled = False
        txtMin.Enabled = False
        txtSec.Enabled = False
        cmdSyncRTC.Enabled = False
        cmdDBController.Enabled = False

        g_flgFormDBControllerIsOpen = True

        ' Repeats the same branch test as the setup above, so each window is shown only after its
        ' own fields are set. The g_sOpenDBForm values are "5388", "5288" or "1188".
        If g_isEthernetConnected = True Then
            If _useTcp = True Then
                g_sOpenDBForm = "5388"
                DatabaseForm3.Show()
            Else
                g_sOpenDBForm = "5288"
                DatabaseForm2.Show()
            End If
        Else
            If g_sModuleType = "5288" OrElse _
               g_sModuleType = "5289" OrElse _
               g_sModuleType = "5290" Then
                g_sOpenDBForm = "5288"
                DatabaseForm2.Show()
            ElseIf g_sModuleType = "5388" OrElse _
                   g_sModuleType = "5389" OrElse _
                   g_sModuleType = "5390" Then
                g_sOpenDBForm = "5388"
                DatabaseForm3.Show()
            Else
                g_sOpenDBForm = "1188"
                DatabaseForm.Show()
            End If
        End If

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Reads the clock back from the controller into the form, dropping any unsent edits. After the
    ''' pre-handle check passes, both clock buttons are disabled and the database button is enabled
    ''' again.
    ''' </summary>
    Private Sub cmdControllerRestoreRTC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestoreRTC.Click
        Dim flgOK As Boolean

        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub

        If CommandButtonPreHandle(TimerSearch1188) = False Then
            Exit Sub
        End If

        m_flgControllerRTCTextChanged = False

        cmdRestoreRTC.Enabled = False
        cmdUpdateRTC.Enabled = False
        cmdDBController.Enabled = True
        cmdDBController.Focus()

        ' Error trapping stays on for the rest of the handler. An exception from flushing the
        ' serial buffers is caught by the Err.Number test below and treated as a lost COM port.
        On Error Resume Next
        If g_isEthernetConnected = True Then
        Else
            ' The buffers are flushed only on a serial connection; on Ethernet nothing is done
            ' here.
            If g_isEthernetConnected = False Then
                SerialPort1.DiscardInBuffer()
                SerialPort1.DiscardOutBuffer()
            End If
        End If

        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            Exit Sub
        End If

        ' SettingParams runs whether the read worked or not. The success message is shown only
        ' when ReadRTC1188 returns True.
        flgOK = ReadRTC1188(True)
        SettingParams(TimerSearch1188)
        If flgOK = False Then Exit Sub

        MsgBox(LoadLangString("0512") & Space(10), MsgBoxStyle.Information, "ATC")
    End Sub

    ''' <summary>
    ''' Checks the entered date and time, packs them with the day of week into a hex string, and
    ''' writes it with the Modbus routine for the module type and protocol. The outcome is then
    ''' reported as a lost port, a timeout or a success.
    ''' </summary>
    Private Sub cmdControllerUpdateRTC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdateRTC.Click
        Dim dateRTCTime As Date
        Dim strTemp As String
        Dim strDate As String
        Dim strDOW As String
        Dim strYear As String
        Dim strMonth As String
        Dim strDay As String
        Dim strHour As String
        Dim strMin As String
        Dim strSec As String

        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub

        ' Any month text other than 1 to 11 maps to December. That includes "12", and also an
        ' empty or non-numeric entry.
        Select Case cboMonth.Text
            Case Convert.ToString(1)
                strMonth = "January"
            Case Convert.ToString(2)
                strMonth = "February"
            Case Convert.ToString(3)
                strMonth = "March"
            Case Convert.ToString(4)
                strMonth = "April"
            Case Convert.ToString(5)
                strMonth = "May"
            Case Convert.ToString(6)
                strMonth = "June"
            Case Convert.ToString(7)
                strMonth = "July"
            Case Convert.ToString(8)
                strMonth = "August"
            Case Convert.ToString(9)
                strMonth = "September"
            Case Convert.ToString(10)
                strMonth = "October"
            Case Convert.ToString(11)
                strMonth = "November"
            Case Else
                strMonth = "December"
        End Select
        ' The text has the form "May 10, 2024". A day that does not exist in that month, such as
        ' "February 30, 2023", makes CDate raise an error, which is caught below and shown with
        ' the quoted date.
        strDate = strMonth & " " & cboDay.Text & ", " & cboYear.Text

        On Error Resume Next
        dateRTCTime = CDate(strDate)
        If Err.Number > 0 Then
            MsgBox(Chr(34) & strDate & Chr(34) & "  " & LoadLangString("9014") & Space(6), MsgBoxStyle.Exclamation, "ATC")
            Exit Sub
        End If

        ' Val keeps only the leading number and the result is written back. So " 07 " shows as
        ' "7", and text with no leading digits becomes 0, which then passes the range checks.
        txtHour.Text = Val(Trim(txtHour.Text))
        txtMin.Text = Val(Trim(txtMin.Text))
        txtSec.Text = Val(Trim(txtSec.Text))
        If Val(txtHour.Text) < 0 Or Val(txtHour.Text) > 23 Then
            txtHour.Focus()
            Me.Cursor = Cursors.Default
            MsgBox(LoadLangString("9034") & " 0 ~ 23" & Space(6), MsgBoxStyle.Exclamation, "ATC")
            Exit Sub
        End If

        If Val(txtMin.Text) < 0 Or Val(txtMin.Text) > 59 Then
            txtMin.Focus()
            Me.Cursor = Cursors.Default
            MsgBox(LoadLangString("9034") & " 0 ~ 59" & Space(6), MsgBoxStyle.Exclamation, "ATC")
            Exit Sub
        End If

        If Val(txtSec.Text) < 0 Or Val(txtSec.Text) > 59 Then
            txtSec.Focus()
            Me.Cursor = Cursors.Default
            MsgBox(LoadLangString("9034") & " 0 ~ 59" & Space(6), MsgBoxStyle.Exclamation, "ATC")
            Exit Sub
        End If

        ' The pre-handle check runs only after all input checks pass, so invalid input leaves the
        ' timer and buttons as they were.
        If CommandButtonPreHandle(TimerSearch1188) = False Then
            Exit Sub
        End If

        m_flgControllerRTCTextChanged = False

        cmdRestoreRTC.Enabled = False
        cmdUpdateRTC.Enabled = False
        cmdDBController.Enabled = True
        cmdDBController.Focus()

        ' strDate is reused to hold the Modbus reply. Clearing it here means that an unlisted
        ' module type, or a protocol other than RTU or ASCII, leaves it empty and leads to the
        ' timeout path.
        strDate = ""
        strDOW = ""
        strYear = ""
        strTemp = ""

        If g_isEthernetConnected = True Then
        Else
            If g_isEthernetConnected = False Then
                SerialPort1.DiscardInBuffer()
                SerialPort1.DiscardOutBuffer()
            End If
        End If

        ' Err.Number is also still zero here if CDate succeeded, because errors trapped since then
        ' come only from the buffer flush.
        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            Exit Sub
        End If

        ' DayOfWeek counts from 0 for Sunday. It is held briefly in strYear so that Hex can format
        ' it like the other fields.
        strYear = CStr(dateRTCTime.DayOfWeek)
        ' Each field is packed as four hex digits, day of week first, giving 28 characters. For
        ' example day 3, year 2024 and month 5 give "0003", "07E8" and "0005". The day of week is
        ' taken from the entered date.
        strDOW = Microsoft.VisualBasic.Right("000" & Hex(strYear), 4)

        strYear = cboYear.Text
        strTemp = strDOW & Microsoft.VisualBasic.Right("000" & Hex(strYear), 4)

        strMonth = cboMonth.Text
        strTemp = strTemp & Microsoft.VisualBasic.Right("000" & Hex(strMonth), 4)

        strDay = cboDay.Text
        strTemp = strTemp & Microsoft.VisualBasic.Right("000" & Hex(strDay), 4)

        ' The hour, minute and second use the cleaned text from the checks above. For example,
        ' hour 13 gives "000D" and second 59 gives "003B".
        strHour = txtHour.Text
        strTemp = strTemp & Microsoft.VisualBasic.Right("000" & Hex(strHour), 4)

        strMin = txtMin.Text
        strTemp = strTemp & Microsoft.VisualBasic.Right("000" & Hex(strMin), 4)

        strSec = txtSec.Text
        strTemp = strTemp & Microsoft.VisualBasic.Right("000" & Hex(strSec), 4)

        ' All listed types write the same 28-character payload starting at address 301. The first
        ' group passes a count of 6 and the 5188 group passes 7.
        If g_sModuleType = "1188" OrElse _
           g_sModuleType = "1189" OrElse _
           g_sModuleType = "2188" OrElse _
           g_sModuleType = "2189" Then
            If g_sProtocol = "RTU" Then
                strDate = ModbusDCH_RTU(g_iStation, 301, 6, strTemp)
            ElseIf g_sProtocol = "ASCII" Then
                strDate = ModbusDCH_ASCII(g_iStation, 301, 6, strTemp)
            End If
        ElseIf g_sModuleType = "5188" OrElse _
               g_sModuleType = "5189" OrElse _
               g_sModuleType = "5190" OrElse _
               g_sModuleType = "5191" OrElse _
               g_sModuleType = "5288" OrElse _
               g_sModuleType = "5289" OrElse _
               g_sModuleType = "5290" OrElse _
               g_sModuleType = "5388" OrElse _
               g_sModuleType = "5389" OrElse _
               g_sModuleType = "5390" OrElse _
               g_sModuleType = "6188" OrElse _
               g_sModuleType = "6189" Then
            If _useTcp = True Then
                strDate = ModbusDCH5188_TCP(g_iStation, 301, 7, strTemp)
            Else
                If g_sProtocol = "RTU" Then
                    strDate = ModbusDCH5188_RTU(g_iStation, 301, 7, strTemp)
                ElseIf g_sProtocol = "ASCII" Then
                    strDate = ModbusDCH5188_ASCII(g_iStation, 301, 7, strTemp)
                End If
            End If
        End If

        ' A lost COM port reported by the write removes the module's nodes from the tree and stops
        ' without the timeout handling.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Me.Cursor = Cursors.Default
            MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "ATC")
            Exit Sub
        End If

        ' Success needs both a non-empty reply and g_strErrMessage equal to "OK". Any other result
        ' calls Clear1188ForTimeout and SettingForTimeout with the timeout text.
        If strDate <> "" AndAlso g_strErrMessage = "OK" Then
        Else
            Clear1188ForTimeout("Disconnected")

            SettingForTimeout(g_strTimeout, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, TimerSearch1188, True)
            Exit Sub
        End If

        SettingForUpdateOK(g_strUpdateSuccess & Space(6), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, TimerSearch1188, True)
    End Sub

End Class
