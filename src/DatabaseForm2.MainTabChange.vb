' Handles switching between the form's main tabs, choosing what to build or refresh by comparing
' each tab page's Name. Each top-level page (controller, database, historical trend, real-time
' trend) does its heavy one-time setup behind its own Loaded flag. Later visits only reset the
' shared fields m_iSystemOption, m_iDigitalOption, m_iAnalogOption and m_iFunBlockOption, which
' mark the active page, and re-run that page's handlers. Category combo boxes on several pages are
' filled through the matching HandleMCate routine on first visit, or when that page's refresh flag
' is set, and only when GridCategoryMain has rows. A tab switch is refused while m_sMainAction or
' m_sAction is non-empty.
Imports VB = Microsoft.VisualBasic

Imports System.Threading

Partial Public Class DatabaseForm2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' sender is used late-bound (sender.TabPages), so this handler depends on being raised by a
    ''' tab control. Every branch matches on a page's Name string, so renaming a page in the
    ''' designer makes its branch stop running without any error.
    ''' </summary>
    Private Sub SSTabMain_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SSTabMain.SelectedIndexChanged
        ' While m_flgExitTabChanged is set, changing SelectedIndex from code skips all of the work
        ' below.
        If m_flgExitTabChanged Then Exit Sub
        ' A pending main action or sub-action blocks the switch by forcing the first page back
        ' into view. The event that this raises hits the same guard, and it stops there because
        ' the index does not change again.
        If m_sMainAction <> "" OrElse m_sAction <> "" Then
            SSTabMain.SelectedIndex = 0
            Call LockWindowUpdate(0)
            Exit Sub
        End If
        ' Every tab change briefly shows the wait cursor and wraps a 100 ms Sleep in a
        ' LockWindowUpdate pair. The Sleep blocks the UI thread. TimerMonitor is reset to 500 ms
        ' on every switch, whichever page is chosen.
        Me.Cursor = Cursors.WaitCursor
        Call LockWindowUpdate(Me.Handle.ToInt64)
        TimerMonitor.Interval = 500
        System.Threading.Thread.Sleep(100)
        Call LockWindowUpdate(0)
        Me.Cursor = Cursors.Default

        ' Controller page. If it has been built before, the current sub-page is re-dispatched.
        ' Otherwise the Else block builds every display grid once.
        If sender.TabPages(sender.SelectedIndex).Name = "TabController" Then

            ' m_iGridSelected is set to 0 on entry to each of the four top-level pages.
            m_iGridSelected = 0

            ' m_flgTabCateAllTagsOnTop is cleared on every controller visit and set again only in
            ' the TabCateAllTags sub-branch. It is therefore True only while that sub-page is
            ' showing.
            m_flgTabCateAllTagsOnTop = False
            If m_flgTabControllerLoaded Then
                If SSTabController.TabPages(SSTabController.SelectedIndex).Name = "TabSystemInfo" Then
                    ' On the system page only m_iSystemOption is non-zero. The other sub-branches
                    ' zero the option fields that do not belong to them.
                    m_iSystemOption = 1
                    m_iDigitalOption = 0
                    m_iAnalogOption = 0
                    m_iFunBlockOption = 0
                    Me.Cursor = Cursors.WaitCursor
                    SSTabPageL1 = TabSystemInfo
                    Status2.Text = ""
                ElseIf SSTabController.TabPages(SSTabController.SelectedIndex).Name = "TabDigital" Then
                    m_iSystemOption = 0
                    m_iAnalogOption = 0
                    m_iFunBlockOption = 0
                    ' The digital page has its own nested tab control. SSTabPageL2 records which
                    ' of its pages is active.
                    If SSTabDigital.TabPages(SSTabDigital.SelectedIndex).Name = "TabIO" Then
                        SSTabPageL2 = TabIO
                        ' Standard category-load pattern. It runs on first visit or when the
                        ' refresh flag is set.
                        If Not m_flgTabDIQLoaded OrElse m_flgDIQRefresh Then '----when it is first time loaded DIO or it is refresh
                            ' If GridCategoryMain is empty, the combos are cleared and the IDs are
                            ' set to "--". The Loaded flag stays False, so the next visit tries
                            ' the load again.
                            If GridCategoryMain.RowCount > 0 Then
                                m_iDIQCalledCount = 1
                                Call HandleMCateDIO()
                                ' The refresh and Loaded flags change only after HandleMCateDIO
                                ' returns. If it throws, both stay as they were and the next visit
                                ' repeats the load.
                                m_flgDIQRefresh = False
                                m_flgTabDIQLoaded = True
                            Else
                                cboMCateDIO.Items.Clear()
                                cboMCateDIO.Text = ""
                                cboSCateDIO.Items.Clear()
                                cboSCateDIO.Text = ""
                                m_sDIQMainID = "--"
                                m_sDIQSubID = "--"
                            End If

                        End If
                        ' Codes 1 to 6 record which digital I/O option is checked, and the
                        ' matching click handler is called directly with SSTabDigital as sender.
                        ' If no option is checked, m_iDigitalOption keeps the value it had before
                        ' this event.
                        If optInput.Checked Then '1 is Input
                            m_iDigitalOption = 1
                            optInput_Click(SSTabDigital, e)
                        ElseIf optOutput.Checked Then
                            m_iDigitalOption = 2
                            optOutput_Click(SSTabDigital, e)
                        ElseIf optInputForceOn.Checked Then
                            m_iDigitalOption = 3
                            optInputForceOn_Click(SSTabDigital, e)
                        ElseIf optInputForceOff.Checked Then
                            m_iDigitalOption = 4
                            optInputForceOff_Click(SSTabDigital, e)
                        ElseIf optOutputForceOn.Checked Then
                            m_iDigitalOption = 5
                            optOutputForceOn_Click(SSTabDigital, e)
                        ElseIf optOutputForceOff.Checked Then
                            m_iDigitalOption = 6
                            optOutputForceOff_Click(SSTabDigital, e)
                        End If
                    ElseIf SSTabDigital.TabPages(SSTabDigital.SelectedIndex).Name = "TabFlag" Then
                        SSTabPageL2 = TabFlag
                        Status2.Text = ""
                        ' Same load pattern as the I/O sub-page, using the DFlag combos, IDs and
                        ' flags.
                        If Not m_flgTabDFlagLoaded OrElse m_flgDFlagRefresh Then '----when it is first time loaded DO or it is refresh
                            If GridCategoryMain.RowCount > 0 Then
                                m_iDFlagCalledCount = 1
                                Call HandleMCateDFlag()
                                m_flgDFlagRefresh = False
                                m_flgTabDFlagLoaded = True
                            Else
                                cboMCateDFlag.Items.Clear()
                                cboMCateDFlag.Text = ""
                                cboSCateDFlag.Items.Clear()
                                cboSCateDFlag.Text = ""
                                m_sDFlagMainID = "--"
                                m_sDFlagSubID = "--"
                            End If

                        End If
                        ' Flag options use codes 7 and 8, so they never collide with the I/O codes
                        ' 1 to 6.
                        If optFlagTop.Checked Then
                            m_iDigitalOption = 7
                            optFlagTop_Click(SSTabDigital, e)
                        ElseIf optFlagBottom.Checked Then
                            m_iDigitalOption = 8
                            optFlagBottom_Click(SSTabDigital, e)
                        End If

                    ElseIf SSTabDigital.TabPages(SSTabDigital.SelectedIndex).Name = "TabMisc" Then '---disable switch 00880 for 5288
                        ' The misc sub-page uses code 9 and no category load. It pauses for
                        ' whatever time Delay returns for f_iBaudRate before continuing.
                        m_iDigitalOption = 9
                        SSTabPageL2 = TabMisc
                        Status2.Text = ""
                        Me.Cursor = Cursors.WaitCursor
                        Call Wait(Delay(f_iBaudRate))
                        m_iDigitalOption = 9
                    End If

                ElseIf SSTabController.TabPages(SSTabController.SelectedIndex).Name = "TabAnalog" Then

                    ' Analog page. This mirrors the digital page with its own sub-tabs, and
                    ' m_iAnalogOption codes 1 to 4.
                    SSTabPageL1 = TabAnalog
                    Status2.Text = ""
                    m_iSystemOption = 0
                    m_iDigitalOption = 0
                    m_iFunBlockOption = 0
                    If SSTabAnalog.TabPages(SSTabAnalog.SelectedIndex).Name = "TabAnalogIO" Then

                        SSTabPageL2 = TabAnalogIO
                        ' Same load pattern, using the AIQ combos, IDs and flags.
                        If Not m_flgTabAIQLoaded OrElse m_flgAIQRefresh Then '----when it is first time loaded DIO or it is refresh
                            If GridCategoryMain.RowCount > 0 Then
                                m_iAIQCalledCount = 1
                                Call HandleMCateAIO()
                                m_flgAIQRefresh = False
                                m_flgTabAIQLoaded = True
                            Else
                                cboMCateAIO.Items.Clear()
                                cboMCateAIO.Text = ""
                                cboSCateAIO.Items.Clear()
                                cboSCateAIO.Text = ""
                                m_sAIQMainID = "--"
                                m_sAIQSubID = "--"
                            End If

                        End If
                        ' Codes 1 and 2 are set for analog input and output, and the handler is
                        ' called with SSTabAnalog as sender.
                        If optAnalogInput.Checked Then
                            m_iAnalogOption = 1
                            optAnalogInput_Click(SSTabAnalog, e)
                        ElseIf optAnalogOutput.Checked Then
                            m_iAnalogOption = 2
                            optAnalogOutput_Click(SSTabAnalog, e)
                        End If
                    ElseIf SSTabAnalog.TabPages(SSTabAnalog.SelectedIndex).Name = "TabAnalogFlag" Then
                        SSTabPageL2 = TabAnalogFlag
                        ' Same load pattern, using the AFlag combos, IDs and flags.
                        If Not m_flgTabAFlagLoaded OrElse m_flgAFlagRefresh Then '----when it is first time loaded DO or it is refresh
                            If GridCategoryMain.RowCount > 0 Then
                                m_iAFlagCalledCount = 1
                                Call HandleMCateAFlag()
                                m_flgAFlagRefresh = False
                                m_flgTabAFlagLoaded = True
                            Else
                                cboMCateAFlag.Items.Clear()
                                cboMCateAFlag.Text = ""
                                cboSCateAFlag.Items.Clear()
                                cboSCateAFlag.Text = ""
                                m_sAFlagMainID = "--"
                                m_sAFlagSubID = "--"
                            End If

                        End If
                        ' Analog flag options use codes 3 and 4.
                        If optAnalogFlagTop.Checked Then
                            m_iAnalogOption = 3
                            optAnalogFlagTop_Click(SSTabAnalog, e)
                        ElseIf optAnalogFlagBottom.Checked Then
                            m_iAnalogOption = 4
                            optAnalogFlagBottom_Click(SSTabAnalog, e)
                        End If
                    End If
                ElseIf SSTabController.TabPages(SSTabController.SelectedIndex).Name = "TabCateAllTags" Then
                    SSTabPageL1 = TabCateAllTags
                    Status2.Text = ""
                    ' Set only here, which pairs with the reset at the top of the controller
                    ' branch.
                    m_flgTabCateAllTagsOnTop = True
                    ' Same load pattern, using the CateAllTags combos, IDs and flags.
                    If Not m_flgTabCateAllTagsLoaded OrElse m_flgCateAllTagsRefresh Then '----when it is first time loaded DO or it is refresh
                        If GridCategoryMain.RowCount > 0 Then
                            m_iCateAllTagsCalledCount = 1
                            Call HandleMCateCateAllTags()
                            m_flgCateAllTagsRefresh = False
                            m_flgTabCateAllTagsLoaded = True
                        Else
                            cboMCateAllTags.Items.Clear()
                            cboMCateAllTags.Text = ""
                            cboSCateAllTags.Items.Clear()
                            cboSCateAllTags.Text = ""
                            m_sCateAllTagsMainID = "--"
                            m_sCateAllTagsSubID = "--"
                        End If

                    End If
                    ' RefreshGridAllTags runs on every visit to this sub-page, including the visit
                    ' that first loads the categories.
                    Call RefreshGridAllTags()

                ElseIf SSTabController.TabPages(SSTabController.SelectedIndex).Name = "TabFunBlock" Then
                    ' The other three option fields are zeroed, but m_iFunBlockOption is not
                    ' assigned in this branch. Its value is left to whichever click handler runs.
                    m_iSystemOption = 0
                    m_iDigitalOption = 0
                    m_iAnalogOption = 0
                    Me.Cursor = Cursors.WaitCursor
                    SSTabPageL1 = TabFunBlock
                    Status2.Text = ""
                    '--------------FB1 mean PID Loop, 00641,00642,00643
                    If optFunBlock1.Checked Then
                        Call optFunBlock1_Click(SSTabController, e) 'Poll data

                    ElseIf optFunBlock2.Checked Then 'PD Controller, function block 2, list of regs
                        Call optFunBlock2_Click(SSTabController, e)

                    ElseIf optFunBlock3.Checked Then
                        Call optFunBlock3_Click(SSTabController, e)

                    ElseIf optFunBlock4.Checked Then
                        Call optFunBlock4_Click(SSTabController, e)

                    ElseIf optFunBlock5.Checked Then
                        Call optFunBlock5_Click(SSTabController, e)

                    ElseIf optFunBlock6.Checked Then
                        Call optFunBlock6_Click(SSTabController, e)

                    ElseIf optFunBlock7.Checked Then
                        Call optFunBlock7_Click(SSTabController, e)

                    ElseIf optFunBlock8.Checked Then
                        Call optFunBlock8_Click(SSTabController, e)

                    ElseIf optFunBlock9.Checked Then
                        Call optFunBlock9_Click(SSTabController, e)

                    ElseIf optFunBlock10.Checked Then
                        Call optFunBlock10_Click(SSTabController, e)
                    ElseIf optFunBlock11.Checked Then
                        Call optFunBlock11_Click(SSTabController, e)
                    ElseIf optFunBlock12.Checked Then
                        Call optFunBlock12_Click(SSTabController, e)
                    ElseIf optFunBlock13.Checked Then
                        Call optFunBlock13_Click(SSTabController, e)
                    ElseIf optFunBlock14.Checked Then
                        Call optFunBlock14_Click(SSTabController, e)
                    ElseIf optFunBlock15.Checked Then
                        Call optFunBlock15_Click(SSTabController, e)
                    ElseIf optFunBlock16.Checked Then
                        Call optFunBlock16_Click(SSTabController, e)

                    End If
                End If
            Else

                ' First controller visit: the serial number and firmware are registered in the
                ' control database, then every display grid is sized and labelled.
                Me.Cursor = Cursors.WaitCursor
                Call LockWindowUpdate(Me.Handle.ToInt64)
                lblSerialNumber.Text = m_sSNum

                Dim sSql As String
                Dim queryCommand As OleDb.OleDbCommand
                Dim queryReader As OleDb.OleDbDataReader
                ' Both lookups use positional OleDb parameters ("?"), so the order in which
                ' parameters are added, not their names, decides the binding.
                sSql = "Select * From SerialNumber Where SNum=?"
                queryCommand = New OleDb.OleDbCommand(sSql, g_cnControl)
                ' The two-argument If turns a Nothing serial number into "", so the parameter
                ' always gets a string.
                queryCommand.Parameters.AddWithValue("@SNum", If(m_sSNum, ""))
                queryReader = queryCommand.ExecuteReader

                ' A SerialNumber row is inserted only when the lookup found none. The second
                ' column is the literal '2'.
                If Not queryReader.HasRows Then
                    m_sSql = "Insert Into SerialNumber Values (?,'2')"
                    m_Command = New OleDb.OleDbCommand(m_sSql, g_cnControl)
                    m_Command.Parameters.AddWithValue("@SNum", If(m_sSNum, ""))

                    ' Any exception from the insert is caught and discarded, so the controller
                    ' page still loads even if the row cannot be written.
                    Try
                        _rowsAffected = m_Command.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try

                End If
                ' The reader is closed only after the insert has run.
                queryReader.Close()

                ' The firmware text is taken from ControllerCalibrationForm.txtVer at this moment.
                m_sFirmware = ControllerCalibrationForm.txtVer.Text
                lblFirmware.Text = m_sFirmware

                ' Same look-up-then-insert pattern as the serial number, keyed on the firmware
                ' version text.
                sSql = "Select * From Firmware Where version=?"
                queryCommand = New OleDb.OleDbCommand(sSql, g_cnControl)
                queryCommand.Parameters.AddWithValue("@version", If(m_sFirmware, ""))
                queryReader = queryCommand.ExecuteReader()
                If Not queryReader.HasRows Then
                    m_sSql = "Insert Into Firmware Values (?,'2')"
                    m_Command = New OleDb.OleDbCommand(m_sSql, g_cnControl)
                    m_Command.Parameters.AddWithValue("@version", If(ControllerCalibrationForm.txtVer.Text, ""))
                    Try
                        _rowsAffected = m_Command.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try
                End If
                queryReader.Close()

                ' After the first build the system page counts as active, with every other option
                ' field at 0.
                m_iSystemOption = 1
                m_iDigitalOption = 0
                m_iAnalogOption = 0
                m_iFunBlockOption = 0
                Dim byGroup, byNumber, i, j As Integer
                ' Rows start at -1, so the first increment lands on row 0.
                m_iRow = -1
                ' The digital grids hold 256 bits at 8 per row, which fills exactly 32 rows.
                GridDigitalDisplay.RowCount = 32
                GridDigitalFlagDisplay.RowCount = 32
                ' A new row starts at bit 0 and bit 8 of each 16-bit group. The column pair index
                ' is (bit mod 8) * 2. For example, group 2 bit 9 goes to row 3 with m_iIndex 2 and
                ' number 16 + 9 = 25.
                For byGroup = 1 To 16
                    For byNumber = 0 To 15
                        ' m_arrWord is zeroed before each use, so every value cell starts at 0.
                        m_arrWord(byNumber) = 0
                        If (byNumber = 0) OrElse (byNumber = 8) Then
                            m_iRow = m_iRow + 1
                        End If
                        If (byNumber <= 7) Then
                            m_iIndex = byNumber * 2
                        Else
                            m_iIndex = (byNumber - 8) * 2
                        End If
                        ' Arithmetic binds tighter than &, so the label is "I" followed by the
                        ' computed number, e.g. "I25". In this grid the label goes in column
                        ' m_iIndex + 1 and the value one column further right.
                        GridDigitalDisplay.Rows(m_iRow).Cells(m_iIndex + 1).Value = "I" & (byGroup - 1) * 16 + byNumber
                        GridDigitalDisplay.Rows(m_iRow).Cells(m_iIndex + 1 + 1).Value = m_arrWord(byNumber)
                        GridDigitalDisplay.Rows(m_iRow).Cells(m_iIndex + 1 + 1).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                        ' The flag grid uses the same row and number as the digital grid but sits
                        ' one column further left: label in m_iIndex, value in m_iIndex + 1.
                        GridDigitalFlagDisplay.Rows(m_iRow).Cells(m_iIndex).Value = "M" & (byGroup - 1) * 16 + byNumber
                        GridDigitalFlagDisplay.Rows(m_iRow).Cells(m_iIndex + 1).Value = m_arrWord(byNumber)
                        GridDigitalFlagDisplay.Rows(m_iRow).Cells(m_iIndex + 1).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                    Next
                Next
                '--------GridShiftRegDisp --- update RowCount and display cells with display '! 0 in ascending order from column to column
                m_iRow = -1
                ' The 16 shift registers fill 4 rows of 4 label/value pairs. For example, i = 6
                ' gives row 1 and m_iIndex 12 - 8 = 4, so "S6" goes in cell 4 and its value in
                ' cell 5.
                GridShiftRegister.RowCount = 4
                For i = 0 To 15
                    m_arrWord(i) = 0
                    If i Mod 4 = 0 Then
                        m_iRow = m_iRow + 1
                    End If
                    With GridShiftRegister
                        m_iIndex = i * 2 - m_iRow * 8
                        .Rows(m_iRow).Cells(m_iIndex).Value = "S" & i
                        .Rows(m_iRow).Cells(m_iIndex + 1).Value = m_arrWord(i)
                        .Rows(m_iRow).Cells(m_iIndex + 1).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                    End With
                Next i
                '-----------end

                m_iRow = -1
                ' Sixty-four analog items sit 8 per row, with a new row when iItem mod 8 = 1. For
                ' example, iItem 10 falls in row 1, m_iIndex is (10 - 8 - 1) * 2 = 2, and the
                ' label is "AI9". iItem is a Double, and its whole values convert exactly to the
                ' Integer index.
                GridAnalogDisplay.RowCount = 8
                Dim iItem As Double
                For iItem = 1 To 8 * 8
                    If iItem Mod 8 = 1 Then
                        m_iRow = m_iRow + 1
                    End If
                    With GridAnalogDisplay
                        m_iIndex = (iItem - m_iRow * 8 - 1) * 2
                        .Rows(m_iRow).Cells(m_iIndex).Value = "AI" & iItem - 1
                        .Rows(m_iRow).Cells(m_iIndex + 1).Value = 0 'polling all tag wdith max setting is 8
                    End With
                Next iItem
                m_iRow = -1
                ' 256 analog flag items, 8 per row, fill rows 0 to 31 of the 64 allocated rows,
                ' labelled "AM0" to "AM255".
                GridAnalogFlagDisplay.RowCount = 64
                For iItem = 1 To 32 * 8
                    If iItem Mod 8 = 1 Then
                        m_iRow = m_iRow + 1
                    End If
                    With GridAnalogFlagDisplay
                        m_iIndex = (iItem - m_iRow * 8 - 1) * 2
                        .Rows(m_iRow).Cells(m_iIndex).Value = "AM" & iItem - 1
                        .Rows(m_iRow).Cells(m_iIndex + 1).Value = 0
                    End With
                Next iItem

                'populate grid FunBlock

                m_iRow = -1
                ' Each of the 64 function-block rows gets a name "B0" to "B63", a number string in
                ' cell 1 ("42001" for i = 1), and a string in cell 6. Because + binds tighter than
                ' &, cell 6 holds "0" followed by 2000 + i, e.g. "02001". Cells 2 to 5 and 7 to 10
                ' start at 0.
                GridFunBlock.RowCount = 64
                For i = 1 To 64
                    m_iRow = m_iRow + 1
                    With GridFunBlock
                        .Rows(m_iRow).Cells(0).Value = "B" & i - 1
                        .Rows(m_iRow).Cells(1).Value = CStr(42000 + i)
                        .Rows(m_iRow).Cells(6).Value = "0" & 2000 + i
                        For j = 2 To 5
                            .Rows(m_iRow).Cells(j).Value = 0
                        Next
                        For j = 7 To 10
                            .Rows(m_iRow).Cells(j).Value = 0
                        Next
                    End With
                Next

                ' Only when f_iStation is 0 are the four force options hidden. Any other value
                ' leaves their visibility as it is.
                If f_iStation <> 0 Then  'Not PC
                Else
                    optInputForceOn.Visible = False
                    optInputForceOff.Visible = False
                    optOutputForceOn.Visible = False
                    optOutputForceOff.Visible = False
                End If

                lblInterTemp.Text = "0 °C"
                lblHistMinTemp.Text = "0 °C"
                lblHistMaxTemp.Text = "0 °C"
                Me.Cursor = Cursors.WaitCursor
                ' The display and monitor timers, and g_flgSignalFromController, are switched on
                ' only after every grid has its rows and labels.
                TimerDisplay.Enabled = True
                TimerMonitor.Enabled = True
                g_flgSignalFromController = True
                ProgressBar1.Visible = False
                Call SetSystemInfo()
                Call SetLayoutTagConfiguration()
                Call SetDigital()
                Call SetAnalog()
                Call SetCategoryTags()
                Call SetFunctionBlock()
                Me.Cursor = Cursors.Default
                ' The Loaded flag is set only after all the Set layout calls return. If one
                ' throws, the next visit runs this whole build again.
                m_flgTabControllerLoaded = True
                Call LockWindowUpdate(0)
            End If

        ElseIf sender.TabPages(sender.SelectedIndex).Name = "TabDatabase" Then
            ' Database page. Its category combos use the same load pattern, but an empty category
            ' grid leaves "All" as the only main-category choice.
            m_flgTabCateAllTagsOnTop = False
            Status2.Text = ""
            m_iGridSelected = 0
            If Not m_flgTabDBLoaded OrElse m_flgDBRefresh Then '----when it is first time loaded DO or it is refresh
                If GridCategoryMain.RowCount > 0 Then
                    m_iDBCalledCount = 1
                    Call HandleMCateDB()
                    m_flgDBRefresh = False
                    m_flgTabDBLoaded = True
                Else
                    cboMCateDB.Items.Clear()
                    cboMCateDB.Items.Add("All")
                    cboMCateDB.Text = "All"
                    cboSCateDB.Items.Clear()
                    cboSCateDB.Text = ""
                    m_sDBMainID = "--"
                    m_sDBSubID = "--"
                End If
            End If

            m_iSystemOption = 0
            m_iDigitalOption = 0
            m_iAnalogOption = 0
            m_iFunBlockOption = 0
            ' m_flgTabDBLoaded tracks the category combos, while m_flgTabDatabaseLoaded tracks the
            ' one-time grid build. Once the build is done, later visits stop here, after the
            ' option fields are reset.
            If m_flgTabDatabaseLoaded Then Exit Sub

            cboMCateDB.Enabled = False
            cboSCateDB.Enabled = False

            Me.Cursor = Cursors.WaitCursor
            Call LockWindowUpdate(Me.Handle.ToInt64)

            Dim sSql As String
            Dim i As Integer


            ' The condition is always false, so the query returns the Main table's column
            ' structure with no rows.
            sSql = "Select * From Main Where False"

            ' m_flgJustLoaded is True only while InitComboBox and QuerySysInfo run during this
            ' first build.
            m_flgJustLoaded = True

            m_sStatsMsg = ""
            Status2.Text = ""
            cmdDBWrite.Enabled = True
            cmdDBStop.Enabled = False
            lblSelection.Text = sSysInfo
            grpHexDec.Enabled = False 'disable Hex, dec option

            Call InitComboBox("Database")
            Call QuerySysInfo(sSql)

            ' Sorting is turned off for every column after QuerySysInfo, so the columns it created
            ' are included.
            For i = 0 To GridDatabase.ColumnCount - 1
                GridDatabase.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
            Next
            m_flgJustLoaded = False
            m_flgLoadHasDone = True
            g_flgSignalFromController = True
            Call SetDBLayout()
            Me.Cursor = Cursors.Default
            m_flgTabDatabaseLoaded = True
            Call LockWindowUpdate(0)

        ElseIf sender.TabPages(sender.SelectedIndex).Name = "TabHistTrend" Then

            m_flgTabCateAllTagsOnTop = False
            m_iGridSelected = 0

            Status2.Text = ""

            m_iSystemOption = 0
            m_iDigitalOption = 0
            m_iAnalogOption = 0
            m_iFunBlockOption = 0

            ' The historical trend page builds itself once. Later visits only reset the option
            ' fields above.
            If m_flgTabHistTrendLoaded Then Exit Sub

            '--------laminate Form 
            Me.Cursor = Cursors.WaitCursor
            Call LockWindowUpdate(Me.Handle.ToInt64)

            ' Only slot 1 is tested, because slots 1 to 8 are always filled together. Slot 0 is
            ' never used.
            If m_arrHistPen(1) Is Nothing Then
                m_arrHistPen(1) = lblPen1
                m_arrHistPen(2) = lblPen2
                m_arrHistPen(3) = lblPen3
                m_arrHistPen(4) = lblPen4
                m_arrHistPen(5) = lblPen5
                m_arrHistPen(6) = lblPen6
                m_arrHistPen(7) = lblPen7
                m_arrHistPen(8) = lblPen8
            End If
            ' The scroll bar starts with no range, and the trend length starts at 30.
            hscDisplay.Maximum = 0
            m_iHistTrendLength = 30
            m_flgJustLoaded = False
            m_flgLoadHasDone = True
            g_flgSignalFromController = True
            Call InitComboBox("HistTrend")
            Call SetHistTrendLayout()
            Me.Cursor = Cursors.Default
            m_flgTabHistTrendLoaded = True
            Call LockWindowUpdate(0)
        ElseIf sender.TabPages(sender.SelectedIndex).Name = "TabRTTrend" Then

            m_flgTabCateAllTagsOnTop = False
            m_iGridSelected = 0

            Status2.Text = ""

            m_iSystemOption = 0
            m_iDigitalOption = 0
            m_iAnalogOption = 0
            m_iFunBlockOption = 0

            ' The real-time trend page also builds once. Everything below sets up its control
            ' arrays and value buffers.
            If m_flgTabRTTrendLoaded Then Exit Sub

            Me.Cursor = Cursors.WaitCursor
            Call LockWindowUpdate(Me.Handle.ToInt64)

            Dim i As Integer


            Dim arrPanel() As Panel

            ' Each ReDim makes a new 10-element array (indices 0 to 9), so every arrLight slot
            ' gets its own array. Reusing one array would make all eight slots share the same
            ' panels.
            ReDim arrPanel(9)
            arrLight(1) = arrPanel
            ReDim arrPanel(9)
            arrLight(2) = arrPanel
            ReDim arrPanel(9)
            arrLight(3) = arrPanel
            ReDim arrPanel(9)
            arrLight(4) = arrPanel
            ReDim arrPanel(9)
            arrLight(5) = arrPanel
            ReDim arrPanel(9)
            arrLight(6) = arrPanel
            ReDim arrPanel(9)
            arrLight(7) = arrPanel
            ReDim arrPanel(9)
            arrLight(8) = arrPanel

            ' arrLight(k)(n) holds panel Pen followed by the digits k and n, for k from 1 to 8 and
            ' n from 0 to 9.
            arrLight(1)(0) = Pen10
            arrLight(1)(1) = Pen11
            arrLight(1)(2) = Pen12
            arrLight(1)(3) = Pen13
            arrLight(1)(4) = Pen14
            arrLight(1)(5) = Pen15
            arrLight(1)(6) = Pen16
            arrLight(1)(7) = Pen17
            arrLight(1)(8) = Pen18
            arrLight(1)(9) = Pen19

            arrLight(2)(0) = Pen20
            arrLight(2)(1) = Pen21
            arrLight(2)(2) = Pen22
            arrLight(2)(3) = Pen23
            arrLight(2)(4) = Pen24
            arrLight(2)(5) = Pen25
            arrLight(2)(6) = Pen26
            arrLight(2)(7) = Pen27
            arrLight(2)(8) = Pen28
            arrLight(2)(9) = Pen29

            arrLight(3)(0) = Pen30
            arrLight(3)(1) = Pen31
            arrLight(3)(2) = Pen32
            arrLight(3)(3) = Pen33
            arrLight(3)(4) = Pen34
            arrLight(3)(5) = Pen35
            arrLight(3)(6) = Pen36
            arrLight(3)(7) = Pen37
            arrLight(3)(8) = Pen38
            arrLight(3)(9) = Pen39

            arrLight(4)(0) = Pen40
            arrLight(4)(1) = Pen41
            arrLight(4)(2) = Pen42
            arrLight(4)(3) = Pen43
            arrLight(4)(4) = Pen44
            arrLight(4)(5) = Pen45
            arrLight(4)(6) = Pen46
            arrLight(4)(7) = Pen47
            arrLight(4)(8) = Pen48
            arrLight(4)(9) = Pen49

            arrLight(5)(0) = Pen50
            arrLight(5)(1) = Pen51
            arrLight(5)(2) = Pen52
            arrLight(5)(3) = Pen53
            arrLight(5)(4) = Pen54
            arrLight(5)(5) = Pen55
            arrLight(5)(6) = Pen56
            arrLight(5)(7) = Pen57
            arrLight(5)(8) = Pen58
            arrLight(5)(9) = Pen59

            arrLight(6)(0) = Pen60
            arrLight(6)(1) = Pen61
            arrLight(6)(2) = Pen62
            arrLight(6)(3) = Pen63
            arrLight(6)(4) = Pen64
            arrLight(6)(5) = Pen65
            arrLight(6)(6) = Pen66
            arrLight(6)(7) = Pen67
            arrLight(6)(8) = Pen68
            arrLight(6)(9) = Pen69

            arrLight(7)(0) = Pen70
            arrLight(7)(1) = Pen71
            arrLight(7)(2) = Pen72
            arrLight(7)(3) = Pen73
            arrLight(7)(4) = Pen74
            arrLight(7)(5) = Pen75
            arrLight(7)(6) = Pen76
            arrLight(7)(7) = Pen77
            arrLight(7)(8) = Pen78
            arrLight(7)(9) = Pen79

            arrLight(8)(0) = Pen80
            arrLight(8)(1) = Pen81
            arrLight(8)(2) = Pen82
            arrLight(8)(3) = Pen83
            arrLight(8)(4) = Pen84
            arrLight(8)(5) = Pen85
            arrLight(8)(6) = Pen86
            arrLight(8)(7) = Pen87
            arrLight(8)(8) = Pen88
            arrLight(8)(9) = Pen89

            ' All the per-pen control arrays below are indexed 1 to 8, with slot 0 unused, to
            ' match arrLight.
            AxChartPens(1) = AxChartPen1
            AxChartPens(2) = AxChartPen2
            AxChartPens(3) = AxChartPen3
            AxChartPens(4) = AxChartPen4
            AxChartPens(5) = AxChartPen5
            AxChartPens(6) = AxChartPen6
            AxChartPens(7) = AxChartPen7
            AxChartPens(8) = AxChartPen8

            lblDataRight(1) = lblDataR1
            lblDataRight(2) = lblDataR2
            lblDataRight(3) = lblDataR3
            lblDataRight(4) = lblDataR4
            lblDataRight(5) = lblDataR5
            lblDataRight(6) = lblDataR6
            lblDataRight(7) = lblDataR7
            lblDataRight(8) = lblDataR8


            lblMaxRight(1) = lblMaxR1
            lblMaxRight(2) = lblMaxR2
            lblMaxRight(3) = lblMaxR3
            lblMaxRight(4) = lblMaxR4
            lblMaxRight(5) = lblMaxR5
            lblMaxRight(6) = lblMaxR6
            lblMaxRight(7) = lblMaxR7
            lblMaxRight(8) = lblMaxR8

            lblValRight(1) = lblValR1
            lblValRight(2) = lblValR2
            lblValRight(3) = lblValR3
            lblValRight(4) = lblValR4
            lblValRight(5) = lblValR5
            lblValRight(6) = lblValR6
            lblValRight(7) = lblValR7
            lblValRight(8) = lblValR8


            lblHighRight(1) = lblHighR1
            lblHighRight(2) = lblHighR2
            lblHighRight(3) = lblHighR3
            lblHighRight(4) = lblHighR4
            lblHighRight(5) = lblHighR5
            lblHighRight(6) = lblHighR6
            lblHighRight(7) = lblHighR7
            lblHighRight(8) = lblHighR8

            lblLowRight(1) = lblLowR1
            lblLowRight(2) = lblLowR2
            lblLowRight(3) = lblLowR3
            lblLowRight(4) = lblLowR4
            lblLowRight(5) = lblLowR5
            lblLowRight(6) = lblLowR6
            lblLowRight(7) = lblLowR7
            lblLowRight(8) = lblLowR8

            lblPercentLeft(1) = lblPercentL1
            lblPercentLeft(2) = lblPercentL2
            lblPercentLeft(3) = lblPercentL3
            lblPercentLeft(4) = lblPercentL4
            lblPercentLeft(5) = lblPercentL5
            lblPercentLeft(6) = lblPercentL6
            lblPercentLeft(7) = lblPercentL7
            lblPercentLeft(8) = lblPercentL8

            cmdSwitch(1) = cmdSwitch1
            cmdSwitch(2) = cmdSwitch2
            cmdSwitch(3) = cmdSwitch3
            cmdSwitch(4) = cmdSwitch4
            cmdSwitch(5) = cmdSwitch5
            cmdSwitch(6) = cmdSwitch6
            cmdSwitch(7) = cmdSwitch7
            cmdSwitch(8) = cmdSwitch8

            cmdPen(1) = cmdPen1
            cmdPen(2) = cmdPen2
            cmdPen(3) = cmdPen3
            cmdPen(4) = cmdPen4
            cmdPen(5) = cmdPen5
            cmdPen(6) = cmdPen6
            cmdPen(7) = cmdPen7
            cmdPen(8) = cmdPen8

            cmdAlarm(1) = cmdAlarm1
            cmdAlarm(2) = cmdAlarm2
            cmdAlarm(3) = cmdAlarm3
            cmdAlarm(4) = cmdAlarm4
            cmdAlarm(5) = cmdAlarm5
            cmdAlarm(6) = cmdAlarm6
            cmdAlarm(7) = cmdAlarm7
            cmdAlarm(8) = cmdAlarm8

            cmdTagInfo(1) = cmdTagInfo1
            cmdTagInfo(2) = cmdTagInfo2
            cmdTagInfo(3) = cmdTagInfo3
            cmdTagInfo(4) = cmdTagInfo4
            cmdTagInfo(5) = cmdTagInfo5
            cmdTagInfo(6) = cmdTagInfo6
            cmdTagInfo(7) = cmdTagInfo7
            cmdTagInfo(8) = cmdTagInfo8

            Dim j As Integer
            For j = 1 To 8
                ' Each pen j gets buffers of m_iRealTimeTrendLength entries. The X values run from
                ' 0 to length - 1 and the values start at 0. The High and Low buffers keep their
                ' default contents. A length of 0 gives empty arrays and skips the fill loop.
                ReDim m_arrRealTimeX(j)(m_iRealTimeTrendLength - 1)
                ReDim m_arrRealTimeValue(j)(m_iRealTimeTrendLength - 1)
                ReDim m_arrHighValue(j)(m_iRealTimeTrendLength - 1)
                ReDim m_arrLowValue(j)(m_iRealTimeTrendLength - 1)
                For i = 0 To m_iRealTimeTrendLength - 1
                    m_arrRealTimeX(j)(i) = i
                    m_arrRealTimeValue(j)(i) = 0
                Next
            Next j
            m_flgJustLoaded = False
            m_flgLoadHasDone = True
            g_flgSignalFromController = True
            Call SetRTTrendLayout()
            Me.Cursor = Cursors.Default
            ' As on the other pages, the Loaded flag is set only after SetRTTrendLayout has
            ' returned.
            m_flgTabRTTrendLoaded = True

            Call LockWindowUpdate(0)

        End If
    End Sub
End Class
