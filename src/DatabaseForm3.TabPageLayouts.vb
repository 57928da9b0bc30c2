' Sizes, positions and styles the controls on several tab pages of the form: the Ethernet
' information page, the digital and analog I/O and flag pages, and the all-tags category page.
' Each Set method places controls at fixed pixel coordinates, applies the shared fonts g_fFontA9,
' g_fFontC9 and g_fFontT9, and fetches localized captions with LoadLangString by string ID. Sizes
' that are not fixed come from other controls. The digital and analog tab sets follow
' SSTabController, and the category page copies TabSystemInfo's height, so those controls need
' their final size before these methods run. SetAnalog also reads f_sModuleType to choose between
' two analog layouts and stores the shortened grid height in m_iGridAnalogHeight.
Partial Public Class DatabaseForm3
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Lays out the Ethernet page as caption/value rows, with captions at x 47 and 130 x 16 value
    ''' boxes at x 160, 30 px apart from y 70 to 220. The remote IP table and the timeout fields go
    ''' to the right.
    ''' </summary>
    Private Sub SetEthernet()

        ' The page gets the T9 font, but each value label below overrides it with g_fFontA9.
        TabEthernet.Font = g_fFontT9
        SetPos(lblTitle31, 47, 70, 9)
        SetPos(lblTitle34, 47, 130, 9)
        'INFO31
        lblEthernetMode.SetBounds(160, 70, 130, 16)
        lblEthernetMode.Font = g_fFontA9
        lblSelect.SetBounds(160, 130, 130, 16)
        lblSelect.Font = g_fFontA9

        ' The INFO32 block reuses the INFO31 coordinates (y 70 and 130, at x 47 and 160), so both
        ' blocks occupy the same area of their parents. lblTitle50 at x 294 sits just right of the
        ' value box, which ends at 160 + 130 = 290.
        SetPos(lblTitle32, 47, 70, 9)
        SetPos(lblTitle50, 294, 70, 9)

        SetPos(lblTitle33, 47, 100, 9)
        SetPos(lblTitle35, 47, 130, 9)
        SetPos(lblTitle36, 47, 160, 9)
        SetPos(lblTitle37, 47, 190, 9)
        SetPos(lblTitle38, 47, 220, 9)
        'INFO32
        lblNetID.SetBounds(160, 70, 130, 16)
        lblNetID.Font = g_fFontA9
        lblProtocol.SetBounds(160, 100, 130, 16)
        lblProtocol.Font = g_fFontA9
        lblLIPAddress.SetBounds(160, 130, 130, 16)
        lblLIPAddress.Font = g_fFontA9
        lblSubnetMask.SetBounds(160, 160, 130, 16)
        lblSubnetMask.Font = g_fFontA9
        lblGateway.SetBounds(160, 190, 130, 16)
        lblGateway.Font = g_fFontA9
        lblLocalPort.SetBounds(160, 220, 130, 16)
        lblLocalPort.Font = g_fFontA9
        'Remote IP Table
        grpRemoteIP.SetBounds(496, 61, 506, 188)
        grpRemoteIP.Font = g_fFontA9
        ' Column headers sit 30 px right of the values they title: 141 against 111 for IP, and 296
        ' against 266 for port.
        SetPos(lblTitleIP, 141, 17, 9)
        lblTitleIP.Font = g_fFontA9
        SetPos(lblTitlePort, 296, 17, 9)
        lblTitlePort.Font = g_fFontA9

        ' Seven rows spaced 19 px apart from y 33 to 147, with captions at x 60, IP values at x
        ' 111 and ports at x 266.
        SetPos(RemoteIPField1Label, 60, 33, 9) : RemoteIPField1Label.Font = g_fFontA9
        SetPos(lblIP2, 60, 52, 9) : lblIP2.Font = g_fFontA9
        SetPos(RemoteIPField3Label, 60, 71, 9) : RemoteIPField3Label.Font = g_fFontA9
        SetPos(RemoteIPField4Label, 60, 90, 9) : RemoteIPField4Label.Font = g_fFontA9
        SetPos(RemoteIPField5Label, 60, 109, 9) : RemoteIPField5Label.Font = g_fFontA9
        SetPos(RemoteIPField6Label, 60, 128, 9) : RemoteIPField6Label.Font = g_fFontA9
        SetPos(RemoteIPField7Label, 60, 147, 9) : RemoteIPField7Label.Font = g_fFontA9
        lblRIPAddress1.SetBounds(111, 33, 130, 16) : lblRIPAddress1.Font = g_fFontA9
        lblRIPAddress2.SetBounds(111, 52, 130, 16) : lblRIPAddress2.Font = g_fFontA9
        lblRIPAddress3.SetBounds(111, 71, 130, 16) : lblRIPAddress3.Font = g_fFontA9
        lblRIPAddress4.SetBounds(111, 90, 130, 16) : lblRIPAddress4.Font = g_fFontA9
        lblRIPAddress5.SetBounds(111, 109, 130, 16) : lblRIPAddress5.Font = g_fFontA9
        lblRIPAddress6.SetBounds(111, 128, 130, 16) : lblRIPAddress6.Font = g_fFontA9
        lblRIPAddress7.SetBounds(111, 147, 130, 16) : lblRIPAddress7.Font = g_fFontA9

        lblRemotePort1.SetBounds(266, 33, 130, 16) : lblRemotePort1.Font = g_fFontA9
        lblRemotePort2.SetBounds(266, 52, 130, 16) : lblRemotePort2.Font = g_fFontA9
        lblRemotePort3.SetBounds(266, 71, 130, 16) : lblRemotePort3.Font = g_fFontA9
        lblRemotePort4.SetBounds(266, 90, 130, 16) : lblRemotePort4.Font = g_fFontA9
        lblRemotePort5.SetBounds(266, 109, 130, 16) : lblRemotePort5.Font = g_fFontA9
        lblRemotePort6.SetBounds(266, 128, 130, 16) : lblRemotePort6.Font = g_fFontA9
        lblRemotePort7.SetBounds(266, 147, 130, 16) : lblRemotePort7.Font = g_fFontA9

        ' Each timeout entry is a caption, an 80 px value box and an ms unit. For example, the
        ' connect timeout value spans x 607 to 687 and its unit starts at 690. The response
        ' timeout repeats this at 741/874/956, and the poll delay sits under the first entry at y
        ' 299.
        SetPos(lblTitle41, 474, 272, 9) : lblTitle41.Font = g_fFontA9
        SetPos(lblTitle42, 741, 272, 9) : lblTitle42.Font = g_fFontA9
        SetPos(lblTitle43, 474, 299, 9) : lblTitle43.Font = g_fFontA9

        SetPos(lblms1, 690, 272, 9) : lblms1.Font = g_fFontA9
        SetPos(lblms2, 956, 272, 9) : lblms2.Font = g_fFontA9
        SetPos(lblms3, 690, 299, 9) : lblms3.Font = g_fFontA9

        lblConnectTimeout.SetBounds(607, 271, 80, 16) : lblConnectTimeout.Font = g_fFontA9
        lblResponseTimeout.SetBounds(874, 271, 80, 16) : lblResponseTimeout.Font = g_fFontA9
        lblDelayPolls.SetBounds(607, 299, 80, 16) : lblDelayPolls.Font = g_fFontA9


    End Sub
    ''' <summary>
    ''' Fits the digital tab set inside SSTabController and gives the I/O and flag pages the same
    ''' layout: a category/display header row, option buttons at y 40 and a grid from y 68. The
    ''' shift register grid follows.
    ''' </summary>
    Private Sub SetDigital()
        ' Inset 6 px at the top-left and shrunk by 40 px in height and 20 px in width, so it stays
        ' inside the controller. The grid heights below derive from this, so SSTabController must
        ' already be sized.
        SSTabDigital.Location = New Point(6, 6) : SSTabDigital.Height = SSTabController.Height - 40
        SSTabDigital.Width = SSTabController.Width - 20 : SSTabDigital.Font = g_fFontA9
        SetPosII(lblMCateDIO, 6, 14, 101, 15, 9) : lblMCateDIO.Text = LoadLangString("0211")
        SetPosII(lblSCateDIO, 353, 14, 117, 15, 9) : lblSCateDIO.Text = LoadLangString("0217")
        SetPosII(lblDisplayDIO, 716, 14, 48, 15, 9) : lblDisplayDIO.Text = LoadLangString("0229")
        cboMCateDIO.SetBounds(109, 10, 230, 23) : cboMCateDIO.Font = g_fFontA9
        cboSCateDIO.SetBounds(472, 10, 230, 23) : cboSCateDIO.Font = g_fFontA9
        cboDisplayDIO.SetBounds(766, 10, 76, 23) : cboDisplayDIO.Font = g_fFontA9
        ' Only the input and output options get localized text here; the force options keep their
        ' existing text.
        optInput.SetBounds(6, 40, 52, 19) : optInput.Font = g_fFontA9 : optInput.Text = LoadLangString("0230")
        optOutput.SetBounds(76, 40, 61, 19) : optOutput.Font = g_fFontA9 : optOutput.Text = LoadLangString("0231")
        optInputForceOn.SetBounds(155, 40, 105, 19) : optInputForceOn.Font = g_fFontA9
        optInputForceOff.SetBounds(278, 40, 104, 19) : optInputForceOff.Font = g_fFontA9
        optOutputForceOn.SetBounds(400, 40, 114, 19) : optOutputForceOn.Font = g_fFontA9
        optOutputForceOff.SetBounds(532, 40, 113, 19) : optOutputForceOff.Font = g_fFontA9
        With GridDigitalDisplay
            ' The grid fills the tab below y 68, less 105 px. For example, a 600 px controller
            ' gives a 560 px tab and a 455 px grid.
            .Location = New Point(6, 68) : .Height = SSTabDigital.Height - 105 : .Width = 1013
            ' A 70 px first column, then eight pairs of columns (73/43 twice, 72/43 six times): 70
            ' + 232 + 690 = 992 px of the 1013 px width.
            .Columns(0).Width = 70 : .Columns(1).Width = 73 : .Columns(2).Width = 43
            .Columns(3).Width = 73 : .Columns(4).Width = 43
            .Columns(5).Width = 72 : .Columns(6).Width = 43
            .Columns(7).Width = 72 : .Columns(8).Width = 43
            .Columns(9).Width = 72 : .Columns(10).Width = 43
            .Columns(11).Width = 72 : .Columns(12).Width = 43
            .Columns(13).Width = 72 : .Columns(14).Width = 43
            .Columns(15).Width = 72 : .Columns(16).Width = 43
            .ColumnHeadersDefaultCellStyle.Font = g_fFontA9 : .DefaultCellStyle.Font = g_fFontC9
        End With
        ' The flag page repeats the I/O page's header coordinates and captions, so both pages
        ' share one header layout.
        SetPosII(lblMCateDFlag, 6, 14, 101, 15, 9) : lblMCateDFlag.Text = LoadLangString("0211")
        SetPosII(lblSCateDFlag, 353, 14, 117, 15, 9) : lblSCateDFlag.Text = LoadLangString("0217")
        SetPosII(lblDisplayDFlag, 716, 14, 48, 15, 9) : lblDisplayDFlag.Text = LoadLangString("0229")
        cboMCateDFlag.SetBounds(109, 10, 230, 23) : cboMCateDFlag.Font = g_fFontA9
        cboSCateDFlag.SetBounds(472, 10, 230, 23) : cboSCateDFlag.Font = g_fFontA9
        cboDisplayDFlag.SetBounds(766, 10, 76, 23) : cboDisplayDFlag.Font = g_fFontA9
        optFlagTop.SetBounds(6, 40, 84, 19) : optFlagTop.Font = g_fFontA9
        optFlagBottom.SetBounds(107, 40, 97, 19) : optFlagBottom.Font = g_fFontA9
        optFlagRM.SetBounds(221, 40, 102, 19) : optFlagRM.Font = g_fFontA9

        With GridDigitalFlagDisplay
            ' Uses the same height rule as the I/O grid, but is 70 px narrower because it has no
            ' leading column.
            .Location = New Point(6, 68) : .Height = SSTabDigital.Height - 105 : .Width = 943
            ' Eight pairs, 73/43 twice and 72/43 six times, total 232 + 690 = 922 px of the 943 px
            ' width.
            .Columns(0).Width = 73 : .Columns(1).Width = 43
            .Columns(2).Width = 73 : .Columns(3).Width = 43
            .Columns(4).Width = 72 : .Columns(5).Width = 43
            .Columns(6).Width = 72 : .Columns(7).Width = 43
            .Columns(8).Width = 72 : .Columns(9).Width = 43
            .Columns(10).Width = 72 : .Columns(11).Width = 43
            .Columns(12).Width = 72 : .Columns(13).Width = 43
            .Columns(14).Width = 72 : .Columns(15).Width = 43
            .ColumnHeadersDefaultCellStyle.Font = g_fFontA9 : .DefaultCellStyle.Font = g_fFontC9
        End With
        ' The caption comes from sShiftRegister rather than LoadLangString.
        SetPos(Label12, 82, 35, 9) : Label12.Text = sShiftRegister
        ' Eight columns alternating 38 and 50 px total 4 x 88 = 352 px, inside the 354 px width.
        With GridShiftRegister : .SetBounds(82, 54, 354, 103)
            .Columns(0).Width = 38 : .Columns(1).Width = 50 : .Columns(2).Width = 38 : .Columns(3).Width = 50
            .Columns(4).Width = 38 : .Columns(5).Width = 50 : .Columns(6).Width = 38 : .Columns(7).Width = 50
            .ColumnHeadersDefaultCellStyle.Font = g_fFontA9 : .DefaultCellStyle.Font = g_fFontA9
        End With
    End Sub
    ''' <summary>
    ''' Mirrors SetDigital for the analog tab set, adding a format selector to each page. It also
    ''' applies a module-dependent layout in which some module types get a four-row AIQ grid below a
    ''' shortened analog grid.
    ''' </summary>
    Private Sub SetAnalog()
        SSTabAnalog.Location = New Point(6, 6) : SSTabAnalog.Height = SSTabController.Height - 40
        SSTabAnalog.Width = SSTabController.Width - 20 : SSTabAnalog.Font = g_fFontA9
        SetPosII(lblMCateAIO, 6, 14, 101, 15, 9) : lblMCateAIO.Text = LoadLangString("0211")
        SetPosII(lblSCateAIO, 353, 14, 117, 15, 9) : lblSCateAIO.Text = LoadLangString("0217")
        SetPosII(lblDisplayAIO, 716, 14, 48, 15, 9) : lblDisplayAIO.Text = LoadLangString("0229")
        cboMCateAIO.SetBounds(109, 10, 230, 23) : cboMCateAIO.Font = g_fFontA9
        cboSCateAIO.SetBounds(472, 10, 230, 23) : cboSCateAIO.Font = g_fFontA9
        cboDisplayAIO.SetBounds(766, 10, 76, 23) : cboDisplayAIO.Font = g_fFontA9
        optAnalogInput.SetBounds(6, 40, 52, 19) : optAnalogInput.Font = g_fFontA9 : optAnalogInput.Text = LoadLangString("0230")
        optAnalogOutput.SetBounds(81, 40, 61, 19) : optAnalogOutput.Font = g_fFontA9 : optAnalogOutput.Text = LoadLangString("0231")
        lblFormat1.SetBounds(193, 42, 90, 15) : lblFormat1.Font = g_fFontA9 : lblFormat1.Text = LoadLangString("0236")
        cboFormat1.SetBounds(285, 38, 54, 23) : cboFormat1.Font = g_fFontA9

        With GridAnalogDisplay
            .Location = New Point(6, 68) : .Height = SSTabAnalog.Height - 105 : .Width = 1013
            ' Module types 5290 and 5390 shorten the grid by 332 px to make room for GridAIQ at y
            ' 280. m_iGridAnalogHeight is assigned only in this branch, so other module types
            ' leave it unchanged.
            If (f_sModuleType = "5290" OrElse f_sModuleType = "5390") Then
                .Height = .Height - 332
                m_iGridAnalogHeight = .Height
                With GridAIQ
                    .SetBounds(6, 280, 170, 107)
                    ' Four fixed rows, AI0 to AI3, each starting at value 0, with alternating
                    ' background colors. Only AI0 and AI1 get "mA" as unit text; rows 2 and 3 are
                    ' 21 px high and leave their unit cell empty.
                    .RowCount = 4
                    .Visible = True
                    .Columns(0).Width = 67 : .Columns(1).Width = 50 : .Columns(2).Width = 50
                    .Rows(0).Cells(0).Value = "AI0" : .Rows(0).Cells(1).Value = 0 : .Rows(0).Cells(2).Value = "mA"
                    .Rows(0).Cells(0).Style.BackColor = m_GridCellBgColor
                    .Rows(0).Cells(1).Style.BackColor = m_GridCellBgColor
                    .Rows(0).Cells(2).Style.BackColor = m_GridCellBgColor
                    .Rows(1).Cells(0).Value = "AI1" : .Rows(1).Cells(1).Value = 0 : .Rows(1).Cells(2).Value = "mA"
                    .Rows(1).Cells(0).Style.BackColor = m_GridCellBgColor2
                    .Rows(1).Cells(1).Style.BackColor = m_GridCellBgColor2
                    .Rows(1).Cells(2).Style.BackColor = m_GridCellBgColor2
                    .Rows(2).Cells(0).Value = "AI2" : .Rows(2).Cells(1).Value = 0 : .Rows(2).Height = 21
                    .Rows(2).Cells(0).Style.BackColor = m_GridCellBgColor
                    .Rows(2).Cells(1).Style.BackColor = m_GridCellBgColor
                    .Rows(3).Cells(0).Value = "AI3" : .Rows(3).Cells(1).Value = 0 : .Rows(3).Height = 21
                    .Rows(3).Cells(0).Style.BackColor = m_GridCellBgColor2
                    .Rows(3).Cells(1).Style.BackColor = m_GridCellBgColor2
                End With
                ' The combos start at x 124, just past 6 + 67 + 50, where the third column begins.
                ' They are 21 px apart, matching the heights of rows 2 and 3, so they sit over
                ' those rows' empty unit cells.
                cboUnit1.SetBounds(124, 343, 51, 20) : cboUnit2.SetBounds(124, 364, 51, 20)
            Else
                ' Other module types hide the AIQ grid and both unit combos.
                GridAIQ.Visible = False : cboUnit1.Visible = False : cboUnit2.Visible = False
            End If
            ' Column 9 is hidden, so the visible width is 70 + 4 x (68 + 50) + 4 x (67 + 50) =
            ' 1010 px of the 1013 px width.
            .Columns(0).Width = 70 : .Columns(1).Width = 68 : .Columns(2).Width = 50 : .Columns(3).Width = 68
            .Columns(4).Width = 50 : .Columns(5).Width = 68 : .Columns(6).Width = 50 : .Columns(7).Width = 68
            .Columns(8).Width = 50 : .Columns(9).Width = 70 : .Columns(9).Visible = False : .Columns(10).Width = 67
            .Columns(11).Width = 50 : .Columns(12).Width = 67 : .Columns(13).Width = 50 : .Columns(14).Width = 67
            .Columns(15).Width = 50 : .Columns(16).Width = 67 : .Columns(17).Width = 50
            .ColumnHeadersDefaultCellStyle.Font = g_fFontA9 : .DefaultCellStyle.Font = g_fFontC9
        End With
        SetPosII(lblMCateAFlag, 6, 14, 101, 15, 9) : lblMCateAFlag.Text = LoadLangString("0211")
        SetPosII(lblSCateAFlag, 353, 14, 117, 15, 9) : lblSCateAFlag.Text = LoadLangString("0217")
        SetPosII(lblDisplayAFlag, 716, 14, 48, 15, 9) : lblDisplayAFlag.Text = LoadLangString("0229")
        cboMCateAFlag.SetBounds(109, 10, 230, 23) : cboMCateAFlag.Font = g_fFontA9
        cboSCateAFlag.SetBounds(472, 10, 230, 23) : cboSCateAFlag.Font = g_fFontA9
        cboDisplayAFlag.SetBounds(766, 10, 76, 23) : cboDisplayAFlag.Font = g_fFontA9
        optAnalogFlagTop.SetBounds(6, 40, 97, 19) : optAnalogFlagTop.Font = g_fFontA9
        optAnalogFlagBottom.SetBounds(112, 40, 110, 19) : optAnalogFlagBottom.Font = g_fFontA9
        optAnalogFlagRAM.SetBounds(231, 40, 115, 19) : optAnalogFlagRAM.Font = g_fFontA9
        ' The format caption and combo sit right of the three flag options, which end at 231 + 115
        ' = 346.
        lblFormat2.SetBounds(380, 42, 90, 15) : lblFormat2.Font = g_fFontA9 : lblFormat2.Text = LoadLangString("0236")
        cboFormat2.SetBounds(472, 38, 54, 23) : cboFormat2.Font = g_fFontA9

        With GridAnalogFlagDisplay
            .Location = New Point(6, 68) : .Height = SSTabAnalog.Height - 105 : .Width = 943
            ' For the same module types the flag grid loses 200 px, less than the 332 px taken
            ' from the I/O grid.
            If (f_sModuleType = "5290" OrElse f_sModuleType = "5390") Then .Height = .Height - 200

            ' Pairs of 66/50 twice and 65/50 six times give 232 + 690 = 922 px of the 943 px
            ' width.
            .Columns(0).Width = 66 : .Columns(1).Width = 50 : .Columns(2).Width = 66 : .Columns(3).Width = 50
            .Columns(4).Width = 65 : .Columns(5).Width = 50 : .Columns(6).Width = 65 : .Columns(7).Width = 50
            .Columns(8).Width = 65 : .Columns(9).Width = 50 : .Columns(10).Width = 65 : .Columns(11).Width = 50
            .Columns(12).Width = 65 : .Columns(13).Width = 50 : .Columns(14).Width = 65 : .Columns(15).Width = 50
            .ColumnHeadersDefaultCellStyle.Font = g_fFontA9 : .DefaultCellStyle.Font = g_fFontC9
        End With
    End Sub

    ''' <summary>
    ''' Splits the all-tags page into a digital row and an analog row, each with four 311 px grids
    ''' at x 10, 332, 654 and 976 (311 px plus an 11 px gap), and a caption above each grid.
    ''' </summary>
    Private Sub SetCategoryTags()
        ' Top and the later Height are locals that shadow the form's own Top and Height properties
        ' inside this method.
        Dim Top As Integer

        SetPosII(lblMCateAllTags, 10, 20, 101, 15, 9)
        lblMCateAllTags.Text = LoadLangString("0211")
        SetPosII(lblSCateAllTags, 366, 20, 117, 15, 9)
        lblSCateAllTags.Text = LoadLangString("0217")

        cboMCateAllTags.SetBounds(113, 16, 230, 23) : cboMCateAllTags.Font = g_fFontA9
        cboSCateAllTags.SetBounds(485, 16, 230, 23) : cboSCateAllTags.Font = g_fFontA9

        ' Set digital tag table's position
        Top = 53
        ' Copies TabSystemInfo's height, so that page must be sized first; every grid height below
        ' derives from it.
        TabCateAllTags.Height = TabSystemInfo.Height
        lblAllTagsDI.Location = New Point(10, Top)
        lblAllTagsDI.Font = g_fFontA9
        lblAllTagsDI.Text = LoadLangString("1021")
        lblAllTagsDQ.Location = New Point(332, Top)
        lblAllTagsDQ.Font = g_fFontA9
        lblAllTagsDQ.Text = LoadLangString("1020")
        lblAllTagsDFlag.Location = New Point(654, Top)
        lblAllTagsDFlag.Font = g_fFontA9
        lblAllTagsDFlag.Text = LoadLangString("1024")
        lblAllTagsDFlagRM.Location = New Point(976, Top)
        lblAllTagsDFlagRM.Font = g_fFontA9
        ' The RM caption reuses flag string 1024 with a suffix instead of having its own string
        ' ID.
        lblAllTagsDFlagRM.Text = LoadLangString("1024") & " (RM)"
        ' Half of what remains after the 53 px header and another 70 px. For example, 600 gives
        ' (600 - 53 - 70) / 2 = 238.5, which CInt rounds to the even 238.
        Dim Height As Integer = CInt((TabCateAllTags.Height - Top - 70) / 2)
        ' Grids start 20 px below their captions.
        Top = Top + 20
        With GridTagDI
            .Location = New Point(10, Top)
            .Height = Height : .Width = 311 : .DefaultCellStyle.Font = g_fFontC9
        End With

        With GridTagDQ
            .Location = New Point(332, Top) : .Height = Height
            .Width = 311 : .DefaultCellStyle.Font = g_fFontC9
        End With

        With GridTagDFlag
            .Location = New Point(654, Top) : .Height = Height
            .Width = 311 : .DefaultCellStyle.Font = g_fFontC9
        End With
        With GridTagDFlagRM
            .Location = New Point(976, Top) : .Height = Height
            .Width = 311 : .DefaultCellStyle.Font = g_fFontC9
        End With

        ' Set analog tag table's position
        Top = Height + 90
        ' Analog captions start at Height + 90, which is 17 px below the digital grids' bottom at
        ' 73 + Height. With Height 238 they sit at 328, and the grids run from 348 to 586, 14 px
        ' above the bottom of a 600 px page.
        lblAllTagsAI.Location = New Point(10, Top)
        lblAllTagsAI.Font = g_fFontA9
        lblAllTagsAI.Text = LoadLangString("1023")
        lblAllTagsAQ.Location = New Point(332, Top)
        lblAllTagsAQ.Font = g_fFontA9
        lblAllTagsAQ.Text = LoadLangString("1022")
        lblAllTagsAFlag.Location = New Point(654, Top)
        lblAllTagsAFlag.Font = g_fFontA9
        lblAllTagsAFlag.Text = LoadLangString("1025")
        lblAllTagsAFlagRAM.Location = New Point(976, Top)
        lblAllTagsAFlagRAM.Font = g_fFontA9
        ' The RAM caption likewise reuses analog flag string 1025 with a suffix.
        lblAllTagsAFlagRAM.Text = LoadLangString("1025") & " (RAM)"
        Top = Top + 20
        With GridTagAI
            .Location = New Point(10, Top)
            .Height = Height : .Width = 311 : .DefaultCellStyle.Font = g_fFontC9
        End With

        With GridTagAQ
            .Location = New Point(332, Top) : .Height = Height
            .Width = 311 : .DefaultCellStyle.Font = g_fFontC9
        End With

        With GridTagAFlag
            .Location = New Point(654, Top) : .Height = Height
            .Width = 311 : .DefaultCellStyle.Font = g_fFontC9
        End With
        ' The last grid ends at 976 + 311 = 1287 px, the full width this layout spans.
        With GridTagAFlagRAM
            .Location = New Point(976, Top) : .Height = Height
            .Width = 311 : .DefaultCellStyle.Font = g_fFontC9
        End With

    End Sub

End Class
