' Responds to a change of page on the form's main tab control by routing on the selected page's
' name to one of four branches: controller, database, historical trend or real-time trend. Each
' branch runs a heavy first-time setup once, guarded by its own loaded flag, and on later visits
' only resets the option fields and redraws what is needed. The option fields m_iSystemOption,
' m_iDigitalOption, m_iAnalogOption and m_iFunBlockOption are shared state that each branch
' rewrites to record which view is current. On the controller page's first visit, serial-number
' and firmware rows are ensured in the control database and every display grid is filled with
' labels and zero values. Only after that are the timers started and the Set* layout routines
' called.
Imports System.Data.OleDb
Partial Public Class DatabaseForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' sender is used late-bound (sender.TabPages, sender.SelectedIndex), so this relies on sender
    ''' being the main tab control raising the event.
    ''' </summary>
    Private Sub SSTabMain_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SSTabMain.SelectedIndexChanged

        Dim sSQL As String
        Dim cmmdSelect As OleDbCommand
        Dim rdoMain As OleDbDataReader
        Dim iRow As Integer, iGroupNo As Integer, iWordNo As Integer
        Dim iIndex As Integer
        Dim dIndex As Double
        Dim iTermIndex As Integer
        Dim exc As Exception
        Dim i As Integer, iTemp As Integer
        Dim iBit As Integer

        ' When m_flgExitTabChanged is set, code can change the selected page without any of the
        ' work below running.
        If m_flgExitTabChanged = True Then Exit Sub

        'While the user is doing something (m_sMainAction or m_sAction is set), stay on the first tab.
        If Not (m_sMainAction = "" And m_sAction = "") Then
            ' Forces the first page back into view while an action is in progress. Setting
            ' SelectedIndex here raises this event again, but that nested call meets the same
            ' guard and exits without further effect.
            SSTabMain.SelectedIndex = 0
            ' A handle of 0 releases any window-update lock, so the form redraws normally after
            ' the forced switch.
            LockWindowUpdate(0)
            Exit Sub
        End If

        ' Redrawing of the form is frozen for about 100 ms while the page changes, then released,
        ' and the cursor is restored.
        Me.Cursor = Cursors.WaitCursor
        LockWindowUpdate(CLng(Me.Handle))

        'TimerMonitor is kept at half a second.
        TimerMonitor.Interval = 500
        System.Threading.Thread.Sleep(100)
        LockWindowUpdate(0)
        Me.Cursor = Cursors.Default

        'First time click on tabpages!!!
        If sender.TabPages(sender.SelectedIndex).Name = "TabController" Then
                ' Entering the controller page clears the grid selection and the all-tags flag.
                ' The flag is set back to True only if the nested page turns out to be
                ' TabCateAllTags.
                m_iGridSelected = 0
                m_flgTabCateAllTagsOnTop = False
                ' After the first load, a visit only reselects the nested page's view and then
                ' exits. The one-time setup further down is skipped.
                If m_flgTabControllerLoaded = True Then
                    If SSTabController.TabPages(SSTabController.SelectedIndex).Name = "TabSystemInfo" Then
                        ' A value of 1 marks the system-info view as current. All the other option
                        ' groups are zeroed so that only one view is active at a time.
                        m_iSystemOption = 1
                        m_iDigitalOption = eDigitalOption.None
                        m_iAnalogOption = 0
                        m_iFunBlockOption = 0
                        Me.Cursor = Cursors.WaitCursor

                        SSTabPageL1 = TabSystemInfo
                        Status2.Text = ""

                    ElseIf SSTabController.TabPages(SSTabController.SelectedIndex).Name = "TabDigital" Then
                        m_iSystemOption = 0
                        m_iAnalogOption = 0
                        m_iFunBlockOption = 0
                        ' On the digital page, m_iDigitalOption is not reset before the radio
                        ' checks. If no radio below is checked, it keeps whatever value it had
                        ' before.
                        If SSTabDigital.TabPages(SSTabDigital.SelectedIndex).Name = "TabIO" Then
                            SSTabPageL2 = TabIO
                            ' The category combos are rebuilt on the first visit or when a refresh
                            ' was requested. If GridCategoryMain has no rows, the combos are
                            ' emptied, the IDs become "--", and the loaded flag stays False, so
                            ' the next visit tries again.
                            If Not m_flgTabDIQLoaded Or m_flgDIQRefresh = True Then
                                If GridCategoryMain.RowCount > 0 Then
                                    ' The call count is reset to 1 before each rebuild, and the
                                    ' refresh flag is cleared only after the rebuild returns.
                                    m_iDIQCalledCount = 1
                                    HandleMCateDIO()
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

                            ' Switching pages raises no Click event on the radios, so the handler
                            ' of whichever radio is checked is called directly, with the nested
                            ' tab control as sender, to redisplay that view.
                            If (optInput.Checked = True) Then
                                m_iDigitalOption = eDigitalOption.DigitalInput
                                optInput_Click(SSTabDigital, e)
                            ElseIf (optOutput.Checked = True) Then
                                m_iDigitalOption = eDigitalOption.DigitalOutput
                                optOutput_Click(SSTabDigital, e)
                            ElseIf (optInputForceOn.Checked = True) Then
                                m_iDigitalOption = eDigitalOption.InputForceOn
                                optInputForceOn_Click(SSTabDigital, e)
                            ElseIf (optInputForceOff.Checked = True) Then
                                m_iDigitalOption = eDigitalOption.InputForceOff
                                optInputForceOff_Click(SSTabDigital, e)
                            ElseIf (optOutputForceOn.Checked = True) Then
                                m_iDigitalOption = eDigitalOption.OutputForceOn
                                optOutputForceOn_Click(SSTabDigital, e)
                            ElseIf (optOutputForceOff.Checked = True) Then
                                m_iDigitalOption = eDigitalOption.OutputForceOff
                                optOutputForceOff_Click(SSTabDigital, e)
                            End If
                        ElseIf SSTabDigital.TabPages(SSTabDigital.SelectedIndex).Name = "TabFlag" Then
                            SSTabPageL2 = TabFlag
                            Status2.Text = ""

                            ' The flag sub-page builds its combos with the same rule as the I/O
                            ' sub-page, using its own loaded and refresh flags.
                            If Not m_flgTabDFlagLoaded Or m_flgDFlagRefresh = True Then
                                If GridCategoryMain.RowCount > 0 Then
                                    m_iDFlagCalledCount = 1
                                    HandleMCateDFlag()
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

                            ' Top and bottom flag ranges are told apart only by which radio is
                            ' checked. The matching handler is then called to redraw that range.
                            If (optFlagTop.Checked = True) Then
                                m_iDigitalOption = eDigitalOption.DigitalFlag0_255
                                optFlagTop_Click(SSTabDigital, e)
                            ElseIf (optFlagBottom.Checked = True) Then
                                m_iDigitalOption = eDigitalOption.DigitalFlag256_511
                                optFlagBottom_Click(SSTabDigital, e)
                            End If
                        ElseIf SSTabDigital.TabPages(SSTabDigital.SelectedIndex).Name = "TabMisc" Then
                            ' The misc sub-page sets its digital option before and after a wait.
                            ' The length of the wait is whatever Delay returns for the current
                            ' f_iBaudRate.
                            m_iDigitalOption = 9
                            SSTabPageL2 = TabMisc
                            Status2.Text = ""
                            Me.Cursor = Cursors.WaitCursor
                            Wait(Delay(f_iBaudRate))
                            m_iDigitalOption = 9

                        End If
                    ElseIf SSTabController.TabPages(SSTabController.SelectedIndex).Name = "TabAnalog" Then
                        ' Analog views use plain codes in m_iAnalogOption: 1 and 2 for input and
                        ' output, 3 and 4 for the two flag ranges, set below according to the
                        ' checked radio.
                        SSTabPageL1 = TabAnalog
                        Status2.Text = ""
                        m_iSystemOption = 0
                        m_iDigitalOption = eDigitalOption.None
                        m_iFunBlockOption = 0

                        If SSTabAnalog.TabPages(SSTabAnalog.SelectedIndex).Name = "TabAnalogIO" Then
                            SSTabPageL2 = TabAnalogIO
                            ' Analog I/O combos follow the same rebuild-or-clear rule, with the
                            ' AIQ flags and IDs.
                            If Not m_flgTabAIQLoaded Or m_flgAIQRefresh = True Then
                                If GridCategoryMain.RowCount > 0 Then
                                    m_iAIQCalledCount = 1
                                    HandleMCateAIO()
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

                            If (optAnalogInput.Checked = True) Then
                                m_iAnalogOption = 1
                                optAnalogInput_Click(SSTabAnalog, e)
                            ElseIf (optAnalogOutput.Checked = True) Then
                                m_iAnalogOption = 2
                                optAnalogOutput_Click(SSTabAnalog, e)
                            End If
                        ElseIf SSTabAnalog.TabPages(SSTabAnalog.SelectedIndex).Name = "TabAnalogFlag" Then
                            SSTabPageL2 = TabAnalogFlag

                            ' Analog flag combos follow the same rebuild-or-clear rule, with the
                            ' AFlag flags and IDs.
                            If Not m_flgTabAFlagLoaded Or m_flgAFlagRefresh = True Then
                                If GridCategoryMain.RowCount > 0 Then
                                    m_iAFlagCalledCount = 1
                                    HandleMCateAFlag()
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

                            If (optAnalogFlagTop.Checked = True) Then
                                m_iAnalogOption = 3
                                optAnalogFlagTop_Click(SSTabAnalog, e)
                            ElseIf (optAnalogFlagBottom.Checked = True) Then
                                m_iAnalogOption = 4
                                optAnalogFlagBottom_Click(SSTabAnalog, e)
                            End If
                        End If
                    ElseIf SSTabController.TabPages(SSTabController.SelectedIndex).Name = "TabCateAllTags" Then
                        ' This is the only place where m_flgTabCateAllTagsOnTop becomes True.
                        ' Every other path through this handler sets it to False.
                        SSTabPageL1 = TabCateAllTags
                        Status2.Text = ""
                        m_flgTabCateAllTagsOnTop = True
                        If Not m_flgTabCateAllTagsLoaded Or m_flgCateAllTagsRefresh = True Then
                            If GridCategoryMain.RowCount > 0 Then
                                m_iCateAllTagsCalledCount = 1
                                HandleMCateCateAllTags()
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
                        ' The all-tags grid is refreshed on every visit to this page, even when
                        ' its combos were not rebuilt.
                        RefreshGridAllTags()
                    ElseIf SSTabController.TabPages(SSTabController.SelectedIndex).Name = "TabFunBlock" Then
                        ' m_iFunBlockOption is left unchanged here. Only the other option groups
                        ' are cleared before the checked function-block radio's handler is called.
                        m_iSystemOption = 0
                        m_iDigitalOption = eDigitalOption.None
                        m_iAnalogOption = 0
                        Me.Cursor = Cursors.WaitCursor
                        SSTabPageL1 = TabFunBlock
                        Status2.Text = ""
                        ' Exactly one of the sixteen block radios is expected to be checked. If
                        ' none is, no handler runs and the page is not redrawn.
                        If (optFunBlock1.Checked = True) Then
                            optFunBlock1_Click(Me.SSTabController, e)
                        ElseIf (optFunBlock2.Checked = True) Then
                            optFunBlock2_Click(Me.SSTabController, e)
                        ElseIf (optFunBlock3.Checked = True) Then
                            optFunBlock3_Click(Me.SSTabController, e)
                        ElseIf (optFunBlock4.Checked = True) Then
                            optFunBlock4_Click(Me.SSTabController, e)
                        ElseIf (optFunBlock5.Checked = True) Then
                            optFunBlock5_Click(Me.SSTabController, e)
                        ElseIf (optFunBlock6.Checked = True) Then
                            optFunBlock6_Click(Me.SSTabController, e)
                        ElseIf (optFunBlock7.Checked = True) Then
                            optFunBlock7_Click(Me.SSTabController, e)
                        ElseIf (optFunBlock8.Checked = True) Then
                            optFunBlock8_Click(Me.SSTabController, e)
                        ElseIf (optFunBlock9.Checked = True) Then
                            optFunBlock9_Click(Me.SSTabController, e)
                        ElseIf (optFunBlock10.Checked = True) Then
                            optFunBlock10_Click(Me.SSTabController, e)
                        ElseIf (optFunBlock11.Checked = True) Then
                            optFunBlock11_Click(Me.SSTabController, e)
                        ElseIf (optFunBlock12.Checked = True) Then
                            optFunBlock12_Click(Me.SSTabController, e)
                        ElseIf (optFunBlock13.Checked = True) Then
                            optFunBlock13_Click(Me.SSTabController, e)
                        ElseIf (optFunBlock14.Checked = True) Then
                            optFunBlock14_Click(Me.SSTabController, e)
                        ElseIf (optFunBlock15.Checked = True) Then
                            optFunBlock15_Click(Me.SSTabController, e)
                        ElseIf (optFunBlock16.Checked = True) Then
                            optFunBlock16_Click(Me.SSTabController, e)
                        End If

                    End If
                    ' Leaving here keeps the one-time setup below from running again once
                    ' m_flgTabControllerLoaded is True.
                    Exit Sub
                End If
                ' Called for the first time
                ' Wait Cursor to indicate busy
                Me.Cursor = Cursors.WaitCursor
                ' First visit to the controller page: drawing is frozen until the setup finishes
                ' at the end of this branch.
                LockWindowUpdate(CLng(Me.Handle))
                lblSerialNumber.Text = m_sSNum
                ' OleDb parameters are positional, so each "?" is filled by the order in which
                ' parameters are added. A Nothing serial number is sent as an empty string.
                sSQL = "Select * From SerialNumber Where SNum=?"
                cmmdSelect = New OleDb.OleDbCommand(sSQL, g_cnControl)
                cmmdSelect.Parameters.AddWithValue("?", If(m_sSNum, ""))
                rdoMain = cmmdSelect.ExecuteReader
                If Not rdoMain.HasRows Then
                    ' The insert supplies values by column order, with '1' as the second column.
                    ' Any insert failure is caught and held in exc, and setup continues either
                    ' way.
                    m_sSql = "Insert Into SerialNumber Values (?,'1')"
                    m_Command = New OleDbCommand(m_sSql, g_cnControl)
                    m_Command.Parameters.AddWithValue("?", If(m_sSNum, ""))
                    Try
                        _rowsAffected = m_Command.ExecuteNonQuery
                    Catch excr As Exception
                        exc = excr
                    End Try
                End If
                rdoMain.Close()

                ' The firmware version is taken from ControllerRtcForm's version text box. It is
                ' shown in the label and then ensured in the Firmware table in the same
                ' check-then-insert way as the serial number.
                m_sFirmware = ControllerRtcForm.txtVer.Text
                lblFirmware.Text = m_sFirmware
                sSQL = "Select * From Firmware Where version=?"
                cmmdSelect = New OleDb.OleDbCommand(sSQL, g_cnControl)
                cmmdSelect.Parameters.AddWithValue("?", m_sFirmware)
                rdoMain = cmmdSelect.ExecuteReader
                If Not rdoMain.HasRows Then
                    m_sSql = "Insert Into Firmware Values (?,'1')"
                    m_Command = New OleDbCommand(m_sSql, g_cnControl)
                    m_Command.Parameters.AddWithValue("?", ControllerRtcForm.txtVer.Text)
                    Try
                        _rowsAffected = m_Command.ExecuteNonQuery
                    Catch excr As Exception
                        exc = excr
                    End Try
                End If
                rdoMain.Close()

                ' Initialise all variables
                m_iSystemOption = 1
                m_iDigitalOption = eDigitalOption.None
                m_iAnalogOption = 0
                m_iFunBlockOption = 0
                m_iRow = -1

                ' The two digital grids hold 16 words of 16 bits, which is 256 points, at 8 bits
                ' per row, so 32 rows. Each word therefore takes two rows.
                GridDigitalDisplay.RowCount = 32
                GridDigitalFlagDisplay.RowCount = 32
                ' Populate the DigitalDisplay grid with values
                ' Populate the DigitalFlagDisplay with values
                'Range from 0 - 7 ; 8 - 15
                For iWordNo = 1 To 16
                    For iBit = 0 To 15
                        ' m_arrWord is zeroed bit by bit, so every value cell written from it
                        ' starts at 0.
                        m_arrWord(iBit) = 0

                        ' The row advances at bit 0 and at bit 8, so the low and high bytes of a
                        ' word go on separate rows.
                        Select Case iBit
                            Case 0, 8
                                iTemp = 1
                            Case Else
                                iTemp = 0
                        End Select
                        If iTemp = 1 Then m_iRow = m_iRow + 1

                        If iBit <= 7 Then
                            ' The column is twice the bit's position within its byte. For example,
                            ' word 3, bit 10 gives row 5 and m_iIndex 4, so the label is I42
                            ' (2*16+10).
                            m_iIndex = (iBit * 2)
                        Else
                            m_iIndex = ((iBit - 8) * 2)
                        End If

                        ' The display grid is shifted one column right compared with the flag
                        ' grid. "I42" goes in column 5 with its value in column 6, while "M42"
                        ' goes in column 4 with its value in column 5.
                        GridDigitalDisplay.Rows(m_iRow).Cells(m_iIndex + 1).Value = "I" & ((iWordNo - 1) * 16 + iBit)
                        GridDigitalDisplay.Rows(m_iRow).Cells(m_iIndex + 1 + 1).Value = m_arrWord(iBit)
                        GridDigitalDisplay.Rows(m_iRow).Cells(m_iIndex + 1 + 1).Style.Alignment = DataGridViewContentAlignment.MiddleCenter

                        GridDigitalFlagDisplay.Rows(m_iRow).Cells(m_iIndex).Value = "M" & ((iWordNo - 1) * 16 + iBit)
                        GridDigitalFlagDisplay.Rows(m_iRow).Cells(m_iIndex + 1).Value = m_arrWord(iBit)
                        GridDigitalFlagDisplay.Rows(m_iRow).Cells(m_iIndex + 1).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                    Next iBit
                Next iWordNo

                m_iRow = -1
                ' Set Grid Rows
                GridShiftRegister.RowCount = 4
                ' Populate the Shift Register with default values

                For iBit = 0 To 15
                    m_arrWord(iBit) = 0
                    ' The shift register has 16 entries, 4 per row, on 4 rows. For example, iBit 6
                    ' is on row 1 with m_iIndex 12-8=4, so "S6" is in column 4 and its value in
                    ' column 5.
                    If iBit Mod 4 = 0 Then m_iRow = m_iRow + 1
                    With GridShiftRegister
                        m_iIndex = (iBit * 2) - (m_iRow * 8)

                        .Rows(m_iRow).Cells(m_iIndex).Value = "S" & iBit
                        .Rows(m_iRow).Cells(m_iIndex + 1).Value = m_arrWord(iBit)
                        .Rows(m_iRow).Cells(m_iIndex + 1).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                    End With
                Next iBit

                ' The number of COM rows depends on the module type: 3 for the first list of types
                ' and 2 for the second. Any other type leaves GridCommRatio's RowCount as it
                ' already was.
                If f_sModuleType = "1188" Or f_sModuleType = "1189" Or _
                   f_sModuleType = "5188" Or f_sModuleType = "5189" Or _
                   f_sModuleType = "5190" Or f_sModuleType = "5191" Or _
                   f_sModuleType = "6188" Or f_sModuleType = "6189" Then
                    GridCommRatio.RowCount = 3
                ElseIf f_sModuleType = "2188" Or f_sModuleType = "2189" Then
                    GridCommRatio.RowCount = 2
                End If

                ' Rows are labelled COM0 upward, and both value columns start at 0 and are
                ' centred.
                For iRow = 0 To GridCommRatio.RowCount - 1
                    With GridCommRatio
                        .Rows(iRow).Cells(0).Value = "COM" & iRow
                        .Rows(iRow).Cells(1).Value = 0
                        .Rows(iRow).Cells(2).Value = 0
                        .Rows(iRow).Cells(1).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                        .Rows(iRow).Cells(2).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                    End With
                Next iRow

                m_iRow = -1
                ' Set Grid Rows
                GridAnalogDisplay.RowCount = 8
                ' Populate the AnalogDisplay grid with values
                For dIndex = 1 To 64
                    If dIndex Mod 8 = 1 Then m_iRow = m_iRow + 1
                    With GridAnalogDisplay
                        m_iIndex = ((dIndex - (m_iRow * 8)) - 1) * 2

                        .Rows(m_iRow).Cells(m_iIndex).Value = "AI" & (dIndex - 1)
                        .Rows(m_iRow).Cells(m_iIndex + 1).Value = 0
                    End With
                Next dIndex

                m_iRow = -1
                ' Set Grid Rows
                GridAnalogFlagDisplay.RowCount = 64
                ' Populate the AnalogFlagDisplay grid with values

                For dIndex = 1 To 256
                    If dIndex Mod 8 = 1 Then m_iRow = m_iRow + 1

                    With GridAnalogFlagDisplay
                        m_iIndex = ((dIndex - (m_iRow * 8)) - 1) * 2

                        .Rows(m_iRow).Cells(m_iIndex).Value = "AM" & (dIndex - 1)
                        .Rows(m_iRow).Cells(m_iIndex + 1).Value = 0
                    End With
                Next dIndex

                m_iRow = -1
                ' Set Grid Rows
                GridFunBlock.RowCount = 64
                ' Populate the FunctionBlock grid with values

                For iGroupNo = 1 To 64
                    m_iRow = m_iRow + 1
                    With GridFunBlock
                        .Rows(m_iRow).Cells(0).Value = "B" & (iGroupNo - 1)
                        .Rows(m_iRow).Cells(1).Value = CStr(42000 + iGroupNo)
                        ' & binds more loosely than +, so this is "0" & (2000+iGroupNo). For group
                        ' 1 that gives "02001".
                        .Rows(m_iRow).Cells(6).Value = "0" & 2000 + iGroupNo
                        ' Columns 2 to 5 and 7 to 10 start at zero. Only columns 0, 1 and 6 carry
                        ' labels.
                        For iTermIndex = 2 To 5
                            .Rows(m_iRow).Cells(iTermIndex).Value = 0
                        Next
                        For iTermIndex = 7 To 10
                            .Rows(m_iRow).Cells(iTermIndex).Value = 0
                        Next
                    End With
                Next iGroupNo

                ' Set Controller Grid
                If f_iStation <> 0 Then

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
                ' The timers are started only after every grid has been filled. The layout
                ' routines then run in this fixed order before the loaded flag is set.
                TimerDisplay.Enabled = True
                TimerMonitor.Enabled = True
                g_flgSignalFromController = True
                ProgressBar1.Visible = False
                SetSystemInfo()
                SetLayoutTagConfiguration()
                SetDigital()
                SetAnalog()
                SetCategoryTags()
                SetFunctionBlock()
                Me.Cursor = Cursors.Default
                ' The flag is set last, so later visits take the early branch above.
                m_flgTabControllerLoaded = True
                LockWindowUpdate(0)
        ElseIf sender.TabPages(sender.SelectedIndex).Name = "TabDatabase" Then
                m_flgTabCateAllTagsOnTop = False
                Status2.Text = ""
                m_iGridSelected = 0
                ' The combos are rebuilt until m_flgTabDBLoaded is set by a build with
                ' categories, and after that only when m_flgDBRefresh is set.
                If Not m_flgTabDBLoaded Or m_flgDBRefresh = True Then
                    If GridCategoryMain.RowCount > 0 Then
                        m_iDBCalledCount = 1
                        HandleMCateDB()
                        m_flgDBRefresh = False
                        m_flgTabDBLoaded = True
                    Else
                        ' With no categories, the main combo on the database page still offers
                        ' "All", unlike the controller-page combos, which are left empty.
                        cboMCateDB.Items.Clear()
                        cboMCateDB.Items.Add("All")
                        cboMCateDB.Text = "All"
                        cboSCateDB.Items.Clear()
                        cboSCateDB.Text = ""
                        m_sDBMainID = "--"
                        m_sDBSubID = "--"
                    End If
                End If
                ' The option fields are cleared on every visit, before the loaded check, so no
                ' controller view stays current while this page is shown.
                m_iSystemOption = 0
                m_iDigitalOption = eDigitalOption.None
                m_iAnalogOption = 0
                m_iFunBlockOption = 0
                ' Everything below runs only on the first visit to the database page.
                If m_flgTabDatabaseLoaded = True Then Exit Sub
                ' Both category combos are disabled for the initial load.
                cboMCateDB.Enabled = False
                cboSCateDB.Enabled = False
                Me.Cursor = Cursors.WaitCursor
                LockWindowUpdate(CLng(Me.Handle))
                ' "Where False" matches no rows. The query therefore returns an empty result that
                ' still carries the Main table's columns for QuerySysInfo.
                sSQL = "Select * From Main Where False"
                ' m_flgJustLoaded is True only while InitComboBox and QuerySysInfo run for the
                ' first load.
                m_flgJustLoaded = True
                m_sStatsMsg = ""
                Status2.Text = ""
                cmdDBWrite.Enabled = True
                cmdDBStop.Enabled = False
                lblSelection.Text = sSysInfo
                grpHexDec.Enabled = False
                InitComboBox("Database")
                QuerySysInfo(sSQL)
                ' Sorting is switched off after QuerySysInfo has run, so it covers the columns the
                ' grid has at that point.
                For i = 0 To GridDatabase.ColumnCount - 1
                    GridDatabase.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
                Next
                m_flgJustLoaded = False
                m_flgLoadHasDone = True
                g_flgSignalFromController = True
                SetDBLayout()
                Me.Cursor = Cursors.Default
                m_flgTabDatabaseLoaded = True
                LockWindowUpdate(0)
        ElseIf sender.TabPages(sender.SelectedIndex).Name = "TabHistTrend" Then
                m_flgTabCateAllTagsOnTop = False
                m_iGridSelected = 0
                Status2.Text = ""
                m_iSystemOption = 0
                m_iDigitalOption = eDigitalOption.None
                m_iAnalogOption = 0
                m_iFunBlockOption = 0
                ' As on the database page, option fields are cleared on every visit, and the setup
                ' below runs once.
                If m_flgTabHistTrendLoaded = True Then Exit Sub

                Me.Cursor = Cursors.WaitCursor
                LockWindowUpdate(CLng(Me.Handle))

                ' The eight pen labels go into slots 1 to 8, and slot 0 is not filled. The Nothing
                ' test keeps an earlier fill from being repeated.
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
                ' The history scroll bar starts with a maximum of 0, and the trend length is set
                ' to 30.
                hscDisplay.Maximum = 0
                m_iHistTrendLength = 30
                m_flgJustLoaded = False
                m_flgLoadHasDone = True
                g_flgSignalFromController = True

                InitComboBox("HistTrend")
                SetHistTrendLayout()
                Me.Cursor = Cursors.Default
                m_flgTabHistTrendLoaded = True
                LockWindowUpdate(0)
        ElseIf sender.TabPages(sender.SelectedIndex).Name = "TabRTTrend" Then
                m_flgTabCateAllTagsOnTop = False
                m_iGridSelected = 0

                Status2.Text = ""
                m_iSystemOption = 0
                m_iDigitalOption = eDigitalOption.None
                m_iAnalogOption = 0
                m_iFunBlockOption = 0
                If m_flgTabRTTrendLoaded = True Then Exit Sub
                Me.Cursor = Cursors.WaitCursor
                LockWindowUpdate(CLng(Me.Handle))

                ' Each of the eight pens gets ten panels, indexed 0 to 9, in arrLight(n). Row 3 is
                ' taken from the controls named PenPanel30 to PenPanel39.
                arrLight(1) = New Panel(0 To 9) {}
                arrLight(2) = New Panel(0 To 9) {}
                arrLight(3) = New Panel(0 To 9) {}
                arrLight(4) = New Panel(0 To 9) {}
                arrLight(5) = New Panel(0 To 9) {}
                arrLight(6) = New Panel(0 To 9) {}
                arrLight(7) = New Panel(0 To 9) {}
                arrLight(8) = New Panel(0 To 9) {}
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
                arrLight(3)(0) = PenPanel30
                arrLight(3)(1) = PenPanel31
                arrLight(3)(2) = PenPanel32
                arrLight(3)(3) = PenPanel33
                arrLight(3)(4) = PenPanel34
                arrLight(3)(5) = PenPanel35
                arrLight(3)(6) = PenPanel36
                arrLight(3)(7) = PenPanel37
                arrLight(3)(8) = PenPanel38
                arrLight(3)(9) = PenPanel39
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

                ' For each pen-related array below, element n holds pen n's control for n from 1
                ' to 8.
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

                ' Each pen's buffers are sized to m_iRealTimeTrendLength, with indices 0 to
                ' length-1. X holds 0, 1, 2, and so on, and values start at 0. The high and low
                ' buffers keep the defaults that ReDim gives. A length of 0 produces empty arrays
                ' and skips the inner loop.
                For iIndex = 1 To 8
                    ReDim m_arrRealTimeX(iIndex)(0 To m_iRealTimeTrendLength - 1)
                    ReDim m_arrRealTimeValue(iIndex)(0 To m_iRealTimeTrendLength - 1)
                    ReDim m_arrHighValue(iIndex)(0 To m_iRealTimeTrendLength - 1)
                    ReDim m_arrLowValue(iIndex)(0 To m_iRealTimeTrendLength - 1)
                    For i = 0 To m_iRealTimeTrendLength - 1
                        m_arrRealTimeX(iIndex)(i) = i
                        m_arrRealTimeValue(iIndex)(i) = 0
                    Next
                Next

                m_flgJustLoaded = False
                m_flgLoadHasDone = True
                g_flgSignalFromController = True

                ' The layout runs after all arrays are bound and sized, and the loaded flag is set
                ' only after it returns.
                SetRTTrendLayout()
                Me.Cursor = Cursors.Default
                m_flgTabRTTrendLoaded = True
                LockWindowUpdate(0)
        End If
    End Sub
End Class
