' These handlers turn the user's choice of tab page and option button into shared form fields:
' option numbers, item counts, start addresses and a target grid, which other code of the form
' reads. A first-level tab change on SSTabController leads into the second-level
' SelectedIndexChanged handlers. Those handlers find the checked option button and call its click
' handler, so clicking an option and switching tabs end in the same state. While an action is
' running or the wait cursor is showing, the Selected handlers put the selection back to the
' remembered page in SSTabPageL1 or SSTabPageL2. LockWindowUpdate calls stop and restart redrawing
' while grids are rebuilt.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.Office.Interop
Imports System.IO.Ports
Imports System.Threading

Partial Public Class DatabaseForm2
    Inherits System.Windows.Forms.Form

#Region "Click Event of First Level Tab pages"

#Region "Analog"
    '****************************************************************************************************
    'For Sub Tab - Analog IO Input
    Private Sub optAnalogInput_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optAnalogInput.Click
        ' Stops redrawing of the analog grid while its parameters and the GridAIQ rows change; the
        ' lock is released at the end of the handler, and no exit path skips that release.
        LockWindowUpdate(CLng(Me.GridAnalogDisplay.Handle))
        ' Option 1 covers 64 items starting at address 500, so inputs run from 500 to 563 and end
        ' just where the output range (564) begins.
        Me.SetAnalogParams(1, 64, 500, GridAnalogDisplay)
        ' Cleared on every switch between analog input and output; the output handler does the
        ' same, so the flag never stays set across a change of option.
        m_flgSetGridAnalogDisplay = False
        ' Only modules of type 5290 or 5390 get the labelled AIQ rows and the unit combos; for any
        ' other type GridAIQ and the combos are left as they were.
        If f_sModuleType = "5290" OrElse f_sModuleType = "5390" Then
            With GridAIQ
                ' Four rows for AI0 to AI3. Each label cell gets the shared font, and rows 2 and 3
                ' get their own height and colours so they look different from rows 0 and 1.
                .RowCount = 4
                .Rows(0).Cells(0).Value = "AI0"
                .Rows(0).Cells(0).Style.Font = g_fFontC9
                .Rows(1).Cells(0).Value = "AI1"
                .Rows(1).Cells(0).Style.Font = g_fFontC9
                .Rows(2).Cells(0).Value = "AI2"
                .Rows(2).Cells(0).Style.Font = g_fFontC9
                .Rows(3).Cells(0).Value = "AI3"
                .Rows(3).Cells(0).Style.Font = g_fFontC9
                ' Rows 2 and 3 use two different background colours across both cells. The output
                ' handler cuts the grid to two rows, which drops these styled rows.
                .Rows(2).Height = 21
                .Rows(2).Cells(0).Style.BackColor = m_GridCellBgColor
                .Rows(2).Cells(1).Style.BackColor = m_GridCellBgColor
                .Rows(3).Height = 21
                .Rows(3).Cells(0).Style.BackColor = m_GridCellBgColor2
                .Rows(3).Cells(1).Style.BackColor = m_GridCellBgColor2
            End With
            ' The unit combos are shown only for analog inputs; the output handler hides them
            ' again.
            cboUnit1.Visible = True   '2017.1.16 add for unit selection 
            cboUnit2.Visible = True
        End If
        LockWindowUpdate(0&)
    End Sub

    '****************************************************************************************************
    'For Sub Tab - Analog IO Output
    Private Sub optAnalogOutput_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optAnalogOutput.Click
        ' Same redraw lock as the input handler, released at the end.
        LockWindowUpdate(CLng(Me.GridAnalogDisplay.Handle))
        ' Option 2 covers 32 items from address 564, so outputs run from 564 to 595, next to the
        ' flag range that starts at 596.
        Me.SetAnalogParams(2, 32, 564, GridAnalogDisplay)
        m_flgSetGridAnalogDisplay = False
        If f_sModuleType = "5290" OrElse f_sModuleType = "5390" Then
            With GridAIQ
                ' Only two rows, AQ0 and AQ1. Just the labels are set here, with no font, height
                ' or colour.
                .RowCount = 2
                .Rows(0).Cells(0).Value = "AQ0"
                .Rows(1).Cells(0).Value = "AQ1"
            End With
            cboUnit1.Visible = False   '2017.1.16 add for unit selection 
            cboUnit2.Visible = False
        End If
        LockWindowUpdate(0&)
    End Sub

    '****************************************************************************************************
    'For Sub Tab - Analog Flag Top
    Private Sub optAnalogFlagTop_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optAnalogFlagTop.Click
        ' 256 flags from address 596 end at 851, so the bottom flag range starts at 596 + 256 =
        ' 852. No redraw lock is taken for the flag grid.
        Me.SetAnalogParams(3, 256, 596, GridAnalogFlagDisplay)
    End Sub

    '****************************************************************************************************
    'For Sub Tab - Analog Flag Bottom
    Private Sub optAnalogFlagBottom_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optAnalogFlagBottom.Click
        ' 256 flags from 852, covering addresses 852 to 1107.
        Me.SetAnalogParams(4, 256, 852, GridAnalogFlagDisplay)
    End Sub

    ''' <summary>
    ''' Only stores the choice in form fields; nothing is read or drawn here. GridPass is passed
    ''' ByRef but only read.
    ''' </summary>
    Private Sub SetAnalogParams(ByVal iOption As Integer, ByVal iCount As Integer, ByVal iAddr As Integer, _
                                ByRef GridPass As DataGridView)
        ' The refresh flag is raised before the new option, count, address and grid are stored.
        f_flgAnalogRefresh = True   'for Thread refresh
        m_iAnalogOption = iOption
        m_iAnalogCount = iCount
        m_iAnalogAddr = iAddr
        m_AnalogGridPass = GridPass
    End Sub
