' Shows one Modbus module's station settings, firmware version, per-COM-port grid and real-time
' clock, and lets the user restore, write or PC-sync that clock or open a database form. Load
' parses the selected tree node, fills the static fields through ReadModuleCommParameters1188 and
' starts TimerSearch. Each tick runs DisplayController, which checks the module identity, refills
' the grid and then calls ReadRTC1188 unless a clock edit is pending. The clock handlers share
' m_i1188FocusOnWho, which names the field being edited, and m_flgControllerRTCTextChanged, which
' pauses clock refresh so polling cannot overwrite input. Every Modbus step reports through
' g_strErrMessage, and failures mostly end in Clear1188ForTimeout.
Imports System.Threading


Public Class ControllerRtcForm

    Private m_Command As OleDb.OleDbCommand
    Private m_Reader As OleDb.OleDbDataReader
    Private m_sPreCboText As String
    Private m_flgPressDel As Boolean
    Private m_flgByPass As Boolean
    Private m_dwTimeOutTick As Long
    ''' <summary>
    ''' Year text captured when the year drop-down opens. cboControllerRTCYear_TextChanged compares
    ''' against it to decide whether the user really changed the year.
    ''' </summary>
    Private m_sControllerRTCYear As String
    ''' <summary>
    ''' While True, DisplayController skips ReadRTC1188, so the clock fields keep what the user is
    ''' editing instead of being refreshed from the module on every tick. Restore, Update, Sync and
    ''' Load clear it again.
    ''' </summary>
    Private m_flgControllerRTCTextChanged As Boolean
    ''' <summary>
    ''' Which clock control is being edited: 0 none, 1 year, 2 month, 3 day, 4 hour, 5 minute, 6
    ''' second. A value of 0 makes the TextChanged handlers ignore text written by code. ReadRTC1188
    ''' uses 4 to 6 to reselect the focused time box.
    ''' </summary>
    Private m_i1188FocusOnWho As Integer
    Private m_iCounter As Integer
    Private m_flgReadHigh As Boolean = True
    Private m_sRFOutputOptions As String
    Private m_flgKeepValue As Boolean
    Private m_sRFModeOptions As String
    Private m_flgLogicalGateMode As Boolean
    Private m_flgExitUpdate As Boolean = False
    Private m_flg5191 As Boolean
    ''' <summary>
    ''' Top positions of the three scrolling panels with the scroll offset removed, captured in
    ''' Load. VScrollBar1_ValueChanged subtracts the current scroll value from them, so the panels
    ''' move together without drift.
    ''' </summary>
    Private iTop1 As Integer, iTop2 As Integer, iTop3 As Integer

    ''' <summary>
    ''' Runs on the form's Load event and again from TimerSearch_Tick when g_flgReloadFrom is set.
    ''' On that second path the one-time setup block is skipped, while the grid, station, status bar
    ''' and communication reads are redone.
    ''' </summary>
    Public Sub frm1188_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim iStartPosition As Integer, sTmpModule As String
        Dim i As Integer, j As Integer, k As Integer, row As Integer, cell As Integer

        Me.Cursor = Cursors.WaitCursor
        frmTree.Cursor = Cursors.WaitCursor
        ' Freezes drawing of the MDI frame while controls are laid out. The matching
        ' LockWindowUpdate(0) near the end must run, or the main window stays frozen.
        LockWindowUpdate(CLng(frmMainMDI.Handle))

        '用於調整邊緣
        iTop1 = grpARController.Top + VScrollBar1.Value
        iTop2 = SSTabModule.Top + VScrollBar1.Value
        iTop3 = GridControllerCOM.Top + VScrollBar1.Value

        ' On a reload the combos already hold their items and the captions and fonts are set.
        ' Repeating the Items.Add loops would append a second copy of every year, month and day.
        If g_flgReloadFrom Then
        Else

            Me.MdiParent = frmMainMDI
            picModule.Location = New System.Drawing.Point(3, 5)

            ' Provisional caption from the last four characters of the node text. It is replaced
            ' further down by g_sCaption, which ReadModuleCommParameters1188 derives from the same
            ' node text.
            grpARController.Text = " " & Microsoft.VisualBasic.Right(g_SelectedNode.Text, 4) & " Modbus "

            ' The range 2010 to 2036 matches the boundary checks in cboControllerRTCYear_KeyDown,
            ' which ignore Up at "2010" and Down at "2036".
            For i = 2010 To 2036
                cboYear.Items.Add(i)
            Next

            For j = 1 To 12
                cboMonth.Items.Add(j)
            Next

            For k = 1 To 31
                cboDay.Items.Add(k)
            Next

            lblStation.Text = LoadLangString("1000")
            lblBaudRate.Text = LoadLangString("1003")
            lblParity.Text = LoadLangString("1004")
            lblDataBit.Text = LoadLangString("1005")
            lblStopBit.Text = LoadLangString("1006")
            lblProtocol.Text = LoadLangString("1007")
            lblFirmware.Text = LoadLangString("1008")

            TabController.Text = LoadLangString("1059")

            grpRTC.Text = " " & LoadLangString("1130") & " "
            lblCalibration.Text = LoadLangString("1131")
            lblsec.Text = LoadLangString("1132")
            lblWeekday.Text = LoadLangString("1133")
            lblYear.Text = LoadLangString("1134")
            lblMonth.Text = LoadLangString("1135")
            lblDay.Text = LoadLangString("1136")
            lblTime.Text = LoadLangString("1137")
            cmdRestoreRTC.Text = g_strCmdRestore
            ToolTip1.SetToolTip(cmdRestoreRTC, LoadLangString("0507"))
            cmdUpdateRTC.Text = g_strCmdUpdate
            ToolTip1.SetToolTip(cmdUpdateRTC, LoadLangString("0508"))
            cmdSyncRTC.Text = g_strCmdSync
            ToolTip1.SetToolTip(cmdSyncRTC, LoadLangString("0509"))
            ToolTip1.SetToolTip(cmdDBController, LoadLangString("0510"))

            grpARController.Font = g_fFontA9
            lblStation.Font = g_fFontA9
            lblHex.Font = g_fFontA9
            txtHex.Font = g_fFontA9
            lblDec.Font = g_fFontA9
            txtDec.Font = g_fFontA9
            lblBaudRate.Font = g_fFontA9
            txtBaudRate.Font = g_fFontA9
            lblParity.Font = g_fFontA9
            txtParity.Font = g_fFontA9
            lblDataBit.Font = g_fFontA9
            txtDataBit.Font = g_fFontA9
            lblStopBit.Font = g_fFontA9
            txtStopBit.Font = g_fFontA9
            lblProtocol.Font = g_fFontA9
            txtProtocol.Font = g_fFontA9
            lblFirmware.Font = g_fFontA9
            txtVer.Font = g_fFontA9

            SSTabModule.Font = g_fFontA825
            grpRTC.Font = g_fFontA9

            lblCalibration.Font = g_fFontA9
            txtCalibration.Font = g_fFontA9
            lblsec.Font = g_fFontA9
            lblWeekday.Font = g_fFontA9
            txtWeekday.Font = g_fFontA9
            lblYear.Font = g_fFontA9
            cboYear.Font = g_fFontA9
            lblMonth.Font = g_fFontA9
            cboMonth.Font = g_fFontA9
            lblDay.Font = g_fFontA9
            cboDay.Font = g_fFontA9
            lblTime.Font = g_fFontA9
            lblSemicolon1.Font = g_fFontA9
            lblSemicolon2.Font = g_fFontA9
            txtHour.Font = g_fFontA9
            txtMin.Font = g_fFontA9
            txtSec.Font = g_fFontA9
            cmdRestoreRTC.Font = g_fFontA9
            cmdUpdateRTC.Font = g_fFontA9
            cmdSyncRTC.Font = g_fFontA9
        End If

        ' Modules 2188 and 2189 get two COM rows and every other type gets three.
        ' DisplayController issues one 11-register read per row, so this count decides how many
        ' reads each poll makes.
        If (g_sModuleType = "2188") Or (g_sModuleType = "2189") Then
            GridControllerCOM.RowCount = 2
        Else
            GridControllerCOM.RowCount = 3
        End If

        With GridControllerCOM

            .ColumnHeadersDefaultCellStyle.Font = g_fFontA9

            ' Fonts are applied per cell after RowCount is set, so the rows that exist at this
            ' point get g_fFontA9.
            For row = 0 To .RowCount - 1
                For cell = 0 To .ColumnCount - 1
                    .Rows(row).Cells(cell).Style.Font = g_fFontA9
                Next
            Next row

        End With

        ' Two node text shapes are handled. If the second character is "*", the module name starts
        ' at the fourth character and g_flgUpdate is set. Otherwise the name follows the first
        ' ")": for "(12)1188", InStr gives 4 and Mid returns "1188".
        If (Mid(g_SelectedNode.Text, 2, 1) = "*") Then
            sTmpModule = Mid(g_SelectedNode.Text, 4, Len(g_SelectedNode.Text) - 3)
            g_flgUpdate = True
        Else
            iStartPosition = InStr(g_SelectedNode.Text, ")", CompareMethod.Binary)
            sTmpModule = Mid(g_SelectedNode.Text, iStartPosition + 1, Len(g_SelectedNode.Text) - iStartPosition)
            g_flgUpdate = False
        End If

        ' With g_flgQueryDIDO True, each TimerSearch tick calls DisplayController.
        g_flgQueryDIDO = True
        m_flgControllerRTCTextChanged = False
        'duration of focus on dropdown list or components
        m_i1188FocusOnWho = 0
        ' Restore and Update stay disabled until a clock field is edited; the TextChanged and
        ' KeyPress handlers enable them and disable the database button.
        cmdRestoreRTC.Enabled = False
        cmdUpdateRTC.Enabled = False
        cmdDBController.Enabled = True

        frmMainMDI.Status1.Text = g_sProtocol
        frmMainMDI.Status2.Text = g_strStation & " " & g_iStation
        frmMainMDI.Status3.Text = g_strSettings & " " & g_iBaudRate & "," & g_sSettings

        ' Cleared before any reads, because ReadRTC1188 returns early whenever this flag is set.
        g_flgStopQuerying = False

        ' Also performs the first Modbus read (the firmware version), so g_strErrMessage tested
        ' just below reflects a real exchange with the module.
        ReadModuleCommParameters1188(g_SelectedNode.Text)
        g_iPreBaudRate = g_iBaudRate

        ' The ElseIf accepts every status other than "OK", so any failure here blanks the fields
        ' and shows "Disconnected" with the error image.
        If g_strErrMessage = "OK" Then
            frmMainMDI.Status4.Text = "Polling"
            frmMainMDI.Status4.Image = frmMainMDI.Image16.Images.Item(0)
        ElseIf (g_strErrMessage <> "OK") Or (g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected) Then
            Call Clear1188ForTimeout("Disconnected")
        End If

        ' The timer is not started while g_isPollingAllProcessing is set, so this form does not
        ' poll alongside that processing.
        If Not g_isPollingAllProcessing Then
            TimerSearch.Enabled = True
        End If


        grpARController.Text = " " & g_sCaption & " Modbus "

        LockWindowUpdate(0)

        Me.Cursor = Cursors.Default
        frmTree.Cursor = Cursors.Default
        g_isTreeProcessing = False

        ' Set last so frm1188_Resize ignores resize events raised while the form is still being
        ' built.
        m_flgLoaded = True
    End Sub

    Private m_flgLoaded As Boolean = False

    Private Sub frm1188_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        If Not m_flgLoaded Then Exit Sub

        ' picModule fills the form less an 8-pixel margin, and the scroll bar is kept 3 pixels
        ' inside its right and bottom edges.
        picModule.Height = Me.Height - 8
        picModule.Width = Me.Width - 8

        VScrollBar1.Left = picModule.Width - VScrollBar1.Width - 3
        VScrollBar1.Top = 0
        VScrollBar1.Height = picModule.Height - 3
    End Sub

    Private Sub VScrollBar1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles VScrollBar1.ValueChanged
        'Hscroll即時連動
        grpARController.Top = (iTop1 - VScrollBar1.Value)
        SSTabModule.Top = (iTop2 - VScrollBar1.Value)
        GridControllerCOM.Top = (iTop3 - VScrollBar1.Value)
    End Sub


    Private Sub SetComponents(ByVal IsEnabled As Boolean)
    End Sub

    ''' <summary>
    ''' Derives g_sCaption and g_iStation from the node text, fills the station and serial fields,
    ''' and reads the firmware version. Call order matters: g_iStation must be set before
    ''' ReadVersion addresses the module.
    ''' </summary>
    Private Sub ReadModuleCommParameters1188(ByVal sWholeModuleType As String)
        Dim iStartPosition As Integer, sBuf As String

        If g_flgUpdate Then
            ' For the "*" form, the first three characters are dropped to get the caption. Outside
            ' Ethernet the station is forced to 0.
            g_sCaption = Microsoft.VisualBasic.Right(sWholeModuleType, Len(sWholeModuleType) - 3)
            If Not g_isEthernetConnected Then g_iStation = 0
        Else
            iStartPosition = InStr(sWholeModuleType, ")", CompareMethod.Binary)
            ' Example for "(12)1188": ")" is at 4, the caption is Right(text, 8 - 4) = "1188", and
            ' the station is Mid(text, 2, 2) = "12" → 12.
            g_sCaption = Microsoft.VisualBasic.Right(sWholeModuleType, Len(sWholeModuleType) - iStartPosition)
            g_iStation = CInt(Val(Mid(sWholeModuleType, 2, iStartPosition - 2)))
        End If

        g_iModInfoIndex = g_SelectedNode.Index

        ' When g_sGartatiaKey holds this value, only the decimal station is filled and no Modbus
        ' read is made.
        If g_sGartatiaKey = "GartatiaKey" Then
            txtDec.Text = CStr(g_iStation)
        Else
            ' The station is shown as two hex digits: 5 becomes "05" and 26 becomes "1A". Node
            ' entries in the "*" form get a leading "*".
            sBuf = Hex(g_iStation)
            txtHex.Text = IIf(Len(sBuf) = 1, "0" & sBuf, sBuf)
            If g_flgUpdate Then txtHex.Text = "*" & txtHex.Text
            txtDec.Text = CStr(g_iStation)
            txtProtocol.Text = "Modbus-" & g_sProtocol

            If g_isEthernetConnected Then
                txtBaudRate.Text = "--"
                txtParity.Text = "--"
                txtDataBit.Text = "--"
                txtStopBit.Text = "--"
            ElseIf Not g_isEthernetConnected Then
                txtBaudRate.Text = g_iBaudRate
                ' g_sSettings is read positionally: parity letter at 1, data bits at 3, stop bits
                ' at 5. For example, "n,8,1" shows None, 8 and 1. A parity letter other than n, o
                ' or e leaves txtParity as it was.
                sBuf = Mid(g_sSettings, 1, 1)
                If sBuf = "n" Then
                    txtParity.Text = "None"
                ElseIf sBuf = "o" Then
                    txtParity.Text = "Odd"
                ElseIf sBuf = "e" Then
                    txtParity.Text = "Even"
                End If
                txtDataBit.Text = Mid(g_sSettings, 3, 1)
                txtStopBit.Text = Mid(g_sSettings, 5, 1)
            End If

            '2 items from scruch (uses COM port)
            ReadVersion(txtVer)
        End If
    End Sub

    ''' <summary>
    ''' Reads one register at 212. The first two hex characters become the major part and the next
    ''' two the minor part, so "0103" gives "01.03". The result is stored in the module info array,
    ''' and the box is filled from that array.
    ''' </summary>
    Private Sub ReadVersion(ByRef txtPass As TextBox)
        Dim sRet As String, sRet1 As String, sRet2 As String
        sRet1 = ""
        sRet2 = ""

        If g_sProtocol = "RTU" Then
            sRet = Modbus03H_RTU(g_iStation, 212, 1, False)
        Else
            sRet = Modbus03H_ASCII(g_iStation, 212, 1, False)
        End If

        If g_strErrMessage = "OK" And sRet <> "" Then
            sRet1 = Mid(sRet, 1, 2)
            sRet2 = Mid(sRet, 3, 2)
            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer = sRet1 & "." & sRet2
        ElseIf g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            ComIsDisconnected()
        End If

        ' Runs after failures too, so the text box then shows whatever version was cached in
        ' g_arrCOMModule earlier.
        txtPass.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer
    End Sub

    Private Sub TimerSearch_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerSearch.Tick
        Dim dwTimeStart As Long, dwTimeNow As Long, dwTimeUsed As Long

        ' When g_sGartatiaKey equals "GartatiaKey", no polling is done at all; the buttons and
        ' DisplayController check the same condition.
        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub


        'for the case of repeated swith between Com page and others
        If g_flgReloadFrom Then
            ' Load is re-run with this tick's arguments. The flag is cleared afterwards so the
            ' reload happens once per request.
            Call Me.frm1188_Load(sender, e)
            g_flgReloadFrom = False
            If g_strErrMessage <> "OK" Then
                Call Clear1188ForTimeout("Disconnected")
                Exit Sub
            End If
        End If

        '####Weird phenomenon: Can't bypass the first record; Also the first field got wrong data
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            TimerSearch.Enabled = False
            ComIsDisconnected()
            Exit Sub
        End If

        ' DateTime ticks are 100 ns, so dividing by 10000 gives milliseconds for measuring how
        ' long this poll takes.
        dwTimeStart = Now.Ticks / 10000
        If g_flgQueryDIDO Then DisplayController()

        ' The poll may have turned the timer off (for example on disconnection). In that case the
        ' status handling below is skipped.
        If Not TimerSearch.Enabled Then Exit Sub

        ' A g_str0921 status is treated as transient: it is reset to "OK" and this tick ends
        ' without clearing the display.
        If g_strErrMessage = g_str0921 Then
            g_strErrMessage = "OK"
            Exit Sub
        ElseIf g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Exit Sub
        ElseIf g_strErrMessage = "OK" Then
            ' Status4 differs from "Polling" only after an earlier failure or mismatch, so this
            ' branch is the recovery path. It resets the edit state, re-reads the version and
            ' recreates the grid rows that Clear1188ForTimeout removed.
            If frmMainMDI.Status4.Text <> "Polling" Then
                cmdRestoreRTC.Enabled = False
                cmdUpdateRTC.Enabled = False
                cmdDBController.Enabled = True
                m_flgControllerRTCTextChanged = False
                ReadVersion(txtVer)
                If (g_sModuleType = "2188") Or (g_sModuleType = "2189") Then
                    GridControllerCOM.RowCount = 2
                Else
                    GridControllerCOM.RowCount = 3
                End If
            End If
            frmMainMDI.Status4.Text = "Polling"
        Else
            ' A module identity mismatch shows its own status text; every other failure shows
            ' "Disconnected".
            If g_strErrMessage = "Mismatched module" Then
                Call Clear1188ForTimeout(g_strErrMessage)
            Else
                Call Clear1188ForTimeout("Disconnected")
            End If
        End If

        'system slow down after a long while
        On Error Resume Next

        ' The interval adapts to poll cost: elapsed time plus 150 ms, retuned only when off by
        ' more than 50. Example: a 400 ms poll gives 550. With an interval of 1000 the gap is 450,
        ' so the interval becomes 600. Another 400 ms poll gives a gap of 50, so it stays.
        dwTimeNow = Now.Ticks / 10000
        dwTimeUsed = dwTimeNow - dwTimeStart + 150
        If Math.Abs(TimerSearch.Interval - dwTimeUsed) > 50 Then
            TimerSearch.Interval = dwTimeUsed + 50
        End If


    End Sub

    ''' <summary>
    ''' Builds a module name from the reply of registers 210–211 (eight hex characters) and compares
    ''' it with g_sModuleType. The first four characters are kept as text, and bytes three and four
    ''' are added as characters, with zero bytes dropped.
    ''' </summary>
    Private Function IsModuleMatched(ByVal sRet As String) As Boolean
        Dim sTmpModule As String, iFirstByte As Integer, iSecondByte As Integer, sFirstByte As String, sSecondByte As String

        sTmpModule = Mid(sRet, 1, 4)
        sFirstByte = Mid(sRet, 5, 2)
        sSecondByte = Mid(sRet, 7, 2)

        ' Example: "11880000" gives both bytes 0, so the name is "1188". "11884100" adds Chr(&H41)
        ' = "A", giving "1188A", which matches only a module type of that exact text.
        iFirstByte = Val("&H" & sFirstByte)
        iSecondByte = Val("&H" & sSecondByte)
        If iFirstByte = 0 Then
            sFirstByte = ""
        Else
            sFirstByte = Chr(iFirstByte)
        End If
        If iSecondByte = 0 Then
            sSecondByte = ""
        Else
            sSecondByte = Chr(iSecondByte)
        End If

        sTmpModule = sTmpModule & sFirstByte & sSecondByte

        If g_sModuleType = sTmpModule Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Opens the database settings form for this module and suspends polling. The tree,
    ''' TimerDisplay, TimerSearch, refresh commands and clock editing are all disabled before the
    ''' form is shown.
    ''' </summary>
    Private Sub cmdDBController_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDBController.Click
        Dim strProviderTmp As String

        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub

        ' A failed last poll blocks the database form. The one-second pause comes before the
        ' warning box.
        If g_strErrMessage <> "OK" Then
            Thread.Sleep(1000)
            MsgBox(LoadLangString("9038") & Space(6), MsgBoxStyle.Exclamation, "ATC")
            Exit Sub
        End If

        ' The Jet 4.0 OLE DB provider opens ARController.mdb from the program folder. Opening
        ' g_cnControl here checks that the file is usable before any form is configured.
        strProviderTmp = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\ARController.mdb"

        Try
            g_cnControl = New OleDb.OleDbConnection(strProviderTmp)
            g_cnControl.Open()
        Catch eX As Exception
            MsgBox(LoadLangString("9002") & " " & Application.StartupPath & "\ARController.mdb" & Space(6), MsgBoxStyle.Critical, "ATC")
            Exit Sub
        End Try

        Me.Cursor = Cursors.WaitCursor

        frmTree.TreeView1.Enabled = False
        frmMainMDI.TimerDisplay.Enabled = False
        TimerSearch.Enabled = False
        g_flgRedo = True
        ' Over Ethernet, DatabaseForm2 is always used. The serial-only fields are set to "--", and
        ' the IP comes from the parent tree node's text.
        If g_isEthernetConnected Then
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
            DatabaseForm2.f_sProtocolWrite = "--"
        Else
            ' Serial 5288/5289/5290/5388/5389/5390 modules also use DatabaseForm2, with the COM
            ' port and protocol for writing. All other module types go to DatabaseForm.
            If (g_sModuleType = "5288") Or (g_sModuleType = "5289") Or (g_sModuleType = "5290") Or _
             (g_sModuleType = "5388") Or (g_sModuleType = "5389") Or (g_sModuleType = "5390") Then

                DatabaseForm2.f_sProtocol = g_sProtocol
                DatabaseForm2.f_iBaudRate = g_iBaudRate
                DatabaseForm2.f_iStation = g_iStation
                DatabaseForm2.f_sSettings = g_iBaudRate & "," & g_sSettings
                DatabaseForm2.f_sModuleType = g_sModuleType
                DatabaseForm2.f_sDatabaseFile = Application.StartupPath & "\ARController.mdb"
                g_strClientType = "--"
                DatabaseForm2.f_sCOMPortWrite = g_iCOMPort
                DatabaseForm2.f_sProtocolWrite = g_sProtocol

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

        cboYear.Enabled = False
        cboMonth.Enabled = False
        cboDay.Enabled = False

        txtHour.Enabled = False
        txtMin.Enabled = False
        txtSec.Enabled = False

        cmdSyncRTC.Enabled = False
        cmdDBController.Enabled = False
        ' g_flgFormDBControllerIsOpen and g_sOpenDBForm record which database form is open ("5288"
        ' for DatabaseForm2, "1188" for DatabaseForm).
        g_flgFormDBControllerIsOpen = True

        If g_isEthernetConnected Then
            g_sOpenDBForm = "5288"
            DatabaseForm2.Show()
        Else
            If (g_sModuleType = "5288") Or (g_sModuleType = "5289") Or (g_sModuleType = "5290") Or _
              (g_sModuleType = "5388") Or (g_sModuleType = "5389") Or (g_sModuleType = "5390") Then
                g_sOpenDBForm = "5288"
                DatabaseForm2.Show()
            Else
                g_sOpenDBForm = "1188"
                DatabaseForm.Show()
            End If
        End If

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Throws away the user's clock edits by reading the clock back from the module. Passing True
    ''' makes ReadRTC1188 show an error box on failure. SettingParams(TimerSearch) runs whether or
    ''' not the read succeeds.
    ''' </summary>
    Private Sub cmdControllerRestoreRTC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestoreRTC.Click
        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub
        If Not CommandButtonPreHandle(TimerSearch) Then Exit Sub

        m_flgControllerRTCTextChanged = False
        cmdRestoreRTC.Enabled = False
        cmdUpdateRTC.Enabled = False
        cmdDBController.Enabled = True
        cmdDBController.Focus()

        ' On Error Resume Next stays active for the rest of the procedure. A serial buffer flush
        ' that raises an error is turned into the disconnected status and stops here.
        On Error Resume Next
        If g_isEthernetConnected Then
            'Do nothing
        ElseIf Not g_isEthernetConnected Then
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()
        End If

        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            Exit Sub
        End If

        If ReadRTC1188(True) Then
            Call SettingParams(TimerSearch)
            MsgBox(LoadLangString("0512") & Space(10), MsgBoxStyle.Information, "ATC")
        Else
            Call SettingParams(TimerSearch)
        End If

    End Sub

    ''' <summary>
    ''' Writes the date and time typed into the clock controls to the module. The date is checked
    ''' first by building a month-name date string and passing it to CDate.
    ''' </summary>
    Private Sub cmdControllerUpdateRTC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdateRTC.Click
        Dim sData As String, sTmpData As String, bDateTime As Date, sRet As String
        Dim sTmpMonth As String, sTmpDay As String, sTmpYear As String
        Dim sTmpHour As String, sTmpMin As String, sTmpSec As String

        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub
        ' Case values are numbers, so cboMonth.Text is converted for the comparison. Any text that
        ' matches none of 1 to 11 falls to December.
        Select Case cboMonth.Text
            Case 1
                sTmpMonth = "January"
            Case 2
                sTmpMonth = "February"
            Case 3
                sTmpMonth = "March"
            Case 4
                sTmpMonth = "April"
            Case 5
                sTmpMonth = "May"
            Case 6
                sTmpMonth = "June"
            Case 7
                sTmpMonth = "July"
            Case 8
                sTmpMonth = "August"
            Case 9
                sTmpMonth = "September"
            Case 10
                sTmpMonth = "October"
            Case 11
                sTmpMonth = "November"
            Case Else
                sTmpMonth = "December"
        End Select

        sTmpDay = cboDay.Text
        sTmpYear = cboYear.Text
        sData = sTmpMonth & " " & sTmpDay & ", " & sTmpYear

        'Check month
        On Error Resume Next
        ' CDate rejects impossible combinations, such as day 31 in a 30-day month, which raises an
        ' error here. The date is also kept in bDateTime so its weekday can be sent to the
        ' seven-register models.
        bDateTime = CDate(sData)
        If Err.Number > 0 Then
            MsgBox(CStr(Chr(34)) & sData & CStr(Chr(34)) & "  " & LoadLangString("9014") & Space(6), _
                    MsgBoxStyle.Exclamation, "ATC")

            Exit Sub
        End If


        ' The date is checked before CommandButtonPreHandle runs, so an invalid date returns
        ' without that pre-handling.
        If Not CommandButtonPreHandle(TimerSearch) Then Exit Sub

        m_flgControllerRTCTextChanged = False
        cmdRestoreRTC.Enabled = False
        cmdUpdateRTC.Enabled = False
        cmdDBController.Enabled = True
        cmdDBController.Focus()

        sRet = ""
        sTmpData = ""
        sTmpHour = ""
        sTmpMin = ""
        sTmpSec = ""
        sData = ""
        If g_isEthernetConnected Then
            'Do nothing
        ElseIf Not g_isEthernetConnected Then
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()
        End If

        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            Exit Sub
        End If

        ' Each field becomes one four-hex-digit register word: year 2025 becomes "07E9" and hour 9
        ' becomes "0009". Six words (24 hex characters) are written starting at register 301, in
        ' the order year, month, day, hour, minute, second.
        sTmpYear = cboYear.Text
        sData = Microsoft.VisualBasic.Right("000" & Hex(sTmpYear), 4)
        sTmpMonth = cboMonth.Text
        sData = sData & Microsoft.VisualBasic.Right("000" & Hex(sTmpMonth), 4)
        sTmpDay = cboDay.Text
        sData = sData & Microsoft.VisualBasic.Right("000" & Hex(sTmpDay), 4)
        sTmpHour = txtHour.Text
        sData = sData & Microsoft.VisualBasic.Right("000" & Hex(sTmpHour), 4)
        sTmpMin = txtMin.Text
        sData = sData & Microsoft.VisualBasic.Right("000" & Hex(sTmpMin), 4)
        sTmpSec = txtSec.Text
        sData = sData & Microsoft.VisualBasic.Right("000" & Hex(sTmpSec), 4)

        ' 1188/1189/2188/2189 take six registers. The 5xxx and 6xxx types listed below take seven.
        ' A module type in neither list sends nothing, leaves sTmpData empty and ends in the
        ' timeout branch.
        If (g_sModuleType = "1188") Or (g_sModuleType = "1189") Or _
                (g_sModuleType = "2188") Or (g_sModuleType = "2189") Then
            If g_sProtocol = "RTU" Then
                sTmpData = ModbusDCH_RTU(g_iStation, CStr(301), 6, sData)
            ElseIf g_sProtocol = "ASCII" Then
                sTmpData = ModbusDCH_ASCII(g_iStation, CStr(301), 6, sData)
            End If

        ElseIf (g_sModuleType = "5188") Or (g_sModuleType = "5189") Or (g_sModuleType = "5190") Or (g_sModuleType = "5191") Or _
                (g_sModuleType = "5288") Or (g_sModuleType = "5289") Or (g_sModuleType = "5290") Or _
                (g_sModuleType = "5388") Or (g_sModuleType = "5389") Or (g_sModuleType = "5390") Or _
                (g_sModuleType = "6188") Or (g_sModuleType = "6189") Then

            If g_sProtocol = "RTU" Then
                ' These models take seven registers, with a weekday word first. Update sends
                ' the weekday of the entered date in that position, Sunday = 0 to Saturday = 6.
                sTmpData = ModbusDCH5188_RTU(g_iStation, CStr(301), 7, Microsoft.VisualBasic.Right("000" & Hex(CInt(bDateTime.DayOfWeek)), 4) & sData)
            ElseIf g_sProtocol = "ASCII" Then
                sTmpData = ModbusDCH5188_ASCII(g_iStation, CStr(301), 7, Microsoft.VisualBasic.Right("000" & Hex(CInt(bDateTime.DayOfWeek)), 4) & sData)
            End If
        End If

        ' On disconnection, the module's node is removed from the tree and the error is shown. The
        ' normal success or timeout handling is skipped.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Me.Cursor = Cursors.Default
            MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "ATC")
            Exit Sub
        End If


        ' Success needs both a non-empty reply and an "OK" status. Otherwise the display is
        ' cleared and the timeout helper runs.
        If sTmpData <> "" And g_strErrMessage = "OK" Then
            Call SettingForUpdateOK(g_strUpdateSuccess & Space(6), 64, TimerSearch, True)
        Else
            Call Clear1188ForTimeout("Disconnected")
            Call SettingForTimeout(g_strTimeout, 48, TimerSearch, True)
        End If
    End Sub

    ''' <summary>
    ''' Writes the PC's current local date and time to the module, using the same register layout as
    ''' cmdControllerUpdateRTC_Click but taking values from Now instead of the clock controls.
    ''' </summary>
    Private Sub cmdControllerSyncRTC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSyncRTC.Click
        Dim sRet As String, sTmpData As String, sData As String, sTmpYear As String, sTmpMonth As String, sTmpDay As String
        Dim sTmpHour As String, sTmpMin As String, sTmpSec As String

        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub
        If Not CommandButtonPreHandle(TimerSearch) Then Exit Sub

        m_flgControllerRTCTextChanged = False
        cmdRestoreRTC.Enabled = False
        cmdUpdateRTC.Enabled = False
        cmdDBController.Enabled = True
        cmdDBController.Focus()

        sTmpData = ""
        sRet = ""
        sTmpYear = ""
        sData = ""
        sTmpMonth = ""
        sTmpDay = ""
        sTmpHour = ""
        sTmpMin = ""
        sTmpSec = ""

        On Error Resume Next
        If g_isEthernetConnected Then
            'Do nothing
        ElseIf Not g_isEthernetConnected Then
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()
        End If

        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            Exit Sub
        End If

        '(1000,1600,304,Y*Y,301(Register address),(03[A],03[B]),(10[A],10[B]))

        If (g_sModuleType = "1188") Or (g_sModuleType = "1189") Or _
                (g_sModuleType = "2188") Or (g_sModuleType = "2189") Then
            ' Each part comes from its own call to Now and is packed as a four-hex-digit word; for
            ' example, minute 45 becomes "002D".
            sTmpYear = CStr(Year(Now))
            sData = sData & Microsoft.VisualBasic.Right("000" & Hex(sTmpYear), 4)
            sTmpMonth = CStr(Month(Now))
            sData = sData & Microsoft.VisualBasic.Right("000" & Hex(sTmpMonth), 4)
            sTmpDay = CStr(DateAndTime.Day(Now))
            sData = sData & Microsoft.VisualBasic.Right("000" & Hex(sTmpDay), 4)
            sTmpHour = CStr(Hour(Now))
            sData = sData & Microsoft.VisualBasic.Right("000" & Hex(sTmpHour), 4)
            sTmpMin = CStr(Minute(Now))
            sData = sData & Microsoft.VisualBasic.Right("000" & Hex(sTmpMin), 4)
            sTmpSec = CStr(Second(Now))
            sData = sData & Microsoft.VisualBasic.Right("000" & Hex(sTmpSec), 4)
            If g_sProtocol = "RTU" Then
                sTmpData = ModbusDCH_RTU(g_iStation, CStr(301), 6, sData)
            ElseIf g_sProtocol = "ASCII" Then
                sTmpData = ModbusDCH_ASCII(g_iStation, CStr(301), 6, sData)
            End If

        ElseIf (g_sModuleType = "5188") Or (g_sModuleType = "5189") Or (g_sModuleType = "5190") Or (g_sModuleType = "5191") Or _
                (g_sModuleType = "5288") Or (g_sModuleType = "5289") Or (g_sModuleType = "5290") Or _
                (g_sModuleType = "5388") Or (g_sModuleType = "5389") Or (g_sModuleType = "5390") Or _
                (g_sModuleType = "6188") Or (g_sModuleType = "6189") Then

            ' sTmpYear first carries the weekday number (Sunday 0 to Saturday 6), which becomes
            ' the leading word that the seven-register models expect before the year.
            sTmpYear = CStr(Now.DayOfWeek)
            sData = Microsoft.VisualBasic.Right("000" & Hex(sTmpYear), 4)
            sTmpYear = CStr(Year(Now))
            sData = sData & Microsoft.VisualBasic.Right("000" & Hex(sTmpYear), 4)
            sTmpMonth = CStr(Month(Now))
            sData = sData & Microsoft.VisualBasic.Right("000" & Hex(sTmpMonth), 4)
            sTmpDay = CStr(DateAndTime.Day(Now))
            sData = sData & Microsoft.VisualBasic.Right("000" & Hex(sTmpDay), 4)
            sTmpHour = CStr(Hour(Now))
            sData = sData & Microsoft.VisualBasic.Right("000" & Hex(sTmpHour), 4)
            sTmpMin = CStr(Minute(Now))
            sData = sData & Microsoft.VisualBasic.Right("000" & Hex(sTmpMin), 4)
            sTmpSec = CStr(Second(Now))
            sData = sData & Microsoft.VisualBasic.Right("000" & Hex(sTmpSec), 4)

            If g_sProtocol = "RTU" Then
                sTmpData = ModbusDCH5188_RTU(g_iStation, CStr(301), 7, sData)
            ElseIf g_sProtocol = "ASCII" Then
                sTmpData = ModbusDCH5188_ASCII(g_iStation, CStr(301), 7, sData)
            End If
        End If

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Me.Cursor = Cursors.Default
            MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "ATC")
            Exit Sub
        End If

        If sTmpData <> "" And g_strErrMessage = "OK" Then
            Call SettingForUpdateOK(g_strUpdateSuccess & Space(6), 64, TimerSearch, True)
        Else
            Call Clear1188ForTimeout("Disconnected")
            Call SettingForTimeout(g_strTimeout, 48, TimerSearch, True)
        End If
    End Sub

    'High level: MsgBox day overflow will cause Year change automatically since the weekday desynchronize
    Private Sub cboControllerRTCYear_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboYear.TextChanged
        ' Text written by code while nothing is being edited (m_i1188FocusOnWho = 0) exits here,
        ' so polling never enables the edit buttons.
        If m_i1188FocusOnWho = 0 Then Exit Sub

        ' If the text equals the value saved when the list opened, it is not counted as an edit.
        ' Any other value enables Restore and Update and disables the database button. Resetting
        ' m_i1188FocusOnWho to 0 means only the first change per drop-down or arrow press is
        ' judged.
        If m_sControllerRTCYear = cboYear.Text Then
            m_flgControllerRTCTextChanged = False
        Else
            m_flgControllerRTCTextChanged = True
            cmdRestoreRTC.Enabled = True
            cmdUpdateRTC.Enabled = True
            cmdDBController.Enabled = False
        End If
        m_i1188FocusOnWho = 0
    End Sub

    Private Sub cboControllerRTCYear_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboYear.DropDown
        ' The flag is raised as the list opens, so DisplayController stops refreshing the clock
        ' while the user is choosing.
        m_flgControllerRTCTextChanged = True
        m_i1188FocusOnWho = 1
        m_sControllerRTCYear = cboYear.Text
    End Sub

    Private Sub cboControllerRTCYear_DropDownClosed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboYear.DropDownClosed
        ' Clearing the flag lets DisplayController call ReadRTC1188 again on the next tick.
        m_flgControllerRTCTextChanged = False
    End Sub


    ''' <summary>
    ''' Text saved on Delete and put back on KeyUp, so the Delete key cannot empty the combo.
    ''' </summary>
    Private m_sPreCboTextYear As String, m_flgPressDelYear As Boolean
    Private Sub cboControllerRTCYear_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboYear.KeyDown
        If e.KeyCode = Keys.Delete Then
            m_sPreCboTextYear = cboYear.Text
            m_flgPressDelYear = True
        Else
            m_flgPressDelYear = False

            '中途開啟收到timersearch 中的modcheck
            If Not (e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down) Then
                Exit Sub
            End If

            ' Up at the first item ("2010") and Down at the last ("2036") cannot change the
            ' selection, so they are not treated as edits.
            If (cboYear.Text = "2010") And (e.KeyCode = Keys.Up) Then
                Exit Sub
            End If

            If (cboYear.Text = "2036") And (e.KeyCode = Keys.Down) Then
                Exit Sub
            End If

            ' Arms edit tracking before the arrow key moves the selection, so the TextChanged that
            ' follows compares against m_sControllerRTCYear.
            m_flgControllerRTCTextChanged = True
            m_i1188FocusOnWho = 1
        End If

    End Sub

    Private Sub cboControllerRTCYear_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboYear.KeyUp
        If m_flgPressDelYear Then
            cboYear.Text = m_sPreCboTextYear
        End If
    End Sub

    'Prevent any typing into the combobox
    Private Sub cboControllerRTCYear_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboYear.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    'High level: MsgBox day overflow will cause Year change automatically since the weekday desynchronize
    Private Sub cboControllerRTCMonth_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboMonth.TextChanged
        If m_i1188FocusOnWho = 0 Then Exit Sub

        ' Same test as for the year, against the month text saved when the month list opened.
        If m_sControllerRTCMonth = cboMonth.Text Then
            m_flgControllerRTCTextChanged = False
        Else
            m_flgControllerRTCTextChanged = True
            cmdRestoreRTC.Enabled = True
            cmdUpdateRTC.Enabled = True
            cmdDBController.Enabled = False
        End If
        m_i1188FocusOnWho = 0
    End Sub

    Private m_sControllerRTCMonth As String
    Private Sub cboControllerRTCMonth_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboMonth.DropDown
        m_flgControllerRTCTextChanged = True
        m_i1188FocusOnWho = 2
        m_sControllerRTCMonth = cboMonth.Text
    End Sub

    Private Sub cboControllerRTCMonth_DropDownClosed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboMonth.DropDownClosed
        m_flgControllerRTCTextChanged = False
    End Sub

    Private m_sPreCboTextMonth As String, m_flgPressDelMonth As Boolean
    Private Sub cboControllerRTCMonth_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboMonth.KeyDown
        If e.KeyCode = Keys.Delete Then
            m_sPreCboTextMonth = cboMonth.Text
            m_flgPressDelMonth = True
        Else
            m_flgPressDelMonth = False

            '中途開啟收到timersearch 中的modcheck
            If Not (e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down) Then
                Exit Sub
            End If

            ' Month arrow boundaries are "1" and "12", matching the items Load adds.
            If (cboMonth.Text = "1") And (e.KeyCode = Keys.Up) Then
                Exit Sub
            End If

            If (cboMonth.Text = "12") And (e.KeyCode = Keys.Down) Then
                Exit Sub
            End If

            m_flgControllerRTCTextChanged = True
            m_i1188FocusOnWho = 2
        End If

    End Sub

    Private Sub cboControllerRTCMonth_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboMonth.KeyUp
        If m_flgPressDelMonth Then
            cboMonth.Text = m_sPreCboTextMonth
        End If
    End Sub


    'Prevent any typing into the combobox
    Private Sub cboControllerRTCMonth_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboMonth.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    'High level: MsgBox day overflow will cause Year change automatically since the weekday desynchronize
    Private Sub cboControllerRTCDay_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDay.TextChanged
        If m_i1188FocusOnWho = 0 Then Exit Sub

        If m_sControllerRTCDay = cboDay.Text Then
            m_flgControllerRTCTextChanged = False
        Else
            m_flgControllerRTCTextChanged = True
            cmdRestoreRTC.Enabled = True
            cmdUpdateRTC.Enabled = True
            cmdDBController.Enabled = False
        End If
        m_i1188FocusOnWho = 0
    End Sub

    Private m_sControllerRTCDay As String
    Private Sub cboControllerRTCDay_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDay.DropDown
        m_flgControllerRTCTextChanged = True
        m_i1188FocusOnWho = 3
        m_sControllerRTCDay = cboDay.Text
    End Sub

    Private Sub cboControllerRTCDay_DropDownClosed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDay.DropDownClosed
        m_flgControllerRTCTextChanged = False
    End Sub


    Private m_sPreCboTextDay As String, m_flgPressDelDay As Boolean
    Private Sub cboControllerRTCDay_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDay.KeyDown
        If e.KeyCode = Keys.Delete Then
            m_sPreCboTextDay = cboDay.Text
            m_flgPressDelDay = True
        Else
            m_flgPressDelDay = False

            '中途開啟收到timersearch 中的modcheck
            If Not (e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down) Then
                Exit Sub
            End If

            ' Day arrow boundaries are "1" and "31", matching the items Load adds.
            If (cboDay.Text = "1") And (e.KeyCode = Keys.Up) Then
                Exit Sub
            End If

            If (cboDay.Text = "31") And (e.KeyCode = Keys.Down) Then
                Exit Sub
            End If

            m_flgControllerRTCTextChanged = True
            m_i1188FocusOnWho = 2
        End If


    End Sub

    Private Sub cboControllerRTCDay_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDay.KeyUp
        If m_flgPressDelDay Then
            cboDay.Text = m_sPreCboTextDay
        End If
    End Sub


    'Prevent any typing into the combobox
    Private Sub cboControllerRTCDay_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDay.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    ''' <summary>
    ''' Only while the hour box has focus (m_i1188FocusOnWho = 4) is input clamped; typing "27"
    ''' becomes "23". Text filled in by ReadRTC1188 is not clamped here.
    ''' </summary>
    Private Sub txtControllerRTCHour_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHour.TextChanged

        If m_i1188FocusOnWho = 0 Then Exit Sub

        If (Val(txtHour.Text) > 23) Then
            txtHour.Text = 23
        End If
    End Sub

    Private Sub txtControllerRTCHour_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHour.GotFocus
        m_i1188FocusOnWho = 4
    End Sub

    Private Sub txtControllerRTCHour_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHour.Leave
        ' Pads to two digits on leaving: "7" becomes "07" and an empty box becomes "00". Ending
        ' edit mode lets later text changes pass unchecked.
        If Len(txtHour.Text) = 1 Then txtHour.Text = "0" & txtHour.Text
        If Len(txtHour.Text) = 0 Then txtHour.Text = "00"
        m_i1188FocusOnWho = 0
    End Sub

    Private Sub txtControllerRTCHour_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtHour.KeyPress
        ' And binds tighter than Or, so the test reads (not backspace and below "0") or above "9".
        ' Letters such as "a" (97) are dropped, while digits and backspace pass and mark the clock
        ' as edited.
        If (Asc(e.KeyChar) <> 8) And (Asc(e.KeyChar) < Asc("0")) Or (Asc(e.KeyChar) > Asc("9")) Then
            e.KeyChar = Chr(0)
        Else
            m_flgControllerRTCTextChanged = True
            cmdRestoreRTC.Enabled = True
            cmdUpdateRTC.Enabled = True
            cmdDBController.Enabled = False
        End If
    End Sub

    Private Sub txtControllerRTCMin_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMin.TextChanged
        If m_i1188FocusOnWho = 0 Then Exit Sub

        ' Minutes above 59 are clamped while the box is focused (m_i1188FocusOnWho = 5); "75"
        ' becomes "59".
        If (Val(txtMin.Text) > 59) Then
            txtMin.Text = 59
        End If
    End Sub

    Private Sub txtControllerRTCMin_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMin.GotFocus
        m_i1188FocusOnWho = 5
    End Sub

    Private Sub txtControllerRTCMin_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMin.Leave
        If Len(txtMin.Text) = 1 Then txtMin.Text = "0" & txtMin.Text
        If Len(txtMin.Text) = 0 Then txtMin.Text = "00"
        m_i1188FocusOnWho = 0
    End Sub

    Private Sub txtControllerRTCMin_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMin.KeyPress
        If (Asc(e.KeyChar) <> 8) And (Asc(e.KeyChar) < Asc("0")) Or (Asc(e.KeyChar) > Asc("9")) Then
            e.KeyChar = Chr(0)
        Else
            m_flgControllerRTCTextChanged = True
            cmdRestoreRTC.Enabled = True
            cmdUpdateRTC.Enabled = True
            cmdDBController.Enabled = False
        End If

    End Sub

    Private Sub txtControllerRTCSec_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSec.TextChanged
        If m_i1188FocusOnWho = 0 Then Exit Sub

        ' Seconds above 59 are clamped while the box is focused (m_i1188FocusOnWho = 6).
        If (Val(txtSec.Text) > 59) Then
            txtSec.Text = 59
        End If
    End Sub

    Private Sub txtControllerRTCSec_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSec.GotFocus
        m_i1188FocusOnWho = 6
    End Sub

    Private Sub txtControllerRTCSec_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSec.Leave
        If Len(txtSec.Text) = 1 Then txtSec.Text = "0" & txtSec.Text
        If Len(txtSec.Text) = 0 Then txtSec.Text = "00"
        m_i1188FocusOnWho = 0
    End Sub

    Private Sub txtControllerRTCSec_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSec.KeyPress
        If (Asc(e.KeyChar) <> 8) And (Asc(e.KeyChar) < Asc("0")) Or (Asc(e.KeyChar) > Asc("9")) Then
            e.KeyChar = Chr(0)
        Else
            m_flgControllerRTCTextChanged = True
            cmdRestoreRTC.Enabled = True
            cmdUpdateRTC.Enabled = True
            cmdDBController.Enabled = False
        End If
    End Sub

    Private m_sCaliSign As String

    ''' <summary>
    ''' One poll: flush the serial buffers, check the module identity at registers 210–211, read an
    ''' 11-register block for each grid row, then refresh the clock. A failure jumps to Ending1188,
    ''' where everything is cleared; a disconnection exits at once.
    ''' </summary>
    Private Sub DisplayController()
        Dim i As Integer, j As Integer, iReturn As Integer, sRet As String
        Dim iTmpTag As Integer
        Dim iRemain As Integer

        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub

        On Error Resume Next
        If Not g_isEthernetConnected Then
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()
        End If
        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            Exit Sub
        End If

        '(1188,Info=Ver FF,Add Rg=P0/40212,Len=0001)(1,COM1,1800,5,1200,(0,No,7,None),None),00)
        iReturn = 1
        sRet = ""
        Dim intArray(11) As Integer, stringArray(11) As String
        iRemain = 11
        iTmpTag = 0
        ' Takes characters 2 to 5 of the group caption, so " 1188 Modbus " gives "1188Display1".
        g_sLog = Mid(grpARController.Text, 2, 4) & "Display1"

        If g_sProtocol = "RTU" Then
            g_sModule = Modbus03H_RTU(g_iStation, 210, 2, False)
        Else
            g_sModule = Modbus03H_ASCII(g_iStation, 210, 2, False)
        End If

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            ComIsDisconnected()
            Exit Sub
        End If

        ' A module that answers but reports a different type is treated as disconnected, so the
        ' grid and clock are cleared instead of being filled with another module's data.
        If Not IsModuleMatched(g_sModule) Then
            g_strErrMessage = "Disconnected"
            GoTo Ending1188
        End If

        g_iSignalFrom = 1
        ' Row i reads from register 11 × i (0, 11, 22), and iTmpTag advances by 11 after each row.
        ' Word k of the reply is hex characters 4k+1 to 4k+4.
        For i = 0 To GridControllerCOM.RowCount - 1
            GridControllerCOM.Rows(i).Cells(0).Value = "COM" & i
            If g_sProtocol = "RTU" Then
                sRet = Modbus03H_RTU(g_iStation, iTmpTag, 11, False)
            ElseIf g_sProtocol = "ASCII" Then
                sRet = Modbus03H_ASCII(g_iStation, iTmpTag, 11, False)
            End If

            With GridControllerCOM

                If (sRet <> "") And (g_strErrMessage = "OK") Then

                    'Load COM Protocol Index
                    intArray(1) = Mid(sRet, 1, 4)
                    .Rows(i).Cells(1).Value = IIf(intArray(1) = 0, "Slave", "Master")

                    'Protocol Type
                    intArray(2) = Mid(sRet, 5, 4)
                    .Rows(i).Cells(2).Value = IIf(intArray(2) = 0, "RTU", "ASCII")

                    stringArray(3) = Mid(sRet, 9, 4)
                    .Rows(i).Cells(3).Value = Val("&H" & stringArray(3))

                    'Baud Rate
                    intArray(4) = Val("&H" & Mid(sRet, 13, 4))
                    Select Case (intArray(4))
                        Case 0
                            stringArray(4) = "1200"
                        Case 1
                            stringArray(4) = "2400"
                        Case 2
                            stringArray(4) = "4800"
                        Case 3
                            stringArray(4) = "9600"
                        Case 4
                            stringArray(4) = "14400"
                        Case 5
                            stringArray(4) = "19200"
                        Case 6
                            stringArray(4) = "28800"
                        Case 7
                            stringArray(4) = "38400"
                        Case 8
                            stringArray(4) = "57600"
                        Case 9
                            stringArray(4) = "115200"
                        Case 10
                            stringArray(4) = "230400"
                        Case 11
                            stringArray(4) = "460800"
                        Case 12
                            stringArray(4) = "921600"
                    End Select
                    .Rows(i).Cells(4).Value = stringArray(4)

                    'PARITY
                    intArray(5) = Mid(sRet, 17, 4)
                    Select Case (intArray(5))
                        Case 0
                            stringArray(5) = "None"
                        Case 1
                            stringArray(5) = "Odd"
                        Case 2
                            stringArray(5) = "Even"
                    End Select
                    .Rows(i).Cells(5).Value = stringArray(5)

                    intArray(6) = Mid(sRet, 21, 4)
                    ' The data-bits word 0 shows 7 and any other value shows 8; the stop-bits word
                    ' 0 shows 1 and any other value shows 2.
                    .Rows(i).Cells(6).Value = IIf(intArray(6) = 0, "7", "8")

                    intArray(7) = Mid(sRet, 25, 4)
                    .Rows(i).Cells(7).Value = IIf(intArray(7) = 0, "1", "2")

                    stringArray(8) = Mid(sRet, 29, 4)
                    .Rows(i).Cells(8).Value = Val("&H" & stringArray(8))

                    stringArray(9) = Mid(sRet, 33, 4)
                    .Rows(i).Cells(9).Value = Val("&H" & stringArray(9))

                    stringArray(10) = Mid(sRet, 37, 4)
                    ' Word order "0000" shows "High Low" and "0001" shows "Low High". Any other
                    ' raw text is shown as it was received.
                    Select Case stringArray(10)
                        Case "0000"
                            stringArray(10) = "High Low"
                        Case "0001"
                            stringArray(10) = "Low High"
                    End Select
                    .Rows(i).Cells(10).Value = stringArray(10)

                    stringArray(11) = Mid(sRet, 41, 4)
                    .Rows(i).Cells(11).Value = Val("&H" & stringArray(11))

                    ' A zero in the third word marks the port as "ATP": every cell after column 1
                    ' is blanked, and only the port name and "ATP" remain.
                    If (.Rows(i).Cells(3).Value = 0) Then
                        .Rows(i).Cells(1).Value = "ATP"
                        For j = 2 To .ColumnCount - 1
                            .Rows(i).Cells(j).Value = ""
                        Next
                    End If
                ElseIf (g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected) Then
                    ComIsDisconnected()
                    Exit Sub
                Else
                    iReturn = 0
                    GoTo Ending1188
                End If
            End With

            iTmpTag = iTmpTag + 11

        Next

Ending1188:

        ' Only a complete pass with "OK" refreshes the clock, and even then not while the user has
        ' a clock edit in progress.
        If (iReturn = 1) And (g_strErrMessage = "OK") Then
            If Not m_flgControllerRTCTextChanged Then
                Call ReadRTC1188(False)
            End If
        Else
            Call Clear1188ForTimeout("Disconnected")
        End If

    End Sub

    ''' <summary>
    ''' Empties the clock fields, removes all grid rows and shows sPassMsg with image 3. In this
    ''' form, grid rows are re-created by Load and on recovery in TimerSearch_Tick.
    ''' </summary>
    Private Sub Clear1188ForTimeout(ByVal sPassMsg As String)
        txtCalibration.Text = ""
        txtWeekday.Text = ""
        cboYear.Text = ""
        cboMonth.Text = ""
        cboDay.Text = ""
        txtHour.Text = ""
        txtMin.Text = ""
        txtSec.Text = ""
        ' Setting RowCount to 0 removes every row. TimerSearch_Tick recreates them only after it
        ' sees Status4 differ from "Polling".
        GridControllerCOM.RowCount = 0
        GridControllerCOM.Refresh()

        ' Status4 text other than "Polling" is what the recovery branch in TimerSearch_Tick looks
        ' for.
        frmMainMDI.Status4.Text = sPassMsg
        frmMainMDI.Status4.Image = frmMainMDI.Image16.Images.Item(3)
    End Sub

    '(1100,304,305,1661,662)(50,FF,0,8,C)(31,00,1,8,D)(4A4A4C470B3C330FE5),(1)
    '(1000,1600,304,Y*Y,300,7  (03[A],03[B]), rwCalibration, rwWeekday, rwYear, rwMonth, rwDay, rwHour, rwMinute, rwSecond)

    Private Function ReadRTC1188(ByVal flgAlarm As Boolean) As Boolean
        ' Reads seven registers from 300 (weekday, year, month, day, hour, minute, second) into
        ' the clock controls, then the calibration pair at 262. Returns False on disconnection, on
        ' a stop request before decoding, or on a failed read.
        Dim sRet As String, sBuf As String

        sRet = ""
        If g_sProtocol = "RTU" Then
            sRet = Modbus03H_RTU(g_iStation, 300, 7, False)
        ElseIf g_sProtocol = "ASCII" Then
            sRet = Modbus03H_ASCII(g_iStation, 300, 7, False)
        End If

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            ComIsDisconnected()
            Return False
        ElseIf g_flgStopQuerying Then
            Return False
        End If

        If g_strErrMessage = "OK" And sRet <> "" Then
            ' The weekday uses only the low byte of word 0, characters 3–4. A value outside 00 to
            ' 06 leaves txtWeekday unchanged.
            sBuf = Mid(sRet, 3, 2)
            Select Case sBuf
                Case "00"
                    txtWeekday.Text = "Sunday"
                Case "01"
                    txtWeekday.Text = "Monday"
                Case "02"
                    txtWeekday.Text = "Tuesday"
                Case "03"
                    txtWeekday.Text = "Wednesday"
                Case "04"
                    txtWeekday.Text = "Thursday"
                Case "05"
                    txtWeekday.Text = "Friday"
                Case "06"
                    txtWeekday.Text = "Saturday"
            End Select

            ' Year, month and day are full words: "07E9" gives 2025 and "000C" gives 12. They are
            ' written while m_i1188FocusOnWho is usually 0, so the TextChanged handlers ignore
            ' them.
            cboYear.Text = Val("&H" & Mid(sRet, 5, 4))
            cboMonth.Text = Val("&H" & Mid(sRet, 9, 4))
            cboDay.Text = Val("&H" & Mid(sRet, 13, 4))

            ' Hour, minute and second use the low byte of their word. For example, word "000E"
            ' gives "0E", which is 14 and shown as "14", while "0009" gives 9, shown as "09".
            sBuf = Mid(sRet, 19, 2)
            sBuf = Val("&H" & sBuf)
            txtHour.Text = IIf(Len(sBuf) = 2, sBuf, "0" & sBuf)

            sBuf = Mid(sRet, 23, 2)
            sBuf = Val("&H" & sBuf)
            txtMin.Text = IIf(Len(sBuf) = 2, sBuf, "0" & sBuf)

            sBuf = Mid(sRet, 27, 2)
            sBuf = Val("&H" & sBuf)
            txtSec.Text = IIf(Len(sBuf) = 2, sBuf, "0" & sBuf)

            ' After the boxes are overwritten, the focused time box selects its two characters
            ' again, so the next keystroke replaces the value. The combos need no such step.
            If m_i1188FocusOnWho = 1 Then
            ElseIf m_i1188FocusOnWho = 2 Then
            ElseIf m_i1188FocusOnWho = 3 Then
            ElseIf m_i1188FocusOnWho = 4 Then
                txtHour.SelectionLength = 2
            ElseIf m_i1188FocusOnWho = 5 Then
                txtMin.SelectionLength = 2
            ElseIf m_i1188FocusOnWho = 6 Then
                txtSec.SelectionLength = 2
            End If

            ' The first calibration word gives the sign ("0000" is "+", anything else "-") and the
            ' second gives the magnitude, so "0000000A" shows "+ 10".
            If g_sProtocol = "RTU" Then
                sRet = Modbus03H_RTU(g_iStation, 262, 2, False)
            ElseIf g_sProtocol = "ASCII" Then
                sRet = Modbus03H_ASCII(g_iStation, 262, 2, False)
            End If

            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                ComIsDisconnected()
                Return False
            ElseIf g_flgStopQuerying Then
                ' A stop request at this point still returns True, because the clock fields were
                ' already filled from the first read.
                Return True
            End If

            If g_strErrMessage = "OK" And sRet <> "" Then
                sBuf = Mid(sRet, 1, 4)
                If sBuf = "0000" Then
                    m_sCaliSign = "+"
                Else
                    m_sCaliSign = "-"
                End If

                sBuf = Mid(sRet, 5, 4)
                txtCalibration.Text = m_sCaliSign & " " & Val("&H" & sBuf)
            Else
                ' A failed calibration read jumps into the failure branch below, which clears the
                ' whole display just as a failed clock read would.
                GoTo Jump1188
            End If
        Else

Jump1188:
            Call Clear1188ForTimeout("Disconnected")
            ' Only callers that pass True (the Restore button) see a message box. Polling from
            ' DisplayController passes False and fails silently.
            If flgAlarm Then MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "ATC")
            Return False
        End If
        Return True

    End Function

End Class
