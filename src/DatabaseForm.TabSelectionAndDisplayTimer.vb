' Keeps the form's polling state in step with the tab and radio-button selection, and blinks a
' polling indicator on a timer. The state covers which system, digital, analog or function-block
' view is active, plus the start address and count for analog reads. When the top-level tab
' changes, the handler zeros the options of the other categories, shows the wait cursor and
' records the page in SSTabPageL1. It then hands off to the nested tab handler, which records its
' page in SSTabPageL2 and replays the checked radio button's click handler so the stored
' parameters match what is on screen. The Selected handlers snap the selection back to the
' recorded page while the wait cursor shows or an action string is non-empty.
Imports Microsoft.Office.Interop
Imports System.Management

Partial Public Class DatabaseForm
    Inherits Form

    Private Sub optAnalogOutput_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optAnalogOutput.Click
        ' Suspends redraw of the analog grid while its rows and the combo boxes change; the lock
        ' is released at the end of this handler.
        Call LockWindowUpdate(CLng(GridAnalogDisplay.Handle))
        ' Analog output view: 32 values starting at address 564, shown in GridAnalogDisplay.
        Call SetAnalogParams(2, 32, 564, GridAnalogDisplay)
        m_flgSetGridAnalogDisplay = False
        ' Only module type "5190" rewrites GridAIQ to exactly two rows labelled AQ0 and AQ1 and
        ' hides both unit combos; any other type leaves the grid and combos as they were.
        If f_sModuleType = "5190" Then
            With GridAIQ
                .RowCount = 2
                .Rows(0).Cells(0).Value = "AQ0"
                .Rows(1).Cells(0).Value = "AQ1"
            End With
            cboUnit1.Visible = False
            cboUnit2.Visible = False
        End If
        Call LockWindowUpdate(0)
    End Sub

    ''' <summary>
    ''' Upper analog flag block: 256 values from 596. The lower block starts at 852 = 596 + 256, so
    ''' the two halves are contiguous and share one grid.
    ''' </summary>
    Private Sub optAnalogFlagTop_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optAnalogFlagTop.Click
        Call SetAnalogParams(3, 256, 596, GridAnalogFlagDisplay)
    End Sub

    Private Sub optAnalogFlagBottom_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optAnalogFlagBottom.Click
        Call SetAnalogParams(4, 256, 852, GridAnalogFlagDisplay)
    End Sub

    ''' <summary>
    ''' Single place where an analog view's option, count, start address and target grid are stored
    ''' together, with f_flgAnalogRefresh raised each time; the grid reference itself is kept in
    ''' m_AnalogGridPass.
    ''' </summary>
    Private Sub SetAnalogParams(ByVal iOption As Integer, ByVal iCount As Integer, ByVal iAddr As Integer, ByRef GridPass As DataGridView)
        f_flgAnalogRefresh = True
        m_iAnalogOption = iOption
        m_iAnalogCount = iCount
        m_iAnalogAddr = iAddr
        m_AnalogGridPass = GridPass
    End Sub

    ''' <summary>
    ''' Each function-block radio button only passes its number and start address; no grid or count
    ''' is involved, unlike the analog views.
    ''' </summary>
    Private Sub optFunBlock1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optFunBlock1.Click
        Call SetFunBlockParams(1, 2000)
    End Sub

    Private Sub optFunBlock2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optFunBlock2.Click
        Call SetFunBlockParams(2, 2256)
    End Sub

    Private Sub optFunBlock3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optFunBlock3.Click
        Call SetFunBlockParams(3, 2512)
    End Sub

    Private Sub optFunBlock4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optFunBlock4.Click
        Call SetFunBlockParams(4, 2768)
    End Sub

    Private Sub optFunBlock5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optFunBlock5.Click
        Call SetFunBlockParams(5, 3024)
    End Sub

    Private Sub optFunBlock6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optFunBlock6.Click
        Call SetFunBlockParams(6, 3280)
    End Sub

    Private Sub optFunBlock7_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optFunBlock7.Click
        Call SetFunBlockParams(7, 3536)
    End Sub

    Private Sub optFunBlock8_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optFunBlock8.Click
        Call SetFunBlockParams(8, 3792)
    End Sub

    Private Sub optFunBlock9_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optFunBlock9.Click
        Call SetFunBlockParams(9, 4048)
    End Sub

    Private Sub optFunBlock10_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optFunBlock10.Click
        Call SetFunBlockParams(10, 4304)
    End Sub

    Private Sub optFunBlock11_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optFunBlock11.Click
        Call SetFunBlockParams(11, 4560)
    End Sub

    Private Sub optFunBlock12_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optFunBlock12.Click
        Call SetFunBlockParams(12, 4816)
    End Sub

    Private Sub optFunBlock13_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optFunBlock13.Click
        Call SetFunBlockParams(13, 5072)
    End Sub

    Private Sub optFunBlock14_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optFunBlock14.Click
        Call SetFunBlockParams(14, 5328)
    End Sub

    Private Sub optFunBlock15_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optFunBlock15.Click
        Call SetFunBlockParams(15, 5584)
    End Sub

    Private Sub optFunBlock16_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optFunBlock16.Click
        Call SetFunBlockParams(16, 5840)
    End Sub

    ''' <summary>
    ''' Block addresses step by 256 from 2000, so block n starts at 2000 + (n - 1) * 256; for
    ''' example block 5 gives 2000 + 4 * 256 = 3024 and block 16 gives 5840.
    ''' </summary>
    Private Sub SetFunBlockParams(ByVal iOption As Integer, ByVal iAddr As Integer)
        m_iFunBlockOption = iOption
        m_iFunBlockAddr = iAddr
    End Sub

    ''' <summary>
    ''' Guards tab changes. While either action string is non-empty, form redraw is locked and any
    ''' page other than TabSystemInfo is redirected to TabTagName. Otherwise, while the wait cursor
    ''' shows, the selection is pinned to the page last recorded in SSTabPageL1, so a page still
    ''' loading cannot be left.
    ''' </summary>
    Private Sub SSTabController_Selected(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.TabControlEventArgs) Handles SSTabController.Selected
        If m_sMainAction <> "" Or m_sAction <> "" Then
            Call LockWindowUpdate(CLng(Me.Handle))
            If eventArgs.TabPage IsNot TabSystemInfo Then SSTabController.SelectedTab = TabTagName
        Else
            If Me.Cursor = Cursors.WaitCursor Then SSTabController.SelectedTab = SSTabPageL1
        End If
    End Sub

    Private Sub SSTabController_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SSTabController.SelectedIndexChanged
        If m_sMainAction <> "" Or m_sAction <> "" Then
            ' While an action is pending, index 1 is forced unless TabSystemInfo is selected,
            ' and this branch releases the redraw lock taken in SSTabController_Selected.
            If SSTabController.SelectedTab IsNot TabSystemInfo Then SSTabController.SelectedIndex = 1
            LockWindowUpdate(0)
        Else
            ' Whenever no action is pending, each top-level page change resets the monitor timer
            ' to 500 ms.
            TimerMonitor.Interval = 500
            m_flgTabCateAllTagsOnTop = False
            ' Pages are matched by their Name string, not by reference, so renaming a tab page in
            ' the designer silently skips its branch.
            If eventSender.TabPages(eventSender.SelectedIndex).Name = "TabSystemInfo" Then
                ' System info zeros the digital, analog and function-block options, so only the
                ' system option stays set.
                m_iSystemOption = 1
                m_iDigitalOption = eDigitalOption.None
                m_iAnalogOption = 0
                m_iFunBlockOption = 0
                Me.Cursor = Cursors.WaitCursor
                ' SSTabPageL1 is the page the Selected handler returns to while the wait cursor
                ' shows.
                SSTabPageL1 = TabSystemInfo
                Status2.Text = ""
            ElseIf eventSender.TabPages(eventSender.SelectedIndex).Name = "TabDigital" Then
                Me.Cursor = Cursors.WaitCursor
                SSTabPageL1 = TabDigital
                ' The nested handler reads SSTabDigital's own selection, so whichever digital
                ' sub-page was last open is re-applied on return to this tab.
                SSTabDigital_SelectedIndexChanged(SSTabController, eventArgs)
            ElseIf eventSender.TabPages(eventSender.SelectedIndex).Name = "TabAnalog" Then
                Me.Cursor = Cursors.WaitCursor
                SSTabPageL1 = TabAnalog
                Status2.Text = ""
                SSTabAnalog_SelectedIndexChanged(eventSender, eventArgs)
            ElseIf eventSender.TabPages(eventSender.SelectedIndex).Name = "TabCateAllTags" Then
                ' Unlike the other pages, this one does not switch to the wait cursor.
                SSTabPageL1 = TabCateAllTags
                Status2.Text = ""
                m_flgTabCateAllTagsOnTop = True
                ' Category combos load lazily, the first time or when a refresh is flagged. If
                ' GridCategoryMain is empty, the combos are cleared and the IDs set to "--", but
                ' the loaded flag stays False, so loading is retried on the next visit.
                If m_flgTabCateAllTagsLoaded = False Or m_flgCateAllTagsRefresh = True Then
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
                ' The tag grid is refreshed on every visit, whether or not the categories were
                ' reloaded.
                Call RefreshGridAllTags()
            ElseIf eventSender.TabPages(eventSender.SelectedIndex).Name = "TabFunBlock" Then
                ' m_iFunBlockOption is not reset here; it is set again by replaying the checked
                ' block's click handler below.
                m_iSystemOption = 0
                m_iDigitalOption = eDigitalOption.None
                m_iAnalogOption = 0
                Me.Cursor = Cursors.WaitCursor
                SSTabPageL1 = TabFunBlock
                Status2.Text = ""
                ' If no block radio button is checked, the function-block option and address keep
                ' whatever values they last held.
                If optFunBlock1.Checked = True Then
                    optFunBlock1_Click(eventSender, eventArgs)
                ElseIf optFunBlock2.Checked = True Then
                    optFunBlock2_Click(eventSender, eventArgs)
                ElseIf optFunBlock3.Checked = True Then
                    optFunBlock3_Click(eventSender, eventArgs)
                ElseIf optFunBlock4.Checked = True Then
                    optFunBlock4_Click(eventSender, eventArgs)
                ElseIf optFunBlock5.Checked = True Then
                    optFunBlock5_Click(eventSender, eventArgs)
                ElseIf optFunBlock6.Checked = True Then
                    optFunBlock6_Click(eventSender, eventArgs)
                ElseIf optFunBlock7.Checked = True Then
                    optFunBlock7_Click(eventSender, eventArgs)
                ElseIf optFunBlock8.Checked = True Then
                    optFunBlock8_Click(eventSender, eventArgs)
                ElseIf optFunBlock9.Checked = True Then
                    optFunBlock9_Click(eventSender, eventArgs)
                ElseIf optFunBlock10.Checked = True Then
                    optFunBlock10_Click(eventSender, eventArgs)
                ElseIf optFunBlock11.Checked = True Then
                    optFunBlock11_Click(eventSender, eventArgs)
                ElseIf optFunBlock12.Checked = True Then
                    optFunBlock12_Click(eventSender, eventArgs)
                ElseIf optFunBlock13.Checked = True Then
                    optFunBlock13_Click(eventSender, eventArgs)
                ElseIf optFunBlock14.Checked = True Then
                    optFunBlock14_Click(eventSender, eventArgs)
                ElseIf optFunBlock15.Checked = True Then
                    optFunBlock15_Click(eventSender, eventArgs)
                ElseIf optFunBlock16.Checked = True Then
                    optFunBlock16_Click(eventSender, eventArgs)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' SSTabPageL2 is shared by the digital and analog nested tabs; while the wait cursor shows,
    ''' the selection is pinned to it.
    ''' </summary>
    Private Sub SSTabDigital_Selected(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.TabControlEventArgs) Handles SSTabDigital.Selected
        If Me.Cursor = Cursors.WaitCursor Then SSTabDigital.SelectedTab = SSTabPageL2
    End Sub

    ''' <summary>
    ''' Selecting any digital sub-page clears the system, analog and function-block options, so only
    ''' digital polling remains set.
    ''' </summary>
    Private Sub SSTabDigital_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SSTabDigital.SelectedIndexChanged
        m_iSystemOption = 0
        m_iAnalogOption = 0
        m_iFunBlockOption = 0
        ' Same Name-string dispatch as the top-level tab; a renamed page falls through every
        ' branch.
        If SSTabDigital.TabPages(SSTabDigital.SelectedIndex).Name = "TabIO" Then
            SSTabPageL2 = TabIO
            ' Same lazy-load rule as the all-tags page: the load is skipped until categories
            ' exist, and the loaded flag is set only after a successful call.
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
            ' The digital option is stored from the checked radio button first, then that button's
            ' click handler is replayed so its view is set up as if clicked.
            If optInput.Checked = True Then
                m_iDigitalOption = eDigitalOption.DigitalInput
                Call optInput_Click(eventSender, eventArgs)
            ElseIf optOutput.Checked = True Then
                m_iDigitalOption = eDigitalOption.DigitalOutput
                Call optOutput_Click(eventSender, eventArgs)
            ElseIf optInputForceOn.Checked = True Then
                m_iDigitalOption = eDigitalOption.InputForceOn
                Call optInputForceOn_Click(eventSender, eventArgs)
            ElseIf optInputForceOff.Checked = True Then
                m_iDigitalOption = eDigitalOption.InputForceOff
                Call optInputForceOff_Click(eventSender, eventArgs)
            ElseIf optOutputForceOn.Checked = True Then
                m_iDigitalOption = eDigitalOption.OutputForceOn
                Call optOutputForceOn_Click(eventSender, eventArgs)
            ElseIf optOutputForceOff.Checked = True Then
                m_iDigitalOption = eDigitalOption.OutputForceOff
                Call optOutputForceOff_Click(eventSender, eventArgs)
            End If
        ElseIf SSTabDigital.TabPages(SSTabDigital.SelectedIndex).Name = "TabFlag" Then
            SSTabPageL2 = TabFlag
            Status2.Text = ""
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
            ' Flag view: the checked radio button chooses between the flag 0–255 and 256–511
            ' options.
            If optFlagTop.Checked = True Then
                m_iDigitalOption = eDigitalOption.DigitalFlag0_255
                Call optFlagTop_Click(eventSender, eventArgs)
            ElseIf optFlagBottom.Checked = True Then
                m_iDigitalOption = eDigitalOption.DigitalFlag256_511
                Call optFlagBottom_Click(eventSender, eventArgs)
            End If
        ElseIf SSTabDigital.TabPages(SSTabDigital.SelectedIndex).Name = "TabMisc" Then
            ' TabMisc uses the raw value 9 rather than an eDigitalOption member. It is assigned
            ' both before and after the blocking wait, so the value is 9 once the wait returns,
            ' whatever ran meanwhile.
            m_iDigitalOption = 9
            SSTabPageL2 = TabMisc
            Status2.Text = ""
            Me.Cursor = Cursors.WaitCursor
            ' Blocks for a delay computed by Delay from f_iBaudRate, with the wait cursor shown.
            Call Wait(Delay(f_iBaudRate))
            m_iDigitalOption = 9
        End If
    End Sub

    Private Sub SSTabAnalog_Selected(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.TabControlEventArgs) Handles SSTabAnalog.Selected
        If Me.Cursor = Cursors.WaitCursor Then SSTabAnalog.SelectedTab = SSTabPageL2
    End Sub

    ''' <summary>
    ''' Selecting any analog sub-page clears the system, digital and function-block options, so only
    ''' analog polling remains set.
    ''' </summary>
    Private Sub SSTabAnalog_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SSTabAnalog.SelectedIndexChanged
        m_iSystemOption = 0
        m_iDigitalOption = eDigitalOption.None
        m_iFunBlockOption = 0
        If SSTabAnalog.TabPages(SSTabAnalog.SelectedIndex).Name = "TabAnalogIO" Then
            SSTabPageL2 = TabAnalogIO
            ' The same lazy category load as the digital pages, using the analog I/O flags and
            ' combos.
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
            ' Options 1 and 2 are stored directly; optAnalogOutput_Click stores the same 2 again
            ' through SetAnalogParams.
            If optAnalogInput.Checked = True Then
                m_iAnalogOption = 1
                Call optAnalogInput_Click(eventSender, eventArgs)
            ElseIf optAnalogOutput.Checked = True Then
                m_iAnalogOption = 2
                Call optAnalogOutput_Click(eventSender, eventArgs)
            End If
        ElseIf SSTabAnalog.TabPages(SSTabAnalog.SelectedIndex).Name = "TabAnalogFlag" Then
            SSTabPageL2 = TabAnalogFlag
            ' The same lazy load as the other pages, applied to the analog flag categories.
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
            ' Options 3 and 4 match the values the flag click handlers pass to SetAnalogParams, so
            ' the option and the address range stay consistent.
            If optAnalogFlagTop.Checked = True Then
                m_iAnalogOption = 3
                Call optAnalogFlagTop_Click(eventSender, eventArgs)
            ElseIf optAnalogFlagBottom.Checked = True Then
                m_iAnalogOption = 4
                Call optAnalogFlagBottom_Click(eventSender, eventArgs)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Toggling m_flgImage on every tick alternates between two images, making the indicator blink
    ''' at the timer's interval.
    ''' </summary>
    Private Sub TimerDisplay_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TimerDisplay.Tick
        m_flgImage = Not m_flgImage
        ' Only the exact string "OK" counts as connected. Any other message, including an empty
        ' one, shows images 2 and 3 and the text "Disconnected".
        If g_strErrMessage = "OK" Then
            If m_flgImage = True Then
                StatusPolling.Image = Image16.Images(0)
            Else
                StatusPolling.Image = Image16.Images(1)
            End If
            ' While connected, the current m_sStatsMsg is appended to the polling text on each
            ' tick.
            StatusPolling.Text = "Polling     " & m_sStatsMsg
        Else
            If m_flgImage = True Then
                StatusPolling.Image = Image16.Images(2)
            Else
                StatusPolling.Image = Image16.Images(3)
            End If
            StatusPolling.Text = "Disconnected"
        End If
    End Sub

End Class
