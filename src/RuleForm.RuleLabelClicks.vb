' Routes clicks on the rule labels, and on the picture boxes for rules 119 to 127, into one
' selection routine, Rule_Click; it also handles the logic-gate picture that opens an edit dialog.
' Each click handler passes its rule index to Rule_Click first and only then stores it in
' f_iRuleIndex. The order matters because Rule_Click treats f_iRuleIndex as the previous
' selection, whose highlight it must clear. Rule_Click titles grpRule from the rule's entry in
' f_structRule and then calls SetPictureBox for that index. picLogicGate_Click records the
' selected rule's gate kind and gate index before and after showing frmRFLogicGate modally, calls
' ResetLogicOutput, and then selects the rule again so the title and picture follow any edit.
Imports System.IO.File
Imports Microsoft.Office.Interop
Imports System.Math
Imports Microsoft.VisualBasic
Partial Public Class RuleForm
    Inherits System.Windows.Forms.Form

#Region "Rule Condition Selection"

#Region "Rule picture box"
    ''' <summary>
    ''' These picture boxes are a second way to pick rules 119 to 127. Each one passes Rule_Click
    ''' the same value as the lblR handler with the same number and stores the same value, so
    ''' clicking either control leaves the form in the same state.
    ''' </summary>
    Private Sub picRule119_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles picRule119.Click
        ' Rule_Click must run before f_iRuleIndex changes, because it unhighlights
        ' lblRule(f_iRuleIndex) as the old selection. With rule 40 selected, this click clears
        ' label 40 and marks label 119. If the assignment came first, label 119 would be cleared
        ' and marked again while label 40 stayed highlighted.
        Rule_Click(119)
        f_iRuleIndex = 119
    End Sub

    Private Sub picRule120_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles picRule120.Click
        ' Titles count from one. Index 120 with sLogicGate "Counter" and iCounterIndex 3 becomes "
        ' Rule121 - Counter(3)".
        Rule_Click(120)
        f_iRuleIndex = 120
    End Sub

    Private Sub picRule121_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles picRule121.Click
        Rule_Click(121)
        f_iRuleIndex = 121
    End Sub

    Private Sub picRule122_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles picRule122.Click
        Rule_Click(122)
        f_iRuleIndex = 122
    End Sub

    Private Sub picRule123_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles picRule123.Click
        ' When m_flgRuleClicking is False, this click still retitles grpRule, calls
        ' SetPictureBox(123) and moves f_iRuleIndex to 123, but no label border or colour changes.
        Rule_Click(123)
        f_iRuleIndex = 123
    End Sub

    Private Sub picRule124_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles picRule124.Click
        ' Going from rule 119 to rule 124, only two labels are touched: label 119 goes back to no
        ' border on white, and label 124 gets a single border on pale turquoise.
        Rule_Click(124)
        f_iRuleIndex = 124
    End Sub

    Private Sub picRule125_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles picRule125.Click
        Rule_Click(125)
        f_iRuleIndex = 125
    End Sub

    Private Sub picRule126_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles picRule126.Click
        ' After this handler, picLogicGate_Click works on rule 126, because it reads f_iRuleIndex
        ' to choose which f_structRule entry to inspect.
        Rule_Click(126)
        f_iRuleIndex = 126
    End Sub

    Private Sub picRule127_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles picRule127.Click
        ' Unlike its neighbours, this handler selects f_iRuleMaxIndex instead of a literal 127.
        ' The rule chosen and the label highlighted are whatever that field holds when the click
        ' arrives. The same value goes to Rule_Click and to f_iRuleIndex, so the two stay in step.
        Rule_Click(f_iRuleMaxIndex)
        f_iRuleIndex = f_iRuleMaxIndex
    End Sub
#End Region

#Region "Rule Label"
    'rule (0->15)
    Private Sub lblR0_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR0.Click
        ' Index 0 is the first rule. The group box title shows it as " Rule1 ..." because
        ' Rule_Click adds one for display, while f_structRule and lblRule use the zero-based
        ' index.
        Rule_Click(0)
        ' Storing the index makes rule 0 the previous selection that the next Rule_Click call
        ' unhighlights. It is also the rule that picLogicGate_Click edits.
        f_iRuleIndex = 0
    End Sub

    Private Sub lblR1_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR1.Click
        Rule_Click(1)
        f_iRuleIndex = 1
    End Sub

    Private Sub lblR2_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR2.Click
        ' Both numbers in each handler must match. If Rule_Click got 2 but f_iRuleIndex were set
        ' to 3, the next click would clear label 3 and leave label 2 highlighted.
        Rule_Click(2)
        f_iRuleIndex = 2
    End Sub
    Private Sub lblR3_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR3.Click
        Rule_Click(3)
        f_iRuleIndex = 3
    End Sub
    Private Sub lblR4_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR4.Click
        Rule_Click(4)
        f_iRuleIndex = 4
    End Sub
    Private Sub lblR5_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR5.Click
        Rule_Click(5)
        f_iRuleIndex = 5
    End Sub
    Private Sub lblR6_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR6.Click
        Rule_Click(6)
        f_iRuleIndex = 6
    End Sub
    Private Sub lblR7_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR7.Click
        Rule_Click(7)
        f_iRuleIndex = 7
    End Sub
    Private Sub lblR8_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR8.Click
        Rule_Click(8)
        f_iRuleIndex = 8
    End Sub
    Private Sub lblR9_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR9.Click
        Rule_Click(9)
        f_iRuleIndex = 9
    End Sub
    'rule (10->15)
    Private Sub lblR10_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR10.Click
        ' For index 10 with sLogicGate "Timer" and iTimerIndex 0, the title becomes " Rule11 -
        ' Timer(0)". In VB, + binds tighter than &, so 10 + 1 is added as numbers before it is
        ' joined to the text.
        Rule_Click(10)
        f_iRuleIndex = 10
    End Sub


    Private Sub lblR11_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR11.Click
        Rule_Click(11)
        f_iRuleIndex = 11
    End Sub


    Private Sub lblR12_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR12.Click
        Rule_Click(12)
        f_iRuleIndex = 12
    End Sub


    Private Sub lblR13_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR13.Click
        Rule_Click(13)
        f_iRuleIndex = 13
    End Sub


    Private Sub lblR14_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR14.Click
        Rule_Click(14)
        f_iRuleIndex = 14
    End Sub


    Private Sub lblR15_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR15.Click
        Rule_Click(15)
        f_iRuleIndex = 15
    End Sub
    'rule (16->31)
    Private Sub lblR16_Click(ByVal sender As System.Object, _
              ByVal e As System.EventArgs) Handles lblR16.Click
        ' Selecting rule 16 also refreshes the picture, through SetPictureBox(16) at the end of
        ' Rule_Click, after the title has been set.
        Rule_Click(16)
        f_iRuleIndex = 16
    End Sub


    Private Sub lblR17_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR17.Click
        Rule_Click(17)
        f_iRuleIndex = 17
    End Sub


    Private Sub lblR18_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR18.Click
        Rule_Click(18)
        f_iRuleIndex = 18
    End Sub


    Private Sub lblR19_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR19.Click
        Rule_Click(19)
        f_iRuleIndex = 19
    End Sub


    Private Sub lblR20_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR20.Click
        Rule_Click(20)
        f_iRuleIndex = 20
    End Sub


    Private Sub lblR21_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR21.Click
        Rule_Click(21)
        f_iRuleIndex = 21
    End Sub


    Private Sub lblR22_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR22.Click
        ' Moving from rule 16 to rule 22 resets label 16 and marks label 22. Labels 17 to 21 are
        ' not touched, since Rule_Click changes only the old and the new label.
        Rule_Click(22)
        f_iRuleIndex = 22
    End Sub


    Private Sub lblR23_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR23.Click
        Rule_Click(23)
        f_iRuleIndex = 23
    End Sub


    Private Sub lblR24_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR24.Click
        Rule_Click(24)
        f_iRuleIndex = 24
    End Sub


    Private Sub lblR25_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR25.Click
        Rule_Click(25)
        f_iRuleIndex = 25
    End Sub


    Private Sub lblR26_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR26.Click
        Rule_Click(26)
        f_iRuleIndex = 26
    End Sub


    Private Sub lblR27_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR27.Click
        Rule_Click(27)
        f_iRuleIndex = 27
    End Sub


    Private Sub lblR28_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR28.Click
        Rule_Click(28)
        f_iRuleIndex = 28
    End Sub


    Private Sub lblR29_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR29.Click
        Rule_Click(29)
        f_iRuleIndex = 29
    End Sub


    Private Sub lblR30_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR30.Click
        Rule_Click(30)
        f_iRuleIndex = 30
    End Sub


    Private Sub lblR31_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR31.Click
        Rule_Click(31)
        f_iRuleIndex = 31
    End Sub

    'rule (32->47)
    Private Sub lblR32_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR32.Click
        ' Rule 32 with sLogicGate "M Flag" and iMFlagIndex 7 gets the title " Rule33 - M Flag(7)".
        Rule_Click(32)
        f_iRuleIndex = 32
    End Sub


    Private Sub lblR33_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR33.Click
        Rule_Click(33)
        f_iRuleIndex = 33
    End Sub


    Private Sub lblR34_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR34.Click
        Rule_Click(34)
        f_iRuleIndex = 34
    End Sub


    Private Sub lblR35_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR35.Click
        Rule_Click(35)
        f_iRuleIndex = 35
    End Sub


    Private Sub lblR36_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR36.Click
        Rule_Click(36)
        f_iRuleIndex = 36
    End Sub


    Private Sub lblR37_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR37.Click
        Rule_Click(37)
        f_iRuleIndex = 37
    End Sub


    Private Sub lblR38_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR38.Click
        Rule_Click(38)
        f_iRuleIndex = 38
    End Sub


    Private Sub lblR39_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR39.Click
        Rule_Click(39)
        f_iRuleIndex = 39
    End Sub


    Private Sub lblR40_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR40.Click
        Rule_Click(40)
        f_iRuleIndex = 40
    End Sub


    Private Sub lblR41_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR41.Click
        Rule_Click(41)
        f_iRuleIndex = 41
    End Sub


    Private Sub lblR42_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR42.Click
        Rule_Click(42)
        f_iRuleIndex = 42
    End Sub


    Private Sub lblR43_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR43.Click
        Rule_Click(43)
        f_iRuleIndex = 43
    End Sub


    Private Sub lblR44_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR44.Click
        Rule_Click(44)
        f_iRuleIndex = 44
    End Sub


    Private Sub lblR45_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR45.Click
        Rule_Click(45)
        f_iRuleIndex = 45
    End Sub


    Private Sub lblR46_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR46.Click
        Rule_Click(46)
        f_iRuleIndex = 46
    End Sub


    Private Sub lblR47_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR47.Click
        Rule_Click(47)
        f_iRuleIndex = 47
    End Sub

    'rule (48->63)
    Private Sub lblR48_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR48.Click
        ' No range check guards these calls. Index 48 is used directly on lblRule and f_structRule
        ' and passed to SetPictureBox, so lblRule and f_structRule need an element at index 48.
        Rule_Click(48)
        f_iRuleIndex = 48
    End Sub

    Private Sub lblR49_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR49.Click
        Rule_Click(49)
        f_iRuleIndex = 49
    End Sub


    Private Sub lblR50_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR50.Click
        Rule_Click(50)
        f_iRuleIndex = 50
    End Sub


    Private Sub lblR51_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR51.Click
        Rule_Click(51)
        f_iRuleIndex = 51
    End Sub


    Private Sub lblR52_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR52.Click
        Rule_Click(52)
        f_iRuleIndex = 52
    End Sub


    Private Sub lblR53_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR53.Click
        Rule_Click(53)
        f_iRuleIndex = 53
    End Sub


    Private Sub lblR54_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR54.Click
        ' With rule 54 already selected, clicking it again goes through Rule_Click, which clears
        ' label 54 and then marks it again, so it stays highlighted and the title and picture are
        ' rebuilt.
        Rule_Click(54)
        f_iRuleIndex = 54
    End Sub


    Private Sub lblR55_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR55.Click
        Rule_Click(55)
        f_iRuleIndex = 55
    End Sub


    Private Sub lblR56_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR56.Click
        Rule_Click(56)
        f_iRuleIndex = 56
    End Sub


    Private Sub lblR57_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR57.Click
        Rule_Click(57)
        f_iRuleIndex = 57
    End Sub


    Private Sub lblR58_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR58.Click
        Rule_Click(58)
        f_iRuleIndex = 58
    End Sub


    Private Sub lblR59_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR59.Click
        Rule_Click(59)
        f_iRuleIndex = 59
    End Sub


    Private Sub lblR60_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR60.Click
        Rule_Click(60)
        f_iRuleIndex = 60
    End Sub


    Private Sub lblR61_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR61.Click
        Rule_Click(61)
        f_iRuleIndex = 61
    End Sub


    Private Sub lblR62_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR62.Click
        Rule_Click(62)
        f_iRuleIndex = 62
    End Sub


    Private Sub lblR63_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR63.Click
        Rule_Click(63)
        f_iRuleIndex = 63
    End Sub
    'rule (64->79)
    Private Sub lblR64_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR64.Click
        ' Rule 64 with sLogicGate "Entity Output" and iEntityIndex 2 gets the title " Rule65 -
        ' Entity Output(2)".
        Rule_Click(64)
        f_iRuleIndex = 64
    End Sub

    Private Sub lblR65_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR65.Click
        Rule_Click(65)
        f_iRuleIndex = 65
    End Sub

    Private Sub lblR66_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR66.Click
        Rule_Click(66)
        f_iRuleIndex = 66
    End Sub

    Private Sub lblR67_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR67.Click
        Rule_Click(67)
        f_iRuleIndex = 67
    End Sub

    Private Sub lblR68_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR68.Click
        Rule_Click(68)
        f_iRuleIndex = 68
    End Sub

    Private Sub lblR69_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR69.Click
        Rule_Click(69)
        f_iRuleIndex = 69
    End Sub

    Private Sub lblR70_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR70.Click
        Rule_Click(70)
        f_iRuleIndex = 70
    End Sub

    Private Sub lblR71_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR71.Click
        Rule_Click(71)
        f_iRuleIndex = 71
    End Sub

    Private Sub lblR72_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR72.Click
        Rule_Click(72)
        f_iRuleIndex = 72
    End Sub

    Private Sub lblR73_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR73.Click
        Rule_Click(73)
        f_iRuleIndex = 73
    End Sub

    Private Sub lblR74_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR74.Click
        Rule_Click(74)
        f_iRuleIndex = 74
    End Sub

    Private Sub lblR75_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR75.Click
        Rule_Click(75)
        f_iRuleIndex = 75
    End Sub

    Private Sub lblR76_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR76.Click
        Rule_Click(76)
        f_iRuleIndex = 76
    End Sub

    Private Sub lblR77_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR77.Click
        Rule_Click(77)
        f_iRuleIndex = 77
    End Sub

    Private Sub lblR78_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR78.Click
        Rule_Click(78)
        f_iRuleIndex = 78
    End Sub

    Private Sub lblR79_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR79.Click
        Rule_Click(79)
        f_iRuleIndex = 79
    End Sub
    'rule (80->97)
    Private Sub lblR80_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR80.Click
        ' If rule 80's sLogicGate holds any text other than the four named kinds, it falls to Case
        ' Else and is shown as " Rule81 - Logic Gate Output(n)", where n comes from iLogicIndex.
        Rule_Click(80)
        f_iRuleIndex = 80
    End Sub

    Private Sub lblR81_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR81.Click
        Rule_Click(81)
        f_iRuleIndex = 81
    End Sub

    Private Sub lblR82_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR82.Click
        Rule_Click(82)
        f_iRuleIndex = 82
    End Sub

    Private Sub lblR83_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR83.Click
        Rule_Click(83)
        f_iRuleIndex = 83
    End Sub

    Private Sub lblR84_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR84.Click
        Rule_Click(84)
        f_iRuleIndex = 84
    End Sub

    Private Sub lblR85_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR85.Click
        Rule_Click(85)
        f_iRuleIndex = 85
    End Sub

    Private Sub lblR86_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR86.Click
        Rule_Click(86)
        f_iRuleIndex = 86
    End Sub

    Private Sub lblR87_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR87.Click
        Rule_Click(87)
        f_iRuleIndex = 87
    End Sub

    Private Sub lblR88_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR88.Click
        Rule_Click(88)
        f_iRuleIndex = 88
    End Sub

    Private Sub lblR89_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR89.Click
        Rule_Click(89)
        f_iRuleIndex = 89
    End Sub

    Private Sub lblR90_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR90.Click
        Rule_Click(90)
        f_iRuleIndex = 90
    End Sub

    Private Sub lblR91_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR91.Click
        Rule_Click(91)
        f_iRuleIndex = 91
    End Sub

    Private Sub lblR92_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR92.Click
        Rule_Click(92)
        f_iRuleIndex = 92
    End Sub

    Private Sub lblR93_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR93.Click
        Rule_Click(93)
        f_iRuleIndex = 93
    End Sub

    Private Sub lblR94_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR94.Click
        Rule_Click(94)
        ' Only one label is highlighted at a time, and this relies on f_iRuleIndex always naming
        ' the last highlighted label. Every path that selects a rule in this file sets it right
        ' after Rule_Click.
        f_iRuleIndex = 94
    End Sub

    Private Sub lblR95_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR95.Click
        Rule_Click(95)
        f_iRuleIndex = 95
    End Sub

    Private Sub lblR96_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR96.Click
        Rule_Click(96)
        f_iRuleIndex = 96
    End Sub

    Private Sub lblR97_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR97.Click
        Rule_Click(97)
        f_iRuleIndex = 97
    End Sub

    'rule (98->111)
    Private Sub lblR98_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR98.Click
        ' Rule 98 is titled " Rule99 ...". The number in the title is always one more than the
        ' index used for lblRule and f_structRule.
        Rule_Click(98)
        f_iRuleIndex = 98
    End Sub

    Private Sub lblR99_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR99.Click
        Rule_Click(99)
        f_iRuleIndex = 99
    End Sub

    Private Sub lblR100_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR100.Click
        Rule_Click(100)
        f_iRuleIndex = 100
    End Sub

    Private Sub lblR101_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR101.Click
        Rule_Click(101)
        f_iRuleIndex = 101
    End Sub

    Private Sub lblR102_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR102.Click
        Rule_Click(102)
        f_iRuleIndex = 102
    End Sub

    Private Sub lblR103_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR103.Click
        Rule_Click(103)
        f_iRuleIndex = 103
    End Sub

    Private Sub lblR104_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR104.Click
        Rule_Click(104)
        f_iRuleIndex = 104
    End Sub

    Private Sub lblR105_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR105.Click
        Rule_Click(105)
        f_iRuleIndex = 105
    End Sub

    Private Sub lblR106_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR106.Click
        Rule_Click(106)
        f_iRuleIndex = 106
    End Sub

    Private Sub lblR107_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR107.Click
        Rule_Click(107)
        f_iRuleIndex = 107
    End Sub

    Private Sub lblR108_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR108.Click
        Rule_Click(108)
        f_iRuleIndex = 108
    End Sub

    Private Sub lblR109_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR109.Click
        ' A Counter rule at index 109 with iCounterIndex 12 gets the title " Rule110 -
        ' Counter(12)". The number in brackets is the gate's own index, not the rule's.
        Rule_Click(109)
        f_iRuleIndex = 109
    End Sub

    Private Sub lblR110_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR110.Click
        Rule_Click(110)
        f_iRuleIndex = 110
    End Sub

    Private Sub lblR111_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR111.Click
        Rule_Click(111)
        f_iRuleIndex = 111
    End Sub
    'rule (112->118)
    Private Sub lblR112_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR112.Click
        Rule_Click(112)
        f_iRuleIndex = 112
    End Sub

    Private Sub lblR113_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR113.Click
        Rule_Click(113)
        f_iRuleIndex = 113
    End Sub

    Private Sub lblR114_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR114.Click
        Rule_Click(114)
        f_iRuleIndex = 114
    End Sub

    Private Sub lblR115_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR115.Click
        Rule_Click(115)
        f_iRuleIndex = 115
    End Sub

    Private Sub lblR116_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR116.Click
        Rule_Click(116)
        f_iRuleIndex = 116
    End Sub

    Private Sub lblR117_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR117.Click
        Rule_Click(117)
        f_iRuleIndex = 117
    End Sub

    Private Sub lblR118_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR118.Click
        Rule_Click(118)
        f_iRuleIndex = 118
    End Sub
    'rule (119->127)
    Private Sub lblR119_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR119.Click
        ' Label 119 and picture box picRule119 lead to the same state: both pass 119 to Rule_Click
        ' and store 119.
        Rule_Click(119)
        f_iRuleIndex = 119
    End Sub

    Private Sub lblR120_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR120.Click
        Rule_Click(120)
        f_iRuleIndex = 120
    End Sub

    Private Sub lblR121_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR121.Click
        Rule_Click(121)
        f_iRuleIndex = 121
    End Sub

    Private Sub lblR122_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR122.Click
        Rule_Click(122)
        f_iRuleIndex = 122
    End Sub

    Private Sub lblR123_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR123.Click

        Rule_Click(123)
        f_iRuleIndex = 123
    End Sub

    Private Sub lblR124_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR124.Click
        Rule_Click(124)
        ' Rule 124 can be reached from lblR124 or picRule124. Whichever was clicked last,
        ' f_iRuleIndex ends at 124.
        f_iRuleIndex = 124
    End Sub

    Private Sub lblR125_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR125.Click
        Rule_Click(125)
        f_iRuleIndex = 125
    End Sub

    Private Sub lblR126_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR126.Click
        Rule_Click(126)
        f_iRuleIndex = 126
    End Sub

    Private Sub lblR127_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles lblR127.Click
        ' Like picRule127_Click, this handler uses f_iRuleMaxIndex instead of 127, so label 127
        ' selects the rule at that field's value.
        Rule_Click(f_iRuleMaxIndex)
        f_iRuleIndex = f_iRuleMaxIndex
    End Sub
#End Region

#Region "Procedure"
    ''' <summary>
    ''' Shows rule iIndex as selected. When m_flgRuleClicking is True, it moves the label highlight
    ''' from f_iRuleIndex to iIndex; it then titles grpRule from the rule's gate kind and matching
    ''' index field, and finally calls SetPictureBox. Callers must update f_iRuleIndex afterwards,
    ''' not before, or the old label keeps its highlight.
    ''' </summary>
    Private Sub Rule_Click(ByVal iIndex As Integer)

        If m_flgRuleClicking = True Then
            ' The old label is cleared before the new one is set, so when iIndex equals
            ' f_iRuleIndex the label ends highlighted rather than cleared.
            lblRule(f_iRuleIndex).BorderStyle = BorderStyle.None
            lblRule(f_iRuleIndex).BackColor = Color.White
            lblRule(iIndex).BorderStyle = BorderStyle.FixedSingle
            lblRule(iIndex).BackColor = Color.PaleTurquoise
        End If
        ' Only the index field that belongs to the rule's gate kind is shown. A Timer rule, for
        ' instance, shows iTimerIndex and ignores iCounterIndex, iEntityIndex, iMFlagIndex and
        ' iLogicIndex.
        Select Case f_structRule(iIndex).sLogicGate
            Case "Timer"
                grpRule.Text = " Rule" & iIndex + 1 & " - Timer(" & f_structRule(iIndex).iTimerIndex & ")"
            Case "Counter"
                grpRule.Text = " Rule" & iIndex + 1 & " - Counter(" & f_structRule(iIndex).iCounterIndex & ")"
            Case "Entity Output"
                grpRule.Text = " Rule" & iIndex + 1 & " - Entity Output(" & f_structRule(iIndex).iEntityIndex & ")"
            Case "M Flag"
                grpRule.Text = " Rule" & iIndex + 1 & " - M Flag(" & f_structRule(iIndex).iMFlagIndex & ")"
            ' Case Else catches every sLogicGate value other than the four names, titling it as a
            ' logic gate output that uses iLogicIndex.
            Case Else
                grpRule.Text = " Rule" & iIndex + 1 & " - Logic Gate Output(" & f_structRule(iIndex).iLogicIndex & ")"
        End Select
        ' SetPictureBox runs last, after the title is set, on every call whatever the value of
        ' m_flgRuleClicking.
        SetPictureBox(iIndex)
    End Sub
#End Region

#Region "Pop Form for Issue Data Modification"

    ''' <summary>
    ''' Lets the user edit the selected rule's gate in frmRFLogicGate. It stores the gate kind and
    ''' index in m_sPreModifiedLogicGate and m_iPreModifiedGateIndex, shows the dialog, stores them
    ''' again in m_sModifiedLogicGate and m_iModifiedGateIndex, calls ResetLogicOutput, and selects
    ''' the rule again.
    ''' </summary>
    Private Sub picLogicGate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picLogicGate.Click
        ' Kind names are normalised here: Case Else stores "Logic Gate Output" for any sLogicGate
        ' outside the four named kinds, the same wording Rule_Click uses in the title.
        Select Case f_structRule(f_iRuleIndex).sLogicGate
            Case "Counter"
                m_sPreModifiedLogicGate = "Counter"
                m_iPreModifiedGateIndex = f_structRule(f_iRuleIndex).iCounterIndex
            Case "Timer"
                m_sPreModifiedLogicGate = "Timer"
                m_iPreModifiedGateIndex = f_structRule(f_iRuleIndex).iTimerIndex
            Case "M Flag"
                m_sPreModifiedLogicGate = "M Flag"
                m_iPreModifiedGateIndex = f_structRule(f_iRuleIndex).iMFlagIndex
            Case "Entity Output"
                m_sPreModifiedLogicGate = "Entity Output"
                m_iPreModifiedGateIndex = f_structRule(f_iRuleIndex).iEntityIndex
            Case Else
                m_sPreModifiedLogicGate = "Logic Gate Output"
                m_iPreModifiedGateIndex = f_structRule(f_iRuleIndex).iLogicIndex
        End Select

        ' The rule index is saved before the dialog opens, and the final selection uses this saved
        ' value rather than f_iRuleIndex.
        m_iModifiedRuleIndex = f_iRuleIndex
        ' ShowDialog blocks until frmRFLogicGate closes, so the second Select Case reads
        ' f_structRule as it stands afterwards. For a Timer rule that ends as a Counter, the pre
        ' fields hold "Timer" and the old iTimerIndex, and the post fields hold "Counter" and
        ' iCounterIndex.
        My.Forms.frmRFLogicGate.ShowDialog()

        ' This uses the same kind-to-field mapping as the first Select Case, so the before and
        ' after pairs are built the same way.
        Select Case f_structRule(f_iRuleIndex).sLogicGate
            Case "Counter"
                m_sModifiedLogicGate = "Counter"
                m_iModifiedGateIndex = f_structRule(f_iRuleIndex).iCounterIndex
            Case "Timer"
                m_sModifiedLogicGate = "Timer"
                m_iModifiedGateIndex = f_structRule(f_iRuleIndex).iTimerIndex
            Case "M Flag"
                m_sModifiedLogicGate = "M Flag"
                m_iModifiedGateIndex = f_structRule(f_iRuleIndex).iMFlagIndex
            Case "Entity Output"
                m_sModifiedLogicGate = "Entity Output"
                m_iModifiedGateIndex = f_structRule(f_iRuleIndex).iEntityIndex
            Case Else
                m_sModifiedLogicGate = "Logic Gate Output"
                m_iModifiedGateIndex = f_structRule(f_iRuleIndex).iLogicIndex
        End Select
        ' ResetLogicOutput runs only after both the before and the after pairs are filled, and
        ' before the rule is selected again.
        Call ResetLogicOutput()
        ' Selecting the saved rule again retitles grpRule and redraws the picture. f_iRuleIndex is
        ' not changed here, so when it equals m_iModifiedRuleIndex, Rule_Click clears and marks
        ' the same label, leaving it highlighted.
        Rule_Click(m_iModifiedRuleIndex)
    End Sub
#End Region

#End Region

End Class
