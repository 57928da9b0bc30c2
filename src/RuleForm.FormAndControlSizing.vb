' Lays out the rule editor form in fixed pixel coordinates and renumbers the outputs of its
' logic-gate rules. SetPanParent sizes the form, adding a little height as screen DPI rises, sets
' up a fixed parent panel with a tall child panel and a vertical scroll bar, and places 128 rule
' pictures and their labels on a ten-column grid. SetGrpRule places the input, gate and output
' controls of the rule detail group below that grid. ResetLogicOutput walks f_structRule up to
' f_iRuleMaxIndex, numbering the output of each ordinary gate, then calls UpdateInput.
Partial Public Class RuleForm
    Inherits System.Windows.Forms.Form

#Region " Form and Control Sizing "
    ''' <summary>
    ''' Sizes the form and places the rule grid. The grid reaches y 835, far past the 215-pixel-high
    ''' parent panel but inside the 890-pixel-high child panel, so only a slice of rows shows at
    ''' once beside the scroll bar.
    ''' </summary>
    Private Sub SetPanParent()
        ' The Graphics object only supplies the horizontal DPI, so it is disposed straight away
        ' and only the stored number is kept.
        Dim g As Graphics = Me.CreateGraphics
        Dim fact As Integer = g.DpiX
        g.Dispose()
        ' Height is 543 at 96 DPI and grows by the ceiling of 0.172 pixels per extra DPI step; at
        ' 120 DPI that is ceil(24 × 0.172) = ceil(4.128) = 5, giving 548, and at 144 DPI
        ' ceil(8.256) = 9, giving 552. Width stays fixed at every DPI.
        Me.Height = 543 + (Math.Ceiling((fact - 96) * (0.172)))
        Me.Width = 836

        ' set panel
        panParent.SetBounds(14, 50, 802, 215)
        ' set child panel
        panChild.SetBounds(0, 0, 773, 890)
        ' position the scroll bar at panel parent
        VScrollRule.SetBounds(781, 0, 17, 211)
        ' set status bar size
        StatusStrip1.SetBounds(0, 487, 699, 24)
        ' The status text shares the g_fFontA9 font that SetGrpRule also applies to the group's
        ' controls.
        Status1.Font = g_fFontA9

        ' set the position of image relative to the rule form
        picRule0.SetBounds(27, 20, 33, 35)
        ' Each picture is 33 × 35. Picture N sits in column N mod 10 at x = 27 + 75 × column and
        ' in row N \ 10 at y = 20 + 65 × row. For example, picRule57 is in row 5 and column 7,
        ' giving (552, 345).
        picRule1.SetBounds(102, 20, 33, 35)
        picRule2.SetBounds(177, 20, 33, 35)
        picRule3.SetBounds(252, 20, 33, 35)
        picRule4.SetBounds(327, 20, 33, 35)
        picRule5.SetBounds(402, 20, 33, 35)
        picRule6.SetBounds(477, 20, 33, 35)
        picRule7.SetBounds(552, 20, 33, 35)
        picRule8.SetBounds(627, 20, 33, 35)
        picRule9.SetBounds(702, 20, 33, 35)

        ' Each new row of ten moves down by 65 pixels, leaving 30 pixels under each 35-pixel
        ' picture for its label.
        picRule10.SetBounds(27, 85, 33, 35)
        picRule11.SetBounds(102, 85, 33, 35)
        picRule12.SetBounds(177, 85, 33, 35)
        picRule13.SetBounds(252, 85, 33, 35)
        picRule14.SetBounds(327, 85, 33, 35)
        picRule15.SetBounds(402, 85, 33, 35)
        picRule16.SetBounds(477, 85, 33, 35)
        picRule17.SetBounds(552, 85, 33, 35)
        picRule18.SetBounds(627, 85, 33, 35)
        picRule19.SetBounds(702, 85, 33, 35)

        picRule20.SetBounds(27, 150, 33, 35)
        picRule21.SetBounds(102, 150, 33, 35)
        picRule22.SetBounds(177, 150, 33, 35)
        picRule23.SetBounds(252, 150, 33, 35)
        picRule24.SetBounds(327, 150, 33, 35)
        picRule25.SetBounds(402, 150, 33, 35)
        picRule26.SetBounds(477, 150, 33, 35)
        picRule27.SetBounds(552, 150, 33, 35)
        picRule28.SetBounds(627, 150, 33, 35)
        picRule29.SetBounds(702, 150, 33, 35)

        picRule30.SetBounds(27, 215, 33, 35)
        picRule31.SetBounds(102, 215, 33, 35)
        picRule32.SetBounds(177, 215, 33, 35)
        picRule33.SetBounds(252, 215, 33, 35)
        picRule34.SetBounds(327, 215, 33, 35)
        picRule35.SetBounds(402, 215, 33, 35)
        picRule36.SetBounds(477, 215, 33, 35)
        picRule37.SetBounds(552, 215, 33, 35)
        picRule38.SetBounds(627, 215, 33, 35)
        picRule39.SetBounds(702, 215, 33, 35)

        picRule40.SetBounds(27, 280, 33, 35)
        picRule41.SetBounds(102, 280, 33, 35)
        picRule42.SetBounds(177, 280, 33, 35)
        picRule43.SetBounds(252, 280, 33, 35)
        picRule44.SetBounds(327, 280, 33, 35)
        picRule45.SetBounds(402, 280, 33, 35)
        picRule46.SetBounds(477, 280, 33, 35)
        picRule47.SetBounds(552, 280, 33, 35)
        picRule48.SetBounds(627, 280, 33, 35)
        picRule49.SetBounds(702, 280, 33, 35)

        picRule50.SetBounds(27, 345, 33, 35)
        picRule51.SetBounds(102, 345, 33, 35)
        picRule52.SetBounds(177, 345, 33, 35)
        picRule53.SetBounds(252, 345, 33, 35)
        picRule54.SetBounds(327, 345, 33, 35)
        picRule55.SetBounds(402, 345, 33, 35)
        picRule56.SetBounds(477, 345, 33, 35)
        picRule57.SetBounds(552, 345, 33, 35)
        picRule58.SetBounds(627, 345, 33, 35)
        picRule59.SetBounds(702, 345, 33, 35)

        picRule60.SetBounds(27, 410, 33, 35)
        picRule61.SetBounds(102, 410, 33, 35)
        picRule62.SetBounds(177, 410, 33, 35)
        picRule63.SetBounds(252, 410, 33, 35)
        picRule64.SetBounds(327, 410, 33, 35)
        picRule65.SetBounds(402, 410, 33, 35)
        picRule66.SetBounds(477, 410, 33, 35)
        picRule67.SetBounds(552, 410, 33, 35)
        picRule68.SetBounds(627, 410, 33, 35)
        picRule69.SetBounds(702, 410, 33, 35)

        picRule70.SetBounds(27, 475, 33, 35)
        picRule71.SetBounds(102, 475, 33, 35)
        picRule72.SetBounds(177, 475, 33, 35)
        picRule73.SetBounds(252, 475, 33, 35)
        picRule74.SetBounds(327, 475, 33, 35)
        picRule75.SetBounds(402, 475, 33, 35)
        picRule76.SetBounds(477, 475, 33, 35)
        picRule77.SetBounds(552, 475, 33, 35)
        picRule78.SetBounds(627, 475, 33, 35)
        picRule79.SetBounds(702, 475, 33, 35)

        picRule80.SetBounds(27, 540, 33, 35)
        picRule81.SetBounds(102, 540, 33, 35)
        picRule82.SetBounds(177, 540, 33, 35)
        picRule83.SetBounds(252, 540, 33, 35)
        picRule84.SetBounds(327, 540, 33, 35)
        picRule85.SetBounds(402, 540, 33, 35)
        picRule86.SetBounds(477, 540, 33, 35)
        picRule87.SetBounds(552, 540, 33, 35)
        picRule88.SetBounds(627, 540, 33, 35)
        picRule89.SetBounds(702, 540, 33, 35)

        picRule90.SetBounds(27, 605, 33, 35)
        picRule91.SetBounds(102, 605, 33, 35)
        picRule92.SetBounds(177, 605, 33, 35)
        picRule93.SetBounds(252, 605, 33, 35)
        picRule94.SetBounds(327, 605, 33, 35)
        picRule95.SetBounds(402, 605, 33, 35)
        picRule96.SetBounds(477, 605, 33, 35)
        picRule97.SetBounds(552, 605, 33, 35)
        picRule98.SetBounds(627, 605, 33, 35)
        picRule99.SetBounds(702, 605, 33, 35)

        picRule100.SetBounds(27, 670, 33, 35)
        picRule101.SetBounds(102, 670, 33, 35)
        picRule102.SetBounds(177, 670, 33, 35)
        picRule103.SetBounds(252, 670, 33, 35)
        picRule104.SetBounds(327, 670, 33, 35)
        picRule105.SetBounds(402, 670, 33, 35)
        picRule106.SetBounds(477, 670, 33, 35)
        picRule107.SetBounds(552, 670, 33, 35)
        picRule108.SetBounds(627, 670, 33, 35)
        picRule109.SetBounds(702, 670, 33, 35)

        picRule110.SetBounds(27, 735, 33, 35)
        picRule111.SetBounds(102, 735, 33, 35)
        picRule112.SetBounds(177, 735, 33, 35)
        picRule113.SetBounds(252, 735, 33, 35)
        picRule114.SetBounds(327, 735, 33, 35)
        picRule115.SetBounds(402, 735, 33, 35)
        picRule116.SetBounds(477, 735, 33, 35)
        picRule117.SetBounds(552, 735, 33, 35)
        picRule118.SetBounds(627, 735, 33, 35)
        picRule119.SetBounds(702, 735, 33, 35)

        ' The last row holds only eight pictures, 120 to 127, so there are 128 in all. Their
        ' bottoms, at 835, stay within the child panel's height of 890.
        picRule120.SetBounds(27, 800, 33, 35)
        picRule121.SetBounds(102, 800, 33, 35)
        picRule122.SetBounds(177, 800, 33, 35)
        picRule123.SetBounds(252, 800, 33, 35)
        picRule124.SetBounds(327, 800, 33, 35)
        picRule125.SetBounds(402, 800, 33, 35)
        picRule126.SetBounds(477, 800, 33, 35)
        picRule127.SetBounds(552, 800, 33, 35)
        '
        '======================Rule Description Label===========================
        '
        SetPos(lblR0, 23, 57, 8)
        ' Each label lblRN is placed 4 pixels left of and 37 pixels below picRuleN, so it starts 2
        ' pixels under the picture's bottom edge. Every call passes 8 as its last value.
        SetPos(lblR1, 98, 57, 8)
        SetPos(lblR2, 173, 57, 8)
        SetPos(lblR3, 248, 57, 8)
        SetPos(lblR4, 323, 57, 8)
        SetPos(lblR5, 398, 57, 8)
        SetPos(lblR6, 473, 57, 8)
        SetPos(lblR7, 548, 57, 8)
        SetPos(lblR8, 623, 57, 8)
        SetPos(lblR9, 698, 57, 8)

        SetPos(lblR10, 23, 122, 8)
        SetPos(lblR11, 98, 122, 8)
        SetPos(lblR12, 173, 122, 8)
        SetPos(lblR13, 248, 122, 8)
        SetPos(lblR14, 323, 122, 8)
        SetPos(lblR15, 398, 122, 8)
        SetPos(lblR16, 473, 122, 8)
        SetPos(lblR17, 548, 122, 8)
        SetPos(lblR18, 623, 122, 8)
        SetPos(lblR19, 698, 122, 8)

        SetPos(lblR20, 23, 187, 8)
        SetPos(lblR21, 98, 187, 8)
        SetPos(lblR22, 173, 187, 8)
        SetPos(lblR23, 248, 187, 8)
        SetPos(lblR24, 323, 187, 8)
        SetPos(lblR25, 398, 187, 8)
        SetPos(lblR26, 473, 187, 8)
        SetPos(lblR27, 548, 187, 8)
        SetPos(lblR28, 623, 187, 8)
        SetPos(lblR29, 698, 187, 8)

        SetPos(lblR30, 23, 252, 8)
        SetPos(lblR31, 98, 252, 8)
        SetPos(lblR32, 173, 252, 8)
        SetPos(lblR33, 248, 252, 8)
        SetPos(lblR34, 323, 252, 8)
        SetPos(lblR35, 398, 252, 8)
        SetPos(lblR36, 473, 252, 8)
        SetPos(lblR37, 548, 252, 8)
        SetPos(lblR38, 623, 252, 8)
        SetPos(lblR39, 698, 252, 8)

        SetPos(lblR40, 23, 317, 8)
        SetPos(lblR41, 98, 317, 8)
        SetPos(lblR42, 173, 317, 8)
        SetPos(lblR43, 248, 317, 8)
        SetPos(lblR44, 323, 317, 8)
        SetPos(lblR45, 398, 317, 8)
        SetPos(lblR46, 473, 317, 8)
        SetPos(lblR47, 548, 317, 8)
        SetPos(lblR48, 623, 317, 8)
        SetPos(lblR49, 698, 317, 8)

        SetPos(lblR50, 23, 382, 8)
        SetPos(lblR51, 98, 382, 8)
        SetPos(lblR52, 173, 382, 8)
        SetPos(lblR53, 248, 382, 8)
        SetPos(lblR54, 323, 382, 8)
        SetPos(lblR55, 398, 382, 8)
        SetPos(lblR56, 473, 382, 8)
        SetPos(lblR57, 548, 382, 8)
        SetPos(lblR58, 623, 382, 8)
        SetPos(lblR59, 698, 382, 8)

        SetPos(lblR60, 23, 447, 8)
        SetPos(lblR61, 98, 447, 8)
        SetPos(lblR62, 173, 447, 8)
        SetPos(lblR63, 248, 447, 8)
        SetPos(lblR64, 323, 447, 8)
        SetPos(lblR65, 398, 447, 8)
        SetPos(lblR66, 473, 447, 8)
        SetPos(lblR67, 548, 447, 8)
        SetPos(lblR68, 623, 447, 8)
        SetPos(lblR69, 698, 447, 8)

        SetPos(lblR70, 23, 512, 8)
        SetPos(lblR71, 98, 512, 8)
        SetPos(lblR72, 173, 512, 8)
        SetPos(lblR73, 248, 512, 8)
        SetPos(lblR74, 323, 512, 8)
        SetPos(lblR75, 398, 512, 8)
        SetPos(lblR76, 473, 512, 8)
        SetPos(lblR77, 548, 512, 8)
        SetPos(lblR78, 623, 512, 8)
        SetPos(lblR79, 698, 512, 8)

        SetPos(lblR80, 23, 577, 8)
        SetPos(lblR81, 98, 577, 8)
        SetPos(lblR82, 173, 577, 8)
        SetPos(lblR83, 248, 577, 8)
        SetPos(lblR84, 323, 577, 8)
        SetPos(lblR85, 398, 577, 8)
        SetPos(lblR86, 473, 577, 8)
        SetPos(lblR87, 548, 577, 8)
        SetPos(lblR88, 623, 577, 8)
        SetPos(lblR89, 698, 577, 8)

        SetPos(lblR90, 23, 642, 8)
        SetPos(lblR91, 98, 642, 8)
        SetPos(lblR92, 173, 642, 8)
        SetPos(lblR93, 248, 642, 8)
        SetPos(lblR94, 323, 642, 8)
        SetPos(lblR95, 398, 642, 8)
        SetPos(lblR96, 473, 642, 8)
        SetPos(lblR97, 548, 642, 8)
        SetPos(lblR98, 623, 642, 8)
        SetPos(lblR99, 698, 642, 8)

        SetPos(lblR100, 23, 707, 8)
        SetPos(lblR101, 98, 707, 8)
        SetPos(lblR102, 173, 707, 8)
        SetPos(lblR103, 248, 707, 8)
        SetPos(lblR104, 323, 707, 8)
        SetPos(lblR105, 398, 707, 8)
        SetPos(lblR106, 473, 707, 8)
        SetPos(lblR107, 548, 707, 8)
        SetPos(lblR108, 623, 707, 8)
        SetPos(lblR109, 698, 707, 8)

        SetPos(lblR110, 23, 772, 8)
        SetPos(lblR111, 98, 772, 8)
        SetPos(lblR112, 173, 772, 8)
        SetPos(lblR113, 248, 772, 8)
        SetPos(lblR114, 323, 772, 8)
        SetPos(lblR115, 398, 772, 8)
        SetPos(lblR116, 473, 772, 8)
        SetPos(lblR117, 548, 772, 8)
        SetPos(lblR118, 623, 772, 8)
        SetPos(lblR119, 698, 772, 8)

        ' As with the pictures, the last label row stops at lblR127, so labels and pictures stay
        ' paired one to one.
        SetPos(lblR120, 23, 837, 8)
        SetPos(lblR121, 98, 837, 8)
        SetPos(lblR122, 173, 837, 8)
        SetPos(lblR123, 248, 837, 8)
        SetPos(lblR124, 323, 837, 8)
        SetPos(lblR125, 398, 837, 8)
        SetPos(lblR126, 473, 837, 8)
        SetPos(lblR127, 548, 837, 8)
    End Sub

    ''' <summary>
    ''' Places the rule detail group just below the scrolling panel, whose bottom edge is at 265.
    ''' Inside it, controls are chained left to right: inputs, then the left connector, the gate
    ''' image, the right connector and the output.
    ''' </summary>
    Private Sub SetGrpRule()
        grpRule.SetBounds(15, 273, 801, 206)
        grpRule.Font = g_fFontA9

        'Sub Parent Panel
        Panel2.SetBounds(16, 22, 769, 168)
        Panel2.Font = g_fFontA9

        ' The three input labels share x 121 and width 140, ending at 261, and are spaced about 51
        ' to 52 pixels apart vertically.
        lblInput0.SetBounds(121, 21, 140, 19)
        lblInput0.Font = g_fFontA9

        lblInput1.SetBounds(121, 72, 140, 19)
        lblInput1.Font = g_fFontA9
        lblInput2.SetBounds(121, 124, 140, 19)
        lblInput2.Font = g_fFontA9

        ' The edges meet exactly: picLGLeft runs from 263 to 328, picLogicGate from 328 to 413,
        ' and picLGRight from 413 to 478. Moving one means shifting the others.
        picLGLeft.SetBounds(263, 31, 65, 101)
        picLogicGate.SetBounds(328, 52, 85, 59)
        picLGRight.SetBounds(413, 31, 65, 101)
        ' The gate's caption sits at y 117, just under the gate image, whose bottom is at 52 + 59
        ' = 111. The last value passed is 9, where the grid labels pass 8.
        SetPos(lblLogicGate, 343, 117, 9)

        ' The output label starts 3 pixels right of picLGRight and shares y 72 with lblInput1, the
        ' middle input.
        lblOutput.SetBounds(481, 72, 140, 19)
        lblOutput.Font = g_fFontA9

    End Sub

    ''' <summary>
    ''' Gives consecutive output numbers to every rule whose gate is not one of the four special
    ''' kinds named below. Timer, Counter, Entity Output and M Flag rules get iLogicIndex -1 and
    ''' keep their sOutput and label text. For gates AND, Timer, OR at rules 0 to 2, rule 0 becomes
    ''' index 0 with label "Rule1(0)", rule 1 becomes -1, and rule 2 becomes index 1 with label
    ''' "Rule3(1)".
    ''' </summary>
    Private Sub ResetLogicOutput()

        Dim i As Integer = 0
        Dim ii As Integer = 0
        ' Do...Loop While tests only after the body, so rule 0 is always processed, even when
        ' f_iRuleMaxIndex is below 0.
        Do
            ' The gate names are matched as whole strings, so any other text, including an empty
            ' string, falls through to the numbered branch.
            If f_structRule(ii).sLogicGate = "Timer" Then
                f_structRule(ii).iLogicIndex = -1
            ElseIf f_structRule(ii).sLogicGate = "Counter" Then
                f_structRule(ii).iLogicIndex = -1
            ElseIf f_structRule(ii).sLogicGate = "Entity Output" Then
                f_structRule(ii).iLogicIndex = -1
            ElseIf f_structRule(ii).sLogicGate = "M Flag" Then
                f_structRule(ii).iLogicIndex = -1
            Else
                ' i counts only the numbered rules, so the output numbers have no gaps even when
                ' special rules sit between them.
                f_structRule(ii).sOutput = "Logic Gate Output(" & i & ")"
                ' update the rule label number
                lblRule(ii).Text = "Rule" & ii + 1 & "(" & i & ")"
                f_structRule(ii).iLogicIndex = i
                i = i + 1
            End If
            ii = ii + 1
        Loop While ii <= f_iRuleMaxIndex
        ' UpdateInput runs only after every rule has been renumbered, so it is called with the
        ' final set of iLogicIndex and sOutput values.
        UpdateInput()
    End Sub
#End Region

End Class
