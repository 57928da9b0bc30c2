' Routes page changes in the form's nested tab controls to the code that loads and shows each
' page, and blinks a polling status in the status bar. The top-level handler acts only when
' m_sMainAction and m_sAction are both empty. When it acts, it records the chosen page in
' SSTabPageL1, sets the option numbers of the areas and then calls the inner tab handler or
' radio-button click handler that the page's current selection implies. The Digital and Analog
' handlers record their sub-page in SSTabPageL2, load category combos once until a refresh flag is
' set, and store a number for the checked radio button in m_iDigitalOption or m_iAnalogOption. The
' Selected handlers treat the wait cursor as a busy signal and snap back to SSTabPageL2, so that
' field must name the page meant to stay visible while busy. TimerDisplay_Tick picks the status
' image and text from shared connection state.
Partial Public Class DatabaseForm3
    Inherits System.Windows.Forms.Form

#Region "Main Tab Control Event"
    '---------------------------------------------
    'SSTabController tab controller
    '--------------------------------------------
    Private Sub SSTabController_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SSTabController.SelectedIndexChanged
        ' Both action strings empty means no mode is running; any other state falls to the Else
        ' branch, which refuses the switch.
        If (m_sMainAction = "" And m_sAction = "") Then '---system not busy

            '-------------
            'TabSystemInfo
            '-------------   
            TimerMonitor.Interval = 500
            ' Cleared on every accepted switch and set back to True only in the TabCateAllTags
            ' branch, so it is True exactly while that page is the one on top.
            m_flgTabCateAllTagsOnTop = False
            ' Pages are told apart by Name, not by index, so moving a tab in the designer keeps
            ' its branch but renaming it does not.
            If sender.TabPages(sender.SelectedIndex).Name = "TabSystemInfo" Then
                m_iSystemOption = 1
                m_iDigitalOption = 0
                m_iAnalogOption = 0
                m_iFunBlockOption = 0
                Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
                SSTabPageL1 = TabSystemInfo
                Status2.Text = ""
                '--------------------------
                'TabEthernet
                '--------------------------
            ElseIf sender.TabPages(sender.SelectedIndex).Name = "TabEthernet" Then
                m_iSystemOption = 1
                m_iDigitalOption = 0
                m_iAnalogOption = 0
                m_iFunBlockOption = 0
                Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
                ' SSTabPageL1 is set to TabSystemInfo here, not TabEthernet, so code that reads
                ' SSTabPageL1 treats both pages alike.
                SSTabPageL1 = TabSystemInfo
                Status2.Text = ""
                SetEthernet()

                '--------------
                'TabDigital
                '--------------
            ElseIf sender.TabPages(sender.SelectedIndex).Name = "TabDigital" Then

                ' No option numbers are set here; SSTabDigital_SelectedIndexChanged zeroes the
                ' other areas and picks m_iDigitalOption for the inner page already showing.
                Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
                SSTabPageL1 = TabDigital

                ' Switching the outer tab does not change the inner control's index, so its
                ' handler is called directly to load whichever Digital sub-page is selected.
                SSTabDigital_SelectedIndexChanged(SSTabController, e)

                '--------------
                'TabAnalog
                '--------------
            ElseIf sender.TabPages(sender.SelectedIndex).Name = "TabAnalog" Then

                Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
                SSTabPageL1 = TabAnalog
                Status2.Text = ""
                ' Same as the Digital branch: the inner handler reads SSTabAnalog itself, so
                ' passing the outer control as sender does not change which sub-page is loaded.
                SSTabAnalog_SelectedIndexChanged(sender, e)

                '--------------------------
                'TabCateAllTags
                '--------------------------
            ElseIf sender.TabPages(sender.SelectedIndex).Name = "TabCateAllTags" Then

                SSTabPageL1 = TabCateAllTags
                Status2.Text = ""
                m_flgTabCateAllTagsOnTop = True
                ' Loads the category combos once, or again after m_flgCateAllTagsRefresh is set.
                ' With an empty GridCategoryMain the combos are emptied, both IDs become "--", and
                ' m_flgTabCateAllTagsLoaded stays False, so the load is tried again on the next
                ' visit.
                If m_flgTabCateAllTagsLoaded = False Or m_flgCateAllTagsRefresh = True Then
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
                ' Runs on every visit to the page, whether or not a load happened above, including
                ' when the IDs were just set to "--".
                RefreshGridAllTags()

                '--------------------------
                'TabFunBlock
                '--------------------------
            ElseIf sender.TabPages(sender.SelectedIndex).Name = "TabFunBlock" Then
                ' Unlike the other three option numbers, m_iFunBlockOption is left unchanged here.
                m_iSystemOption = 0
                m_iDigitalOption = 0
                m_iAnalogOption = 0
                Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
                SSTabPageL1 = TabFunBlock
                Status2.Text = ""
                ' Replays the click handler of the first checked function-block radio button,
                ' tested from 1 to 16 in order; if none is checked, no handler runs.
                If optFunBlock1.Checked Then
                    optFunBlock1_Click(sender, e)
                ElseIf optFunBlock2.Checked Then
                    optFunBlock2_Click(sender, e)
                ElseIf optFunBlock3.Checked Then
                    optFunBlock3_Click(sender, e)
                ElseIf optFunBlock4.Checked Then
                    optFunBlock4_Click(sender, e)
                ElseIf optFunBlock5.Checked Then
                    optFunBlock5_Click(sender, e)
                ElseIf optFunBlock6.Checked Then
                    optFunBlock6_Click(sender, e)
                ElseIf optFunBlock7.Checked Then
                    optFunBlock7_Click(sender, e)
                ElseIf optFunBlock8.Checked Then
                    optFunBlock8_Click(sender, e)
                ElseIf optFunBlock9.Checked Then
                    optFunBlock9_Click(sender, e)
                ElseIf optFunBlock10.Checked Then
                    optFunBlock10_Click(sender, e)
                ElseIf optFunBlock11.Checked Then
                    optFunBlock11_Click(sender, e)
                ElseIf optFunBlock12.Checked Then
                    optFunBlock12_Click(sender, e)
                ElseIf optFunBlock13.Checked Then
                    optFunBlock13_Click(sender, e)
                ElseIf optFunBlock14.Checked Then
                    optFunBlock14_Click(sender, e)
                ElseIf optFunBlock15.Checked Then
                    optFunBlock15_Click(sender, e)
                ElseIf optFunBlock16.Checked Then
                    optFunBlock16_Click(sender, e)

                End If
            End If
        Else
            ' A mode is still running (m_sMainAction or m_sAction not empty), so the switch is
            ' refused and the control goes back to index 1, unless TabSystemInfo is selected.
            ' Setting SelectedIndex fires this handler again, but it lands here again and sets
            ' the same index, so nothing more changes.
            If SSTabController.SelectedTab IsNot TabSystemInfo Then SSTabController.SelectedIndex = 1
            ' In the Win32 API, LockWindowUpdate with 0 releases any window-update lock, so the
            ' form redraws after the refused switch.
            LockWindowUpdate(0)
        End If

    End Sub