#End Region

#Region "Function Block"
    ''' <summary>
    ''' Each function block covers 256 addresses from 2000 upward: block n starts at 2000 + (n - 1)
    ''' * 256, so block 16 starts at 2000 + 15 * 256 = 5840.
    ''' </summary>
    Private Sub optFunBlock1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optFunBlock1.Click
        SetFunBlockParams(1, 2000)
    End Sub
    Private Sub optFunBlock2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optFunBlock2.Click
        SetFunBlockParams(2, 2256)
    End Sub
    Private Sub optFunBlock3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optFunBlock3.Click
        SetFunBlockParams(3, 2512)
    End Sub
    Private Sub optFunBlock4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optFunBlock4.Click
        SetFunBlockParams(4, 2768)
    End Sub
    Private Sub optFunBlock5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optFunBlock5.Click
        SetFunBlockParams(5, 3024)
    End Sub
    Private Sub optFunBlock6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optFunBlock6.Click
        SetFunBlockParams(6, 3280)
    End Sub
    Private Sub optFunBlock7_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optFunBlock7.Click
        SetFunBlockParams(7, 3536)
    End Sub
    Private Sub optFunBlock8_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optFunBlock8.Click
        SetFunBlockParams(8, 3792)
    End Sub
    Private Sub optFunBlock9_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optFunBlock9.Click
        SetFunBlockParams(9, 4048)
    End Sub
    Private Sub optFunBlock10_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optFunBlock10.Click
        SetFunBlockParams(10, 4304)
    End Sub
    Private Sub optFunBlock11_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optFunBlock11.Click
        SetFunBlockParams(11, 4560)
    End Sub
    Private Sub optFunBlock12_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optFunBlock12.Click
        SetFunBlockParams(12, 4816)
    End Sub
    Private Sub optFunBlock13_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optFunBlock13.Click
        SetFunBlockParams(13, 5072)
    End Sub
    Private Sub optFunBlock14_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optFunBlock14.Click
        SetFunBlockParams(14, 5328)
    End Sub
    Private Sub optFunBlock15_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optFunBlock15.Click
        SetFunBlockParams(15, 5584)
    End Sub
    Private Sub optFunBlock16_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optFunBlock16.Click
        SetFunBlockParams(16, 5840)
    End Sub

    ''' <summary>
    ''' Unlike SetAnalogParams, this stores no count and raises no refresh flag; only the block
    ''' number and its start address change.
    ''' </summary>
    Private Sub SetFunBlockParams(ByVal iOption As Integer, ByVal iAddr As Integer)
        m_iFunBlockOption = iOption
        m_iFunBlockAddr = iAddr
    End Sub
#End Region
#End Region

