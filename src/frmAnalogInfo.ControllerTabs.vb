' Builds the layout of the controller tabs and handles switching between them. SetDigital arranges
' two banks of 128 numbered buttons, SetAnalog sizes the analog memory grids and numbers the KAM
' grid, and SetOtherValues places the remaining labels and grids. Tab-change handlers refresh the
' newly shown page by calling its combo-box handler or DisplayOtherValues directly. TimerDisplay
' blinks the polling status while the form is open. The exit path stops both timers, re-enables
' the opener's controls and closes g_cnAnalog, and QuerySysInfo reads from that connection while
' it is open.
#Region "Imports"
Imports System.Data.OleDb
#End Region

Partial Public Class frmAnalogInfo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the designer buttons into the btn and AuxKButtons arrays so the layout loops below,
    ''' and other code, can reach them by number. Both arrays need at least 128 slots, and this must
    ''' run before anything indexes them.
    ''' </summary>
    Private Sub SetDigital()
        btn(0) = btn0 : btn(1) = btn1 : btn(2) = btn2 : btn(3) = btn3 : btn(4) = btn4 : btn(5) = btn5 : btn(6) = btn6 : btn(7) = btn7
        btn(8) = btn8 : btn(9) = btn9 : btn(10) = btn10 : btn(11) = btn11 : btn(12) = btn12 : btn(13) = btn13 : btn(14) = btn14 : btn(15) = btn15
        btn(16) = btn16 : btn(17) = btn17 : btn(18) = btn18 : btn(19) = btn19 : btn(20) = btn20 : btn(21) = btn21 : btn(22) = btn22 : btn(23) = btn23
        btn(24) = btn24 : btn(25) = btn25 : btn(26) = btn26 : btn(27) = btn27 : btn(28) = btn28 : btn(29) = btn29 : btn(30) = btn30 : btn(31) = btn31
        btn(32) = btn32 : btn(33) = btn33 : btn(34) = btn34 : btn(35) = btn35 : btn(36) = btn36 : btn(37) = btn37 : btn(38) = btn38 : btn(39) = btn39
        btn(40) = btn40 : btn(41) = btn41 : btn(42) = btn42 : btn(43) = btn43 : btn(44) = btn44 : btn(45) = btn45 : btn(46) = btn46 : btn(47) = btn47
        btn(48) = btn48 : btn(49) = btn49 : btn(50) = btn50 : btn(51) = btn51 : btn(52) = btn52 : btn(53) = btn53 : btn(54) = btn54 : btn(55) = btn55
        btn(56) = btn56 : btn(57) = btn57 : btn(58) = btn58 : btn(59) = btn59 : btn(60) = btn60 : btn(61) = btn61 : btn(62) = btn62 : btn(63) = btn63
        btn(64) = btn64 : btn(65) = btn65 : btn(66) = btn66 : btn(67) = btn67 : btn(68) = btn68 : btn(69) = btn69 : btn(70) = btn70 : btn(71) = btn71
        btn(72) = btn72 : btn(73) = btn73 : btn(74) = btn74 : btn(75) = btn75 : btn(76) = btn76 : btn(77) = btn77 : btn(78) = btn78 : btn(79) = btn79
        btn(80) = btn80 : btn(81) = btn81 : btn(82) = btn82 : btn(83) = btn83 : btn(84) = btn84 : btn(85) = btn85 : btn(86) = btn86 : btn(87) = btn87
        btn(88) = btn88 : btn(89) = btn89 : btn(90) = btn90 : btn(91) = btn91 : btn(92) = btn92 : btn(93) = btn93 : btn(94) = btn94 : btn(95) = btn95
        btn(96) = btn96 : btn(97) = btn97 : btn(98) = btn98 : btn(99) = btn99 : btn(100) = btn100 : btn(101) = btn101 : btn(102) = btn102 : btn(103) = btn103
        btn(104) = btn104 : btn(105) = btn105 : btn(106) = btn106 : btn(107) = btn107 : btn(108) = btn108 : btn(109) = btn109 : btn(110) = btn110 : btn(111) = btn111
        btn(112) = btn112 : btn(113) = btn113 : btn(114) = btn114 : btn(115) = btn115 : btn(116) = btn116 : btn(117) = btn117 : btn(118) = btn118 : btn(119) = btn119
        btn(120) = btn120 : btn(121) = btn121 : btn(122) = btn122 : btn(123) = btn123 : btn(124) = btn124 : btn(125) = btn125 : btn(126) = btn126 : btn(127) = btn127

        AuxKButtons(0) = bb0 : AuxKButtons(1) = bb1 : AuxKButtons(2) = bb2 : AuxKButtons(3) = bb3 : AuxKButtons(4) = bb4 : AuxKButtons(5) = bb5 : AuxKButtons(6) = bb6 : AuxKButtons(7) = bb7
        AuxKButtons(8) = bb8 : AuxKButtons(9) = bb9 : AuxKButtons(10) = bb10 : AuxKButtons(11) = bb11 : AuxKButtons(12) = bb12 : AuxKButtons(13) = bb13 : AuxKButtons(14) = bb14 : AuxKButtons(15) = bb15
        AuxKButtons(16) = bb16 : AuxKButtons(17) = bb17 : AuxKButtons(18) = bb18 : AuxKButtons(19) = bb19 : AuxKButtons(20) = bb20 : AuxKButtons(21) = bb21 : AuxKButtons(22) = bb22 : AuxKButtons(23) = bb23
        AuxKButtons(24) = bb24 : AuxKButtons(25) = bb25 : AuxKButtons(26) = bb26 : AuxKButtons(27) = bb27 : AuxKButtons(28) = bb28 : AuxKButtons(29) = bb29 : AuxKButtons(30) = bb30 : AuxKButtons(31) = bb31
        AuxKButtons(32) = bb32 : AuxKButtons(33) = bb33 : AuxKButtons(34) = bb34 : AuxKButtons(35) = bb35 : AuxKButtons(36) = bb36 : AuxKButtons(37) = bb37 : AuxKButtons(38) = bb38 : AuxKButtons(39) = bb39
        AuxKButtons(40) = bb40 : AuxKButtons(41) = bb41 : AuxKButtons(42) = bb42 : AuxKButtons(43) = bb43 : AuxKButtons(44) = bb44 : AuxKButtons(45) = bb45 : AuxKButtons(46) = bb46 : AuxKButtons(47) = bb47
        AuxKButtons(48) = bb48 : AuxKButtons(49) = bb49 : AuxKButtons(50) = bb50 : AuxKButtons(51) = bb51 : AuxKButtons(52) = bb52 : AuxKButtons(53) = bb53 : AuxKButtons(54) = bb54 : AuxKButtons(55) = bb55
        AuxKButtons(56) = bb56 : AuxKButtons(57) = bb57 : AuxKButtons(58) = bb58 : AuxKButtons(59) = bb59 : AuxKButtons(60) = bb60 : AuxKButtons(61) = bb61 : AuxKButtons(62) = bb62 : AuxKButtons(63) = bb63
        AuxKButtons(64) = bb64 : AuxKButtons(65) = bb65 : AuxKButtons(66) = bb66 : AuxKButtons(67) = bb67 : AuxKButtons(68) = bb68 : AuxKButtons(69) = bb69 : AuxKButtons(70) = bb70 : AuxKButtons(71) = bb71
        AuxKButtons(72) = bb72 : AuxKButtons(73) = bb73 : AuxKButtons(74) = bb74 : AuxKButtons(75) = bb75 : AuxKButtons(76) = bb76 : AuxKButtons(77) = bb77 : AuxKButtons(78) = bb78 : AuxKButtons(79) = bb79
        AuxKButtons(80) = bb80 : AuxKButtons(81) = bb81 : AuxKButtons(82) = bb82 : AuxKButtons(83) = bb83 : AuxKButtons(84) = bb84 : AuxKButtons(85) = bb85 : AuxKButtons(86) = bb86 : AuxKButtons(87) = bb87
        AuxKButtons(88) = bb88 : AuxKButtons(89) = bb89 : AuxKButtons(90) = bb90 : AuxKButtons(91) = bb91 : AuxKButtons(92) = bb92 : AuxKButtons(93) = bb93 : AuxKButtons(94) = bb94 : AuxKButtons(95) = bb95
        AuxKButtons(96) = bb96 : AuxKButtons(97) = bb97 : AuxKButtons(98) = bb98 : AuxKButtons(99) = bb99 : AuxKButtons(100) = bb100 : AuxKButtons(101) = bb101 : AuxKButtons(102) = bb102 : AuxKButtons(103) = bb103
        AuxKButtons(104) = bb104 : AuxKButtons(105) = bb105 : AuxKButtons(106) = bb106 : AuxKButtons(107) = bb107 : AuxKButtons(108) = bb108 : AuxKButtons(109) = bb109 : AuxKButtons(110) = bb110 : AuxKButtons(111) = bb111
        AuxKButtons(112) = bb112 : AuxKButtons(113) = bb113 : AuxKButtons(114) = bb114 : AuxKButtons(115) = bb115 : AuxKButtons(116) = bb116 : AuxKButtons(117) = bb117 : AuxKButtons(118) = bb118 : AuxKButtons(119) = bb119
        AuxKButtons(120) = bb120 : AuxKButtons(121) = bb121 : AuxKButtons(122) = bb122 : AuxKButtons(123) = bb123 : AuxKButtons(124) = bb124 : AuxKButtons(125) = bb125 : AuxKButtons(126) = bb126 : AuxKButtons(127) = bb127

        Dim Index As Integer
        Dim ItemLeft As Integer
        ' BaseLeft is the x position of bit 0, the rightmost column, and m_MinValue is the top of
        ' the first row; both use a 35-pixel pitch.
        Dim BaseLeft As Integer = 290
        Dim Top As Integer
        Dim m_MinValue As Integer = 51
        Dim Index2 As Integer
        Dim lIndex As Integer
        Dim i As Integer
        Dim j As Integer

        Me.Size = New System.Drawing.Size(813, 706)

        cboAuxMemory.SetBounds(77, 16, 221, 23)
        cboAuxMemory.Font = g_fFontA9
        ' Row i holds indices i*8 to i*8+7, and j counts down so bit 7 sits leftmost. For example,
        ' i=2 and j=3 give Index 19, Left 290-105=185 and Top 51+70=121. Buttons are 36 wide on a
        ' 35 pitch, so neighbouring borders overlap by one pixel.
        For i = 0 To 15
            Top = m_MinValue + (i * 35)

            For j = 7 To 0 Step -1
                Index = (i * 8) + j

                ItemLeft = BaseLeft - (j * 35)
                btn(Index).SetBounds(ItemLeft, Top, 36, 36)
                btn(Index).Text = CStr(Index)
                btn(Index).Font = g_fFontA625
            Next
        Next

        ' The second bank repeats the same grid further right: column 0 at x=659 and column 7 at
        ' 659-245=414. m_MinValue is set back to 51 so that rows in both banks line up.
        BaseLeft = 659
        m_MinValue = 51

        cboAuxMemoryII.SetBounds(446, 16, 221, 23)
        cboAuxMemoryII.Font = g_fFontA9
        For Index2 = 0 To 15
            Top = m_MinValue + Index2 * 35
            For lIndex = 7 To 0 Step -1
                Index = (Index2 * 8) + lIndex

                ItemLeft = BaseLeft - (lIndex * 35)
                AuxKButtons(Index).SetBounds(ItemLeft, Top, 36, 36)
                AuxKButtons(Index).Text = CStr(Index)
                AuxKButtons(Index).Font = g_fFontA625
            Next
        Next
    End Sub

    ''' <summary>
    ''' Heights are derived from SSTabController, so that control must already have its final size
    ''' when this runs.
    ''' </summary>
    Private Sub SetAnalog()
        Dim Index As Integer

        SSTabAnalog.Location = New Point(6, 6)
        SSTabAnalog.Height = SSTabController.Height - 40
        SSTabAnalog.Width = SSTabController.Width - 20
        SSTabAnalog.Font = g_fFontA9

        SetPos(lblPromptAM, 16, 13, 9)
        cboAnalogMemory.SetBounds(245, 10, 221, 23)
        cboAnalogMemory.Font = g_fFontA9
        With GridAMData
            .Location = New Point(16, 40)
            .Height = SSTabAnalog.Height - 75
            .Width = 763
            ' The 16 columns alternate 45 and 50 pixels, which is 8 pairs totalling 760 and fits
            ' the 763-pixel grid width. The narrow even columns hold index numbers and the wide
            ' odd columns sit beside them.
            .Columns(0).Width = 45  '+
            .Columns(1).Width = 50  '+
            .Columns(2).Width = 45  '+
            .Columns(3).Width = 50
            .Columns(4).Width = 45  '+
            .Columns(5).Width = 50
            .Columns(6).Width = 45  '+
            .Columns(7).Width = 50
            .Columns(8).Width = 45  '+
            .Columns(9).Width = 50
            .Columns(10).Width = 45  '+
            .Columns(11).Width = 50
            .Columns(12).Width = 45  '+
            .Columns(13).Width = 50
            .Columns(14).Width = 45  '+
            .Columns(15).Width = 50

            ' Headers use g_fFontA9 and cells use g_fFontC9, the same split used by every grid in
            ' this file.
            .ColumnHeadersDefaultCellStyle.Font = g_fFontA9
            .DefaultCellStyle.Font = g_fFontC9
        End With

        SetPos(lblPromptKAM, 16, 13, 9)
        With GridKAMData
            .Location = New Point(16, 40)
            .Height = SSTabAnalog.Height - 75
            .Width = 763
            .Columns(0).Width = 45  '+
            .Columns(1).Width = 50  '+
            .Columns(2).Width = 45  '+
            .Columns(3).Width = 50
            .Columns(4).Width = 45  '+
            .Columns(5).Width = 50
            .Columns(6).Width = 45  '+
            .Columns(7).Width = 50
            .Columns(8).Width = 45  '+
            .Columns(9).Width = 50
            .Columns(10).Width = 45  '+
            .Columns(11).Width = 50
            .Columns(12).Width = 45  '+
            .Columns(13).Width = 50
            .Columns(14).Width = 45  '+
            .Columns(15).Width = 50

            .ColumnHeadersDefaultCellStyle.Font = g_fFontA9
            .DefaultCellStyle.Font = g_fFontC9
        End With
        ' The loop below writes the memory index numbers 0 to 63 into the KAM grid.
        Dim t As Integer
        Dim t2 As Integer
        Dim i As Integer
        Dim j As Integer
        ' Index starts at -1 so that the first increment, at j=0, lands on row 0.
        Index = -1
        ' RowCount must be 8 before the writes below, because each of the four passes of i fills
        ' two rows and any missing row would throw.
        GridKAMData.RowCount = 8
        For i = 1 To 4
            For j = 0 To 15
                ' A new row begins at j=0 and j=8, so each row carries eight numbers. t2 is an
                ' Integer used as a Boolean in the If, so any nonzero value counts as True.
                Select Case j
                    Case 0, 8
                        t2 = 1
                    Case Else
                        t2 = 0
                End Select

                If t2 Then
                    Index = Index + 1
                End If

                ' Numbers go only into even columns 0, 2, …, 14, which leaves the odd columns free
                ' beside them.
                If j <= 7 Then
                    t = j * 2
                Else
                    t = (j - 8) * 2
                End If

                ' Example: i=3 and j=10. Rows 0 to 3 were used by i=1 and i=2, and j=8 moved to
                ' row 5. Then t=(10-8)*2=4 and the value is 32+10=42, so row 5, column 4 shows 42.
                GridKAMData.Rows(Index).Cells(t).Value = ((i - 1) * 16) + j
            Next
        Next

    End Sub

    ''' <summary>
    ''' Places four label pairs side by side and sizes four two-column grids beneath them. In each
    ''' grid the column widths total 2 pixels less than the grid width, e.g. 45+56=101 inside 103.
    ''' </summary>
    Private Sub SetOtherValues()
        SetPos(lblPrompt2, 15, 16, 9)

        With lblInput
            .Location = New Point(15, 50)
            .Font = g_fFontC9
        End With
        With lblRange
            .Location = New Point(82, 72)
            .Font = g_fFontC9
        End With

        With lblInput32
            .Location = New Point(236, 50)
            .Font = g_fFontC9
        End With
        With lblRange32
            .Location = New Point(309, 72)
            .Font = g_fFontC9
        End With
        With lblInput64
            .Location = New Point(507, 50)
            .Font = g_fFontC9
        End With
        With lblRange64
            .Location = New Point(546, 72)
            .Font = g_fFontC9
        End With

        With lblAILevel
            .Location = New Point(779, 50)
            .Font = g_fFontC9
        End With
        With lblAIRange
            .Location = New Point(859, 72)
            .Font = g_fFontC9
        End With

        With DataGridView1
            .Location = New Point(62, 95)
            .Height = 255
            .Width = 103
            .Columns(0).Width = 45  '+
            .Columns(1).Width = 56  '+
            .ColumnHeadersDefaultCellStyle.Font = g_fFontA9
            .DefaultCellStyle.Font = g_fFontC9
        End With

        With DataGridView2
            .Location = New Point(285, 95)
            .Height = 255
            .Width = 145
            .Columns(0).Width = 45  '+
            .Columns(1).Width = 98  '+
            .ColumnHeadersDefaultCellStyle.Font = g_fFontA9
            .DefaultCellStyle.Font = g_fFontC9
        End With

        With DataGridView3
            .SetBounds(530, 95, 207, 255)
            .Columns(0).Width = 45  '+
            .Columns(1).Width = 160  '+
            .ColumnHeadersDefaultCellStyle.Font = g_fFontA9
            .DefaultCellStyle.Font = g_fFontC9
        End With

        With DataGridView4
            .Location = New Point(839, 95)
            .Height = 255
            .Width = 97
            .Columns(0).Width = 45  '+
            .Columns(1).Width = 50  '+
            .ColumnHeadersDefaultCellStyle.Font = g_fFontA9
            .DefaultCellStyle.Font = g_fFontC9
        End With

    End Sub

#Region "Tab Controller"

    Private Sub SSTabController_Selected(sender As Object, e As System.Windows.Forms.TabControlEventArgs) Handles SSTabController.Selected
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
    End Sub

    ''' <summary>
    ''' Dispatches on the Name of the newly selected page. sender is typed Object, so TabPages and
    ''' SelectedIndex are resolved by late binding. Each branch refreshes only the page being shown.
    ''' </summary>
    Private Sub SSTabController_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles SSTabController.SelectedIndexChanged
        If sender.TabPages(sender.SelectedIndex).Name = "TabSystemInfo" Then
            _auxMemBank = 0
        ElseIf sender.TabPages(sender.SelectedIndex).Name = "TabDigital" Then
            ' Calls both combo TextChanged handlers directly so the two digital banks are redrawn
            ' for the currently chosen memory areas without waiting for the text to change.
            cboAuxMemory_TextChanged(cboAuxMemory, e)
            cboAuxMemoryII_TextChanged(cboAuxMemoryII, e)
        ElseIf sender.TabPages(sender.SelectedIndex).Name = "TabAnalog" Then
            ' Passes the outer tab as sender; that handler ignores sender and reads SSTabAnalog
            ' itself, so the selected sub-page is refreshed.
            SSTabAnalog_SelectedIndexChanged(sender, e)
        ElseIf sender.TabPages(sender.SelectedIndex).Name = "TabOtherValue" Then
            DisplayOtherValues()
        End If
        ' Status2 is cleared on every switch, whichever page was chosen.
        Status2.Text = ""
    End Sub

#End Region

#Region "Tab Analog"

    Private Sub SSTabAnalog_Selected(sender As Object, e As System.Windows.Forms.TabControlEventArgs) Handles SSTabAnalog.Selected
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
    End Sub

    Private Sub SSTabAnalog_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles SSTabAnalog.SelectedIndexChanged
        ' _auxMemBank returns to 0 on every sub-tab change. Only the AM page triggers a reload;
        ' KAM returns early because its index numbers were already written by SetAnalog.
        _auxMemBank = 0
        If SSTabAnalog.TabPages(SSTabAnalog.SelectedIndex).Name = "TabAnalogAM" Then
            cboAnalogMemory_TextChanged(cboAnalogMemory, e)
        ElseIf SSTabAnalog.TabPages(SSTabAnalog.SelectedIndex).Name = "TabAnalogKAM" Then
            Exit Sub
        ElseIf SSTabAnalog.TabPages(SSTabAnalog.SelectedIndex).Name = "TabAnalogType" Then

        End If
    End Sub

#End Region

    Private Sub TimerDisplay_Tick(sender As System.Object, e As System.EventArgs) Handles TimerDisplay.Tick
        ' m_flgImage flips on every tick, so the icon alternates between two images. It uses
        ' images 0 and 1 while g_strErrMessage is exactly "OK" and images 2 and 3 otherwise, so
        ' Image16 must hold at least four images.
        m_flgImage = Not m_flgImage
        If g_strErrMessage = "OK" Then
            If m_flgImage Then
                StatusPolling.Image = Image16.Images.Item(0)
            Else
                StatusPolling.Image = Image16.Images.Item(1)
            End If
            StatusPolling.Text = "Polling     " & m_sStatsMsg
        Else
            If (m_flgImage) Then
                StatusPolling.Image = Image16.Images.Item(2)
            Else
                StatusPolling.Image = Image16.Images.Item(3)
            End If
            StatusPolling.Text = "Disconnected"
        End If

    End Sub

    ''' <summary>
    ''' Exit is refused while the wait cursor is shown or an Excel export is running. When
    ''' m_flgWriteToDB is set, the user must confirm before the form closes.
    ''' </summary>
    Private Sub cmdExit_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        If m_flgExportingToExcel Then Exit Sub

        If m_flgWriteToDB Then
            ' MsgBox returns the button pressed; only No cancels, and any other result continues
            ' closing.
            Dim warningValue As Integer = MsgBox(LoadLangString("9012") + vbCrLf + LoadLangString("9013") + Space(6) + vbCrLf + LoadLangString("9009"), vbInformation + vbYesNo, "ATC")
            If warningValue = vbNo Then Exit Sub ' User chose No.
        End If

        ' Both timers are stopped before ExitForm closes g_cnAnalog, so no tick fires during or
        ' after the teardown. Dispose comes last, after the opener's controls are restored.
        TimerDisplay.Enabled = False
        TimerMonitor.Enabled = False

        g_flgSignalFromController = False
        ExitForm()
        Dispose()
    End Sub
    ''' <summary>
    ''' Clears the open flags and re-enables the controls on whichever form opened this one, then
    ''' closes g_cnAnalog. Only one of the two branches below runs.
    ''' </summary>
    Private Sub ExitForm()

        m_flgLoadHasDone = False
        g_flgFormDBControllerIsOpen = False

        frmMainMDI.MenuItemRefresh.Enabled = True
        frmMainMDI.ToolbarRefresh.Enabled = True
        ' Opened by frmMain (its cmdAnaloInfoClick), what that disabled comes back there instead,
        ' and AnalogIoForm is left alone.
        If TypeOf g_frmActiveForm Is frmMain Then
            frmMain.f_flgFormDBControllerIsOpen = False
            frmMain.MenuItemRefresh.Enabled = True : frmMain.ToolbarRefresh.Enabled = True
            frmMain.cmdAnaloInfo.Enabled = True : frmMain.cmdAnaloInfo2.Enabled = True
            ' Blocks the UI thread for the interval Delay returns for f_iBaudRate, before the tree
            ' view and polling timers are switched back on.
            Threading.Thread.Sleep(Delay(f_iBaudRate))
            frmMain.TreeView1.Enabled = True : frmMain.TimerSearch.Enabled = True : frmMain.TimerDisplay.Enabled = True
            frmMain.SSTabModule.Enabled = True : frmMain.grpAO.Enabled = True : frmMain.grpDO.Enabled = True
            ' The connection is closed in this branch too; Exit Sub then skips the AnalogIoForm
            ' restore below.
            g_cnAnalog.Close()
            Exit Sub
        End If
        AnalogIoForm.cmdAnaloInfo.Enabled = True
        ' Applies the same pause as the frmMain branch before the tree and the search and display
        ' timers are re-enabled.
        Threading.Thread.Sleep(Delay(f_iBaudRate))
        frmTree.TreeView1.Enabled = True
        AnalogIoForm.TimerSearch.Enabled = True
        frmMainMDI.TimerDisplay.Enabled = True
        AnalogIoForm.grpARModules.Enabled = True
        AnalogIoForm.SSTabModule.Enabled = True
        AnalogIoForm.AnalogOutputGroup.Enabled = True
        AnalogIoForm.grpDO.Enabled = True

        g_cnAnalog.Close()

    End Sub

#Region "Query System Info "

    ''' <summary>
    ''' Runs sSql twice on g_cnAnalog, which must be open. First a reader checks only whether any
    ''' rows exist, then an adapter fills GridDatabase. The query must return at least 23 columns,
    ''' because columns 0 to 22 are indexed by position.
    ''' </summary>
    Private Sub QuerySysInfo(ByVal sSql As String)

        Dim myBackColor As Color
        Dim cmdSQL As OleDbCommand
        Dim ado As OleDbDataAdapter
        ' A new DataSet is created on each call, so the grid's DataSource is replaced each time
        ' rather than appended to.
        Dim ds As New DataSet()
        Dim i As Integer

        cmdSQL = New OleDbCommand(sSql, g_cnAnalog)
        Dim dr As OleDbDataReader = cmdSQL.ExecuteReader()

        ' The result only sets the grid line colour: white for an empty result and light gray
        ' otherwise.
        If dr.HasRows = False Then
            myBackColor = Color.White
        Else
            myBackColor = Color.LightGray
        End If
        ' The reader is closed before the adapter runs the same query on the same connection.
        dr.Close()

        ado = New OleDbDataAdapter(sSql, g_cnAnalog)
        ado.Fill(ds, "Rock")
        With GridDatabase
            .DataSource = ds.Tables("Rock")
            .Columns(0).Width = 80
            .Columns(1).Width = 65
            .Columns(2).Width = 40
            .Columns(3).Width = 70

            .Columns(4).Width = 205
            .Columns(4).HeaderText = "Serial Number"
            .Columns(5).Width = 40
            .Columns(6).Width = 100
            .Columns(7).Width = 90
            .Columns(8).Width = 85
            .Columns(9).Width = 60

            .Columns(10).Width = 85
            .Columns(10).HeaderText = "Temp (°C)"
            .Columns(11).Width = 70
            .Columns(11).HeaderText = "Min Hist" & vbCrLf & "Temp (°C)"
            .Columns(12).Width = 70
            .Columns(12).HeaderText = "Max Hist" & vbCrLf & "Temp (°C)"
            .Columns(13).Width = 70

            .Columns(14).Width = 70
            .Columns(15).Width = 70
            .Columns(16).Width = 70
            .Columns(17).Width = 70
            .Columns(18).Width = 70
            .Columns(19).Width = 70
            .Columns(20).Width = 70
            .Columns(21).Width = 70
            .Columns(22).Width = 70

            ' Column 22 is hidden for module type "1011". Before the database tab has loaded,
            ' f_sModuleType decides; afterwards, the cboDBModule selection decides. In the first
            ' case, any other type leaves the column's visibility as it was.
            If m_flgTabDatabaseLoaded = False Then
                If f_sModuleType = "1011" Then
                    .Columns(22).Visible = False
                End If
            ElseIf cboDBModule.Text = "1011" Then
                .Columns(22).Visible = False
            Else
                .Columns(22).Visible = True
            End If

            .GridColor = myBackColor
            .Refresh()
            ' Rows whose column 7 reads "Disconnected" are drawn in red, and all others are reset
            ' to black so colours from an earlier fill do not linger.
            If .RowCount > 0 Then  ' set foreColor to Red. 
                For i = 0 To .RowCount - 1
                    If .Rows(i).Cells(7).Value = "Disconnected" Then
                        .Rows(i).DefaultCellStyle.ForeColor = Color.Red
                    Else
                        .Rows(i).DefaultCellStyle.ForeColor = Color.Black
                    End If
                Next
                ' The record label shows the first row as current out of RowCount, or 0 / 0 when
                ' the grid is empty.
                lblRecords.Text = LoadLangString("0215") & " : 1 / " & .RowCount
            Else
                lblRecords.Text = LoadLangString("0215") & " : " & "0 / 0"
            End If

        End With

    End Sub

#End Region

End Class