#End Region

#Region "Tab Digital Control Event"

    ''' <summary>
    ''' A wait cursor marks a load in progress; the inner tab is then forced back to SSTabPageL2,
    ''' the page last recorded by the SelectedIndexChanged handler, so the Digital page cannot
    ''' change while busy.
    ''' </summary>
    Private Sub SSTabDigital_Selected(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TabControlEventArgs) Handles SSTabDigital.Selected
        If Me.Cursor = Cursors.WaitCursor Then
            SSTabDigital.SelectedTab = SSTabPageL2
        End If
    End Sub

    ''' <summary>
    ''' The page is read from SSTabDigital, not from sender, so the result is the same whether the
    ''' control itself or the outer controller raises the call.
    ''' </summary>
    Private Sub SSTabDigital_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SSTabDigital.SelectedIndexChanged
        ' Only the other three areas are zeroed; if no radio button on the page is checked,
        ' m_iDigitalOption keeps its earlier value.
        m_iSystemOption = 0
        m_iAnalogOption = 0
        m_iFunBlockOption = 0

        If SSTabDigital.TabPages(SSTabDigital.SelectedIndex).Name = "TabIO" Then

            SSTabPageL2 = TabIO
            ' Same lazy-load rule as TabCateAllTags: load on first visit or after m_flgDIQRefresh,
            ' and keep the loaded flag False while there are no categories.
            If m_flgTabDIQLoaded = False Or m_flgDIQRefresh = True Then
                If GridCategoryMain.RowCount > 0 Then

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

            ' Digital IO views are numbered 1 to 6, and the number is stored before the matching
            ' click handler runs.
            If optInput.Checked = True Then
                m_iDigitalOption = 1
                optInput_Click(sender, e)

            ElseIf optOutput.Checked = True Then
                m_iDigitalOption = 2
                optOutput_Click(sender, e)

            ElseIf optInputForceOn.Checked = True Then
                m_iDigitalOption = 3
                optInputForceOn_Click(sender, e)
            ElseIf optInputForceOff.Checked = True Then
                m_iDigitalOption = 4
                optInputForceOff_Click(sender, e)

            ElseIf optOutputForceOn.Checked = True Then
                m_iDigitalOption = 5
                optOutputForceOn_Click(sender, e)
            ElseIf optOutputForceOff.Checked = True Then
                m_iDigitalOption = 6
                optOutputForceOff_Click(sender, e)

            End If '--inner if

        ElseIf SSTabDigital.TabPages(SSTabDigital.SelectedIndex).Name = "TabFlag" Then

            SSTabPageL2 = TabFlag
            Status2.Text = ""

            If m_flgTabDFlagLoaded = False Or m_flgDFlagRefresh = True Then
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

            ' Flag views continue the numbering at 7 to 9, so each digital view has its own value
            ' of m_iDigitalOption.
            If optFlagTop.Checked = True Then
                m_iDigitalOption = 7
                optFlagTop_Click(sender, e)
            ElseIf optFlagBottom.Checked = True Then
                m_iDigitalOption = 8
                optFlagBottom_Click(sender, e)
            ElseIf optFlagRM.Checked = True Then
                m_iDigitalOption = 9
                optFlagRM_Click(sender, e)
            End If '--inner if

        ElseIf SSTabDigital.TabPages(SSTabDigital.SelectedIndex).Name = "TabMisc" Then

            m_iDigitalOption = 10
            SSTabPageL2 = TabMisc
            Status2.Text = ""

            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            ' The wait length comes from modOperation.Delay applied to f_iBaudRate. The wait
            ' cursor set just above is not cleared in this handler, so SSTabDigital_Selected keeps
            ' pulling the tab back to TabMisc until the cursor changes.
            modOperation.Wait(modOperation.Delay(f_iBaudRate))

            ' Assigned again after the wait, so the option is 10 when the handler returns whatever
            ' it held during the wait.
            m_iDigitalOption = 10

        End If

    End Sub

#End Region

#Region "Tab Analog Control Event"

    ''' <summary>
    ''' Same busy guard as SSTabDigital_Selected, applied to the Analog tab control.
    ''' </summary>
    Private Sub SSTabAnalog_Selected(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TabControlEventArgs) Handles SSTabAnalog.Selected
        If Me.Cursor = Cursors.WaitCursor Then
            SSTabAnalog.SelectedTab = SSTabPageL2
        End If
    End Sub

    ''' <summary>
    ''' As in the Digital handler, the page comes from SSTabAnalog, and only the other areas' option
    ''' numbers are zeroed at the start.
    ''' </summary>
    Private Sub SSTabAnalog_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SSTabAnalog.SelectedIndexChanged
        m_iSystemOption = 0
        m_iDigitalOption = 0
        m_iFunBlockOption = 0

        If SSTabAnalog.TabPages(SSTabAnalog.SelectedIndex).Name = "TabAnalogIO" Then

            SSTabPageL2 = TabAnalogIO
            ' Lazy load of the analog IO category combos, following the same flag and empty-grid
            ' rules as the other pages.
            If m_flgTabAIQLoaded = False Or m_flgAIQRefresh = True Then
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

            ' Analog IO views are 1 and 2, and analog flag views further down are 3 to 5; if no
            ' radio button is checked, m_iAnalogOption keeps its earlier value.
            If optAnalogInput.Checked = True Then
                m_iAnalogOption = 1
                optAnalogInput_Click(sender, e)
            ElseIf optAnalogOutput.Checked = True Then
                m_iAnalogOption = 2
                optAnalogOutput_Click(sender, e)
            End If

        ElseIf SSTabAnalog.TabPages(SSTabAnalog.SelectedIndex).Name = "TabAnalogFlag" Then

            SSTabPageL2 = TabAnalogFlag
            If m_flgTabAFlagLoaded = False Or m_flgAFlagRefresh = True Then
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

            If optAnalogFlagTop.Checked = True Then
                m_iAnalogOption = 3
                optAnalogFlagTop_Click(sender, e)
            ElseIf optAnalogFlagBottom.Checked = True Then
                m_iAnalogOption = 4
                optAnalogFlagBottom_Click(sender, e)
            ElseIf optAnalogFlagRAM.Checked = True Then
                m_iAnalogOption = 5
                optAnalogFlagRAM_Click(sender, e)
            End If '--inner if
        End If

    End Sub

