' Sizes, positions and captions the controls on the digital, analog, category-tag and
' function-block tab pages, and handles the digital option buttons. SetDigital, SetAnalog,
' SetCategoryTags and SetFunctionBlock mostly set bounds and fonts from g_fFontA9 and g_fFontC9
' and fill captions through LoadLangString; SetAnalog also branches on f_sModuleType and fills a
' small extra grid. The digital option handlers pass an option number, a row count, a starting
' address and a target grid to SetDigitalParams, which stores them in form fields and sets
' f_flgDigitalRefresh. Page sizes are derived from SSTabController and TabSystemInfo, so those
' must be sized before the layout methods run.
Option Strict Off
Option Explicit On
Imports Microsoft.Office.Interop
Imports VB = Microsoft.VisualBasic
Partial Public Class DatabaseForm2
	Inherits System.Windows.Forms.Form
	
    Private Sub SetDigital()
        '*********************************************************
        SSTabDigital.Location = New System.Drawing.Point(6, 6)
        ' The digital tab fills the controller tab less 40 pixels of height and 20 of width. Every
        ' grid height below is derived from this value, so SSTabController has to be sized before
        ' SetDigital is called.
        SSTabDigital.Height = SSTabController.Height - 40
        SSTabDigital.Width = SSTabController.Width - 20
        SSTabDigital.Font = g_fFontA9
        ' The selector row puts its labels at x 6, 353 and 716 and a combo box just right of each
        ' (109, 472, 766), with the labels a few pixels lower than the combo boxes so that the
        ' text lines up.
        SetPosII(lblMCateDIO, 6, 14, 101, 15, 9)
        lblMCateDIO.Text = LoadLangString("0211")
        SetPosII(lblSCateDIO, 353, 14, 117, 15, 9)
        lblSCateDIO.Text = LoadLangString("0217")
        SetPosII(lblDisplayDIO, 716, 14, 48, 15, 9)
        lblDisplayDIO.Text = LoadLangString("0229")
        cboMCateDIO.SetBounds(109, 10, 230, 23)
        cboMCateDIO.Font = g_fFontA9
        cboSCateDIO.SetBounds(472, 10, 230, 23)
        cboSCateDIO.Font = g_fFontA9
        cboDisplayDIO.SetBounds(766, 10, 76, 23)
        cboDisplayDIO.Font = g_fFontA9
        optInput.SetBounds(6, 40, 52, 19)
        optInput.Font = g_fFontA9
        optInput.Text = LoadLangString("0230")
        optOutput.SetBounds(76, 40, 61, 19)
        optOutput.Font = g_fFontA9
        optOutput.Text = LoadLangString("0231")
        ' The trailing comments show each x as an absolute position minus 181.
        optInputForceOn.SetBounds(155, 40, 105, 19)         '336-181
        optInputForceOn.Font = g_fFontA9
        optInputForceOff.SetBounds(278, 40, 104, 19)        '459-181
        optInputForceOff.Font = g_fFontA9
        optOutputForceOn.SetBounds(400, 40, 114, 19)        '581-181
        optOutputForceOn.Font = g_fFontA9
        optOutputForceOff.SetBounds(532, 40, 113, 19)       '713-181
        optOutputForceOff.Font = g_fFontA9

        With GridDigitalDisplay
            .Location = New System.Drawing.Point(6, 68)
            ' The grid starts at y 68, below the selector row (y 10) and the option row (y 40).
            ' Subtracting 105 from the tab height leaves space under the grid inside the tab.
            .Height = SSTabDigital.Height - 105
            .Width = 1013                                            '1019-6
            ' There are 17 columns: a tag column and then eight wide/narrow pairs. The widths add
            ' up to 992 inside the 1013-pixel grid. The output handlers later widen column 16 to
            ' 61, which gives 992 - 43 + 61 = 1010, so the columns still fit.
            .Columns(0).Width = 70                                  'Col0: Tag
            .Columns(1).Width = 73
            .Columns(2).Width = 43
            .Columns(3).Width = 73
            .Columns(4).Width = 43
            .Columns(5).Width = 72
            .Columns(6).Width = 43
            .Columns(7).Width = 72
            .Columns(8).Width = 43
            .Columns(9).Width = 72
            .Columns(10).Width = 43
            .Columns(11).Width = 72
            .Columns(12).Width = 43
            .Columns(13).Width = 72
            .Columns(14).Width = 43
            .Columns(15).Width = 72
            .Columns(16).Width = 43
            '************************************************
            .ColumnHeadersDefaultCellStyle.Font = g_fFontA9
            .DefaultCellStyle.Font = g_fFontC9
        End With

        ' The flag controls reuse exactly the coordinates of the I/O selector row and option row
        ' above.
        SetPosII(lblMCateDFlag, 6, 14, 101, 15, 9)
        lblMCateDFlag.Text = LoadLangString("0211")
        SetPosII(lblSCateDFlag, 353, 14, 117, 15, 9)
        lblSCateDFlag.Text = LoadLangString("0217")
        SetPosII(lblDisplayDFlag, 716, 14, 48, 15, 9)
        lblDisplayDFlag.Text = LoadLangString("0229")
        cboMCateDFlag.SetBounds(109, 10, 230, 23)
        cboMCateDFlag.Font = g_fFontA9
        cboSCateDFlag.SetBounds(472, 10, 230, 23)
        cboSCateDFlag.Font = g_fFontA9
        cboDisplayDFlag.SetBounds(766, 10, 76, 23)
        cboDisplayDFlag.Font = g_fFontA9
        optFlagTop.SetBounds(6, 40, 84, 19)
        optFlagTop.Font = g_fFontA9
        optFlagBottom.SetBounds(107, 40, 98, 19)
        optFlagBottom.Font = g_fFontA9

        With GridDigitalFlagDisplay
            .Location = New System.Drawing.Point(6, 68)
            .Height = SSTabDigital.Height - 105
            .Width = 943                                            '949-6
            ' There are 16 columns in eight wide/narrow pairs, with no tag column. They add up to
            ' 922 against a width of 943, the same 21-pixel margin as the I/O grid.
            .Columns(0).Width = 73
            .Columns(1).Width = 43
            .Columns(2).Width = 73
            .Columns(3).Width = 43
            .Columns(4).Width = 72
            .Columns(5).Width = 43
            .Columns(6).Width = 72
            .Columns(7).Width = 43
            .Columns(8).Width = 72
            .Columns(9).Width = 43
            .Columns(10).Width = 72
            .Columns(11).Width = 43
            .Columns(12).Width = 72
            .Columns(13).Width = 43
            .Columns(14).Width = 72
            .Columns(15).Width = 43
            '***********************************************
            .ColumnHeadersDefaultCellStyle.Font = g_fFontA9
            .DefaultCellStyle.Font = g_fFontC9
        End With

        ' Label12 and GridShiftRegister use fixed positions that are independent of the tab size.
        SetPos(Label12, 82, 35, 9)
        Label12.Text = sShiftRegister

        With GridShiftRegister
            ' Four pairs of 38 + 50 give 352 pixels of columns inside the 354-pixel grid.
            .SetBounds(82, 54, 354, 103)
            .Columns(0).Width = 38
            .Columns(1).Width = 50
            .Columns(2).Width = 38
            .Columns(3).Width = 50
            .Columns(4).Width = 38
            .Columns(5).Width = 50
            .Columns(6).Width = 38
            .Columns(7).Width = 50
            '***********************************************
            .ColumnHeadersDefaultCellStyle.Font = g_fFontA9
            .DefaultCellStyle.Font = g_fFontA9
        End With
    End Sub

    Private Sub SetAnalog()
        '*********************************************************
        SSTabAnalog.Location = New System.Drawing.Point(6, 6)
        ' The analog tab is sized from SSTabController in the same way as the digital tab.
        SSTabAnalog.Height = SSTabController.Height - 40
        SSTabAnalog.Width = SSTabController.Width - 20
        SSTabAnalog.Font = g_fFontA9
        SetPosII(lblMCateAIO, 6, 14, 101, 15, 9)
        lblMCateAIO.Text = LoadLangString("0211")
        SetPosII(lblSCateAIO, 353, 14, 117, 15, 9)
        lblSCateAIO.Text = LoadLangString("0217")
        SetPosII(lblDisplayAIO, 716, 14, 48, 15, 9)
        lblDisplayAIO.Text = LoadLangString("0229")
        cboMCateAIO.SetBounds(109, 10, 230, 23)
        cboMCateAIO.Font = g_fFontA9
        cboSCateAIO.SetBounds(472, 10, 230, 23)
        cboSCateAIO.Font = g_fFontA9
        cboDisplayAIO.SetBounds(766, 10, 76, 23)
        cboDisplayAIO.Font = g_fFontA9
        optAnalogInput.SetBounds(6, 40, 52, 19)
        optAnalogInput.Font = g_fFontA9
        optAnalogInput.Text = LoadLangString("0230")
        ' As on the digital page, the trailing comment gives the x as a difference of two
        ' positions.
        optAnalogOutput.SetBounds(81, 40, 61, 19)       '252-171
        optAnalogOutput.Font = g_fFontA9
        optAnalogOutput.Text = LoadLangString("0231")
        ' The format label and its combo box follow the two option buttons on the same y 40 row.
        lblFormat1.SetBounds(193, 42, 90, 15)           '423-230
        lblFormat1.Font = g_fFontA9
        lblFormat1.Text = LoadLangString("0236")
        cboFormat1.SetBounds(285, 38, 54, 23)
        cboFormat1.Font = g_fFontA9
        With GridAnalogDisplay
            .Location = New System.Drawing.Point(6, 68)
            .Height = SSTabAnalog.Height - 105
            .Width = 1013                                            '1019-6
            'Prevent 5290/5390, bottom two rows hidden
            If f_sModuleType = "5290" Or f_sModuleType = "5390" Then
                ' For these two module types the analog grid gives up 332 pixels of height so that
                ' GridAIQ fits below it. The shortened height is kept in m_iGridAnalogHeight; on
                ' the other branch that field is not assigned here.
                .Height = .Height - 332
                m_iGridAnalogHeight = .Height
                '*************************************
                With GridAIQ
                    ' GridAIQ has four fixed rows. Its three columns (67 + 50 + 50 = 167) fit its
                    ' 170-pixel width.
                    .SetBounds(6, 280, 170, 107)
                    .RowCount = 4
                    .Visible = True
                    .Columns(0).Width = 67
                    .Columns(1).Width = 50
                    .Columns(2).Width = 50
                    ' Rows alternate between m_GridCellBgColor and m_GridCellBgColor2. Rows 0 and
                    ' 1 get a fixed "mA" unit text in column 2, while rows 2 and 3 leave that cell
                    ' empty.
                    .Rows(0).Cells(0).Value = "AI0"
                    .Rows(0).Cells(1).Value = 0
                    .Rows(0).Cells(2).Value = "mA"
                    .Rows(0).Cells(0).Style.BackColor = m_GridCellBgColor
                    .Rows(0).Cells(1).Style.BackColor = m_GridCellBgColor
                    .Rows(0).Cells(2).Style.BackColor = m_GridCellBgColor
                    .Rows(1).Cells(0).Value = "AI1"
                    .Rows(1).Cells(1).Value = 0
                    .Rows(1).Cells(2).Value = "mA"
                    .Rows(1).Cells(0).Style.BackColor = m_GridCellBgColor2
                    .Rows(1).Cells(1).Style.BackColor = m_GridCellBgColor2
                    .Rows(1).Cells(2).Style.BackColor = m_GridCellBgColor2
                    .Rows(2).Cells(0).Value = "AI2"
                    .Rows(2).Cells(1).Value = 0
                    ' Rows 2 and 3 get a height of 21, which matches the 21-pixel spacing between
                    ' cboUnit1 (y 343) and cboUnit2 (y 364).
                    .Rows(2).Height = 21
                    .Rows(2).Cells(0).Style.BackColor = m_GridCellBgColor
                    .Rows(2).Cells(1).Style.BackColor = m_GridCellBgColor
                    .Rows(3).Cells(0).Value = "AI3"
                    .Rows(3).Cells(1).Value = 0
                    .Rows(3).Height = 21
                    .Rows(3).Cells(0).Style.BackColor = m_GridCellBgColor2
                    .Rows(3).Cells(1).Style.BackColor = m_GridCellBgColor2
                End With

                ' The x of 124 lines up with the start of GridAIQ's third column (6 + 67 + 50 =
                ' 123). The two unit combo boxes therefore sit over the empty unit cells of rows 2
                ' and 3.
                cboUnit1.SetBounds(124, 343, 51, 20)
                cboUnit2.SetBounds(124, 364, 51, 20)
            Else
                '*************************************
                GridAIQ.Visible = False
                ' For every other module type the unit combo boxes are hidden along with GridAIQ,
                ' and the analog grid keeps its full height.
                cboUnit1.Visible = False
                cboUnit2.Visible = False
            End If
            '********************************************
            .Columns(0).Width = 70
            ' The visible columns add up to 1010 inside the 1013-pixel width. Column 9 is hidden,
            ' so its 70 pixels take no space.
            .Columns(1).Width = 68
            .Columns(2).Width = 50
            .Columns(3).Width = 68
            .Columns(4).Width = 50
            .Columns(5).Width = 68
            .Columns(6).Width = 50
            .Columns(7).Width = 68
            .Columns(8).Width = 50
            .Columns(9).Width = 70
            .Columns(9).Visible = False 'added 2019/9/10
            .Columns(10).Width = 67
            .Columns(11).Width = 50
            .Columns(12).Width = 67
            .Columns(13).Width = 50
            .Columns(14).Width = 67
            .Columns(15).Width = 50
            .Columns(16).Width = 67
            .Columns(17).Width = 50
            '***********************************************
            .ColumnHeadersDefaultCellStyle.Font = g_fFontA9
            .DefaultCellStyle.Font = g_fFontC9
        End With
        '***********************************************************************************************
        SetPosII(lblMCateAFlag, 6, 14, 101, 15, 9)
        ' The analog flag selector row reuses the coordinates of the analog I/O selector row.
        lblMCateAFlag.Text = LoadLangString("0211")
        SetPosII(lblSCateAFlag, 353, 14, 117, 15, 9)
        lblSCateAFlag.Text = LoadLangString("0217")
        SetPosII(lblDisplayAFlag, 716, 14, 48, 15, 9)
        lblDisplayAFlag.Text = LoadLangString("0229")
        cboMCateAFlag.SetBounds(109, 10, 230, 23)
        cboMCateAFlag.Font = g_fFontA9
        cboSCateAFlag.SetBounds(472, 10, 230, 23)
        cboSCateAFlag.Font = g_fFontA9
        cboDisplayAFlag.SetBounds(766, 10, 76, 23)
        cboDisplayAFlag.Font = g_fFontA9
        optAnalogFlagTop.SetBounds(6, 40, 98, 19)
        optAnalogFlagTop.Font = g_fFontA9
        optAnalogFlagBottom.SetBounds(112, 40, 112, 19)
        optAnalogFlagBottom.Font = g_fFontA9
        ' The format label and combo box sit further right here (245 and 337, against 193 and 285
        ' above) because the two flag option buttons are wider than the input/output pair.
        lblFormat2.SetBounds(245, 42, 90, 15)
        lblFormat2.Font = g_fFontA9
        lblFormat2.Text = LoadLangString("0236")
        cboFormat2.SetBounds(337, 38, 54, 23)
        cboFormat2.Font = g_fFontA9

        With GridAnalogFlagDisplay
            .Location = New System.Drawing.Point(6, 68)
            .Height = SSTabAnalog.Height - 105
            ' The grid has the same 943 width as the digital flag grid. For module types "5290"
            ' and "5390" the next line takes 200 pixels off its height.
            .Width = 943                                            '949-6
            'Prevent 5290/5390, bottom two rows hidden
            If f_sModuleType = "5290" Or f_sModuleType = "5390" Then .Height = .Height - 200
            '********************************************
            .Columns(0).Width = 66
            ' These 16 columns add up to 922, which leaves the same 21-pixel margin as the other
            ' flag grid.
            .Columns(1).Width = 50
            .Columns(2).Width = 66
            .Columns(3).Width = 50
            .Columns(4).Width = 65
            .Columns(5).Width = 50
            .Columns(6).Width = 65
            .Columns(7).Width = 50
            .Columns(8).Width = 65
            .Columns(9).Width = 50
            .Columns(10).Width = 65
            .Columns(11).Width = 50
            .Columns(12).Width = 65
            .Columns(13).Width = 50
            .Columns(14).Width = 65
            .Columns(15).Width = 50
            '***********************************************
            .ColumnHeadersDefaultCellStyle.Font = g_fFontA9
            .DefaultCellStyle.Font = g_fFontC9
        End With
    End Sub

    Private Sub SetCategoryTags()
        ' Despite its name, iWidth holds the height shared by all six tag grids.
        Dim iWidth As Integer
        Dim iTopPos As Integer


        '**************************************************
        SetPosII(lblMCateAllTags, 10, 20, 101, 15, 9)
        lblMCateAllTags.Text = LoadLangString("0211")
        SetPosII(lblSCateAllTags, 366, 20, 117, 15, 9)
        lblSCateAllTags.Text = LoadLangString("0217")
        cboMCateAllTags.SetBounds(113, 16, 230, 23)
        cboMCateAllTags.Font = g_fFontA9
        cboSCateAllTags.SetBounds(485, 16, 230, 23)
        cboSCateAllTags.Font = g_fFontA9
        '**************************************************
        iTopPos = 53
        ' The tag page takes its height from TabSystemInfo, so that tab must be sized first.
        TabCateAllTags.Height = TabSystemInfo.Height
        lblAllTagsDI.Location = New System.Drawing.Point(10, iTopPos) 'GridTagDI
        lblAllTagsDI.Font = g_fFontA9
        lblAllTagsDI.Text = LoadLangString("1021")
        lblAllTagsDQ.Location = New System.Drawing.Point(332, iTopPos) 'GridTagDQ
        lblAllTagsDQ.Font = g_fFontA9
        lblAllTagsDQ.Text = LoadLangString("1020")
        lblAllTagsDFlag.Location = New System.Drawing.Point(654, iTopPos) 'GridTagDFlag
        lblAllTagsDFlag.Font = g_fFontA9
        lblAllTagsDFlag.Text = LoadLangString("1024")
        ' This gives two rows of grids sharing the page height less 123 pixels of labels and gaps.
        ' With Option Strict Off, the Double result is rounded into the Integer. Example: a height
        ' of 600 gives (600 - 53 - 70) / 2 = 238.5, which becomes 238 under banker's rounding.
        iWidth = (TabCateAllTags.Height - iTopPos - 70) / 2
        ' The grids start 20 pixels below their labels. In the 600 example the first row occupies
        ' y 73 to 311.
        iTopPos = iTopPos + 20
        With GridTagDI
            .Location = New System.Drawing.Point(10, iTopPos)
            .Height = iWidth
            ' All three columns are 311 wide, at x 10, 332 and 654, leaving 11-pixel gaps between
            ' them.
            .Width = 311
            .DefaultCellStyle.Font = g_fFontC9
        End With
        With GridTagDQ
            .Location = New System.Drawing.Point(332, iTopPos)
            .Height = iWidth
            .Width = 311
            .DefaultCellStyle.Font = g_fFontC9
        End With
        With GridTagDFlag
            .Location = New System.Drawing.Point(654, iTopPos)
            .Height = iWidth
            .Width = 311
            .DefaultCellStyle.Font = g_fFontC9
        End With

        ' The second row's labels go 17 pixels below the first row of grids (238 + 90 = 328 in the
        ' example). The grids then start at 348 and end at 586, inside the 600-pixel page.
        iTopPos = iWidth + 90
        lblAllTagsAI.Location = New System.Drawing.Point(10, iTopPos)
        lblAllTagsAI.Font = g_fFontA9
        lblAllTagsAI.Text = LoadLangString("1023")
        lblAllTagsAQ.Location = New System.Drawing.Point(332, iTopPos)
        lblAllTagsAQ.Font = g_fFontA9
        lblAllTagsAQ.Text = LoadLangString("1022")
        lblAllTagsAFlag.Location = New System.Drawing.Point(654, iTopPos)
        lblAllTagsAFlag.Font = g_fFontA9
        lblAllTagsAFlag.Text = LoadLangString("1025")
        iTopPos = iTopPos + 20
        With GridTagAI
            .Location = New System.Drawing.Point(10, iTopPos)
            .Height = iWidth
            .Width = 311
            .DefaultCellStyle.Font = g_fFontC9
        End With
        With GridTagAQ
            .Location = New System.Drawing.Point(332, iTopPos)
            .Height = iWidth
            .Width = 311
            .DefaultCellStyle.Font = g_fFontC9
        End With
        With GridTagAFlag
            .Location = New System.Drawing.Point(654, iTopPos)
            .Height = iWidth
            .Width = 311
            .DefaultCellStyle.Font = g_fFontC9
        End With
    End Sub  'SetCategoryTag

    Private Sub SetFunctionBlock()
        '-----------------------------------------------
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

        ' The row at y 54 holds the format combo box and then two pairs of boxes. Each pair is a
        ' short box showing sAnalog or sDigital followed by a wide box captioned from key "0237".
        ' Each box starts one pixel before the previous one ends (66 + 71 = 137 against 136).
        cboFormat3.SetBounds(6, 54, 61, 23)
        cboFormat3.Font = g_fFontA9
        TextBox1.SetBounds(66, 54, 71, 21)
        TextBox1.Text = sAnalog
        TextBox1.Font = g_fFontA9
        txtAnalog.SetBounds(136, 54, 241, 21)
        txtAnalog.Text = LoadLangString("0237")
        txtAnalog.Font = g_fFontA9
        TextBox2.SetBounds(376, 54, 71, 21)
        TextBox2.Text = sDigital
        TextBox2.Font = g_fFontA9
        txtDigital.SetBounds(446, 54, 241, 21)
        txtDigital.Text = LoadLangString("0237")
        txtDigital.Font = g_fFontA9
        '***************************************
        TabFunBlock.Height = TabSystemInfo.Height
        With GridFunBlock
            .Location = New System.Drawing.Point(6, 73)
            .Height = TabFunBlock.Height - 80
            .Width = 701
            '*****************************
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
            '***********************************************
            .ColumnHeadersDefaultCellStyle.Font = g_fFontA9
            .DefaultCellStyle.Font = g_fFontC9
        End With
    End Sub
    '=======================Digital=============================
    Private Sub optInput_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optInput.Click
        ' This is the only handler here that also records TabDigital and TabIO as the current page
        ' pair.
        SSTabPageL1 = TabDigital    '2006.9.11 add
        SSTabPageL2 = TabIO
        StatusMessage.Text = ""
        Status2.Text = ""
        ' Each option is given its own run of consecutive addresses: DI 0–255, DO 256–383, flag
        ' top 384–639, flag bottom 640–895, DI force-on 1024–1279, DI force-off 1280–1535, DO
        ' force-on 1536–1663 and DO force-off 1664–1791.
        SetDigitalParams(1, 256, 0, GridDigitalDisplay)
        ' Input views (256 entries) keep column 16 at 43 pixels, while output views (128 entries)
        ' widen it to 61. This setting has to follow every selection because the previous option
        ' may have changed it.
        GridDigitalDisplay.Columns(16).Width = 43
        ' Every I/O option change clears m_flgSetGridDigitalDisplay after storing the new
        ' parameters.
        m_flgSetGridDigitalDisplay = False
    End Sub
    Private Sub optOutput_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optOutput.Click
        StatusMessage.Text = ""
        Status2.Text = ""
        ' Output selections pass a count of 128 starting at address 256, which is half the size of
        ' an input block.
        SetDigitalParams(2, 128, 256, GridDigitalDisplay)
        GridDigitalDisplay.Columns(16).Width = 61
        m_flgSetGridDigitalDisplay = False
    End Sub
    Private Sub optInputForceOn_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optInputForceOn.Click
        StatusMessage.Text = ""
        Status2.Text = ""
        SetDigitalParams(3, 256, 1024, GridDigitalDisplay)
        GridDigitalDisplay.Columns(16).Width = 43
        m_flgSetGridDigitalDisplay = False
    End Sub
    Private Sub optInputForceOff_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optInputForceOff.Click
        StatusMessage.Text = ""
        Status2.Text = ""
        SetDigitalParams(4, 256, 1280, GridDigitalDisplay)
        GridDigitalDisplay.Columns(16).Width = 43
        m_flgSetGridDigitalDisplay = False
    End Sub
    Private Sub optOutputForceOn_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optOutputForceOn.Click
        StatusMessage.Text = ""
        Status2.Text = ""
        SetDigitalParams(5, 128, 1536, GridDigitalDisplay)
        GridDigitalDisplay.Columns(16).Width = 61
        m_flgSetGridDigitalDisplay = False
    End Sub
    Private Sub optOutputForceOff_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optOutputForceOff.Click
        StatusMessage.Text = ""
        Status2.Text = ""
        SetDigitalParams(6, 128, 1664, GridDigitalDisplay)
        GridDigitalDisplay.Columns(16).Width = 61
        m_flgSetGridDigitalDisplay = False
    End Sub
    '---------------------------------------------------------------------------
    Private Sub optFlagTop_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optFlagTop.Click
        ' The flag options target GridDigitalFlagDisplay rather than GridDigitalDisplay. They
        ' leave the status text, column widths and m_flgSetGridDigitalDisplay unchanged.
        SetDigitalParams(7, 256, 384, GridDigitalFlagDisplay)
    End Sub
    Private Sub optFlagBottom_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optFlagBottom.Click
        SetDigitalParams(8, 256, 640, GridDigitalFlagDisplay)
    End Sub
    '-------------------------------------------------------------------------------
    Private Sub SetDigitalParams(ByVal iOption As Integer, ByVal iCount As Integer, ByVal iAddr As _
        Integer, ByRef GridPass As System.Windows.Forms.DataGridView)
        ' SetDigitalParams only records the selection. Setting f_flgDigitalRefresh marks that the
        ' digital display must be refreshed with the new option, count and address.
        f_flgDigitalRefresh = True
        m_iDigitalOption = iOption  '1~:DI, DO, DIForceOn, DIForceOff, DOForceOn, DOForceOff
        m_iDigitalCount = iCount
        m_iDigitalAddr = iAddr
        ' The grid reference is stored rather than copied, so later refresh work writes into
        ' whichever grid was passed by the most recent option handler.
        m_DigitalGridPass = GridPass
    End Sub
End Class
