' Handles a switch of the main tab control: a tab change is refused while an action is pending,
' and otherwise the handler dispatches on the name of the newly selected page. The controller page
' does a full first-time setup. It records the serial number and firmware version in the database,
' fills the label and value cells of the digital, shift-register, analog, flag and function-block
' grids, starts the timers and runs the Set routines. Later visits to that page only re-run the
' handler for the selected sub-tab and radio option. The database, historical-trend and
' real-time-trend pages each reset the option indices on every visit and do their own setup once,
' guarded by their loaded flags. Each window-update lock taken here is paired with a
' LockWindowUpdate(0&) on that path's completion.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Data.OleDb
Imports System.IO.Ports
Imports Microsoft.Office.Interop
Imports System.Math
Imports System.Threading
Imports System.Object
Imports WindowsApplication1.modOperation

Partial Public Class DatabaseForm3
    Inherits System.Windows.Forms.Form

#Region "Tab Page"
    Private Sub SSTabMain_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SSTabMain.SelectedIndexChanged
        Dim oCommand As OleDbCommand
        Dim oDR As OleDbDataReader
        Dim sSql As String
        Dim j, m, n, ix, p, k As Integer

        ' While this flag is True the handler returns at once. Code that sets SelectedIndex while
        ' the flag is raised therefore switches the page with no loading, option reset or
        ' dispatch.
        If m_flgExitTabChanged = True Then Exit Sub

        ' A pending main action or action pins the control to page 0. Setting SelectedIndex
        ' re-raises this event when the index actually changes. The re-entrant call meets the same
        ' test, and because the index is by then already 0, the assignment raises nothing further.
        ' LockWindowUpdate(0&) releases any redraw lock that may still be held.
        If m_sMainAction <> "" Or m_sAction <> "" Then
            SSTabMain.SelectedIndex = 0
            Call LockWindowUpdate(0&)
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        ' Redraw is locked, the monitor timer is set to 500 ms, and the UI thread sleeps 100 ms
        ' before unlocking. The sleep blocks the form for that time on every accepted tab change.
        Call LockWindowUpdate(CLng(Me.Handle))

        TimerMonitor.Interval = 500
        Thread.Sleep(100)
        Call LockWindowUpdate(0&)

        Me.Cursor = Cursors.Default
        ' The dispatch uses the late-bound TabPages of sender (Option Strict is Off) and compares
        ' page Name strings. A page whose name matches no Case falls through and nothing further
        ' happens.
        Select Case sender.TabPages(sender.SelectedIndex).Name
            Case "TabController"
                m_iGridSelected = 0
                m_flgTabCateAllTagsOnTop = False
                ' Once the controller page has been fully set up, a visit only refreshes the
                ' selected sub-tab and then returns at the Exit Sub that follows this Select. On
                ' the first visit this branch is skipped and the one-time setup below runs
                ' instead.
                If m_flgTabControllerLoaded = True Then
                    Select Case SSTabController.TabPages(SSTabController.SelectedIndex).Name
                        Case "TabSystemInfo"
                            ' The option indices act as a selector: the system info page sets the
                            ' system option to 1 and clears the digital, analog and function-block
                            ' options.
                            m_iSystemOption = 1
                            m_iDigitalOption = 0
                            m_iAnalogOption = 0
                            m_iFunBlockOption = 0
                            Me.Cursor = Cursors.WaitCursor
                            SSTabPageL1 = TabSystemInfo
                            Status2.Text = ""
                        Case "TabDigital"
                            ' The digital option is left for the radio-button chain below to set.
                            ' If no listed button is checked, it keeps whatever value it had
                            ' before.
                            m_iSystemOption = 0
                            m_iAnalogOption = 0
                            m_iFunBlockOption = 0
                            Select Case SSTabDigital.TabPages(SSTabDigital.SelectedIndex).Name
                                Case "TabIO"
                                    SSTabPageL2 = TabIO
                                    ' Categories load lazily, on the first visit or when a refresh
                                    ' was requested, and only if the main category grid has rows.
                                    ' In the empty case the loaded flag stays False, so every
                                    ' later visit tries again. The combos are cleared and both IDs
                                    ' become "--".
                                    If m_flgTabDIQLoaded = False Or m_flgDIQRefresh = True Then
                                        If GridCategoryMain.RowCount > 0 Then
                                            m_iDIQCalledCount = 1
                                            Call HandleMCateDIO()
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
                                    ' The checked radio button picks digital options 1 to 6 in
                                    ' this order: input, output, input force on/off, output force
                                    ' on/off. Its click handler is then called directly with
                                    ' SSTabDigital as sender, so the view is rebuilt just as a
                                    ' user click would rebuild it.
                                    If optInput.Checked Then
                                        m_iDigitalOption = 1
                                        Call optInput_Click(SSTabDigital, e)
                                    ElseIf optOutput.Checked Then
                                        m_iDigitalOption = 2
                                        Call optOutput_Click(SSTabDigital, e)
                                    ElseIf optInputForceOn.Checked Then
                                        m_iDigitalOption = 3
                                        Call optInputForceOn_Click(SSTabDigital, e)
                                    ElseIf optInputForceOff.Checked Then
                                        m_iDigitalOption = 4
                                        Call optInputForceOff_Click(SSTabDigital, e)
                                    ElseIf optOutputForceOn.Checked Then
                                        m_iDigitalOption = 5
                                        Call optOutputForceOn_Click(SSTabDigital, e)
                                    ElseIf optOutputForceOff.Checked Then
                                        m_iDigitalOption = 6
                                        Call optOutputForceOff_Click(SSTabDigital, e)
                                    End If
                                Case "TabFlag"
                                    SSTabPageL2 = TabFlag
                                    Status2.Text = ""
                                    ' This is the same lazy category load as the IO page, applied
                                    ' to the digital flag combos and IDs.
                                    If m_flgTabDFlagLoaded = False Or m_flgDFlagRefresh = True Then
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
                                    ' The flag radio buttons map to digital options 7 (top), 8
                                    ' (bottom) and 9 (RM), and each one's click handler is invoked
                                    ' directly.
                                    If optFlagTop.Checked Then
                                        m_iDigitalOption = 7
                                        Call optFlagTop_Click(SSTabDigital, e)
                                    ElseIf optFlagBottom.Checked Then
                                        m_iDigitalOption = 8
                                        Call optFlagBottom_Click(SSTabDigital, e)
                                    ElseIf optFlagRM.Checked Then
                                        m_iDigitalOption = 9
                                        Call optFlagRM_Click(SSTabDigital, e)
                                    End If
                                ' The misc page uses digital option 10 with no radio selection. It
                                ' pauses for the interval that Delay computes from f_iBaudRate
                                ' before returning.
                                Case "TabMisc"
                                    m_iDigitalOption = 10
                                    SSTabPageL2 = TabMisc
                                    Status2.Text = ""
                                    Me.Cursor = Cursors.WaitCursor
                                    Call Wait(Delay(f_iBaudRate))
                                    m_iDigitalOption = 10
                            End Select
                        Case "TabAnalog"

                            SSTabPageL1 = TabAnalog
                            Status2.Text = ""
                            ' The analog page clears the system, digital and function-block
                            ' options. The analog option itself is chosen by the radio buttons on
                            ' its sub-tabs.
                            m_iSystemOption = 0
                            m_iDigitalOption = 0
                            m_iFunBlockOption = 0

                            Select Case SSTabAnalog.TabPages(SSTabAnalog.SelectedIndex).Name
                                Case "TabAnalogIO"
                                    SSTabPageL2 = TabAnalogIO
                                    ' This is the lazy category load for the analog IO combos,
                                    ' following the same rules as the digital pages.
                                    If m_flgTabAIQLoaded = False Or m_flgAIQRefresh = True Then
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
                                    ' Analog input maps to option 1 and analog output to option 2.
                                    ' If neither is checked, the analog option keeps its previous
                                    ' value.
                                    If optAnalogInput.Checked Then
                                        m_iAnalogOption = 1
                                        Call optAnalogInput_Click(SSTabAnalog, e)
                                    ElseIf optAnalogOutput.Checked Then
                                        m_iAnalogOption = 2
                                        Call optAnalogOutput_Click(SSTabAnalog, e)
                                    End If

                                Case "TabAnalogFlag"
                                    SSTabPageL2 = TabAnalogFlag
                                    ' This is the lazy category load for the analog flag combos.
                                    If m_flgTabAFlagLoaded = False Or m_flgAFlagRefresh = True Then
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
                                    ' Analog flag top, bottom and RAM map to analog options 3, 4
                                    ' and 5.
                                    If optAnalogFlagTop.Checked Then
                                        m_iAnalogOption = 3
                                        Call optAnalogFlagTop_Click(SSTabAnalog, e)
                                    ElseIf optAnalogFlagBottom.Checked Then
                                        m_iAnalogOption = 4
                                        Call optAnalogFlagBottom_Click(SSTabAnalog, e)
                                    ElseIf optAnalogFlagRAM.Checked Then
                                        m_iAnalogOption = 5
                                        Call optAnalogFlagRAM_Click(SSTabAnalog, e)
                                    End If

                            End Select
                        Case "TabCateAllTags"
                            SSTabPageL1 = TabCateAllTags
                            Status2.Text = ""
                            ' This flag marks the all-tags page as the visible one. Every other
                            ' branch of this handler sets it back to False.
                            m_flgTabCateAllTagsOnTop = True
                            If m_flgTabCateAllTagsLoaded = False Or m_flgCateAllTagsRefresh = True Then
                                ' The test uses Rows.Count() rather than RowCount as the other
                                ' pages do. The outcome is the same: the load runs only if the
                                ' main category grid has rows.
                                If GridCategoryMain.Rows.Count() > 0 Then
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
                            ' The all-tags grid is refreshed on every visit, whether or not the
                            ' categories were just reloaded.
                            Call RefreshGridAllTags()
                        Case "TabFunBlock"
                            ' The function-block page clears the other three options but leaves
                            ' m_iFunBlockOption untouched here. The first checked button among
                            ' optFunBlock1 to optFunBlock16 has its click handler called, with
                            ' SSTabController as sender.
                            m_iSystemOption = 0
                            m_iDigitalOption = 0
                            m_iAnalogOption = 0

                            Me.Cursor = Cursors.WaitCursor
                            SSTabPageL1 = TabFunBlock
                            Status2.Text = ""
                            If optFunBlock1.Checked Then
                                Call optFunBlock1_Click(SSTabController, e)
                            ElseIf optFunBlock2.Checked Then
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

                    End Select
                    ' This is the controller-page exit for every visit after the first, so the
                    ' setup code below runs only while m_flgTabControllerLoaded is False.
                    Exit Sub
                End If
                ' First-time controller setup begins here. The serial number is looked up, and a
                ' row is added if none exists. Parameters are bound by position to the ? markers,
                ' and a Nothing serial number is passed as an empty string.
                Me.Cursor = Cursors.WaitCursor
                Call LockWindowUpdate(CLng(Me.Handle))
                lblSerialNumber.Text = m_sSNum
                sSql = "Select * From SerialNumber Where SNum=?"
                oCommand = New OleDbCommand(sSql, g_cnControl)
                oCommand.Parameters.AddWithValue("@SNum", If(m_sSNum, ""))
                oDR = oCommand.ExecuteReader
                If Not oDR.HasRows Then
                    ' The inserted row is the serial number followed by the constant '2'. An
                    ' exception from the insert is caught, and setup continues without it.
                    m_sSql = "Insert Into SerialNumber Values (?,'2')"
                    m_Command = New OleDbCommand(m_sSql, g_cnControl)
                    m_Command.Parameters.AddWithValue("@SNum", If(m_sSNum, ""))
                    Try
                        RowsAffected = m_Command.ExecuteNonQuery
                    Catch ex As Exception
                    End Try
                End If

                ' The reader must be closed here because the oDR variable is reused for the
                ' firmware query that follows.
                oDR.Close()
                ' The version is read from ControllerCalibrationForm's text box, so that box should hold the
                ' version before this page first loads. An empty box records an empty version.
                m_sFirmware = My.Forms.ControllerCalibrationForm.txtVer.Text
                lblFirmware.Text = m_sFirmware
                sSql = "Select * From Firmware Where version=?"
                oCommand = New OleDbCommand(sSql, g_cnControl)
                oCommand.Parameters.AddWithValue("@version", If(m_sFirmware, ""))
                oDR = oCommand.ExecuteReader
                ' The firmware table gets the same check-then-insert treatment as the serial
                ' number, with the version taken from the calibration form's text box.
                If Not oDR.HasRows Then
                    m_sSql = "Insert Into Firmware Values (?,'2')"
                    m_Command = New OleDbCommand(m_sSql, g_cnControl)
                    m_Command.Parameters.AddWithValue("@version", If(My.Forms.ControllerCalibrationForm.txtVer.Text, ""))
                    Try
                        RowsAffected = m_Command.ExecuteNonQuery
                    Catch ex As Exception
                    End Try
                End If

                oDR.Close()
                ' The controller page starts out on the system info option.
                m_iSystemOption = 1
                m_iDigitalOption = 0
                m_iAnalogOption = 0
                m_iFunBlockOption = 0

                'layout
                m_iRow = -1
                ' The digital input and flag grids each hold 16 words of 16 points, which is 256
                ' points at 8 per row and so 32 rows. Rows advance at bits 0 and 8 of each word.
                ' For example, at j=2 and m=10 the loop is on row 3 with m_iIndex 4. The input
                ' grid gets "I26" in cell 5 and its value in cell 6, while the flag grid gets
                ' "M26" in cell 4 and its value in cell 5.
                GridDigitalDisplay.RowCount = 32
                GridDigitalFlagDisplay.RowCount = 32
                For j = 1 To 16
                    For m = 0 To 15
                        ' Each entry of m_arrWord is zeroed before use, so every point is
                        ' displayed with the value 0 until the timers update it.
                        m_arrWord(m) = 0
                        If m = 0 Or m = 8 Then
                            m_iRow = m_iRow + 1
                        End If
                        If m <= 7 Then
                            m_iIndex = m * 2
                        Else
                            m_iIndex = (m - 8) * 2
                        End If

                        GridDigitalDisplay.Rows(m_iRow).Cells(m_iIndex + 1).Value = "I" & (j - 1) * 16 + m
                        GridDigitalDisplay.Rows(m_iRow).Cells(m_iIndex + 1 + 1).Value = m_arrWord(m)
                        GridDigitalDisplay.Rows(m_iRow).Cells(m_iIndex + 1 + 1).Style.Alignment = DataGridViewContentAlignment.MiddleCenter

                        ' The flag grid is one column to the left of the input grid, starting at
                        ' cell 0, whereas the input grid's cell 0 is never written by this loop.
                        GridDigitalFlagDisplay.Rows(m_iRow).Cells(m_iIndex).Value = "M" & (j - 1) * 16 + m
                        GridDigitalFlagDisplay.Rows(m_iRow).Cells(m_iIndex + 1).Value = m_arrWord(m)
                        GridDigitalFlagDisplay.Rows(m_iRow).Cells(m_iIndex + 1).Style.Alignment = DataGridViewContentAlignment.MiddleCenter


                    Next m
                Next j


                m_iRow = -1
                ' The shift register has 16 points at 4 per row, making 4 rows, and a new row
                ' starts when m Mod 4 = 0. For example, m=5 lands on row 1 with m_iIndex = 10 - 8
                ' = 2, so "S5" goes in cell 2 and its value in cell 3.
                GridShiftRegister.RowCount = 4

                For m = 0 To 15
                    m_arrWord(m) = 0
                    If m Mod 4 = 0 Then
                        m_iRow = m_iRow + 1
                    End If

                    With GridShiftRegister
                        m_iIndex = m * 2 - m_iRow * 8
                        .Rows(m_iRow).Cells(m_iIndex).Value = "S" & m
                        .Rows(m_iRow).Cells(m_iIndex + 1).Value = m_arrWord(m)
                        .Rows(m_iRow).Cells(m_iIndex + 1).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                    End With

                Next m


                m_iRow = -1

                ' There are 64 analog points at 8 per row, giving 8 rows. Here m counts from 1, so
                ' a new row starts when m Mod 8 = 1. For example, m=10 gives row 1 and m_iIndex =
                ' (10 - 8 - 1) * 2 = 2, so "AI9" goes in cell 2 with 0 beside it.
                GridAnalogDisplay.RowCount = 8

                For m = 1 To 64
                    If m Mod 8 = 1 Then
                        m_iRow = m_iRow + 1
                    End If
                    With GridAnalogDisplay

                        m_iIndex = (m - m_iRow * 8 - 1) * 2
                        .Rows(m_iRow).Cells(m_iIndex).Value = "AI" & m - 1
                        .Rows(m_iRow).Cells(m_iIndex + 1).Value = 0

                    End With

                Next m

                m_iRow = -1
                ' The analog flags use the same 8-per-row scheme across 256 points and 64 rows,
                ' labelled "AM0" to "AM255".
                GridAnalogFlagDisplay.RowCount = 64
                For m = 1 To 256
                    If m Mod 8 = 1 Then
                        m_iRow = m_iRow + 1
                    End If
                    With GridAnalogFlagDisplay

                        m_iIndex = (m - m_iRow * 8 - 1) * 2
                        .Rows(m_iRow).Cells(m_iIndex).Value = "AM" & m - 1
                        .Rows(m_iRow).Cells(m_iIndex + 1).Value = 0

                    End With

                Next m

                'functional block
                m_iRow = -1
                ' The function-block grid has one row per block, 64 in all. For m=1 the row gets
                ' "B0" in cell 0, "42001" in cell 1 and "02001" in cell 6, and cells 2 to 5 and 7
                ' to 10 are set to 0.
                GridFunBlock.RowCount = 64
                For m = 1 To 64
                    m_iRow = m_iRow + 1
                    With GridFunBlock
                        .Rows(m_iRow).Cells(0).Value = "B" & m - 1
                        .Rows(m_iRow).Cells(1).Value = CStr(42000 + m)
                        .Rows(m_iRow).Cells(6).Value = "0" & 2000 + m
                        For n = 2 To 5
                            .Rows(m_iRow).Cells(n).Value = 0
                        Next

                        For n = 7 To 10
                            .Rows(m_iRow).Cells(n).Value = 0
                        Next
                    End With

                Next m

                ' When f_iStation is 0, the four force options are hidden. When it is nonzero,
                ' their visibility is left as it already was.
                If f_iStation <> 0 Then
                Else
                    optInputForceOn.Visible = False
                    optInputForceOff.Visible = False
                    optOutputForceOn.Visible = False
                    optOutputForceOff.Visible = False

                End If

                Me.Cursor = Cursors.WaitCursor
                ' The display and monitor timers start only after all grids exist, and the monitor
                ' timer uses the 500 ms interval set at the top of this handler. The six Set
                ' routines then run in sequence.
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
                ' The loaded flag is set only after every step above has completed. If any of them
                ' throws, the next visit to this page repeats the whole setup, database checks
                ' included.
                m_flgTabControllerLoaded = True
                Call LockWindowUpdate(0&)


            Case "TabDatabase"
                m_flgTabCateAllTagsOnTop = False
                Status2.Text = ""
                m_iGridSelected = 0
                ' The database category load runs before the one-time check, so a requested
                ' refresh takes effect on any visit. In the empty case "All" is added and
                ' selected, unlike the other pages, where the combo text is left empty.
                If m_flgTabDBLoaded = False Or m_flgDBRefresh = True Then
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
                ' Everything below runs once. Later visits stop here after the option reset.
                If m_flgTabDatabaseLoaded = True Then Exit Sub
                cboMCateDB.Enabled = False
                cboSCateDB.Enabled = False
                Me.Cursor = Cursors.WaitCursor
                Call LockWindowUpdate(CLng(Me.Handle))
                ' The condition "Where False" matches no row, so QuerySysInfo runs against a query
                ' whose result is empty. m_flgJustLoaded is held True while the combo setup and
                ' query run, and it is cleared afterwards.
                sSql = "Select * From Main Where False"
                m_flgJustLoaded = True
                m_sStatsMsg = ""
                Status2.Text = ""
                cmdDBWrite.Enabled = True
                cmdDBStop.Enabled = False
                lblSelection.Text = sSysInfo
                grpHexDec.Enabled = False


                Call InitComboBox("Database")

                Call QuerySysInfo(sSql)

                ' Sorting is turned off for whatever columns GridDatabase has once QuerySysInfo
                ' has run.
                For ix = 0 To GridDatabase.ColumnCount - 1
                    GridDatabase.Columns(ix).SortMode = DataGridViewColumnSortMode.NotSortable
                Next




                m_flgJustLoaded = False
                m_flgLoadHasDone = True
                g_flgSignalFromController = True
                Call SetDBLayout()

                Me.Cursor = Cursors.Default
                m_flgTabDatabaseLoaded = True

                Call LockWindowUpdate(0&)


            Case "TabHistTrend"
                m_flgTabCateAllTagsOnTop = False
                m_iGridSelected = 0

                Status2.Text = ""

                m_iSystemOption = 0
                m_iDigitalOption = 0
                m_iAnalogOption = 0
                m_iFunBlockOption = 0

                If m_flgTabHistTrendLoaded = True Then Exit Sub
                Me.Cursor = Cursors.WaitCursor
                Call LockWindowUpdate(CLng(Me.Handle))

                ' The pen-label array is filled once. It uses indices 1 to 8, and index 0 is left
                ' unset.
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

                ' The scroll bar maximum is set to 0 and the trend length to 30 before
                ' SetHistTrendLayout builds the page.
                hscDisplay.Maximum = 0

                m_iHistTrendLength = 30

                m_flgJustLoaded = False

                m_flgLoadHasDone = True
                g_flgSignalFromController = True
                Call InitComboBox("HistTrend")
                Call SetHistTrendLayout()


                Me.Cursor = Cursors.Default
                m_flgTabHistTrendLoaded = True
                Call LockWindowUpdate(0&)

            Case "TabRTTrend"
                m_flgTabCateAllTagsOnTop = False
                m_iGridSelected = 0
                Status2.Text = ""
                m_iSystemOption = 0
                m_iDigitalOption = 0
                m_iAnalogOption = 0
                m_iFunBlockOption = 0
                If m_flgTabRTTrendLoaded = True Then Exit Sub
                Me.Cursor = Cursors.WaitCursor
                Call LockWindowUpdate(CLng(Me.Handle))

                ' Each ReDim (9) gives a row of 10 elements, indexed 0 to 9, for pens 1 to 8, and
                ' outer index 0 is not used. ReDim without Preserve discards earlier contents,
                ' which is acceptable because this block runs only once.
                ReDim arrLight(1)(9)
                ReDim arrLight(2)(9)
                ReDim arrLight(3)(9)
                ReDim arrLight(4)(9)
                ReDim arrLight(5)(9)
                ReDim arrLight(6)(9)
                ReDim arrLight(7)(9)
                ReDim arrLight(8)(9)

                arrLight(1)(0) = PenCell10
                arrLight(1)(1) = PenCell11
                arrLight(1)(2) = PenCell12
                arrLight(1)(3) = PenCell13
                arrLight(1)(4) = PenCell14
                arrLight(1)(5) = PenCell15
                arrLight(1)(6) = PenCell16
                arrLight(1)(7) = PenCell17
                arrLight(1)(8) = PenCell18
                arrLight(1)(9) = PenCell19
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
                arrLight(3)(0) = PenCell30
                arrLight(3)(1) = PenCell31
                arrLight(3)(2) = PenCell32
                arrLight(3)(3) = PenCell33
                arrLight(3)(4) = PenCell34
                arrLight(3)(5) = PenCell35
                arrLight(3)(6) = PenCell36
                arrLight(3)(7) = PenCell37
                arrLight(3)(8) = PenCell38
                arrLight(3)(9) = PenCell39
                arrLight(4)(0) = PenPanel40
                arrLight(4)(1) = PenPanel41
                arrLight(4)(2) = PenPanel42
                arrLight(4)(3) = PenPanel43
                arrLight(4)(4) = PenPanel44
                arrLight(4)(5) = PenPanel45
                arrLight(4)(6) = PenPanel46
                arrLight(4)(7) = PenPanel47
                arrLight(4)(8) = PenPanel48
                arrLight(4)(9) = PenPanel49
                arrLight(5)(0) = PenCell50
                arrLight(5)(1) = PenCell51
                arrLight(5)(2) = PenCell52
                arrLight(5)(3) = PenCell53
                arrLight(5)(4) = PenCell54
                arrLight(5)(5) = PenCell55
                arrLight(5)(6) = PenCell56
                arrLight(5)(7) = PenCell57
                arrLight(5)(8) = PenCell58
                arrLight(5)(9) = PenCell59
                arrLight(6)(0) = PenPanel60
                arrLight(6)(1) = PenPanel61
                arrLight(6)(2) = PenPanel62
                arrLight(6)(3) = PenPanel63
                arrLight(6)(4) = PenPanel64
                arrLight(6)(5) = PenPanel65
                arrLight(6)(6) = PenPanel66
                arrLight(6)(7) = PenPanel67
                arrLight(6)(8) = PenPanel68
                arrLight(6)(9) = PenPanel69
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
                arrLight(8)(0) = PenPanel80
                arrLight(8)(1) = PenPanel81
                arrLight(8)(2) = PenPanel82
                arrLight(8)(3) = PenPanel83
                arrLight(8)(4) = PenPanel84
                arrLight(8)(5) = PenPanel85
                arrLight(8)(6) = PenPanel86
                arrLight(8)(7) = PenPanel87
                arrLight(8)(8) = PenPanel88
                arrLight(8)(9) = PenPanel89

                ' Every per-pen control array below uses indices 1 to 8, matching the pen numbers
                ' used by arrLight.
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

                lblLowRight(1) = LowRightLabel1
                lblLowRight(2) = lblLowR2
                lblLowRight(3) = LowRightLabel3
                lblLowRight(4) = RightLowLabel4
                lblLowRight(5) = lblLowR5
                lblLowRight(6) = RightLowLabel6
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

                ' Each of the 8 pens gets X, value, high and low buffers of m_iRealTimeTrendLength
                ' entries. X is filled with 0, 1, 2 and so on, and the values are zeroed. If the
                ' length is 0, ReDim (-1) yields empty arrays and the inner loop does not run.
                For p = 1 To 8
                    ReDim m_arrRealTimeX(p)(m_iRealTimeTrendLength - 1)
                    ReDim m_arrRealTimeValue(p)(m_iRealTimeTrendLength - 1)
                    ReDim m_arrHighValue(p)(m_iRealTimeTrendLength - 1)
                    ReDim m_arrLowValue(p)(m_iRealTimeTrendLength - 1)
                    For k = 0 To m_iRealTimeTrendLength - 1

                        m_arrRealTimeX(p)(k) = k
                        m_arrRealTimeValue(p)(k) = 0

                    Next k
                Next p
                m_flgJustLoaded = False

                m_flgLoadHasDone = True
                g_flgSignalFromController = True

                ' The real-time layout is built only after every control array and data buffer
                ' above has been assigned.
                Call SetRTTrendLayout()

                Me.Cursor = Cursors.Default
                m_flgTabRTTrendLoaded = True
                Call LockWindowUpdate(0&)
        End Select

    End Sub
#End Region

End Class
