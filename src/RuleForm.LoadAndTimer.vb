' Prepares a rule editor form when it opens. The Load handler sizes two drawing boxes, copies the
' designer's numbered rule picture boxes, rule labels and input labels into indexed arrays,
' derives a two-digit hex station code, sets the loading flags, then fills the title and toolbar
' tooltips from language strings before calling SetPanParent and SetGrpRule. Load also enables
' Timer1, whose first tick turns itself off and runs the upload toolbar handler, so the upload
' starts only after Load has finished. SetPos is a small late-bound helper that places a control
' and can switch its font.
Option Strict Off
Option Explicit On
Partial Public Class RuleForm
	Inherits System.Windows.Forms.Form

	Private Sub RuleForm_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' Both drawing boxes get fixed pixel sizes and a white background at run time, whatever
		' the designer set.
		PictureBox1.Size = New System.Drawing.Size(764, 200)
		PictureBox1.BackColor = System.Drawing.Color.White
		
		PictureBox2.Size = New System.Drawing.Size(330, 140)
		PictureBox2.BackColor = System.Drawing.Color.White
		
		' The wait cursor is shown on the MDI parent and on this form while setup runs. Only this
		' form's cursor is set back to Default, further down.
		frmMainMDI.Cursor = System.Windows.Forms.Cursors.WaitCursor
		Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
		' The individually named designer controls go into the picRule array so that other code
		' can reach rule N as picRule(N) instead of by name.
		picRule(0) = picRule0
		picRule(1) = picRule1
		picRule(2) = picRule2
		picRule(3) = picRule3
		picRule(4) = picRule4
		picRule(5) = picRule5
		picRule(6) = picRule6
		picRule(7) = picRule7
		picRule(8) = picRule8
		picRule(9) = picRule9
		picRule(10) = picRule10
		picRule(11) = picRule11
		picRule(12) = picRule12
		picRule(13) = picRule13
		picRule(14) = picRule14
		picRule(15) = picRule15
		picRule(16) = picRule16
		picRule(17) = picRule17
		picRule(18) = picRule18
		picRule(19) = picRule19
		picRule(20) = picRule20
		picRule(21) = picRule21
		picRule(22) = picRule22
		picRule(23) = picRule23
		picRule(24) = picRule24
		picRule(25) = picRule25
		picRule(26) = picRule26
		picRule(27) = picRule27
		picRule(28) = picRule28
		picRule(29) = picRule29
		picRule(30) = picRule30
		picRule(31) = picRule31
		
		picRule(32) = picRule32
		picRule(33) = picRule33
		picRule(34) = picRule34
		picRule(35) = picRule35
		picRule(36) = picRule36
		picRule(37) = picRule37
		picRule(38) = picRule38
		picRule(39) = picRule39
		
		picRule(40) = picRule40
		picRule(41) = picRule41
		picRule(42) = picRule42
		picRule(43) = picRule43
		picRule(44) = picRule44
		picRule(45) = picRule45
		picRule(46) = picRule46
		picRule(47) = picRule47
		picRule(48) = picRule48
		picRule(49) = picRule49
		
		picRule(50) = picRule50
		picRule(51) = picRule51
		picRule(52) = picRule52
		picRule(53) = picRule53
		picRule(54) = picRule54
		picRule(55) = picRule55
		picRule(56) = picRule56
		picRule(57) = picRule57
		picRule(58) = picRule58
		picRule(59) = picRule59
		
		picRule(60) = picRule60
		picRule(61) = picRule61
		picRule(62) = picRule62
		picRule(63) = picRule63
		picRule(64) = picRule64
		picRule(65) = picRule65
		picRule(66) = picRule66
		picRule(67) = picRule67
		picRule(68) = picRule68
		picRule(69) = picRule69
		
		picRule(70) = picRule70
		picRule(71) = picRule71
		picRule(72) = picRule72
		picRule(73) = picRule73
		picRule(74) = picRule74
		picRule(75) = picRule75
		picRule(76) = picRule76
		picRule(77) = picRule77
		picRule(78) = picRule78
		picRule(79) = picRule79
		
		picRule(80) = picRule80
		picRule(81) = picRule81
		picRule(82) = picRule82
		picRule(83) = picRule83
		picRule(84) = picRule84
		picRule(85) = picRule85
		picRule(86) = picRule86
		picRule(87) = picRule87
		picRule(88) = picRule88
		picRule(89) = picRule89
		
		picRule(90) = picRule90
		picRule(91) = picRule91
		picRule(92) = picRule92
		picRule(93) = picRule93
		picRule(94) = picRule94
		picRule(95) = picRule95
		picRule(96) = picRule96
		picRule(97) = picRule97
		picRule(98) = picRule98
		picRule(99) = picRule99
		
		picRule(100) = picRule100
		picRule(101) = picRule101
		picRule(102) = picRule102
		picRule(103) = picRule103
		picRule(104) = picRule104
		picRule(105) = picRule105
		picRule(106) = picRule106
		picRule(107) = picRule107
		picRule(108) = picRule108
		picRule(109) = picRule109
		
		picRule(110) = picRule110
		picRule(111) = picRule111
		picRule(112) = picRule112
		picRule(113) = picRule113
		picRule(114) = picRule114
		picRule(115) = picRule115
		picRule(116) = picRule116
		picRule(117) = picRule117
		picRule(118) = picRule118
		picRule(119) = picRule119
		
		picRule(120) = picRule120
		picRule(121) = picRule121
		picRule(122) = picRule122
		picRule(123) = picRule123
		picRule(124) = picRule124
		picRule(125) = picRule125
		picRule(126) = picRule126
		' The last picture box goes into slot f_iRuleMaxIndex rather than a literal index, so the
		' array must be sized to reach that index or this assignment throws.
		picRule(f_iRuleMaxIndex) = picRule127
		
		' The rule labels are filled in the same order as the picture boxes, so lblRule(N) and
		' picRule(N) refer to the same rule position.
		lblRule(0) = lblR0
		lblRule(1) = lblR1
		lblRule(2) = lblR2
		lblRule(3) = lblR3
		lblRule(4) = lblR4
		lblRule(5) = lblR5
		lblRule(6) = lblR6
		lblRule(7) = lblR7
		lblRule(8) = lblR8
		lblRule(9) = lblR9
		lblRule(10) = lblR10
		lblRule(11) = lblR11
		lblRule(12) = lblR12
		lblRule(13) = lblR13
		lblRule(14) = lblR14
		lblRule(15) = lblR15
		lblRule(16) = lblR16
		lblRule(17) = lblR17
		lblRule(18) = lblR18
		lblRule(19) = lblR19
		lblRule(20) = lblR20
		lblRule(21) = lblR21
		lblRule(22) = lblR22
		lblRule(23) = lblR23
		lblRule(24) = lblR24
		lblRule(25) = lblR25
		lblRule(26) = lblR26
		lblRule(27) = lblR27
		lblRule(28) = lblR28
		lblRule(29) = lblR29
		lblRule(30) = lblR30
		lblRule(31) = lblR31
		lblRule(32) = lblR32
		lblRule(33) = lblR33
		lblRule(34) = lblR34
		lblRule(35) = lblR35
		lblRule(36) = lblR36
		lblRule(37) = lblR37
		lblRule(38) = lblR38
		lblRule(39) = lblR39
		
		lblRule(40) = lblR40
		lblRule(41) = lblR41
		lblRule(42) = lblR42
		lblRule(43) = lblR43
		lblRule(44) = lblR44
		lblRule(45) = lblR45
		lblRule(46) = lblR46
		lblRule(47) = lblR47
		lblRule(48) = lblR48
		lblRule(49) = lblR49
		
		lblRule(50) = lblR50
		lblRule(51) = lblR51
		lblRule(52) = lblR52
		lblRule(53) = lblR53
		lblRule(54) = lblR54
		lblRule(55) = lblR55
		lblRule(56) = lblR56
		lblRule(57) = lblR57
		lblRule(58) = lblR58
		lblRule(59) = lblR59
		
		lblRule(60) = lblR60
		lblRule(61) = lblR61
		lblRule(62) = lblR62
		lblRule(63) = lblR63
		lblRule(64) = lblR64
		lblRule(65) = lblR65
		lblRule(66) = lblR66
		lblRule(67) = lblR67
		lblRule(68) = lblR68
		lblRule(69) = lblR69
		
		lblRule(70) = lblR70
		lblRule(71) = lblR71
		lblRule(72) = lblR72
		lblRule(73) = lblR73
		lblRule(74) = lblR74
		lblRule(75) = lblR75
		lblRule(76) = lblR76
		lblRule(77) = lblR77
		lblRule(78) = lblR78
		lblRule(79) = lblR79
		
		lblRule(80) = lblR80
		lblRule(81) = lblR81
		lblRule(82) = lblR82
		lblRule(83) = lblR83
		lblRule(84) = lblR84
		lblRule(85) = lblR85
		lblRule(86) = lblR86
		lblRule(87) = lblR87
		lblRule(88) = lblR88
		lblRule(89) = lblR89
		
		lblRule(90) = lblR90
		lblRule(91) = lblR91
		lblRule(92) = lblR92
		lblRule(93) = lblR93
		lblRule(94) = lblR94
		lblRule(95) = lblR95
		lblRule(96) = lblR96
		lblRule(97) = lblR97
		lblRule(98) = lblR98
		lblRule(99) = lblR99
		
		lblRule(100) = lblR100
		lblRule(101) = lblR101
		lblRule(102) = lblR102
		lblRule(103) = lblR103
		lblRule(104) = lblR104
		lblRule(105) = lblR105
		lblRule(106) = lblR106
		lblRule(107) = lblR107
		lblRule(108) = lblR108
		lblRule(109) = lblR109
		
		lblRule(110) = lblR110
		lblRule(111) = lblR111
		lblRule(112) = lblR112
		lblRule(113) = lblR113
		lblRule(114) = lblR114
		lblRule(115) = lblR115
		lblRule(116) = lblR116
		lblRule(117) = lblR117
		lblRule(118) = lblR118
		lblRule(119) = lblR119
		
		lblRule(120) = lblR120
		lblRule(121) = lblR121
		lblRule(122) = lblR122
		lblRule(123) = lblR123
		lblRule(124) = lblR124
		lblRule(125) = lblR125
		lblRule(126) = lblR126
		lblRule(f_iRuleMaxIndex) = lblR127
		
		' Only three input labels are mapped, so f_lblInput can be indexed 0 to 2 from here on.
		f_lblInput(0) = lblInput0
		f_lblInput(1) = lblInput1
		f_lblInput(2) = lblInput2
		' Hex gives no leading zero, so "0" is added first and the right two characters are kept.
		' For example, f_iStation 5 becomes "05" and 26 becomes "1A". A value above 255, such as
		' 300 ("12C"), keeps only its low two digits, "2C".
		m_sStation = Strings.Right("0" & Hex(f_iStation), 2)
		m_IsLoading = True
		m_isLoadedOK = True
		
		' A forms timer raises Tick through the message loop, so the upload in Timer1_Tick cannot
		' run until this handler has returned.
		Timer1.Enabled = True
		
		' If the loaded flag is false, the form disposes itself and skips the rest of the setup,
		' including the title and tooltips.
		If Not m_isLoadedOK Then
			Dispose()
			Exit Sub
		End If
		Me.Cursor = System.Windows.Forms.Cursors.Default
		
		' The localized title prefix is kept in f_sFormTitle so that a file name can be appended
		' to it. A new form starts with the name NewFile.rul, which is stored both as the default
		' name and as the current rule file name.
		f_sFormTitle = LoadLangString("1520") & " - "
		ProgressBar1.Visible = False
		m_sNewFile = "NewFile.rul"
		f_sRulFName = m_sNewFile
		Me.Text = f_sFormTitle & m_sNewFile
		ToolbarNew.ToolTipText = LoadLangString("1525")
		ToolbarOpen.ToolTipText = LoadLangString("1526")
		ToolbarSave.ToolTipText = LoadLangString("1527")
		ToolbarSaveAs.ToolTipText = LoadLangString("1528")
		ToolbarSwitchControl.ToolTipText = LoadLangString("1529")
		ToolbarDownload.ToolTipText = LoadLangString("1530")
		ToolbarUpload.ToolTipText = LoadLangString("1531")
		ToolbarProjectContent.ToolTipText = LoadLangString("1532")
		ToolbarExit.ToolTipText = LoadLangString("0505")
		
		' The switch-control button is hidden only when f_sForm is exactly "1060N". For any other
		' value it keeps its designer visibility.
		If f_sForm = "1060N" Then ToolbarSwitchControl.Visible = False
		' These two calls run last, after the arrays, station code, title and tooltips are already
		' in place.
		SetPanParent()
		SetGrpRule()
	End Sub
	''' <summary>
	''' The timer is disabled before the upload so the tick runs only once. The timer's own sender
	''' and arguments are passed on to the toolbar handler.
	''' </summary>
	Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
		Timer1.Enabled = False
		ToolbarUpload_Click(eventSender, eventArgs)
	End Sub
	
	''' <summary>
	''' obj is late-bound (Option Strict Off), so any object with Font, Left and Top works, and a
	''' missing member fails only at run time. A size of 8 or 9 picks the matching shared font, and
	''' any other value leaves the font unchanged. For example, SetPos(lbl, 10, 20, 8) sets
	''' g_fFontA8, Left 10 and Top 20, while the default size of 9 applies g_fFontA9.
	''' </summary>
	Private Sub SetPos(ByRef obj As Object, ByVal x As Integer, ByVal y As Integer, Optional ByVal size As Integer = 9)
		If size = 8 Then
			obj.Font = g_fFontA8
		ElseIf size = 9 Then 
			obj.Font = g_fFontA9
		End If
		obj.Left = x
		obj.Top = y
	End Sub
End Class
