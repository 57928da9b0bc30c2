' Displays and edits one serial Modbus module that has up to 16 digital inputs, as an MDI child
' chosen from a tree node. Load turns the node text into a station and an update mode, then reads
' the communication registers, firmware version and timeout into the controls. TimerSearch then
' polls by calling DisplayDIDO, which checks the module type and serial settings every other tick,
' refreshes the input bulbs and mapping grid, and reloads parameters once the link recovers. The
' command buttons write registers back and check each echoed reply. Control flow and error state
' pass between methods through the shared globals g_strErrMessage, g_flgUpdate, g_iStation and
' g_flgStopQuerying.
Imports System.Text
Imports System.Math
Imports System.Data.OleDb

Public Class frm1051

    Private m_Command As OleDbCommand
    Private m_Reader As OleDbDataReader
    ''' <summary>
    ''' Sixteen bulb boxes indexed by input channel, filled from the designer controls in Load; only
    ''' indexes 0 to m_iDI - 1 are touched afterwards.
    ''' </summary>
    Private picDI(15) As PictureBox
    ''' <summary>
    ''' Combo text saved when Delete is pressed, so the KeyUp handler can put it back; the four
    ''' combos share it because only one has focus at a time.
    ''' </summary>
    Private m_sPreCboText As String
    Private m_flgPressDel As Boolean
    ''' <summary>
    ''' Re-entry guard for the comm-parameter update. It is set while the register writes run, and
    ''' every exit path of that update clears it again.
    ''' </summary>
    Private m_flgExitUpdate As Boolean = False
    ''' <summary>
    ''' Number of digital input channels of the selected module. It sets the grid row count, the
    ''' bulb loops and the bit count read from the device.
    ''' </summary>
    Private m_iDI As Integer
    ''' <summary>
    ''' iTop1 to iTop3 hold the unscrolled Top of the three scrolling groups, so the scroll handler
    ''' can place them by subtracting the scroll value.
    ''' </summary>
    Private iTop1 As Integer
    Private iTop2 As Integer
    Private iTop3 As Integer
    Private m_flgLoaded As Boolean = False
    ''' <summary>
    ''' Counter for DisplayDIDO's module check. It starts at -1 so the first poll runs the check,
    ''' and from then on the check runs every second poll.
    ''' </summary>
    Private m_iMonitorCount As Integer = -1
    ''' <summary>
    ''' Result of the last module-type and settings check. Polls that skip the check reuse it to
    ''' decide whether inputs are read.
    ''' </summary>
    Private m_flgPass As Boolean

    ''' <summary>
    ''' Sets up the form and does the first read of the module. TimerSearch_Tick calls it again with
    ''' g_flgReloadFrom True, and that call skips the one-time control setup but re-parses the node
    ''' and rereads the device.
    ''' </summary>
    Private Sub frm1051_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim k As Integer
        Dim sCaption As String
        Dim iPosition As Integer

        Cursor = Cursors.WaitCursor
        frmTree.Cursor = Cursors.WaitCursor
        ' Stops redrawing of the main MDI window while controls are changed. LockWindowUpdate(0)
        ' at the end turns redrawing back on.
        LockWindowUpdate(frmMainMDI.Handle.ToInt64)
        ' The current scroll value is added back, so the stored tops are the positions at scroll 0
        ' even when a reload happens after scrolling.
        iTop1 = grpARModules.Top + VScrollBar1.Value
        iTop2 = SSTabModule.Top + VScrollBar1.Value
        iTop3 = grpDI.Top + VScrollBar1.Value

        ' The one-time setup of parent, bulb array, grid columns, language text and fonts runs
        ' only on a normal load, not when the timer reloads the form.
        If g_flgReloadFrom = False Then
            Me.MdiParent = frmMainMDI
            picModule.Location = New System.Drawing.Point(3, 5)
            ' The channel count comes from the module info of the selected module and must be set
            ' before the grid rows and bulb loops below use it.
            m_iDI = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iDICh
            picDI(0) = picDI0
            picDI(1) = picDI1
            picDI(2) = picDI2
            picDI(3) = picDI3
            picDI(4) = picDI4
            picDI(5) = picDI5
            picDI(6) = picDI6
            picDI(7) = picDI7
            picDI(8) = picDI8
            picDI(9) = picDI9
            picDI(10) = picDI10
            picDI(11) = picDI11
            picDI(12) = picDI12
            picDI(13) = picDI13
            picDI(14) = picDI14
            picDI(15) = picDI15
            'Mod Grid
            With GridMapping
                .ColumnCount = 4
                .Columns(0).Width = 63
                .Columns(0).HeaderText = "Location"
                .Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable

                .Columns(1).Width = 43
                .Columns(1).HeaderText = "Type"
                .Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable

                .Columns(2).Width = 43
                .Columns(2).HeaderText = "Value"
                .Columns(2).SortMode = DataGridViewColumnSortMode.NotSortable

                ' The description column fills the grid width left over after the 149 px taken by
                ' the first three columns, less a small margin.
                .Columns(3).Width = .Width - 152
                .Columns(3).HeaderText = "Description"
                .Columns(3).SortMode = DataGridViewColumnSortMode.NotSortable

            End With

            'Mod Language
            lblStation.Text = LoadLangString(1000)
            lblBaudRate.Text = LoadLangString(1003)
            lblParity.Text = LoadLangString(1004)
            lblDataBit.Text = LoadLangString(1005)
            lblStopBit.Text = LoadLangString(1006)
            lblProtocol.Text = LoadLangString(1007)
            lblFirmware.Text = LoadLangString(1008)
            lblCSFlag.Text = LoadLangString(1010)
            lblCSEnable.Text = LoadLangString(1011)
            cmdUpdateModuleCommParameter.Text = g_strCmdUpdate
            TabMapping.Text = LoadLangString(1050)
            TabCFS.Text = LoadLangString(1051)
            lblTimeoutCFS.Text = LoadLangString(1014)
            cmdRestoreCFS.Text = g_strCmdRestore
            cmdUpdateCFS.Text = g_strCmdUpdate
            grpDI.Text = " " & LoadLangString(1021) & " "
            lblHexDI.Text = LoadLangString(1031)
            'Mod Font
            grpARModules.Font = g_fFontA9
            lblStation.Font = g_fFontA9
            lblHex.Font = g_fFontA9
            txtHex.Font = g_fFontA9
            lblDec.Font = g_fFontA9
            txtDec.Font = g_fFontA9
            lblBaudRate.Font = g_fFontA9
            cboBaudRate.Font = g_fFontA9
            lblParity.Font = g_fFontA9
            cboParity.Font = g_fFontA9
            lblDataBit.Font = g_fFontA9
            txtDataBit.Font = g_fFontA9
            lblStopBit.Font = g_fFontA9
            cboStopBits.Font = g_fFontA9
            lblProtocol.Font = g_fFontA9
            cboProtocol.Font = g_fFontA9
            lblFirmware.Font = g_fFontA9
            txtVer.Font = g_fFontA9
            lblCSFlag.Font = g_fFontA9
            txtCSFlag.Font = g_fFontA9
            lblCSEnable.Font = g_fFontA9
            txtCSEnable.Font = g_fFontA9
            cmdUpdateModuleCommParameter.Font = g_fFontA9

            SSTabModule.Font = g_fFontA825
            TabMapping.Font = g_fFontA9
            'Mod Grid
            GridMapping.RowCount = m_iDI
            ' Each cell font is set one at a time after RowCount creates the m_iDI rows;
            ' DisplayDIDO only fills in values later.
            With GridMapping
                For k = 0 To .RowCount - 1
                    For j As Integer = 0 To .ColumnCount - 1
                        .Rows(k).Cells(j).Style.Font = g_fFontA9
                    Next
                Next
            End With
            TabCFS.Font = g_fFontA8
            lblTimeoutCFS.Font = g_fFontA9
            txtTimeoutCFS.Font = g_fFontA9
            lblsec.Font = g_fFontA9
            cmdRestoreCFS.Font = g_fFontA9
            cmdUpdateCFS.Font = g_fFontA9
            grpDI.Font = g_fFontA9
            lblHexDI.Font = g_fFontA9
            txtDI.Font = g_fFontA9
            lblDI0.Font = g_fFontA675
            lblDI1.Font = g_fFontA675
            lblDI2.Font = g_fFontA675
            lblDI3.Font = g_fFontA675
            lblDI4.Font = g_fFontA675
            lblDI5.Font = g_fFontA675
            lblDI6.Font = g_fFontA675
            lblDI7.Font = g_fFontA675
            lblDI8.Font = g_fFontA675
            lblDI9.Font = g_fFontA675
            lblDI10.Font = g_fFontA675
            lblDI11.Font = g_fFontA675
            lblDI12.Font = g_fFontA675
            lblDI13.Font = g_fFontA675
            lblDI14.Font = g_fFontA675
            lblDI15.Font = g_fFontA675
        End If
        ' A second character of "*" marks a node in update mode. For "(*)ABC" the caption is "ABC"
        ' and g_flgUpdate is True. For "(12)ABC" the text after ")" becomes the caption and
        ' g_flgUpdate is False.
        If Mid(g_SelectedNode.Text, 2, 1) = "*" Then
            sCaption = Mid(g_SelectedNode.Text, 4, Len(g_SelectedNode.Text) - 3)
            g_flgUpdate = True
        Else
            iPosition = InStr(g_SelectedNode.Text, ")")
            sCaption = Mid(g_SelectedNode.Text, iPosition + 1, Len(g_SelectedNode.Text) - iPosition)
            g_flgUpdate = False
        End If
        ' Lets the timer's DisplayDIDO call run from the first tick on.
        g_flgQueryDIDO = True

        ' The mapping tab shows only for a normal station. In update mode the tab is hidden and
        ' the timeout controls are enabled instead.
        If g_flgUpdate Then
            HideTabPage(SSTabModule, TabMapping)
        Else
            ShowTabPage(SSTabModule, TabMapping, 0)
        End If

        txtTimeoutCFS.Enabled = g_flgUpdate
        cmdRestoreCFS.Enabled = g_flgUpdate
        cmdUpdateCFS.Enabled = g_flgUpdate
        frmMainMDI.Status1.Text = g_sProtocol
        frmMainMDI.Status2.Text = g_strStation & " " & g_iStation
        frmMainMDI.Status3.Text = g_strSettings & " " & g_iBaudRate & "," & g_sSettings
        ' Clears a stop request left from an earlier form, so the reads below and the polling are
        ' not cut short.
        g_flgStopQuerying = False
        ' Sets g_iStation and g_iModInfoIndex from the node text. ReadCFS and the timer depend on
        ' both, so this must come first.
        ReadModuleCommParameters(g_SelectedNode.Text)
        g_iPreBaudRate = g_iBaudRate

        ' g_strErrMessage is the result of the register read just made. On failure the bulbs are
        ' cleared and the status bar shows Disconnected.
        If g_strErrMessage = "OK" Then
            frmMainMDI.Status4.Text = "Polling"
            frmMainMDI.Status4.Image = frmMainMDI.Image16.Images(0)
        Else
            ClearDIDOForTimeout("Disconnected")
        End If

        ' ReadCFS returns False at once when the earlier read failed, and False here means no
        ' message box.
        ReadCFS(False)

        ' Polling starts only after the parameters and station are known. Each tick then runs
        ' DisplayDIDO.
        TimerSearch.Enabled = True
        grpARModules.Text = " " & g_sCaption & " Modbus "
        LockWindowUpdate(0)
        Cursor = Cursors.Default
        frmTree.Cursor = Cursors.Default
        g_isTreeProcessing = False
        ' Allows Resize to lay out the controls from now on.
        m_flgLoaded = True
    End Sub

    Private Sub frm1051_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Skipped until Load has finished, so the layout is not changed during setup.
        If m_flgLoaded = False Then Exit Sub
        picModule.Height = Me.Height - 8
        picModule.Width = Me.Width - 8
        VScrollBar1.Left = picModule.Width - VScrollBar1.Width - 3
        VScrollBar1.Top = 0
        VScrollBar1.Height = picModule.Height - 3
    End Sub

    ''' <summary>
    ''' Scrolls the three groups together by moving each one up from its stored unscrolled top.
    ''' </summary>
    Private Sub VScrollBar1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles VScrollBar1.ValueChanged
        grpARModules.Top = iTop1 - VScrollBar1.Value
        SSTabModule.Top = iTop2 - VScrollBar1.Value
        grpDI.Top = iTop3 - VScrollBar1.Value
    End Sub

    ''' <summary>
    ''' Writes station, protocol, baud rate, parity and stop bits to registers 299 to 303, in that
    ''' order, always addressed to station 0. Each write is checked against the echoed value, and
    ''' the first failure stops the sequence.
    ''' </summary>
    Private Sub cmdUpdateModuleCommParameter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdateModuleCommParameter.Click

        Dim sHex As String
        Dim sDec As String
        Dim sRet1 As String
        Dim sTemp As String

        ' CommandButtonPreHandle is given the timer and can refuse the click. Every path
        ' afterwards hands the timer to one of the Setting* helpers.
        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub
        On Error Resume Next
        ' With On Error Resume Next active, this flag alone keeps a second click from starting
        ' another sequence while one is running.
        If m_flgExitUpdate Then Exit Sub
        m_flgExitUpdate = True
        ' Old bytes are dropped so the first reply is not mixed with earlier traffic. If the port
        ' has gone away these calls raise an error, which is caught just below.
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()
        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            m_flgExitUpdate = False
            Exit Sub
        End If
        sTemp = ""
        Me.Cursor = Cursors.WaitCursor
        sDec = txtDec.Text
        ' The expected echo is four hex digits, so decimal 18 becomes "0012". For station 18 the
        ' text then shows "*12".
        sHex = Microsoft.VisualBasic.Right("000" & Hex(sDec), 4)
        sRet1 = Modbus06H_RTU(0, 299, sDec, False)
        System.Threading.Thread.Sleep(10)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            DisconnectedHandle()
            Exit Sub
        End If
        ' A reply different from the expected echo is treated as a timeout: the bulbs are cleared
        ' and the rest of the writes are skipped.
        If sRet1 <> sHex Then
            ErrHandle()
            Exit Sub
        Else
            txtHex.Text = "*" & Microsoft.VisualBasic.Right(sRet1, 2)
        End If
        '
        If cboProtocol.Text = "Modbus-RTU" Then
            ' The codes 0 to 2 look the same in decimal and hex when written with four digits, so
            ' the echo can be compared as text here and for parity and stop bits.
            sDec = "0000"
        ElseIf cboProtocol.Text = "Modbus-ASCII" Then
            sDec = "0001"
        Else 'combobox.Text == Modbus-Free
            sDec = "0002"
        End If

        sRet1 = Modbus06H_RTU(0, 300, sDec, False)
        System.Threading.Thread.Sleep(10)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            DisconnectedHandle()
            Exit Sub
        End If

        If sRet1 <> sDec Then
            ErrHandle()
            Exit Sub
        End If
        '
        If cboBaudRate.Text = "1200" Then
            ' Baud codes 10 to 15 are written as the decimal text "0010" to "0015", while the echo
            ' comes back as hex such as "000A".
            sDec = "0000"
        ElseIf cboBaudRate.Text = "2400" Then
            sDec = "0001"
        ElseIf cboBaudRate.Text = "4800" Then
            sDec = "0002"
        ElseIf cboBaudRate.Text = "9600" Then
            sDec = "0003"
        ElseIf cboBaudRate.Text = "14400" Then
            sDec = "0004"
        ElseIf cboBaudRate.Text = "19200" Then
            sDec = "0005"
        ElseIf cboBaudRate.Text = "28800" Then
            sDec = "0006"
        ElseIf cboBaudRate.Text = "38400" Then
            sDec = "0007"
        ElseIf cboBaudRate.Text = "57600" Then
            sDec = "0008"
        ElseIf cboBaudRate.Text = "115200" Then
            sDec = "0009"
        ElseIf cboBaudRate.Text = "230400" Then
            sDec = "0010"
        ElseIf cboBaudRate.Text = "460800" Then
            sDec = "0011"
        ElseIf cboBaudRate.Text = "921600" Then
            sDec = "0012"
        ElseIf cboBaudRate.Text = "1843200" Then
            sDec = "0013"
        ElseIf cboBaudRate.Text = "3686400" Then
            sDec = "0014"
        ElseIf cboBaudRate.Text = "4500000" Then
            sDec = "0015"
        End If
        sRet1 = Modbus06H_RTU(0, 301, sDec, False)
        System.Threading.Thread.Sleep(10)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            DisconnectedHandle()
            Exit Sub
        End If
        ' The comparison is numeric for that reason. Val("&H000A") = 10 = Val("0010"), so code 10
        ' passes even though the two strings differ.
        If Val("&H" & sRet1) <> Val(sDec) Then
            ErrHandle()
            Exit Sub
        End If
        '
        If cboParity.Text = "None" Then
            sDec = "0000"
        ElseIf cboParity.Text = "Odd" Then
            sDec = "0001"
        ElseIf cboParity.Text = "Even" Then
            sDec = "0002"
        End If
        sRet1 = Modbus06H_RTU(0, 302, sDec, False)
        System.Threading.Thread.Sleep(10)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            DisconnectedHandle()
            Exit Sub
        End If
        If sRet1 <> sDec Then
            ErrHandle()
            Exit Sub
        End If

        '
        If cboStopBits.Text = "1" Then
            sDec = "0000"
        ElseIf cboStopBits.Text = "2" Then
            sDec = "0001"
        End If
        sRet1 = Modbus06H_RTU(0, 303, sDec, False)
        System.Threading.Thread.Sleep(10)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            DisconnectedHandle()
            Exit Sub
        End If
        If sRet1 <> sDec Then
            ErrHandle()
            Exit Sub
        End If
        '
        Me.Cursor = Cursors.Default
        ' The guard is cleared before the success dialog, so the user can start another update
        ' right away.
        m_flgExitUpdate = False
        SettingForUpdateOK(g_strUpdateSuccess, MsgBoxStyle.Information, TimerSearch, True)
    End Sub

    ''' <summary>
    ''' Shared failure exit for the update sequence. It marks a timeout, clears the inputs, shows
    ''' the message, restores the cursor and releases the re-entry guard.
    ''' </summary>
    Private Sub ErrHandle()
        g_strErrMessage = g_strTimeout
        ClearDIDOForTimeout("Disconnected")
        SettingForTimeout(g_strErrMessage, MsgBoxStyle.Exclamation, TimerSearch, True)
        Me.Cursor = Cursors.Default
        m_flgExitUpdate = False
    End Sub

    ''' <summary>
    ''' Exit used when the COM port is reported disconnected. It removes the module's tree nodes
    ''' before showing the stored error text.
    ''' </summary>
    Private Sub DisconnectedHandle()
        RemoveModuleNodes(g_SelectedNode)
        Me.Cursor = Cursors.Default
        MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "Modbus Utility")
        Me.Cursor = Cursors.Default
        m_flgExitUpdate = False
    End Sub

    Private Sub txtTimeoutCFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTimeoutCFS.KeyPress
        ' The locale decimal separator, Backspace (8) and the digits 0 to 9 pass through. Every
        ' other key is replaced with character 0, so it is dropped.
        If Asc(e.KeyChar) = Asc(g_sDecimalSeparator) Then 'Input "." , will not check its format
        ElseIf Not (Asc(e.KeyChar) = 8 OrElse (Asc(e.KeyChar) >= Asc("0") AndAlso Asc(e.KeyChar) <= Asc("9"))) Then
            e.KeyChar = ChrW(0)
        End If
    End Sub

    Private Sub txtTimeoutCFS_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTimeoutCFS.Leave
        ' Val stops at the first character it cannot read and takes only "." as a decimal point,
        ' so the locale separator is swapped for it first. "12.30" becomes "12.3" and an empty box
        ' becomes "0".
        sender.Text = Val(Replace(sender.Text, g_sDecimalSeparator, "."))
    End Sub

    ''' <summary>
    ''' Reloads the timeout from the device. The confirmation shows only when ReadCFS succeeds, but
    ''' SettingParams runs either way so the timer state is restored.
    ''' </summary>
    Private Sub cmdRestoreCFS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestoreCFS.Click
        Dim flgRet As Boolean

        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub
        On Error Resume Next
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()
        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            Exit Sub
        End If
        flgRet = ReadCFS(True)
        SettingParams(TimerSearch)
        If flgRet = False Then Exit Sub
        MsgBox(LoadLangString("0512") & Space(10), MsgBoxStyle.Information, "Modbus Utility")
    End Sub

    ''' <summary>
    ''' Checks the timeout text, then writes it in tenths of a second to register 64 at station 0
    ''' and shows the echoed value.
    ''' </summary>
    Private Sub cmdUpdateCFS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdateCFS.Click
        Dim iDec As Integer
        Dim iData As Integer
        Dim sDec As String
        Dim sHex As String
        Dim sPass As String
        Dim sRet As String
        Dim sRet1() As String
        '
        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub
        If Trim(txtTimeoutCFS.Text) = "" Then
            txtTimeoutCFS.Focus()
            MsgBox(LoadLangString(9032) & Space(6), MsgBoxStyle.Exclamation, "Modbus Utility")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If
        If Not IsNumeric(txtTimeoutCFS.Text) Then
            txtTimeoutCFS.Focus()
            MsgBox(LoadLangString(9033) & Space(6), MsgBoxStyle.Exclamation, "Modbus Utility")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If
        ' The top of 6553.5 s is 65535 tenths, the largest value a 16-bit register holds.
        If CSng(txtTimeoutCFS.Text) < 0 OrElse CSng(txtTimeoutCFS.Text) > 6553.5 Then
            txtTimeoutCFS.Focus()
            MsgBox(LoadLangString(9034) & " 0 ~ 6553" & g_sDecimalSeparator & "5" & Space(6), MsgBoxStyle.Exclamation, "Modbus Utility")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If
        sPass = ""
        sRet = ""
        ReDim sRet1(10)
        On Error Resume Next
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()
        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            Exit Sub
        End If
        ' Converting to Integer rounds to whole tenths: "12.3" gives 123, and the expected echo
        ' becomes "007B".
        iData = CSng(txtTimeoutCFS.Text) * 10
        sDec = iData
        sHex = Microsoft.VisualBasic.Right("000" & Hex(sDec), 4)
        ' The write goes to station 0, matching the update mode in which these controls are
        ' enabled.
        sPass = Modbus06H_RTU(0, 64, sDec, False)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        End If
        ' A different echo counts as a timeout unless a more specific error is already stored.
        If sPass <> sHex Then
            If g_strErrMessage = "OK" Then g_strErrMessage = g_strTimeout
            ClearDIDOForTimeout("Disconnected")
            SettingForTimeout(g_strErrMessage, MsgBoxStyle.Exclamation, TimerSearch, True)
            Exit Sub
        End If
        ' The echo is turned back into decimal text before formatting: "007B" becomes "123", which
        ' shows as 12 & separator & "3" = "12.3". "0005" shows as "0.5".
        sPass = CInt("&H" & sPass)
        iDec = sPass
        iDec \= 10
        txtTimeoutCFS.Text = iDec & g_sDecimalSeparator & Microsoft.VisualBasic.Right(sPass, 1)
        SettingForUpdateOK(g_strUpdateSuccess & Space(6), MsgBoxStyle.Information, TimerSearch, True)
    End Sub

    ''' <summary>
    ''' Reads register 212 and stores it as a version "xx.yy", where reply "0103" becomes "01.03".
    ''' The textbox always shows the stored value, so after a failed read it keeps the last known
    ''' version.
    ''' </summary>
    Private Sub ReadVersion(ByRef txtPass As TextBox)
        Dim sRet As String
        Dim sVersion As String = ""
        Dim sVersion1 As String = ""

        If g_sProtocol = "RTU" Then
            sRet = Modbus03H_RTU(g_iStation, 212, 1, False)
        Else
            sRet = Modbus03H_ASCII(g_iStation, 212, 1, False)
        End If
        If g_strErrMessage = "OK" AndAlso sRet <> "" Then
            sVersion = Mid(sRet, 1, 2)
            sVersion1 = Mid(sRet, 3, 2)
            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer = sVersion & "." & sVersion1
        ElseIf g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            ComIsDisconnected()
        End If
        txtPass.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer
    End Sub

    ''' <summary>
    ''' Reads the timeout register 64 into txtTimeoutCFS and returns whether it succeeded. flgAlarm
    ''' chooses whether a failure clears the inputs and shows a message box.
    ''' </summary>
    Private Function ReadCFS(ByVal flgAlarm As Boolean) As Boolean
        Dim iTimeout As Integer
        Dim sRet As String
        ' In the debug key mode the function ends with its default result, False, and nothing is
        ' read.
        If g_sJasonKey = "DebugKey" Then Exit Function
        ' Returns False without touching the port when an earlier call already failed, so one bad
        ' link does not queue more reads.
        If g_strErrMessage <> "OK" Then Return False
        sRet = ""
        g_iSignalFrom = 2
        sRet = ""
        g_sLog = Mid(Me.grpARModules.Text, 2, 4) & "ReadCFS1"
        If g_sProtocol = "RTU" Then
            sRet = Modbus03H_RTU(g_iStation, 64, 1, False)
        ElseIf g_sProtocol = "ASCII" Then
            sRet = Modbus03H_ASCII(g_iStation, 64, 1, False)
        End If
        ' A stop request counts as success, so callers do not raise an alarm for a read that was
        ' abandoned on purpose.
        If g_flgStopQuerying Then Return True
        If g_strErrMessage <> "OK" OrElse sRet = "" Then
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                RemoveModuleNodes(g_SelectedNode)
            End If
            If flgAlarm = True Then
                ClearDIDOForTimeout("Disconnected")
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "Modbus Utility")
            End If
            Return False
        End If
        ' Same tenths formatting as the update: reply "0064" gives "100", which shows as "10.0".
        sRet = CInt("&H" & sRet)
        iTimeout = sRet
        iTimeout \= 10
        txtTimeoutCFS.Text = iTimeout & g_sDecimalSeparator & Microsoft.VisualBasic.Right(sRet, 1)
        Return True
    End Function

    ''' <summary>
    ''' Enables the station and communication editors together. Load passes True only in update
    ''' mode, so a normal station's settings are read-only.
    ''' </summary>
    Private Sub SetComponents(ByVal IsEnabled As Boolean)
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
    ''' Parses the station from the node text, then reads six registers starting at 299. The reply
    ''' is split into four-hex-digit fields for station, protocol, baud, parity, stop bits and wait
    ''' time. Any field that cannot be read falls back to the stored module info or to the current
    ''' port settings.
    ''' </summary>
    Private Sub ReadModuleCommParameters(ByVal sWholeModuleType As String)
        Dim iPosition, itemp As Integer
        Dim sRet As String = ""
        Dim sRet1, sRet2 As String

        If g_flgUpdate Then
            ' In update mode the first three characters are the "(*)" marker and the station is
            ' forced to 0.
            g_sCaption = Microsoft.VisualBasic.Right(sWholeModuleType, Len(sWholeModuleType) - 3)
            g_iStation = 0
            SetComponents(True)
        Else
            ' For "(12)ABC", ")" is at position 4, so the caption is "ABC" and the station is
            ' Val(Mid(text, 2, 2)) = 12.
            iPosition = InStr(sWholeModuleType, ")")
            g_sCaption = Microsoft.VisualBasic.Right(sWholeModuleType, Len(sWholeModuleType) - iPosition)
            g_iStation = Val(Mid(sWholeModuleType, 2, iPosition - 2))
            SetComponents(False)
        End If
        ' The node's position among its siblings picks the entry in arrModuleInfo that every later
        ' read and write uses.
        g_iModInfoIndex = g_SelectedNode.Index
        If g_sJasonKey = "DebugKey" Then
            txtDec.Text = g_iStation
            Exit Sub
        End If
        sRet1 = ""
        sRet2 = ""
        ' g_isInSearching is set only while the register read runs.
        g_isInSearching = True
        g_sLog = Mid(Me.grpARModules.Text, 2, 4) & "ReadModule"
        If g_sProtocol = "RTU" AndAlso g_strErrMessage = "OK" Then
            sRet = Modbus03H_RTU(g_iStation, 299, 6, False)
        ElseIf g_sProtocol = "ASCII" AndAlso g_strErrMessage = "OK" Then
            sRet = Modbus03H_ASCII(g_iStation, 299, 6, False)
        End If
        g_isInSearching = False
        ' A stop request during the read leaves the controls as they were.
        If g_flgStopQuerying Then Exit Sub
        'Re-Station
        If g_strErrMessage = "OK" AndAlso sRet <> "" Then
            ' The first register is the station. "000C" gives 12, Hex gives "C", and it is padded
            ' to "0C"; station 0 is shown as "*00".
            sRet2 = Mid(sRet, 1, 4)
            itemp = Val("&H" & sRet2)
            sRet1 = Hex(itemp)
            txtHex.Text = IIf(Len(sRet1) = 1, "0" & sRet1, sRet1)
            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationDec = itemp
            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationHex = txtHex.Text
            If g_iStation = 0 Then txtHex.Text = "*" & txtHex.Text
            txtDec.Text = itemp
        ElseIf g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            ComIsDisconnected()
            Exit Sub
        Else
            ' If the read failed, the last stored station values are shown instead.
            txtDec.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationDec
            txtHex.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationHex
            If g_flgUpdate Then txtHex.Text = "*" & txtHex.Text
        End If
        'Re-Protocol
        If g_strErrMessage = "OK" AndAlso sRet <> "" Then
            ' Each next field starts four characters later: 5 is protocol, 9 is baud code, 13 is
            ' parity, 17 is stop bits and 21 is wait time.
            sRet2 = Mid(sRet, 5, 4)
            If sRet2 = "0000" Then
                cboProtocol.Text = "Modbus-RTU"
            ElseIf sRet2 = "0001" Then
                cboProtocol.Text = "Modbus-ASCII"
            ElseIf sRet2 = "0002" Then
                cboProtocol.Text = "Modbus-Free"
            End If
        ElseIf g_sProtocol = "RTU" Then
            cboProtocol.Text = "Modbus-RTU"
        ElseIf g_sProtocol = "ASCII" Then
            cboProtocol.Text = "Modbus-ASCII"
        ElseIf g_sProtocol = "Free" Then
            cboProtocol.Text = "Modbus-Free"
        End If
        'Re-Baud Rate
        If g_strErrMessage = "OK" AndAlso sRet <> "" Then
            ' The device reports codes 10 to 15 as hex, "000A" to "000F", so those are matched
            ' here rather than "0010".
            sRet2 = Mid(sRet, 9, 4)
            If sRet2 = "0000" Then
                cboBaudRate.Text = "1200"
            ElseIf sRet2 = "0001" Then
                cboBaudRate.Text = "2400"
            ElseIf sRet2 = "0002" Then
                cboBaudRate.Text = "4800"
            ElseIf sRet2 = "0003" Then
                cboBaudRate.Text = "9600"
            ElseIf sRet2 = "0004" Then
                cboBaudRate.Text = "14400"
            ElseIf sRet2 = "0005" Then
                cboBaudRate.Text = "19200"
            ElseIf sRet2 = "0006" Then
                cboBaudRate.Text = "28800"
            ElseIf sRet2 = "0007" Then
                cboBaudRate.Text = "38400"
            ElseIf sRet2 = "0008" Then
                cboBaudRate.Text = "57600"
            ElseIf sRet2 = "0009" Then
                cboBaudRate.Text = "115200"
            ElseIf sRet2 = "000A" Then
                cboBaudRate.Text = "230400"
            ElseIf sRet2 = "000B" Then
                cboBaudRate.Text = "460800"
            ElseIf sRet2 = "000C" Then
                cboBaudRate.Text = "921600"
            ElseIf sRet2 = "000D" Then
                cboBaudRate.Text = "1843200"
            ElseIf sRet2 = "000E" Then
                cboBaudRate.Text = "3686400"
            ElseIf sRet2 = "000F" Then
                cboBaudRate.Text = "4500000"
            End If
        Else
            ' Without a reply, the combos show the settings the port is using now.
            cboBaudRate.Text = g_iBaudRate
        End If
        'Re-Parity
        If g_strErrMessage = "OK" AndAlso sRet <> "" Then
            sRet2 = Mid(sRet, 13, 4)
        Else
            ' The fallback takes the first character of g_sSettings as parity and turns it into
            ' the same code as a device reply, so one mapping below serves both cases.
            sRet2 = Mid(g_sSettings, 1, 1)
            If sRet2 = "n" Then
                sRet2 = "0000"
            ElseIf sRet2 = "o" Then
                sRet2 = "0001"
            ElseIf sRet2 = "e" Then
                sRet2 = "0002"
            End If
        End If
        If sRet2 = "0000" Then
            cboParity.Text = "None"
        ElseIf sRet2 = "0001" Then
            cboParity.Text = "Odd"
        ElseIf sRet2 = "0002" Then
            cboParity.Text = "Even"
        End If
        'Re-Stop Bits
        If g_strErrMessage = "OK" AndAlso sRet <> "" Then
            sRet2 = Mid(sRet, 17, 4)
        Else
            ' The fifth character of g_sSettings is taken as the stop-bit count.
            sRet2 = Mid(g_sSettings, 5, 1)
            If sRet2 = "1" Then
                sRet2 = "0000"
            ElseIf sRet2 = "2" Then
                sRet2 = "0001"
            End If
        End If
        If sRet2 = "0000" Then
            cboStopBits.Text = "1"
        ElseIf sRet2 = "0001" Then
            cboStopBits.Text = "2"
        End If
        'Re-WaitTime
        If g_strErrMessage = "OK" AndAlso sRet <> "" Then
            ' The wait-time field is stored in the module info only when it came from the device.
            sRet2 = Mid(sRet, 21, 4)
            itemp = GetHexValue(sRet2)
            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iWaitTime = itemp
        Else
            itemp = g_iWaitTime
        End If
        If g_strErrMessage = "OK" AndAlso sRet <> "" Then
            ' The version is read only after a good parameter read. Otherwise the stored version
            ' is shown.
            ReadVersion(txtVer)
        Else
            txtVer.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer
        End If
        txtCSEnable.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sCSEnable
        txtCSFlag.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sCSFlag
    End Sub

    ''' <summary>
    ''' Shows every input as off (image 1, the same image as a "0" bit), clears the timeout and hex
    ''' input text, and puts sPassMsg with the error icon in the status bar.
    ''' </summary>
    Private Sub ClearDIDOForTimeout(ByVal sPassMsg As String)
        Dim i As Integer

        For i = 0 To m_iDI - 1
            picDI(i).Image = ImageBulb.Images(1)
        Next i

        txtTimeoutCFS.Text = ""
        txtDI.Text = ""

        frmMainMDI.Status4.Text = sPassMsg
        frmMainMDI.Status4.Image = frmMainMDI.Image16.Images(3)
    End Sub

    ''' <summary>
    ''' Steps the station up within 1 to 255, wrapping from 255 to 1.
    ''' </summary>
    Private Sub cmdUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUp.Click
        If Val(txtDec.Text) = 255 Then
            txtDec.Text = 1
        Else
            txtDec.Text = Val(txtDec.Text) + 1
        End If
    End Sub

    Private Sub cmdDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDown.Click
        ' Steps down, wrapping from 1 or lower (including 0 or empty text) to 255.
        If Val(txtDec.Text) <= 1 Then
            txtDec.Text = 255
        Else
            txtDec.Text = Val(txtDec.Text) - 1
        End If
    End Sub

    Private Sub txtDec_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDec.Leave
        ' Clamps a typed station into 1 to 255. Empty text counts as 0 and becomes 1.
        If Val(txtDec.Text) = 0 Then
            txtDec.Text = 1
        ElseIf Val(txtDec.Text) > 255 Then
            txtDec.Text = 255
        End If
    End Sub

    ''' <summary>
    ''' Only Backspace (8) and digits reach the station box, so Val always sees a plain whole
    ''' number.
    ''' </summary>
    Private Sub txtDec_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDec.KeyPress
        If Not (Asc(e.KeyChar) = 8 OrElse (Asc(e.KeyChar) >= Asc("0") AndAlso Asc(e.KeyChar) <= Asc("9"))) Then
            e.KeyChar = ChrW(0)
        End If
    End Sub

    ''' <summary>
    ''' The combos are pick-only. KeyPress drops typed characters, but Delete raises no KeyPress, so
    ''' its text is saved here and restored in KeyUp.
    ''' </summary>
    Private Sub cboBaudRate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboBaudRate.KeyDown
        If e.KeyCode = Keys.Delete Then
            m_sPreCboText = cboBaudRate.Text
            m_flgPressDel = True
        Else
            m_flgPressDel = False
        End If
    End Sub

    Private Sub cboBaudRate_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboBaudRate.KeyUp
        ' Puts back the text that Delete just removed.
        If m_flgPressDel Then cboBaudRate.Text = m_sPreCboText
    End Sub

    Private Sub cboBaudRate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboBaudRate.KeyPress
        ' Drops every typed character so the combo text can only come from its list.
        e.KeyChar = ChrW(0)
    End Sub

    Private Sub cboParity_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboParity.KeyDown
        If e.KeyCode = Keys.Delete Then
            m_sPreCboText = cboParity.Text
            m_flgPressDel = True
        Else
            m_flgPressDel = False
        End If
    End Sub

    Private Sub cboParity_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboParity.KeyUp
        If m_flgPressDel Then cboParity.Text = m_sPreCboText
    End Sub

    Private Sub cboParity_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboParity.KeyPress
        e.KeyChar = ChrW(0)
    End Sub

    Private Sub cboStopBits_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboStopBits.KeyDown
        If e.KeyCode = Keys.Delete Then
            m_sPreCboText = cboStopBits.Text
            m_flgPressDel = True
        Else
            m_flgPressDel = False
        End If
    End Sub

    Private Sub cboStopBits_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboStopBits.KeyUp
        If m_flgPressDel Then cboStopBits.Text = m_sPreCboText
    End Sub

    Private Sub cboStopBits_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboStopBits.KeyPress
        e.KeyChar = ChrW(0)
    End Sub

    Private Sub cboProtocol_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboProtocol.KeyDown
        If e.KeyCode = Keys.Delete Then
            m_sPreCboText = cboProtocol.Text
            m_flgPressDel = True
        Else
            m_flgPressDel = False
        End If
    End Sub

    Private Sub cboProtocol_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboProtocol.KeyUp
        If m_flgPressDel Then cboProtocol.Text = m_sPreCboText
    End Sub

    Private Sub cboProtocol_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboProtocol.KeyPress
        e.KeyChar = ChrW(0)
    End Sub

    ''' <summary>
    ''' Polling tick. It completes a pending reload, refreshes the inputs, re-reads parameters after
    ''' a recovered link and updates the status bar. It then adjusts its own interval to the time
    ''' the poll took.
    ''' </summary>
    Private Sub TimerSearch_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerSearch.Tick
        If g_sJasonKey = "DebugKey" Then Exit Sub
        ' A reload request runs the full Load here, then clears the flag so the next ticks poll
        ' normally.
        If g_flgReloadFrom Then
            frm1051_Load(sender, e)
            g_flgReloadFrom = False
            If g_strErrMessage <> "OK" Then
                'remove module DI DO
                ClearDIDOForTimeout("Disconnected")
                Exit Sub
            End If
        End If

        ' Polling stops for good once the port is reported disconnected. Load has to run again to
        ' restart the timer.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            TimerSearch.Enabled = False
            Exit Sub
        End If

        ' Ticks are 100 ns, so dividing by 10000 gives milliseconds for measuring this tick.
        Dim iPreTick As Long = Now.Ticks / 10000
        Dim iThisTick, iGap As Long
        If g_flgQueryDIDO Then
            Application.DoEvents()
            DisplayDIDO()
        End If

        ' DisplayDIDO or a helper may have stopped the timer, in which case the rest of the tick
        ' is skipped.
        If TimerSearch.Enabled = False Then Exit Sub
        ' This error text is cleared to "OK" once and the tick ends, so the next tick polls as
        ' normal.
        If g_strErrMessage = g_str0921 Then
            g_strErrMessage = "OK"
            Exit Sub
        End If

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then Exit Sub

        If g_strErrMessage = "OK" Then
            ' A status other than "Polling" means the link has just come back, so parameters,
            ' version and timeout are read again once before the status is reset.
            If frmMainMDI.Status4.Text <> "Polling" Then
                ReadModuleCommParameters(g_SelectedNode.Text)
                If g_flgUpdate = False Then ReadVersion(txtVer)
                ReadCFS(False)
            End If
            frmMainMDI.Status4.Text = "Polling"
        Else
            ' A module mismatch keeps its own text in the status bar. Every other error shows as
            ' Disconnected.
            If g_strErrMessage = "Mismatched module" Then
                ClearDIDOForTimeout(g_strErrMessage)
            Else
                ClearDIDOForTimeout("Disconnected")
            End If
        End If
        On Error Resume Next
        iThisTick = Now.Ticks / 10000
        ' The next interval is the measured time plus 50 ms. It is reset only when it differs from
        ' the current one by more than 50 ms: a 400 ms poll gives 450, and with Interval 100 the
        ' new interval is 550.
        iGap = iThisTick - iPreTick + 50
        If Abs(TimerSearch.Interval - iGap) > 50 Then TimerSearch.Interval = iGap + 100
    End Sub

    ''' <summary>
    ''' Builds the module type from a two-register reply and compares it with g_sModuleType. The
    ''' first four hex characters are kept as they are, and the next two bytes are added as
    ''' characters, skipping any zero byte. So "ABCD0000" gives "ABCD".
    ''' </summary>
    Private Function IsModuleMatched(ByVal sRet As String) As Boolean
        Dim iItem1, iItem2 As Integer

        Dim sType As String = Mid(sRet, 1, 4)
        Dim sCh1 As String = Mid(sRet, 5, 2)
        Dim sCh2 As String = Mid(sRet, 7, 2)

        iItem1 = Val("&H" & sCh1)
        iItem2 = Val("&H" & sCh2)

        If iItem1 = 0 Then
            sCh1 = ""
        Else
            sCh1 = Chr(iItem1)
        End If
        If iItem2 = 0 Then
            sCh2 = ""
        Else
            sCh2 = Chr(iItem2)
        End If
        sType = sType & sCh1 & sCh2

        If g_sModuleType = sType Then
            Return True
        Else 'Disconnected
            Return False
        End If
    End Function

    ''' <summary>
    ''' Reads the digital inputs and shows them as bulbs, a hex value and grid rows. Every other
    ''' call it first re-checks the module type and serial settings, and a failed check stops the
    ''' reading.
    ''' </summary>
    Private Sub DisplayDIDO()
        Dim iNewRowDeviceStatus As Integer = -1
        Dim iIndex As Integer
        Dim irow As Integer
        Dim sString() As String
        Dim sDigitalData1 As String
        Dim sDigitalData2 As String
        Dim sDigitalData As String
        Dim sChannel As String

        If g_sJasonKey = "DebugKey" Then Exit Sub
        On Error Resume Next
        ' Old bytes are dropped before the poll, and an error raised here is taken to mean the
        ' port has gone.
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()
        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            Exit Sub
        End If
        sDigitalData = ""
        g_iSignalFrom = 1
        ''This part is for debug mode: monitor
        iNewRowDeviceStatus = -1
        ' The counter runs -1, then 1, 2, 1, 2 and so on. The check runs when it is reset to 1, so
        ' every second call skips it and reuses m_flgPass.
        If m_iMonitorCount > -1 AndAlso m_iMonitorCount < 2 Then
            m_iMonitorCount += 1
        Else
            m_iMonitorCount = 1
            If g_sProtocol = "RTU" Then
                ' Two registers from 210 are the module identity, checked by IsModuleMatched.
                g_sModule = Modbus03H_RTU(g_iStation, 210, 2, False)
            Else
                g_sModule = Modbus03H_ASCII(g_iStation, 210, 2, False)
            End If
            If g_flgStopQuerying Then Exit Sub
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                ComIsDisconnected()
                Exit Sub
            ElseIf g_flgCmdPressing Then
                g_flgCmdPressing = False
                TimerSearch.Enabled = True
                Exit Sub
            ElseIf IsModuleMatched(g_sModule) Then
                ' Station 0 skips the serial-settings check.
                If g_iStation = 0 Then
                    m_flgPass = True
                    GoTo CheckProtocol
                End If
                If g_sProtocol = "RTU" Then
                    ' Two registers from 302 hold parity and stop bits. Characters 3-4 are the low
                    ' byte of the parity register and 7-8 the low byte of the stop-bit register.
                    sDigitalData2 = Modbus03H_RTU(g_iStation, 302, 2, False) 'parity
                ElseIf g_sProtocol = "ASCII" Then
                    sDigitalData2 = Modbus03H_ASCII(g_iStation, 302, 2, False)
                End If
                If g_flgStopQuerying Then Exit Sub
                sDigitalData = Mid(sDigitalData2, 3, 2)
                If sDigitalData = "00" Then
                    sDigitalData = "n"
                ElseIf sDigitalData = "01" Then
                    sDigitalData = "o"
                ElseIf sDigitalData = "02" Then
                    sDigitalData = "e"
                End If
                ' Each code is turned into the same letter or digit used in g_sSettings. Any
                ' difference from the port settings counts as a lost link.
                If sDigitalData <> Mid(g_sSettings, 1, 1) Then
                    GoTo ErrHandle
                End If
                sDigitalData = Mid(sDigitalData2, 7, 2) 'stop bit
                If sDigitalData = "00" Then
                    sDigitalData = "1"
                ElseIf sDigitalData = "01" Then
                    sDigitalData = "2"
                End If
                If sDigitalData <> Mid(g_sSettings, 5, 1) Then
                    GoTo ErrHandle
                End If

                ' The settings match the port, so the input read below may run.
                m_flgPass = True
                GoTo CheckProtocol
            End If
' This local label, not the ErrHandle method, is reached by a settings mismatch or by falling
' through when the module type does not match.
ErrHandle:
            m_flgPass = False
            g_strErrMessage = "Disconnected"
            ClearDIDOForTimeout(g_strErrMessage)
            Exit Sub
        End If
CheckProtocol:
        ' Reached straight from the counter branch as well, so a skipped check reuses the last
        ' result.
        If Not m_flgPass Then Exit Sub
        '
        ReDim sString(m_iDI - 1)
        ' g_sLog tags the read with four characters of the group caption.
        g_sLog = Mid(Me.grpARModules.Text, 2, 4) & "Display2"
        '----------------------------------------------------------------------
        If g_sProtocol = "RTU" Then
            ' Reads m_iDI input bits starting at address 0 with Modbus function 01. The reply
            ' holds one hex byte per eight channels.
            sDigitalData = Modbus01H_RTU(g_iStation, 0, m_iDI, False)
        ElseIf g_sProtocol = "ASCII" Then
            sDigitalData = Modbus01H_ASCII(g_iStation, 0, m_iDI, False)
        End If
        If g_flgStopQuerying Then Exit Sub
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            ComIsDisconnected()
            Exit Sub
        ElseIf g_flgCmdPressing Then
            g_flgCmdPressing = False
            TimerSearch.Enabled = True
            Exit Sub
        End If
        '----------------------------------------------------------------------
        If m_iDI <= 8 Then
            ' Up to eight channels fit in one byte. An empty reply is treated as all off.
            If sDigitalData = "" Then sDigitalData = "00"
            If g_strErrMessage = "OK" Then
                txtDI.Text = "0x" & sDigitalData
            Else
                txtDI.Text = ""
            End If
            ' After HexToBin the bits are reversed, so the loop's character iIndex+1 is channel
            ' iIndex.
            sDigitalData = HexToBin(sDigitalData)
            sDigitalData = Reverse(sDigitalData)
        Else
            ' The first reply byte holds channels 0-7 and the second 8-15. The hex display puts
            ' the second byte first, so "0180" shows as "0x8001".
            If sDigitalData = "" Then sDigitalData = "0000"
            sDigitalData1 = Mid(sDigitalData, 1, 2)
            sDigitalData2 = Mid(sDigitalData, 3, 2)
            If g_strErrMessage = "OK" Then
                txtDI.Text = "0x" & sDigitalData2 & sDigitalData1
            Else
                txtDI.Text = ""
            End If
            sDigitalData1 = HexToBin(sDigitalData1)
            sDigitalData1 = Reverse(sDigitalData1)
            sDigitalData2 = HexToBin(sDigitalData2)
            sDigitalData2 = Reverse(sDigitalData2)
            ' Each byte is reversed on its own and then joined, so the characters run channel 0 to
            ' 15 in order.
            sDigitalData = sDigitalData1 & sDigitalData2
        End If

        For iIndex = 0 To m_iDI - 1
            sString(iIndex) = Mid(sDigitalData, iIndex + 1, 1)
            If g_flgStopQuerying Then Exit Sub
            ' Characters other than "0" or "1", such as those of a short reply, leave the bulb and
            ' Tag as they were.
            If sString(iIndex) = "0" Then
                picDI(iIndex).Image = ImageBulb.Images(1)
                picDI(iIndex).Tag = "0"
            ElseIf sString(iIndex) = "1" Then
                picDI(iIndex).Image = ImageBulb.Images(0)
                picDI(iIndex).Tag = "1"
            End If
            ' g_flgEnd ends the whole application in the middle of a poll.
            If g_flgEnd Then End
            ' A button press is checked after each channel, so the rest of the channels are not
            ' updated.
            If g_flgCmdPressing Then
                g_flgCmdPressing = False
                TimerSearch.Enabled = True
                Exit Sub
            End If

            ''MOD GRID
            irow = iIndex + 1
            sChannel = iIndex
            ' The channel number is padded to two digits: 3 becomes "03", giving "DI CH:03".
            sChannel = IIf(Len(sChannel) = 2, sChannel, "0" & sChannel)
            With GridMapping
                iNewRowDeviceStatus += 1
                ' The location is "000" plus the one-based channel in two digits: channel 0 gives
                ' "00001" and channel 11 gives "00012".
                .Rows(iNewRowDeviceStatus).Cells(0).Value = "000" & IIf(Len(CStr(irow)) = 2, irow, "0" & CStr(irow))
                .Rows(iNewRowDeviceStatus).Cells(1).Value = "Bit"
                .Rows(iNewRowDeviceStatus).Cells(2).Value = sString(iIndex)
                .Rows(iNewRowDeviceStatus).Cells(3).Value = "DI CH:" & sChannel
            End With
        Next iIndex
        ' The checksum fields are refreshed from the module info on each full poll.
        txtCSEnable.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sCSEnable
        txtCSFlag.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sCSFlag
    End Sub

End Class
