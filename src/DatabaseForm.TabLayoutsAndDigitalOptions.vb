' Lays out the digital, analog, all-tags and function-block tabs of the form with fixed pixel
' bounds, shared fonts and captions from LoadLangString, and handles the option buttons that pick
' which data view is wanted. The layout routines size their grids from the current height of
' SSTabController or TabSystemInfo, so those containers must already have their final size when
' the routines run. The click handlers do not fill any grid themselves: SetDigitalParams and
' SetAnalogParams only store an option code, a count, a start address and the target grid in form
' fields and raise f_flgDigitalRefresh. Some digital handlers also adjust column 16 of
' GridDigitalDisplay and clear m_flgSetGridDigitalDisplay.
Option Strict Off
Option Explicit On

Partial Public Class DatabaseForm
	Inherits System.Windows.Forms.Form
	
	'// Set up the digital screens
	Private Sub SetDigital()
		' The digital tab fills its parent less a margin, e.g. a 600 x 1050 SSTabController gives
		' a 560 x 1030 SSTabDigital, and the grids below take their heights from this value.
		SSTabDigital.Location = New System.Drawing.Point(6, 6)
		SSTabDigital.Height = SSTabController.Height - 40
		SSTabDigital.Width = SSTabController.Width - 20
		SSTabDigital.Font = g_fFontA9
		
		SetPosII(lblMCateDIO, 6, 14, 101, 15, 9)
		lblMCateDIO.Text = LoadLangString("0211")
		
		SetPosII(lblSCateDIO, 353, 14, 117, 15, 9)
		lblSCateDIO.Text = LoadLangString("0217")
		
		SetPosII(lblDisplayDIO, 716, 14, 48, 15, 9)
		lblDisplayDIO.Text = LoadLangString("0229")
		
		' The three combo boxes sit just right of their labels at x 109, 472 and 766, ending at
		' 339, 702 and 842 on the same header row.
		cboMCateDIO.SetBounds(109, 10, 230, 23)
		cboMCateDIO.Font = g_fFontA9
		
		cboSCateDIO.SetBounds(472, 10, 230, 23)
		cboSCateDIO.Font = g_fFontA9
		
		cboDisplayDIO.SetBounds(766, 10, 76, 23)
		cboDisplayDIO.Font = g_fFontA9
		
		' Six option buttons share the row at y 40, each starting 18 px after the previous one
		' ends (58→76, 137→155, 260→278, 382→400, 514→532).
		optInput.SetBounds(6, 40, 52, 19)
		optInput.Font = g_fFontA9
		optInput.Text = LoadLangString("0230")
		
		optOutput.SetBounds(76, 40, 61, 19)
		optOutput.Font = g_fFontA9
		optOutput.Text = LoadLangString("0231")
		
		optInputForceOn.SetBounds(155, 40, 105, 19)
		optInputForceOn.Font = g_fFontA9
		
		optInputForceOff.SetBounds(278, 40, 104, 19)
		optInputForceOff.Font = g_fFontA9
		
		optOutputForceOn.SetBounds(400, 40, 114, 19)
		optOutputForceOn.Font = g_fFontA9
		
		optOutputForceOff.SetBounds(532, 40, 113, 19)
		optOutputForceOff.Font = g_fFontA9
		
		With GridDigitalDisplay
			'Position the Grids in the tabs
			.Location = New System.Drawing.Point(6, 68)
			' The grid starts at y 68 and is 105 px shorter than the tab, so a 560 px tab gives a
			' 455 px grid ending at 523.
			.Height = SSTabDigital.Height - 105
			.Width = 1013
			' Seventeen columns: column 0 takes its width from the constant WM_WINDOWPOSCHANGING,
			' then eight pairs of a wide (72 or 73) and a narrow (43) column; the click handlers
			' later set column 16 to 43 or 61.
			.Columns(0).Width = WM_WINDOWPOSCHANGING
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
			
			.ColumnHeadersDefaultCellStyle.Font = g_fFontA9
			.DefaultCellStyle.Font = g_fFontC9
			
		End With
		
		
		' The flag controls repeat the I/O header coordinates exactly, so a layout change to one
		' set should be made to the other as well.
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
			'Position the Grids in the tabs
			.Location = New System.Drawing.Point(6, 68)
			.Height = SSTabDigital.Height - 105
			.Width = 943
			
			' Unlike GridDigitalDisplay, the flag grid has no leading column: 16 columns in eight
			' wide/narrow pairs in a 943 px width.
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
			
			.ColumnHeadersDefaultCellStyle.Font = g_fFontA9
			.DefaultCellStyle.Font = g_fFontC9
			
		End With
		
		
		' The caption comes from the sShiftRegister value rather than from LoadLangString.
		SetPos(Label12, 82, 35, 9)
		Label12.Text = sShiftRegister
		
		With GridShiftRegister
			'Position the Grids in the tabs
			.SetBounds(82, 54, 354, 103)
			.Columns(0).Width = 38
			.Columns(1).Width = 50
			.Columns(2).Width = 38
			.Columns(3).Width = 50
			.Columns(4).Width = 38
			.Columns(5).Width = 50
			.Columns(6).Width = 38
			.Columns(7).Width = 50
			
			.ColumnHeadersDefaultCellStyle.Font = g_fFontA9
			.DefaultCellStyle.Font = g_fFontA9
			
		End With
	End Sub
	
	Private Sub SetAnalog()
		' Mirrors SetDigital for the analog tab, using the same header coordinates and language
		' keys for the category and display controls.
		SSTabAnalog.Location = New System.Drawing.Point(6, 6)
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
		
		' The output option starts at x 81 here, against 76 on the digital tab.
		optAnalogOutput.SetBounds(81, 40, 61, 19)
		optAnalogOutput.Font = g_fFontA9
		optAnalogOutput.Text = LoadLangString("0231")
		
		lblFormat1.SetBounds(193, 42, 90, 15)
		lblFormat1.Font = g_fFontA9
		lblFormat1.Text = LoadLangString("0236")
		
		cboFormat1.SetBounds(285, 38, 54, 23)
		cboFormat1.Font = g_fFontA9
		
		With GridAnalogDisplay
			'the Location of the grid on the Tab Control
			.Location = New System.Drawing.Point(6, 68)
			' The height is worked out as in SetDigital before the module-type check below
			' shortens it.
			.Height = SSTabAnalog.Height - 105
			.Width = 1013
			
			' For module type "5190" the grid loses another 332 px to leave room for GridAIQ, and
			' the shortened height is kept in m_iGridAnalogHeight; e.g. a 560 px tab gives 455 -
			' 332 = 123 px. Any other type hides GridAIQ and both unit combos.
			If f_sModuleType = "5190" Then
				.Height = .Height - 332
				m_iGridAnalogHeight = .Height
				'Set the Position of the Grid AIQ on the Analog TAb control
				With GridAIQ
					.SetBounds(6, 280, 170, 107)
					' Four rows AI0 to AI3 with a zero value, colours alternating between
					' m_GridCellBgColor and m_GridCellBgColor2; only rows 0 and 1 get "mA" text in
					' column 2, while rows 2 and 3 are fixed at 21 px and leave column 2
					' uncoloured.
					.RowCount = 4
					.Visible = True
					.Columns(0).Width = 67 'AIQ column widths
					.Columns(1).Width = 50
					.Columns(2).Width = 50
					.Rows(0).Cells(0).Value = "AI0" 'AIQ First row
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
					.Rows(2).Height = 21
					.Rows(2).Cells(0).Style.BackColor = m_GridCellBgColor
					.Rows(2).Cells(1).Style.BackColor = m_GridCellBgColor
					
					.Rows(3).Cells(0).Value = "AI3"
					.Rows(3).Cells(1).Value = 0
					.Rows(3).Height = 21
					.Rows(3).Cells(0).Style.BackColor = m_GridCellBgColor2
					.Rows(3).Cells(1).Style.BackColor = m_GridCellBgColor2
					
				End With
				'Position the unit drop downs beside the AIQ grid
				cboUnit1.SetBounds(124, 343, 51, 20)
				' Both unit combos lie inside GridAIQ's rectangle (x 6 to 176, y 280 to 387), in
				' its lower part, where the rows without unit text are drawn.
				cboUnit2.SetBounds(124, 364, 51, 20)
				
			Else
				GridAIQ.Visible = False
				cboUnit1.Visible = False
				cboUnit2.Visible = False
			End If
			
			' Eighteen columns: column 0, then pairs 1 to 8, a hidden column 9 that still gets a
			' width, then pairs 10 to 17.
			.Columns(0).Width = WM_WINDOWPOSCHANGING
			.Columns(1).Width = 68
			.Columns(2).Width = 50
			.Columns(3).Width = 68
			.Columns(4).Width = 50
			.Columns(5).Width = 68
			.Columns(6).Width = 50
			.Columns(7).Width = 68
			.Columns(8).Width = 50
			.Columns(9).Width = WM_WINDOWPOSCHANGING
			.Columns(9).Visible = False
			.Columns(10).Width = 67
			.Columns(11).Width = 50
			.Columns(12).Width = 67
			.Columns(13).Width = 50
			.Columns(14).Width = 67
			.Columns(15).Width = 50
			.Columns(16).Width = 67
			.Columns(17).Width = 50
			
			.ColumnHeadersDefaultCellStyle.Font = g_fFontA9
			.DefaultCellStyle.Font = g_fFontC9
			
		End With
		
		' The analog flag header uses the same coordinates and language keys as the other three
		' tabs.
		SetPosII(lblMCateAFlag, 6, 14, 101, 15, 9)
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
		
		' lblFormat2 sits further right than lblFormat1 (245 against 193) because the flag option
		' buttons are wider and end at x 224.
		lblFormat2.SetBounds(245, 42, 90, 15)
		lblFormat2.Font = g_fFontA9
		lblFormat2.Text = LoadLangString("0236")
		
		cboFormat2.SetBounds(337, 38, 54, 23)
		cboFormat2.Font = g_fFontA9
		
		With GridAnalogFlagDisplay
			'the Location of the grid on the Tab Control
			.Location = New System.Drawing.Point(6, 68)
			.Height = SSTabAnalog.Height - 105
			.Width = 943
			
			' Sixteen columns in eight wide/narrow pairs, matching the column count of
			' GridDigitalFlagDisplay.
			.Columns(0).Width = 66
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
			
			.ColumnHeadersDefaultCellStyle.Font = g_fFontA9
			.DefaultCellStyle.Font = g_fFontC9
			
		End With
	End Sub
	
	
	''' <summary>
	''' Stacks two bands of three equal grids, digital (DI, DQ, flags) above analog (AI, AQ, flags),
	''' in columns at x 10, 332 and 654, each 311 px wide with an 11 px gap.
	''' </summary>
	Private Sub SetCategoryTags()
		
		Dim X As Integer
		' Despite its prefix this is an Integer that holds the running top y of each label or grid
		' row.
		Dim sglMajorBottom As Integer
		sglMajorBottom = 53
		
		SetPosII(lblMCateAllTags, 10, 20, 101, 15, 9)
		lblMCateAllTags.Text = LoadLangString("0211")
		
		
		SetPosII(lblSCateAllTags, 366, 20, 117, 15, 9)
		lblSCateAllTags.Text = LoadLangString("0217")
		
		cboMCateAllTags.SetBounds(113, 16, 230, 23)
		cboMCateAllTags.Font = g_fFontA9
		cboSCateAllTags.SetBounds(485, 16, 230, 23)
		cboSCateAllTags.Font = g_fFontA9
		
		' TabCateAllTags is given TabSystemInfo's height, so TabSystemInfo must be sized before
		' this runs.
		TabCateAllTags.Height = TabSystemInfo.Height
		
		lblAllTagsDI.Location = New System.Drawing.Point(10, sglMajorBottom)
		lblAllTagsDI.Font = g_fFontA9
		lblAllTagsDI.Text = LoadLangString("1021")
		
		lblAllTagsDQ.Location = New System.Drawing.Point(332, sglMajorBottom)
		lblAllTagsDQ.Font = g_fFontA9
		lblAllTagsDQ.Text = LoadLangString("1020")
		
		
		lblAllTagsDFlag.Location = New System.Drawing.Point(654, sglMajorBottom)
		lblAllTagsDFlag.Font = g_fFontA9
		lblAllTagsDFlag.Text = LoadLangString("1024")
		
		' Each grid band gets half of what remains below the first label row after subtracting
		' WM_WINDOWPOSCHANGING; the Double result of / is rounded when stored in the Integer X.
		X = (TabCateAllTags.Height - sglMajorBottom - WM_WINDOWPOSCHANGING) / 2
		' The upper grids start 20 px below their labels, at y 73, and end at 73 + X.
		sglMajorBottom = sglMajorBottom + 20
		
		With GridTagDI
			.Location = New System.Drawing.Point(10, sglMajorBottom)
			.Height = X
			.Width = 311
			.DefaultCellStyle.Font = g_fFontC9
		End With
		
		With GridTagDQ
			.Location = New System.Drawing.Point(332, sglMajorBottom)
			.Height = X
			.Width = 311
			.DefaultCellStyle.Font = g_fFontC9
		End With
		
		With GridTagDFlag
			.Location = New System.Drawing.Point(654, sglMajorBottom)
			.Height = X
			.Width = 311
			.DefaultCellStyle.Font = g_fFontC9
		End With
		
		' The analog labels go at X + 90, 17 px below the upper grids' bottom edge, and their
		' grids at X + 110, ending at 2X + 110.
		sglMajorBottom = X + 90
		
		lblAllTagsAI.Location = New System.Drawing.Point(10, sglMajorBottom)
		lblAllTagsAI.Font = g_fFontA9
		lblAllTagsAI.Text = LoadLangString("1023")
		
		lblAllTagsAQ.Location = New System.Drawing.Point(332, sglMajorBottom)
		lblAllTagsAQ.Font = g_fFontA9
		lblAllTagsAQ.Text = LoadLangString("1022")
		
		lblAllTagsAFlag.Location = New System.Drawing.Point(654, sglMajorBottom)
		lblAllTagsAFlag.Font = g_fFontA9
		lblAllTagsAFlag.Text = LoadLangString("1025")
		
		sglMajorBottom = sglMajorBottom + 20
		
		With GridTagAI
			.Location = New System.Drawing.Point(10, sglMajorBottom)
			.Height = X
			.Width = 311
			.DefaultCellStyle.Font = g_fFontC9
		End With
		
		With GridTagAQ
			.Location = New System.Drawing.Point(332, sglMajorBottom)
			.Height = X
			.Width = 311
			.DefaultCellStyle.Font = g_fFontC9
		End With
		
		With GridTagAFlag
			.Location = New System.Drawing.Point(654, sglMajorBottom)
			.Height = X
			.Width = 311
			.DefaultCellStyle.Font = g_fFontC9
		End With
		
	End Sub
	
	Private Sub SetFunctionBlock()
		' Sixteen function-block options in two rows of eight at y 8 and y 28, with the same eight
		' x positions in both rows.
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
		
		cboFormat3.SetBounds(6, 54, 61, 23)
		cboFormat3.Font = g_fFontA9
		
		TextBox1.SetBounds(66, 54, 71, 21)
		' TextBox1 and TextBox2 show the sAnalog and sDigital values, each followed by a wider box
		' with text from language key "0237".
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
		
		' As in SetCategoryTags, this tab follows TabSystemInfo's height, and the grid below is 80
		' px shorter than the tab.
		TabFunBlock.Height = TabSystemInfo.Height
		
		With GridFunBlock
			.Location = New System.Drawing.Point(6, 73)
			.Height = TabFunBlock.Height - 80
			.Width = 701
			' Eleven columns of 60 px, except columns 1 and 6, which take their width from
			' WM_WINDOWPOSCHANGING.
			.Columns(0).Width = 60
			.Columns(1).Width = WM_WINDOWPOSCHANGING
			.Columns(2).Width = 60
			.Columns(3).Width = 60
			.Columns(4).Width = 60
			.Columns(5).Width = 60
			.Columns(6).Width = WM_WINDOWPOSCHANGING
			.Columns(7).Width = 60
			.Columns(8).Width = 60
			.Columns(9).Width = 60
			.Columns(10).Width = 60
			
			.ColumnHeadersDefaultCellStyle.Font = g_fFontA9
			.DefaultCellStyle.Font = g_fFontC9
		End With
	End Sub
	
    Private Sub optInput_Click(ByVal sender As System.Object, ByVal eventArgs As System.EventArgs) Handles optInput.Click
		' Among the handlers shown, only this one also records the tab pages in SSTabPageL1 and
		' SSTabPageL2.
		SSTabPageL1 = TabDigital
		SSTabPageL2 = TabIO
		StatusMessage.Text = ""
		Status2.Text = ""
		' The digital views use contiguous address ranges: inputs 0–255, outputs 256–383, flags
		' 384–639 and 640–895, input force on 1024–1279, input force off 1280–1535, output force
		' on 1536–1663, output force off 1664–1791.
		Call SetDigitalParams(eDigitalOption.DigitalInput, 256, 0, GridDigitalDisplay)
		With GridDigitalDisplay 
			' Column 16 is set to 43 px in every input view and to 61 px in every output view,
			' because several options share this grid.
			.Columns(16).Width = 43
		End With
		' Clearing this flag is repeated in every I/O handler; the two flag handlers below leave
		' it, and the status texts, untouched.
		m_flgSetGridDigitalDisplay = False
	End Sub
	
    Private Sub optOutput_Click(ByVal sender As System.Object, ByVal eventArgs As System.EventArgs) Handles optOutput.Click
		StatusMessage.Text = ""
		Status2.Text = ""
		' 128 outputs starting at address 256, directly after the 256 inputs that start at 0.
		Call SetDigitalParams(eDigitalOption.DigitalOutput, 128, 256, GridDigitalDisplay)
		With GridDigitalDisplay 
			.Columns(16).Width = 61
		End With
		m_flgSetGridDigitalDisplay = False
	End Sub
	
    Private Sub optInputForceOn_Click(ByVal sender As System.Object, ByVal eventArgs As System.EventArgs) Handles optInputForceOn.Click
		StatusMessage.Text = ""
		Status2.Text = ""
		Call SetDigitalParams(eDigitalOption.InputForceOn, 256, 1024, GridDigitalDisplay)
		With GridDigitalDisplay 
			.Columns(16).Width = 43
		End With
		m_flgSetGridDigitalDisplay = False
	End Sub
	
    Private Sub optInputForceOff_Click(ByVal sender As System.Object, ByVal eventArgs As System.EventArgs) Handles optInputForceOff.Click
		StatusMessage.Text = ""
		Status2.Text = ""
		Call SetDigitalParams(eDigitalOption.InputForceOff, 256, 1280, GridDigitalDisplay)
		With GridDigitalDisplay 
			.Columns(16).Width = 43
		End With
		m_flgSetGridDigitalDisplay = False
	End Sub
	
    Private Sub optOutputForceOn_Click(ByVal sender As System.Object, ByVal eventArgs As System.EventArgs) Handles optOutputForceOn.Click
		StatusMessage.Text = ""
		Status2.Text = ""
		Call SetDigitalParams(eDigitalOption.OutputForceOn, 128, 1536, GridDigitalDisplay)
		With GridDigitalDisplay 
			.Columns(16).Width = 61
		End With
		m_flgSetGridDigitalDisplay = False
	End Sub
	
    Private Sub optOutputForceOff_Click(ByVal sender As System.Object, ByVal eventArgs As System.EventArgs) Handles optOutputForceOff.Click
		StatusMessage.Text = ""
		Status2.Text = ""
		Call SetDigitalParams(eDigitalOption.OutputForceOff, 128, 1664, GridDigitalDisplay)
		With GridDigitalDisplay 
			.Columns(16).Width = 61
		End With
		m_flgSetGridDigitalDisplay = False
	End Sub
	
    Private Sub optFlagTop_Click(ByVal sender As System.Object, ByVal eventArgs As System.EventArgs) Handles optFlagTop.Click
		' The flag options target GridDigitalFlagDisplay, 256 entries each, starting at 384 and
		' 640.
		Call SetDigitalParams(eDigitalOption.DigitalFlag0_255, 256, 384, GridDigitalFlagDisplay)
	End Sub
	
    Private Sub optFlagBottom_Click(ByVal sender As System.Object, ByVal eventArgs As System.EventArgs) Handles optFlagBottom.Click
		Call SetDigitalParams(eDigitalOption.DigitalFlag256_511, 256, 640, GridDigitalFlagDisplay)
	End Sub
	
	''' <summary>
	''' Stores the request in form fields and raises f_flgDigitalRefresh; nothing is read or drawn
	''' here. GridPass is ByRef, but only the grid reference is kept in m_DigitalGridPass.
	''' </summary>
	Private Sub SetDigitalParams(ByVal iOption As Integer, ByVal iCount As Integer, ByVal iAddr As Integer, ByRef GridPass As System.Windows.Forms.DataGridView)
		f_flgDigitalRefresh = True
		m_iDigitalOption = iOption
		m_iDigitalCount = iCount
		m_iDigitalAddr = iAddr
		m_DigitalGridPass = GridPass
	End Sub
	
    Private Sub optAnalogInput_Click(ByVal sender As System.Object, ByVal eventArgs As System.EventArgs) Handles optAnalogInput.Click
		' Painting of GridAnalogDisplay is suspended until LockWindowUpdate(0) at the end, so the
		' row changes below are not drawn step by step.
		LockWindowUpdate(CLng(GridAnalogDisplay.Handle))
		' Analog inputs are requested as 64 values starting at address 500, using the numeric
		' option 1 rather than an enum member.
		Call SetAnalogParams(1, 64, 500, GridAnalogDisplay)
		m_flgSetGridAnalogDisplay = False
		
		If f_sModuleType = "5190" Then
			With GridAIQ
				'Rows Need Intilization
				.RowCount = 4
				
				.Rows(0).Cells(0).Value = "AI0"
				.Rows(0).Cells(0).Style.Font = g_fFontC9
				
				.Rows(1).Cells(0).Value = "AI1"
				.Rows(1).Cells(0).Style.Font = g_fFontC9
				
				.Rows(2).Cells(0).Value = "AI2"
				.Rows(2).Cells(0).Style.Font = g_fFontC9
				
				.Rows(3).Cells(0).Value = "AI3"
				.Rows(3).Cells(0).Style.Font = g_fFontC9
				
				' Rows 2 and 3 get the same height and colours as in SetAnalog, so their look
				' stays in step with the layout set there.
				.Rows(2).Height = 21
				.Rows(2).Cells(0).Style.BackColor = m_GridCellBgColor
				.Rows(2).Cells(1).Style.BackColor = m_GridCellBgColor
				.Rows(3).Height = 21
				.Rows(3).Cells(0).Style.BackColor = m_GridCellBgColor2
				.Rows(3).Cells(1).Style.BackColor = m_GridCellBgColor2
			End With
			
			' The unit combos are only shown again for module type "5190", matching SetAnalog,
			' which hides them for every other type.
			cboUnit1.Visible = True
			cboUnit2.Visible = True
		End If
		LockWindowUpdate(0)
	End Sub
	
End Class
