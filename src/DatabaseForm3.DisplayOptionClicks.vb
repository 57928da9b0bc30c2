' Lays out the function-block tab and turns clicks on display option buttons into stored selection
' state: an option number, an item count, a start address and a target grid for digital and analog
' views, or an option number and address for function blocks. Every option handler ends in one of
' three setters, which only write fields; the digital and analog setters also raise a refresh
' flag, and nothing here reads any of these fields. The digital and analog input and output
' handlers also clear their grid-setup flag, and the analog ones reshape GridAIQ for module types
' 5290 and 5390. A tab-selection handler redirects tab changes while an action string is set or
' the wait cursor shows.
Partial Public Class DatabaseForm3
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Places sixteen option buttons in two rows of eight, then a combo box and two text-box pairs
    ''' on one line, then the grid below them.
    ''' </summary>
    Private Sub SetFunctionBlock()

        ' First row uses 8 as the third argument, and the second row at 17 repeats the same second
        ' arguments with 28, so the buttons line up in columns.
        SetPos(optFunBlock1, 9, 8, 8)
        SetPos(optFunBlock2, 104, 8, 8)
        SetPos(optFunBlock3, 211, 8, 8)
        SetPos(optFunBlock4, 324, 8, 8)
        SetPos(optFunBlock5, 437, 8, 8)
        SetPos(optFunBlock6, 550, 8, 8)
        SetPos(optFunBlock7, 663, 8, 8)
        SetPos(optFunBlock8, 776, 8, 8)

        SetPos(optFunBlock9, 9, 28, 8)
        SetPos(optFunBlock10, 104, 28, 8)
        SetPos(optFunBlock11, 211, 28, 8)
        SetPos(optFunBlock12, 324, 28, 8)
        SetPos(optFunBlock13, 437, 28, 8)
        SetPos(optFunBlock14, 550, 28, 8)
        SetPos(optFunBlock15, 663, 28, 8)
        SetPos(optFunBlock16, 776, 28, 8)

        ' Each control starts one pixel left of where the previous one ends, e.g. TextBox1 at 66
        ' plus width 71 ends at 137 and txtAnalog starts at 136.
        cboFormat3.SetBounds(6, 54, 61, 23)
        cboFormat3.Font = g_fFontA9

        TextBox1.SetBounds(66, 54, 71, 21)
        TextBox1.Text = sAnalog
        TextBox1.Font = g_fFontA9

        txtAnalog.SetBounds(136, 54, 241, 21)
        ' Both descriptive boxes get the same language string, 0237.
        txtAnalog.Text = LoadLangString("0237")
        txtAnalog.Font = g_fFontA9

        TextBox2.SetBounds(376, 54, 71, 21)
        TextBox2.Text = sDigital
        TextBox2.Font = g_fFontA9

        txtDigital.SetBounds(446, 54, 241, 21)
        txtDigital.Text = LoadLangString("0237")
        txtDigital.Font = g_fFontA9

        'Grid
        TabFunBlock.Height = TabSystemInfo.Height
        ' Grid height follows TabFunBlock, whose height was just copied from TabSystemInfo, so a
        ' 500-pixel tab gives a 420-pixel grid. The eleven column widths sum to 680 within the
        ' 701-pixel grid, and at least eleven columns must already exist.
        With GridFunBlock
            .Location = New Point(6, 73)
            .Height = TabFunBlock.Height - 80
            .Width = 701
            .Columns(0).Width = 60
            .Columns(1).Width = 70
            .Columns(2).Width = 60
            .Columns(3).Width = 60
            .Columns(4).Width = 60
            .Columns(5).Width = 60
            .Columns(6).Width = 70
            .Columns(7).Width = 60
            .Columns(8).Width = 60
            .Columns(9).Width = 60
            .Columns(10).Width = 60
            .ColumnHeadersDefaultCellStyle.Font = g_fFontA9
            .DefaultCellStyle.Font = g_fFontC9
        End With

    End Sub

    ''' <summary>
    ''' Unlike the other digital handlers, this one also records TabDigital and TabIO in SSTabPageL1
    ''' and SSTabPageL2, and the tab handler falls back to SSTabPageL1.
    ''' </summary>
    Private Sub optInput_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optInput.Click
        SSTabPageL1 = TabDigital
        SSTabPageL2 = TabIO
        StatusMessage.Text = ""
        Status2.Text = ""
        SetDigitalParams(1, 256, 0, GridDigitalDisplay)
        ' Column 16 gets 43 pixels for the 256-item input views and 61 for the 128-item output
        ' views.
        GridDigitalDisplay.Columns(16).Width = 43
        ' Cleared after the new parameters are stored, so the setup flag for GridDigitalDisplay is
        ' false for the new selection.
        m_flgSetGridDigitalDisplay = False
    End Sub

    Private Sub optOutput_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optOutput.Click
        StatusMessage.Text = ""
        Status2.Text = ""
        SetDigitalParams(2, 128, 256, GridDigitalDisplay)
        GridDigitalDisplay.Columns(16).Width = 61
        m_flgSetGridDigitalDisplay = False
    End Sub

    Private Sub optInputForceOn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optInputForceOn.Click
        StatusMessage.Text = ""
        Status2.Text = ""
        SetDigitalParams(3, 256, 1024, GridDigitalDisplay)
        GridDigitalDisplay.Columns(16).Width = 43
        m_flgSetGridDigitalDisplay = False
    End Sub

    Private Sub optInputForceOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optInputForceOff.Click
        StatusMessage.Text = ""
        Status2.Text = ""
        SetDigitalParams(4, 256, 1280, GridDigitalDisplay)
        GridDigitalDisplay.Columns(16).Width = 43
        m_flgSetGridDigitalDisplay = False
    End Sub

    Private Sub optOutputForceOn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optOutputForceOn.Click
        StatusMessage.Text = ""
        Status2.Text = ""
        SetDigitalParams(5, 128, 1536, GridDigitalDisplay)
        GridDigitalDisplay.Columns(16).Width = 61
        m_flgSetGridDigitalDisplay = False
    End Sub

    Private Sub optOutputForceOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optOutputForceOff.Click
        StatusMessage.Text = ""
        Status2.Text = ""
        SetDigitalParams(6, 128, 1664, GridDigitalDisplay)
        GridDigitalDisplay.Columns(16).Width = 61
        m_flgSetGridDigitalDisplay = False
    End Sub

    ''' <summary>
    ''' The flag views keep the status text, column width and setup flag unchanged, and target
    ''' GridDigitalFlagDisplay instead.
    ''' </summary>
    Private Sub optFlagTop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optFlagTop.Click
        SetDigitalParams(7, 256, 384, GridDigitalFlagDisplay)
    End Sub

    Private Sub optFlagBottom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optFlagBottom.Click
        SetDigitalParams(8, 256, 640, GridDigitalFlagDisplay)
    End Sub

    Private Sub optFlagRM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optFlagRM.Click
        ' Address 7000 lies outside the contiguous blocks that the other digital options cover.
        SetDigitalParams(9, 256, 7000, GridDigitalFlagDisplay)
    End Sub

    ''' <summary>
    ''' Stores one view selection in fields. The digital ranges sit side by side: inputs 0–255,
    ''' outputs 256–383, flag top 384–639, flag bottom 640–895, forced-on inputs 1024–1279,
    ''' forced-off inputs 1280–1535, forced-on outputs 1536–1663, forced-off outputs 1664–1791.
    ''' </summary>
    Private Sub SetDigitalParams(ByVal iOption As Integer, ByVal iCount As Integer, ByVal iAddr As Integer, ByRef GridPass As DataGridView)
        f_flgDigitalRefresh = True
        m_iDigitalOption = iOption
        m_iDigitalCount = iCount
        m_iDigitalAddr = iAddr
        ' The field refers to the same grid object the caller passed.
        m_DigitalGridPass = GridPass
    End Sub

    Private Sub optAnalogInput_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optAnalogInput.Click
        ' Redraw of the grid is frozen while GridAIQ rows are rebuilt, and LockWindowUpdate(0) at
        ' the end releases it.
        LockWindowUpdate(CLng(GridAnalogDisplay.Handle))
        SetAnalogParams(1, 64, 500, GridAnalogDisplay)
        m_flgSetGridAnalogDisplay = False
        ' Only module types 5290 and 5390 get the four-row AI0–AI3 layout and visible unit combos.
        ' For other types GridAIQ is left as it was.
        If f_sModuleType = "5290" Or f_sModuleType = "5390" Then
            With GridAIQ
                ' Styles are applied on every click because the output view cuts RowCount to 2.
                ' That removes rows 2 and 3, and rows added back later start with default height
                ' and colour.
                .RowCount = 4
                .Rows(0).Cells(0).Value = "AI0"
                .Rows(0).Cells(0).Style.Font = g_fFontC9
                .Rows(1).Cells(0).Value = "AI1"
                .Rows(1).Cells(0).Style.Font = g_fFontC9
                .Rows(2).Cells(0).Value = "AI2"
                .Rows(2).Cells(0).Style.Font = g_fFontC9
                .Rows(3).Cells(0).Value = "AI3"
                .Rows(3).Cells(0).Style.Font = g_fFontC9
                .Rows(2).Height = 21
                .Rows(2).Cells(0).Style.BackColor = m_GridCellBgColor
                .Rows(2).Cells(1).Style.BackColor = m_GridCellBgColor
                .Rows(3).Height = 21
                .Rows(3).Cells(0).Style.BackColor = m_GridCellBgColor2
                .Rows(3).Cells(1).Style.BackColor = m_GridCellBgColor2
            End With
            cboUnit1.Visible = True
            cboUnit2.Visible = True
        End If
        LockWindowUpdate(0)
    End Sub

    Private Sub optAnalogOutput_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optAnalogOutput.Click
        LockWindowUpdate(CLng(GridAnalogDisplay.Handle))
        SetAnalogParams(2, 32, 564, GridAnalogDisplay)
        m_flgSetGridAnalogDisplay = False
        If f_sModuleType = "5290" Or f_sModuleType = "5390" Then
            With GridAIQ
                ' Cutting to two rows drops AI2 and AI3 along with their colours. The unit combos
                ' are hidden because they go with the input view.
                .RowCount = 2
                .Rows(0).Cells(0).Value = "AQ0"
                .Rows(1).Cells(0).Value = "AQ1"
            End With
            cboUnit1.Visible = False
            cboUnit2.Visible = False
        End If
        LockWindowUpdate(0)
    End Sub

    Private Sub optAnalogFlagTop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optAnalogFlagTop.Click
        ' Analog ranges also sit side by side: inputs 500–563, outputs 564–595, flag top 596–851,
        ' flag bottom 852–1107. The RAM option uses 7000.
        SetAnalogParams(3, 256, 596, GridAnalogFlagDisplay)
    End Sub

    Private Sub optAnalogFlagBottom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optAnalogFlagBottom.Click
        SetAnalogParams(4, 256, 852, GridAnalogFlagDisplay)
    End Sub

    Private Sub optAnalogFlagRAM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optAnalogFlagRAM.Click
        SetAnalogParams(5, 256, 7000, GridAnalogFlagDisplay)
    End Sub

    Private Sub SetAnalogParams(ByVal iOption As Integer, ByVal iCount As Integer, ByVal iAddr As Integer, ByRef GridPass As DataGridView)
        f_flgAnalogRefresh = True
        m_iAnalogOption = iOption
        m_iAnalogCount = iCount
        m_iAnalogAddr = iAddr
        m_AnalogGridPass = GridPass
    End Sub

    ''' <summary>
    ''' Each block address is 2000 plus 256 times (block number minus 1), e.g. block 16 gives 2000 +
    ''' 15 × 256 = 5840.
    ''' </summary>
    Private Sub optFunBlock1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optFunBlock1.Click
        SetFunBlockParams(1, 2000)
    End Sub

    Private Sub optFunBlock2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optFunBlock2.Click
        SetFunBlockParams(2, 2256)
    End Sub

    Private Sub optFunBlock3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optFunBlock3.Click
        SetFunBlockParams(3, 2512)
    End Sub

    Private Sub optFunBlock4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optFunBlock4.Click
        SetFunBlockParams(4, 2768)
    End Sub

    Private Sub optFunBlock5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optFunBlock5.Click
        SetFunBlockParams(5, 3024)
    End Sub

    Private Sub optFunBlock6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optFunBlock6.Click
        SetFunBlockParams(6, 3280)
    End Sub

    Private Sub optFunBlock7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optFunBlock7.Click
        SetFunBlockParams(7, 3536)
    End Sub

    Private Sub optFunBlock8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optFunBlock8.Click
        SetFunBlockParams(8, 3792)
    End Sub

    Private Sub optFunBlock9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optFunBlock9.Click
        SetFunBlockParams(9, 4048)
    End Sub

    Private Sub optFunBlock10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optFunBlock10.Click
        SetFunBlockParams(10, 4304)
    End Sub

    Private Sub optFunBlock11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optFunBlock11.Click
        SetFunBlockParams(11, 4560)
    End Sub

    Private Sub optFunBlock12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optFunBlock12.Click
        SetFunBlockParams(12, 4816)
    End Sub

    Private Sub optFunBlock13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optFunBlock13.Click
        SetFunBlockParams(13, 5072)
    End Sub

    Private Sub optFunBlock14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optFunBlock14.Click
        SetFunBlockParams(14, 5328)
    End Sub

    Private Sub optFunBlock15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optFunBlock15.Click
        SetFunBlockParams(15, 5584)
    End Sub

    Private Sub optFunBlock16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optFunBlock16.Click
        SetFunBlockParams(16, 5840)
    End Sub

    ''' <summary>
    ''' Unlike the digital and analog setters, this stores no count and sets no refresh flag.
    ''' </summary>
    Private Sub SetFunBlockParams(ByVal iOption As Integer, ByVal iAddr As Integer)
        m_iFunBlockOption = iOption
        m_iFunBlockAddr = iAddr
    End Sub

    ''' <summary>
    ''' When either action string is non-empty, choosing any tab other than TabSystemInfo is
    ''' switched to TabTagName under a redraw lock. Otherwise, while the wait cursor shows, the
    ''' selection returns to SSTabPageL1.
    ''' </summary>
    Private Sub SSTabController_Selected(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TabControlEventArgs) Handles SSTabController.Selected
        If m_sMainAction <> "" Or m_sAction <> "" Then
            LockWindowUpdate(CLng(Me.Handle))
            If e.TabPage IsNot TabSystemInfo Then
                SSTabController.SelectedTab = TabTagName
            End If
            LockWindowUpdate(0)
        ElseIf Me.Cursor = Cursors.WaitCursor Then
            SSTabController.SelectedTab = SSTabPageL1
        End If
    End Sub

End Class