#Region "Selected Event of All Tab pages and Controller tabs"
    ''' <summary>
    ''' Decides whether a tab selection may stand. The busy branch locks redraw of the whole form,
    ''' and that lock is released in SSTabController_SelectedIndexChanged.
    ''' </summary>
    Private Sub SSTabController_Selected(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.TabControlEventArgs) Handles _
        SSTabController.Selected
        ' Any non-empty action string counts as busy.
        If m_sMainAction <> "" OrElse m_sAction <> "" Then   'Busy...
            LockWindowUpdate(CLng(Me.Handle))
            ' Read as (TabPage Is TabSystemInfo) = False, so while busy only the System
            ' Information page may stay selected; any other choice is forced to TabTagName.
            If eventArgs.TabPage Is Me.TabSystemInfo = False Then
                SSTabController.SelectedTab = Me.TabTagName
            End If
        ElseIf Me.Cursor = Windows.Forms.Cursors.WaitCursor Then   'Connect
            ' While the wait cursor shows, the selection goes back to SSTabPageL1, the last page
            ' accepted by SelectedIndexChanged.
            SSTabController.SelectedTab = Me.SSTabPageL1
        End If
    End Sub

    '*********************************************************************************************
    'Handle Reset of System Information Tab Controler
    Private Sub SSTabController_SelectedIndexChanged(ByVal sender As System.Object, ByVal eventArgs As System.EventArgs) Handles SSTabController.SelectedIndexChanged
        ' While busy, the tab is forced back to index 1 unless TabSystemInfo is selected, and
        ' the window lock taken in SSTabController_Selected is released. Leaving this branch
        ' without LockWindowUpdate(0&) would keep the form from redrawing.
        If m_sMainAction <> "" OrElse m_sAction <> "" Then   'Busy...
            If SSTabController.SelectedTab IsNot TabSystemInfo Then SSTabController.SelectedIndex = 1
            LockWindowUpdate(0&)
            Exit Sub
        End If

        '20190103 for do not search unused tags
        TimerMonitor.Interval = 500
        m_flgTabCateAllTagsOnTop = False
        '-----------------------------------------

        With sender
            ' Pages are matched by their Name string. A page whose name matches none of these
            ' strings runs no branch, but still gets the timer reset above.
            If .TabPages(.SelectedIndex).Name = "TabSystemInfo" Then
                'Ending of R3.30.9R1
                'Tab "System Information" New Add into VB.NET 2.0 version on 2017.10.20 
                m_iSystemOption = 1
                m_iDigitalOption = 0
                m_iAnalogOption = 0
                m_iFunBlockOption = 0
                Me.Cursor = Windows.Forms.Cursors.WaitCursor    'Read Flash check sum
                SSTabPageL1 = Me.TabSystemInfo
                Status2.Text = ""

            ' Same state as System Information, plus the WiFi setup call and the flag recording
            ' that it ran.
            ElseIf .TabPages(.SelectedIndex).Name = "TabWiFi" Then ' added 2020.06.17
                m_iSystemOption = 1
                m_iDigitalOption = 0
                m_iAnalogOption = 0
                m_iFunBlockOption = 0
                Me.Cursor = Windows.Forms.Cursors.WaitCursor    'Read Flash check sum
                SSTabPageL1 = Me.TabWiFi
                Status2.Text = ""
                Call SetWiFi()
                m_isWiFiSet = True

            ' Options are not zeroed here. The digital sub-tab handler zeroes system, analog and
            ' function block options and sets the digital option from the checked button.
            ElseIf .TabPages(.SelectedIndex).Name = "TabDigital" Then
                Me.Cursor = Windows.Forms.Cursors.WaitCursor
                SSTabPageL1 = Me.TabDigital
                Call SSTabDigital_SelectedIndexChanged(Me.SSTabController, eventArgs)

            ' As with the digital tab, the analog sub-tab handler sets the options. It receives
            ' the first-level sender, which it only passes on to click handlers.
            ElseIf .TabPages(.SelectedIndex).Name = "TabAnalog" Then
                Me.Cursor = Windows.Forms.Cursors.WaitCursor
                SSTabPageL1 = Me.TabAnalog
                Status2.Text = ""
                Call Me.SSTabAnalog_SelectedIndexChanged(sender, eventArgs)

            ' No wait cursor and no option changes here, so the area options keep the values from
            ' the page shown before.
            ElseIf .TabPages(.SelectedIndex).Name = "TabCateAllTags" Then
                SSTabPageL1 = Me.TabCateAllTags
                Status2.Text = ""
                m_flgTabCateAllTagsOnTop = True
                ' The category lists load on first visit or when a refresh is flagged. A project
                ' with no rows in GridCategoryMain instead gets empty combos and "--" for both
                ' IDs.
                If m_flgTabCateAllTagsLoaded = False OrElse m_flgCateAllTagsRefresh = True Then
                    ' Load symbol from master's flash for drop down list
                    If GridCategoryMain.RowCount > 0 Then
                        m_iCateAllTagsCalledCount = 1
                        Call HandleMCateCateAllTags()
                        m_flgCateAllTagsRefresh = False
                        m_flgTabCateAllTagsLoaded = True
                    Else     'For blank project
                        cboMCateAllTags.Items.Clear()
                        cboMCateAllTags.Text = ""
                        cboSCateAllTags.Items.Clear()
                        cboSCateAllTags.Text = ""
                        m_sCateAllTagsMainID = "--"
                        m_sCateAllTagsSubID = "--"
                    End If
                End If
                ' The all-tags grid is refreshed on every visit, whether or not the lists were
                ' reloaded.
                Call RefreshGridAllTags()

            ' Zeroes the other area options. The function block option and address then come from
            ' replaying the click of the checked block button; if none is checked, both keep their
            ' earlier values.
            ElseIf .TabPages(.SelectedIndex).Name = "TabFunBlock" Then
                m_iSystemOption = 0
                m_iDigitalOption = 0
                m_iAnalogOption = 0
                Me.Cursor = Windows.Forms.Cursors.WaitCursor
                SSTabPageL1 = Me.TabFunBlock
                Status2.Text = ""
                If Me.optFunBlock1.Checked = True Then
                    Call optFunBlock1_Click(sender, eventArgs)
                ElseIf Me.optFunBlock2.Checked = True Then
                    Call optFunBlock2_Click(sender, eventArgs)
                ElseIf Me.optFunBlock3.Checked = True Then
                    Call optFunBlock3_Click(sender, eventArgs)
                ElseIf Me.optFunBlock4.Checked = True Then
                    Call optFunBlock4_Click(sender, eventArgs)
                ElseIf Me.optFunBlock5.Checked = True Then
                    Call optFunBlock5_Click(sender, eventArgs)
                ElseIf Me.optFunBlock6.Checked = True Then
                    Call optFunBlock6_Click(sender, eventArgs)
                ElseIf Me.optFunBlock7.Checked = True Then
                    Call optFunBlock7_Click(sender, eventArgs)
                ElseIf Me.optFunBlock8.Checked = True Then
                    Call optFunBlock8_Click(sender, eventArgs)
                ElseIf Me.optFunBlock9.Checked = True Then
                    Call optFunBlock9_Click(sender, eventArgs)
                ElseIf Me.optFunBlock10.Checked = True Then
                    Call optFunBlock10_Click(sender, eventArgs)
                ElseIf Me.optFunBlock11.Checked = True Then
                    Call optFunBlock11_Click(sender, eventArgs)
                ElseIf Me.optFunBlock12.Checked = True Then
                    Call optFunBlock12_Click(sender, eventArgs)
                ElseIf Me.optFunBlock13.Checked = True Then
                    Call optFunBlock13_Click(sender, eventArgs)
                ElseIf Me.optFunBlock14.Checked = True Then
                    Call optFunBlock14_Click(sender, eventArgs)
                ElseIf Me.optFunBlock15.Checked = True Then
                    Call optFunBlock15_Click(sender, eventArgs)
                ElseIf Me.optFunBlock16.Checked = True Then
                    Call optFunBlock16_Click(sender, eventArgs)
                End If
            End If
        End With
    End Sub

    '*********************************************************************************************
    'Handle Selection of the 2nd Level Tab Controler
    Private Sub SSTabDigital_Selected(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.TabControlEventArgs) Handles SSTabDigital.Selected
        ' While the wait cursor shows, a second-level digital selection goes back to SSTabPageL2,
        ' the sub-page last accepted.
        If Me.Cursor = Windows.Forms.Cursors.WaitCursor Then
            Me.SSTabDigital.SelectedTab = Me.SSTabPageL2
        End If
    End Sub

    Private Sub SSTabDigital_SelectedIndexChanged(ByVal sender As System.Object, ByVal eventArgs As System.EventArgs) Handles SSTabDigital.SelectedIndexChanged
        ' Digital sub-pages zero the other area options. Each branch below then sets the digital
        ' option: 1 to 6 for IO, 7 or 8 for flags, 9 for Misc.
        m_iSystemOption = 0
        m_iAnalogOption = 0
        m_iFunBlockOption = 0
        If (Me.SSTabDigital.TabPages.Item(SSTabDigital.SelectedIndex).Name = "TabIO") Then
            SSTabPageL2 = Me.TabIO
            ' Same load-once-or-on-refresh rule as the all-tags page, with its own loaded and
            ' refresh flags and its own "--" fallback for a blank project.
            If m_flgTabDIQLoaded = False OrElse m_flgDIQRefresh = True Then
                ' Load symbol from master's flash for drop down list
                If GridCategoryMain.RowCount > 0 Then
                    m_iDIQCalledCount = 1
                    Call HandleMCateDIO()
                    m_flgDIQRefresh = False
                    m_flgTabDIQLoaded = True
                Else     'For blank project
                    cboMCateDIO.Items.Clear()
                    cboMCateDIO.Text = ""
                    cboSCateDIO.Items.Clear()
                    cboSCateDIO.Text = ""
                    m_sDIQMainID = "--"
                    m_sDIQSubID = "--"
                End If
            End If
            ' The checked button picks the option number (input 1, output 2, input force on 3,
            ' force off 4, output force on 5, force off 6), and its click handler then runs. If
            ' none is checked, the digital option stays 0.
            If Me.optInput.Checked = True Then
                m_iDigitalOption = 1
                Call optInput_Click(sender, eventArgs)
            ElseIf Me.optOutput.Checked = True Then
                m_iDigitalOption = 2
                Call optOutput_Click(sender, eventArgs)
            ElseIf Me.optInputForceOn.Checked = True Then
                m_iDigitalOption = 3
                Call optInputForceOn_Click(sender, eventArgs)
            ElseIf Me.optInputForceOff.Checked = True Then
                m_iDigitalOption = 4
                Call optInputForceOff_Click(sender, eventArgs)
            ElseIf Me.optOutputForceOn.Checked = True Then
                m_iDigitalOption = 5
                Call optOutputForceOn_Click(sender, eventArgs)
            ElseIf Me.optOutputForceOff.Checked = True Then
                m_iDigitalOption = 6
                Call optOutputForceOff_Click(sender, eventArgs)
            End If
        ElseIf Me.SSTabDigital.TabPages.Item(SSTabDigital.SelectedIndex).Name = "TabFlag" Then
            SSTabPageL2 = Me.TabFlag
            Status2.Text = ""
            ' Flag sub-page lists follow the same load rule, with separate flags from the IO
            ' sub-page.
            If m_flgTabDFlagLoaded = False OrElse m_flgDFlagRefresh = True Then
                ' Load symbol from master's flash for drop down list
                If GridCategoryMain.RowCount > 0 Then
                    m_iDFlagCalledCount = 1
                    Call HandleMCateDFlag()
                    m_flgDFlagRefresh = False
                    m_flgTabDFlagLoaded = True
                Else     'For blank project
                    cboMCateDFlag.Items.Clear()
                    cboMCateDFlag.Text = ""
                    cboSCateDFlag.Items.Clear()
                    cboSCateDFlag.Text = ""
                    m_sDFlagMainID = "--"
                    m_sDFlagSubID = "--"
                End If
            End If
            ' Top flags are option 7 and bottom flags option 8.
            If Me.optFlagTop.Checked = True Then
                m_iDigitalOption = 7
                Call optFlagTop_Click(sender, eventArgs)
            ElseIf Me.optFlagBottom.Checked = True Then
                m_iDigitalOption = 8
                Call optFlagBottom_Click(sender, eventArgs)
            End If
        ElseIf Me.SSTabDigital.TabPages.Item(SSTabDigital.SelectedIndex).Name = "TabMisc" Then
            ' Misc has no option buttons and always uses option 9; it waits for a delay worked out
            ' from the baud rate.
            m_iDigitalOption = 9
            SSTabPageL2 = Me.TabMisc
            Status2.Text = ""
            Me.Cursor = Windows.Forms.Cursors.WaitCursor
            Call Wait(Delay(f_iBaudRate))
            ' Assigned again after the wait, so the field holds 9 when the handler returns,
            ' whatever changed it during the wait.
            m_iDigitalOption = 9
        End If
    End Sub

    '*********************************************************************************************
    'Handle Selection of the 2nd Level Tab Controler
    Private Sub SSTabAnalog_Selected(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.TabControlEventArgs) Handles SSTabAnalog.Selected
        ' Same guard as the digital sub-tabs: while the wait cursor shows, the analog sub-tab
        ' selection goes back to SSTabPageL2.
        If Me.Cursor = Windows.Forms.Cursors.WaitCursor Then
            '*********************************************************************************************
            'Ending of R3.30.9R1
            Me.SSTabAnalog.SelectedTab = Me.SSTabPageL2   'Set the correct tab selection
            'Ending of R3.30.9R1
            '*********************************************************************************************
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Analog sub-pages zero the system, digital and function block options, then set the analog
    ''' option from the checked button.
    ''' </summary>
    Private Sub SSTabAnalog_SelectedIndexChanged(ByVal sender As System.Object, ByVal eventArgs As System.EventArgs) Handles SSTabAnalog.SelectedIndexChanged
        m_iSystemOption = 0
        m_iDigitalOption = 0
        m_iFunBlockOption = 0
        If (Me.SSTabAnalog.TabPages.Item(SSTabAnalog.SelectedIndex).Name = "TabAnalogIO") Then
            SSTabPageL2 = Me.TabAnalogIO
            ' Lists load on first visit or on a flagged refresh; a blank project gets cleared
            ' combos and "--" IDs.
            If m_flgTabAIQLoaded = False OrElse m_flgAIQRefresh = True Then
                ' Load symbol from master's flash for drop down list
                If GridCategoryMain.RowCount > 0 Then
                    m_iAIQCalledCount = 1
                    Call HandleMCateAIO()
                    m_flgAIQRefresh = False
                    m_flgTabAIQLoaded = True
                Else     'For blank project
                    cboMCateAIO.Items.Clear()
                    cboMCateAIO.Text = ""
                    cboSCateAIO.Items.Clear()
                    cboSCateAIO.Text = ""
                    m_sAIQMainID = "--"
                    m_sAIQSubID = "--"
                End If
            End If
            ' The option number is set here and again by SetAnalogParams inside the click handler,
            ' with the same value both times: 1 for input, 2 for output.
            If Me.optAnalogInput.Checked = True Then
                m_iAnalogOption = 1
                Call optAnalogInput_Click(sender, eventArgs)
            ElseIf Me.optAnalogOutput.Checked = True Then
                m_iAnalogOption = 2
                Call optAnalogOutput_Click(sender, eventArgs)
            End If

        ElseIf (Me.SSTabAnalog.TabPages.Item(SSTabAnalog.SelectedIndex).Name = "TabAnalogFlag") Then
            SSTabPageL2 = Me.TabAnalogFlag
            ' Analog flag lists have their own loaded and refresh flags, apart from the analog IO
            ' page.
            If m_flgTabAFlagLoaded = False OrElse m_flgAFlagRefresh = True Then
                ' Load symbol from master's flash for drop down list
                If GridCategoryMain.RowCount > 0 Then
                    m_iAFlagCalledCount = 1
                    Call HandleMCateAFlag()
                    m_flgAFlagRefresh = False
                    m_flgTabAFlagLoaded = True
                Else     'For blank project
                    cboMCateAFlag.Items.Clear()
                    cboMCateAFlag.Text = ""
                    cboSCateAFlag.Items.Clear()
                    cboSCateAFlag.Text = ""
                    m_sAFlagMainID = "--"
                    m_sAFlagSubID = "--"
                End If
            End If
            ' Top flags are option 3 (addresses 596 to 851) and bottom flags option 4 (852 to
            ' 1107); if neither is checked, the analog option stays 0.
            If Me.optAnalogFlagTop.Checked = True Then
                m_iAnalogOption = 3
                Call optAnalogFlagTop_Click(sender, eventArgs)
            ElseIf Me.optAnalogFlagBottom.Checked = True Then
                m_iAnalogOption = 4
                Call optAnalogFlagBottom_Click(sender, eventArgs)
            End If
        End If

    End Sub

#End Region

End Class