#End Region
    Private Sub TimerDisplay_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerDisplay.Tick
        ' Flipped on every tick so two images alternate, which makes the status icon blink at the
        ' timer's rate.
        m_flgImage = Not m_flgImage

        ' g_strErrMessage equal to "OK" selects the polling state: images 0 and 1 alternate and
        ' the text shows m_sStatsMsg after fixed spacing.
        If g_strErrMessage = "OK" Then
            If m_flgImage = True Then
                StatusPolling.Image = Image16.Images(0)
            Else
                StatusPolling.Image = Image16.Images(1)
            End If
            StatusPolling.Text = "Polling     " + m_sStatsMsg
        Else
            ' Over Ethernet with TCP_RTU or UDP_RTU, Disconnected appears only once
            ' m_iDisconnectedCount reaches m_iDisconnectedLimit. With a limit of 3, a count of 2
            ' leaves the image and text as a previous tick set them, and a count of 3 starts
            ' images 2 and 3 blinking. Any other client type leaves the status unchanged.
            If g_isEthernetConnected = True Then
                If g_strClientType = "TCP_RTU" Then
                    If m_iDisconnectedCount >= m_iDisconnectedLimit Then
                        If m_flgImage = True Then
                            StatusPolling.Image = Image16.Images(2)
                        Else
                            StatusPolling.Image = Image16.Images(3)
                        End If
                        StatusPolling.Text = "Disconnected"
                    End If
                ElseIf g_strClientType = "UDP_RTU" Then
                    If m_iDisconnectedCount >= m_iDisconnectedLimit Then
                        If m_flgImage = True Then
                            StatusPolling.Image = Image16.Images(2)
                        Else
                            StatusPolling.Image = Image16.Images(3)
                        End If
                        StatusPolling.Text = "Disconnected"
                    End If
                End If
            Else
                ' Without an Ethernet connection, any message other than "OK" shows Disconnected
                ' at once, with no counter check.
                If m_flgImage = True Then
                    StatusPolling.Image = Image16.Images(2)
                Else
                    StatusPolling.Image = Image16.Images(3)
                End If
                StatusPolling.Text = "Disconnected"
            End If


        End If
    End Sub

End Class
