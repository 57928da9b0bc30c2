' Keeps the rule table's input references consistent after one gate reference is changed, scrolls
' the rule panel from the mouse wheel, the arrow and page keys or the scroll bar, and records
' which rule picture was clicked. UpdateInput reads the old source (m_sPreModifiedLogicGate,
' m_iPreModifiedGateIndex), the new source (m_sModifiedLogicGate, m_iModifiedGateIndex) and the
' iLogicIndex of rule m_iModifiedRuleIndex, so all of these must be set before it is called. It
' then rewrites sInput0-2 and iIndex0-2 of every rule from 0 to f_iRuleMaxIndex. When a reference
' moves between the Counter/Timer/Entity Output/M Flag group and any other kind, it also shifts
' other "Logic Gate Output" indexes up or down by one. All three scroll handlers end by placing
' panChild at minus the scroll bar value, which is what actually moves the rule rows, and each
' picRuleN click hands N to Rule_Click and then stores N in f_iRuleIndex.
Partial Public Class RuleForm
    Inherits System.Windows.Forms.Form

#Region " Private function "
    ''' <summary>
    ''' Chooses among four paths by whether the old kind and the new kind each belong to the group
    ''' Counter, Timer, Entity Output, M Flag. The group test is an exact string match, so any other
    ''' spelling, including "Logic Gate Output", counts as outside the group and selects a different
    ''' path.
    ''' </summary>
    Private Sub UpdateInput()
        ' k walks every rule from 0 to f_iRuleMaxIndex in each pass; if f_iRuleMaxIndex is -1
        ' every loop does nothing and the flag arrays of the group-to-outside path are created
        ' empty.
        Dim k As Integer

        ' The outer Select tests the kind before the change and the inner ones the kind after it.
        ' The three slot checks in each loop are independent, so one rule can have none, one, two
        ' or all three of its inputs rewritten.
        Select Case m_sPreModifiedLogicGate
            Case "Counter", "Timer", "Entity Output", "M Flag"
                ' Inside the group branch, the kind after the change decides between a plain
                ' retarget and an insert into the "Logic Gate Output" numbering.
                Select Case m_sModifiedLogicGate
                    Case "Counter", "Timer", "Entity Output", "M Flag"
                        ' Group to group: a plain retarget that copies the new kind and
                        ' m_iModifiedGateIndex into each matching slot, and no other rule's
                        ' indexes move. Example: with old "Timer" 2 and new "Counter" 5, a rule
                        ' with sInput1 "Timer" and iIndex1 2 ends with "Counter" and 5, while one
                        ' holding "Timer" 3 is left alone.
                        For k = 0 To f_iRuleMaxIndex
                            ' A slot matches only when both its kind string and its index equal
                            ' the old pair; the kind alone is not enough, because several sources
                            ' of one kind are told apart by index.
                            If (f_structRule(k).sInput0 = m_sPreModifiedLogicGate) AndAlso (f_structRule(k).iIndex0 = m_iPreModifiedGateIndex) Then
                                f_structRule(k).sInput0 = m_sModifiedLogicGate
                                f_structRule(k).iIndex0 = m_iModifiedGateIndex
                            End If
                            ' Slots 1 and 2 repeat the slot 0 test, so a rule that used the old
                            ' source in more than one slot has each of those slots retargeted in
                            ' the same pass.
                            If (f_structRule(k).sInput1 = m_sPreModifiedLogicGate) AndAlso (f_structRule(k).iIndex1 = m_iPreModifiedGateIndex) Then
                                f_structRule(k).sInput1 = m_sModifiedLogicGate
                                f_structRule(k).iIndex1 = m_iModifiedGateIndex
                            End If
                            If (f_structRule(k).sInput2 = m_sPreModifiedLogicGate) AndAlso (f_structRule(k).iIndex2 = m_iPreModifiedGateIndex) Then
                                f_structRule(k).sInput2 = m_sModifiedLogicGate
                                f_structRule(k).iIndex2 = m_iModifiedGateIndex
                            End If
                        Next k
                    ' Group to outside: the new index comes from the iLogicIndex of rule
                    ' m_iModifiedRuleIndex rather than from m_iModifiedGateIndex. Afterwards every
                    ' "Logic Gate Output" reference at or above that index is pushed up by one to
                    ' make room for it.
                    Case Else
                        ' These per-rule flags are sized f_iRuleMaxIndex + 1, like the rule loop,
                        ' and remember which slots the first pass just retargeted: bTheSame for
                        ' slot 0, bInput0Same for slot 1 and bInput1Same for slot 2.
                        Dim bTheSame(f_iRuleMaxIndex) As Boolean
                        Dim bInput0Same(f_iRuleMaxIndex) As Boolean
                        Dim bInput1Same(f_iRuleMaxIndex) As Boolean

                        ' Update the rules needing to change index
                        For k = 0 To f_iRuleMaxIndex
                            bTheSame(k) = False
                            ' The flags are needed because the shift pass runs after this one.
                            ' When the new kind is "Logic Gate Output", a slot written here with
                            ' index iLogicIndex also passes the >= test below and would be raised
                            ' by one if its flag were not set.
                            If (f_structRule(k).sInput0 = m_sPreModifiedLogicGate) AndAlso (f_structRule(k).iIndex0 = m_iPreModifiedGateIndex) Then
                                f_structRule(k).sInput0 = m_sModifiedLogicGate
                                ' The target index is read from rule m_iModifiedRuleIndex, so that
                                ' index must lie within 0 to f_iRuleMaxIndex and that rule's
                                ' iLogicIndex must already be set before this runs.
                                f_structRule(k).iIndex0 = f_structRule(m_iModifiedRuleIndex).iLogicIndex
                                bTheSame(k) = True
                            End If
                            bInput0Same(k) = False
                            If (f_structRule(k).sInput1 = m_sPreModifiedLogicGate) AndAlso (f_structRule(k).iIndex1 = m_iPreModifiedGateIndex) Then
                                f_structRule(k).sInput1 = m_sModifiedLogicGate
                                ' Every retargeted slot, in any rule, receives the same index, so
                                ' after this pass all former references to the old source point at
                                ' the one position iLogicIndex.
                                f_structRule(k).iIndex1 = f_structRule(m_iModifiedRuleIndex).iLogicIndex
                                bInput0Same(k) = True
                            End If
                            bInput1Same(k) = False
                            If (f_structRule(k).sInput2 = m_sPreModifiedLogicGate) AndAlso (f_structRule(k).iIndex2 = m_iPreModifiedGateIndex) Then
                                f_structRule(k).sInput2 = m_sModifiedLogicGate
                                f_structRule(k).iIndex2 = f_structRule(m_iModifiedRuleIndex).iLogicIndex
                                bInput1Same(k) = True
                            End If
                        Next k
                        ' Update others with the same inputs as m_sPreModifiedLogicGate + m_iPreModifiedGateIndex
                        For k = 0 To f_iRuleMaxIndex
                            ' Shift pass: every slot of kind "Logic Gate Output" whose index is at
                            ' or above the inserted position gains one, unless the first pass
                            ' wrote it. Example: with iLogicIndex 3, a slot at 2 stays 2 and slots
                            ' at 3 and 7 become 4 and 8, while a slot just retargeted to 3 stays 3
                            ' because its flag is True.
                            If (f_structRule(k).sInput0 = "Logic Gate Output") AndAlso (f_structRule(k).iIndex0 >= f_structRule(m_iModifiedRuleIndex).iLogicIndex) Then
                                If Not bTheSame(k) Then f_structRule(k).iIndex0 = f_structRule(k).iIndex0 + 1
                            End If
                            ' The threshold is read from the modified rule at each test. This loop
                            ' changes only index fields and never iLogicIndex, so the threshold
                            ' stays fixed while k advances, even when k reaches
                            ' m_iModifiedRuleIndex.
                            If (f_structRule(k).sInput1 = "Logic Gate Output") AndAlso (f_structRule(k).iIndex1 >= f_structRule(m_iModifiedRuleIndex).iLogicIndex) Then
                                If Not bInput0Same(k) Then f_structRule(k).iIndex1 = f_structRule(k).iIndex1 + 1
                            End If
                            If (f_structRule(k).sInput2 = "Logic Gate Output") AndAlso (f_structRule(k).iIndex2 >= f_structRule(m_iModifiedRuleIndex).iLogicIndex) Then
                                If Not bInput1Same(k) Then f_structRule(k).iIndex2 = f_structRule(k).iIndex2 + 1
                            End If
                        Next k
                End Select
            ' Old kind outside the group: the two inner paths differ only by whether the new kind
            ' is in the group.
            Case Else
                Select Case m_sModifiedLogicGate
                    Case "Counter", "Timer", "Entity Output", "M Flag"
                        ' Outside to group: retargets every matching slot to the new kind and
                        ' m_iModifiedGateIndex, then closes the gap left in the "Logic Gate
                        ' Output" numbering.
                        For k = 0 To f_iRuleMaxIndex
                            If (f_structRule(k).sInput0 = m_sPreModifiedLogicGate) AndAlso (f_structRule(k).iIndex0 = m_iPreModifiedGateIndex) Then
                                f_structRule(k).sInput0 = m_sModifiedLogicGate
                                f_structRule(k).iIndex0 = m_iModifiedGateIndex
                            End If
                            If (f_structRule(k).sInput1 = m_sPreModifiedLogicGate) AndAlso (f_structRule(k).iIndex1 = m_iPreModifiedGateIndex) Then
                                f_structRule(k).sInput1 = m_sModifiedLogicGate
                                f_structRule(k).iIndex1 = m_iModifiedGateIndex
                            End If
                            If (f_structRule(k).sInput2 = m_sPreModifiedLogicGate) AndAlso (f_structRule(k).iIndex2 = m_iPreModifiedGateIndex) Then
                                f_structRule(k).sInput2 = m_sModifiedLogicGate
                                f_structRule(k).iIndex2 = m_iModifiedGateIndex
                            End If
                        Next k

                        ' Update others with the same inputs as m_sPreModifiedLogicGate + m_iPreModifiedGateIndex
                        For k = 0 To f_iRuleMaxIndex
                            ' Every "Logic Gate Output" slot whose index is strictly above
                            ' m_iPreModifiedGateIndex drops by one, and the comparison uses
                            ' m_iPreModifiedGateIndex whatever the old kind string was. No flags
                            ' are needed here: retargeted slots now carry a group kind and cannot
                            ' match "Logic Gate Output". Example: with old index 2, references 3
                            ' and 5 become 2 and 4, while references 0 and 1 stay as they are.
                            If (f_structRule(k).sInput0 = "Logic Gate Output") AndAlso (f_structRule(k).iIndex0 > m_iPreModifiedGateIndex) Then
                                f_structRule(k).iIndex0 = f_structRule(k).iIndex0 - 1
                            End If
                            If (f_structRule(k).sInput1 = "Logic Gate Output") AndAlso (f_structRule(k).iIndex1 > m_iPreModifiedGateIndex) Then
                                f_structRule(k).iIndex1 = f_structRule(k).iIndex1 - 1
                            End If
                            If (f_structRule(k).sInput2 = "Logic Gate Output") AndAlso (f_structRule(k).iIndex2 > m_iPreModifiedGateIndex) Then
                                f_structRule(k).iIndex2 = f_structRule(k).iIndex2 - 1
                            End If
                        Next k
                    ' Outside to outside: a plain retarget with no shift pass, so the "Logic Gate
                    ' Output" indexes of all other rules are left as they are.
                    Case Else
                        For k = 0 To f_iRuleMaxIndex
                            ' Matching is again by exact kind and index, and the written index is
                            ' m_iModifiedGateIndex, just as in the group-to-group path.
                            If (f_structRule(k).sInput0 = m_sPreModifiedLogicGate) AndAlso (f_structRule(k).iIndex0 = m_iPreModifiedGateIndex) Then
                                f_structRule(k).sInput0 = m_sModifiedLogicGate
                                f_structRule(k).iIndex0 = m_iModifiedGateIndex
                            End If
                            If (f_structRule(k).sInput1 = m_sPreModifiedLogicGate) AndAlso (f_structRule(k).iIndex1 = m_iPreModifiedGateIndex) Then
                                f_structRule(k).sInput1 = m_sModifiedLogicGate
                                f_structRule(k).iIndex1 = m_iModifiedGateIndex
                            End If
                            If (f_structRule(k).sInput2 = m_sPreModifiedLogicGate) AndAlso (f_structRule(k).iIndex2 = m_iPreModifiedGateIndex) Then
                                f_structRule(k).sInput2 = m_sModifiedLogicGate
                                f_structRule(k).iIndex2 = m_iModifiedGateIndex
                            End If
                        Next k
                End Select
        End Select
    End Sub
#End Region

#Region " Scroll-bar Control "
    ''' <summary>
    ''' Moves the rule panel by at most one SmallChange per wheel event. A positive Delta scrolls up
    ''' toward Minimum; any other Delta, including zero, scrolls down, and the downward step is
    ''' capped at 141 rather than at Maximum.
    ''' </summary>
    Private Sub RuleForm_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseWheel
        ' Windows reports a positive Delta when the wheel is rolled away from the user. Only the
        ' sign of Delta is used, so a large Delta still moves a single SmallChange.
        If e.Delta > 0 Then
            ' The outer test skips the step when the bar is already at the top. The inner test
            ' keeps Value from going below Minimum, since ScrollBar rejects a Value outside
            ' Minimum to Maximum with ArgumentOutOfRangeException. Example: with Minimum 0, Value
            ' 4 and SmallChange 10, 4 - 10 = -6 is below 0, so Value becomes 0.
            If VScrollRule.Value > VScrollRule.Minimum Then
                If VScrollRule.Value - VScrollRule.SmallChange < VScrollRule.Minimum Then
                    VScrollRule.Value = VScrollRule.Minimum
                Else
                    VScrollRule.Value = VScrollRule.Value - VScrollRule.SmallChange
                End If
            End If
        Else
            ' Downward steps are taken only while Value is below Maximum, but they are clamped to
            ' the fixed value 141 rather than to Maximum.
            If VScrollRule.Value < VScrollRule.Maximum Then
                ' Example: Value 135 and SmallChange 10 give 145, which exceeds 141, so Value is
                ' set to 141; Value 120 gives 130, which is taken as is.
                If VScrollRule.Value + VScrollRule.SmallChange > 141 Then
                    VScrollRule.Value = 141
                Else
                    VScrollRule.Value = VScrollRule.Value + VScrollRule.SmallChange
                End If
            End If
        End If
        ' Setting Value in code raises ValueChanged but not Scroll, so the panel is repositioned
        ' here directly. Top is the negated scroll value: Value 40 places panChild 40 pixels above
        ' its container's top edge.
        panChild.Top = (-1) * VScrollRule.Value
    End Sub

    ''' <summary>
    ''' Up and Down step by SmallChange, and PageUp and PageDown by LargeChange, with the same
    ''' clamps as the wheel (Minimum at the top, 141 at the bottom). Escape runs the toolbar's exit
    ''' handler, and any other key changes nothing, though panChild.Top is still reassigned at the
    ''' end.
    ''' </summary>
    Private Sub RuleForm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Up Then
            If VScrollRule.Value > VScrollRule.Minimum Then
                If VScrollRule.Value - VScrollRule.SmallChange < VScrollRule.Minimum Then
                    VScrollRule.Value = VScrollRule.Minimum
                Else
                    VScrollRule.Value = VScrollRule.Value - VScrollRule.SmallChange
                End If
            End If
        ElseIf e.KeyCode = Keys.Down Then
            ' Down repeats the wheel's downward step exactly, including the cap at 141.
            If VScrollRule.Value < VScrollRule.Maximum Then
                If VScrollRule.Value + VScrollRule.SmallChange > 141 Then
                    VScrollRule.Value = 141
                Else
                    VScrollRule.Value = VScrollRule.Value + VScrollRule.SmallChange
                End If
            End If
        ElseIf e.KeyCode = Keys.PageUp Then
            If VScrollRule.Value > VScrollRule.Minimum Then
                ' Example: with Value 30 and LargeChange 50, 30 - 50 = -20 is below Minimum 0, so
                ' the page step lands at 0 instead of raising an out-of-range error.
                If VScrollRule.Value - VScrollRule.LargeChange < VScrollRule.Minimum Then
                    VScrollRule.Value = VScrollRule.Minimum
                Else
                    VScrollRule.Value = VScrollRule.Value - VScrollRule.LargeChange
                End If
            End If
        ElseIf e.KeyCode = Keys.PageDown Then
            If VScrollRule.Value < VScrollRule.Maximum Then
                ' Example: with Value 100 and LargeChange 50, 150 exceeds 141, so a page down
                ' stops at 141.
                If VScrollRule.Value + VScrollRule.LargeChange > 141 Then
                    VScrollRule.Value = 141
                Else
                    VScrollRule.Value = VScrollRule.Value + VScrollRule.LargeChange
                End If
            End If
        ElseIf e.KeyCode = Keys.Escape Then
            ' Escape forwards the same sender and passes the KeyEventArgs as the exit handler's
            ' EventArgs; the panel line after the If still runs once that handler returns.
            ToolbarExit_Click(sender, e)
        End If
        ' This runs after whichever branch was taken, so the panel matches the scroll bar whenever
        ' the handler ends.
        panChild.Top = (-1) * VScrollRule.Value
    End Sub

    ''' <summary>
    ''' Dragging the thumb or clicking the bar's arrows or track raises Scroll, and this handler
    ''' mirrors the bar into panChild.Top in the same way as the wheel and key handlers.
    ''' </summary>
    Private Sub VScrollRule_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles VScrollRule.Scroll
        panChild.Top = (-1) * VScrollRule.Value
    End Sub
#End Region

#Region " picRule0"
    ''' <summary>
    ''' Each rule picture has its own handler whose number matches the numeral in its control name.
    ''' The handler hands that number to Rule_Click first and stores it in f_iRuleIndex only
    ''' afterwards, so while Rule_Click runs, f_iRuleIndex still holds whatever was there before
    ''' this click, unless Rule_Click sets it itself.
    ''' </summary>
    Private Sub picRule0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule0.Click
        Rule_Click(0)
        f_iRuleIndex = 0
    End Sub
#End Region

#Region " picRule1"
    Private Sub picRule1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule1.Click
        Rule_Click(1)
        f_iRuleIndex = 1
    End Sub
#End Region

#Region " picRule2"
    Private Sub picRule2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule2.Click
        Rule_Click(2)
        f_iRuleIndex = 2
    End Sub
#End Region

#Region " picRule3"
    Private Sub picRule3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule3.Click
        Rule_Click(3)
        f_iRuleIndex = 3
    End Sub
#End Region

#Region " picRule4"
    Private Sub picRule4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule4.Click
        Rule_Click(4)
        f_iRuleIndex = 4
    End Sub
#End Region

#Region " picRule5"
    Private Sub picRule5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule5.Click
        Rule_Click(5)
        f_iRuleIndex = 5
    End Sub
#End Region

#Region " picRule6"
    Private Sub picRule6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule6.Click
        Rule_Click(6)
        f_iRuleIndex = 6
    End Sub
#End Region

#Region " picRule7"
    Private Sub picRule7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule7.Click
        Rule_Click(7)
        f_iRuleIndex = 7
    End Sub
#End Region

#Region " picRule8"
    Private Sub picRule8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule8.Click
        Rule_Click(8)
        f_iRuleIndex = 8
    End Sub
#End Region

#Region " picRule9"
    Private Sub picRule9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule9.Click
        Rule_Click(9)
        f_iRuleIndex = 9
    End Sub
#End Region

#Region " picRule10"
    Private Sub picRule10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule10.Click
        Rule_Click(10)
        f_iRuleIndex = 10
    End Sub
#End Region

#Region " picRule11"
    Private Sub picRule11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule11.Click
        Rule_Click(11)
        f_iRuleIndex = 11
    End Sub
#End Region

#Region " picRule12"
    Private Sub picRule12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule12.Click
        Rule_Click(12)
        f_iRuleIndex = 12
    End Sub
#End Region

#Region " picRule13"
    Private Sub picRule13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule13.Click
        Rule_Click(13)
        f_iRuleIndex = 13
    End Sub
#End Region

#Region " picRule14"
    Private Sub picRule14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule14.Click
        Rule_Click(14)
        f_iRuleIndex = 14
    End Sub
#End Region

#Region " picRule15"
    Private Sub picRule15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule15.Click
        Rule_Click(15)
        f_iRuleIndex = 15
    End Sub
#End Region

#Region " picRule16"
    Private Sub picRule16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule16.Click
        Rule_Click(16)
        f_iRuleIndex = 16
    End Sub
#End Region

#Region " picRule17"
    Private Sub picRule17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule17.Click
        Rule_Click(17)
        f_iRuleIndex = 17
    End Sub
#End Region

#Region " picRule18"
    Private Sub picRule18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule18.Click
        Rule_Click(18)
        f_iRuleIndex = 18
    End Sub
#End Region

#Region " picRule19"
    Private Sub picRule19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule19.Click
        Rule_Click(19)
        f_iRuleIndex = 19
    End Sub
#End Region

#Region " picRule20"
    Private Sub picRule20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule20.Click
        Rule_Click(20)
        f_iRuleIndex = 20
    End Sub
#End Region

#Region " picRule21"
    Private Sub picRule21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule21.Click
        Rule_Click(21)
        f_iRuleIndex = 21
    End Sub
#End Region

#Region " picRule22"
    Private Sub picRule22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule22.Click
        Rule_Click(22)
        f_iRuleIndex = 22
    End Sub
#End Region

#Region " picRule23"
    Private Sub picRule23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule23.Click
        Rule_Click(23)
        f_iRuleIndex = 23
    End Sub
#End Region

#Region " picRule24"
    Private Sub picRule24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule24.Click
        Rule_Click(24)
        f_iRuleIndex = 24
    End Sub
#End Region

#Region " picRule25"
    Private Sub picRule25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule25.Click
        Rule_Click(25)
        f_iRuleIndex = 25
    End Sub
#End Region

#Region " picRule26"
    Private Sub picRule26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule26.Click
        Rule_Click(26)
        f_iRuleIndex = 26
    End Sub
#End Region

#Region " picRule27"
    Private Sub picRule27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule27.Click
        Rule_Click(27)
        f_iRuleIndex = 27
    End Sub
#End Region

#Region " picRule28"
    Private Sub picRule28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule28.Click
        Rule_Click(28)
        f_iRuleIndex = 28
    End Sub
#End Region

#Region " picRule29"
    Private Sub picRule29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule29.Click
        Rule_Click(29)
        f_iRuleIndex = 29
    End Sub
#End Region

#Region " picRule30"
    Private Sub picRule30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule30.Click
        Rule_Click(30)
        f_iRuleIndex = 30
    End Sub
#End Region

#Region " picRule31"
    Private Sub picRule31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule31.Click
        Rule_Click(31)
        f_iRuleIndex = 31
    End Sub
#End Region

#Region " picRule32"
    Private Sub picRule32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule32.Click
        Rule_Click(32)
        f_iRuleIndex = 32
    End Sub
#End Region

#Region " picRule33"
    Private Sub picRule33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule33.Click
        Rule_Click(33)
        f_iRuleIndex = 33
    End Sub
#End Region

#Region " picRule34"
    Private Sub picRule34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule34.Click
        Rule_Click(34)
        f_iRuleIndex = 34
    End Sub
#End Region

#Region " picRule35"
    Private Sub picRule35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule35.Click
        Rule_Click(35)
        f_iRuleIndex = 35
    End Sub
#End Region

#Region " picRule36"
    Private Sub picRule36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule36.Click
        Rule_Click(36)
        f_iRuleIndex = 36
    End Sub
#End Region

#Region " picRule37"
    Private Sub picRule37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule37.Click
        Rule_Click(37)
        f_iRuleIndex = 37
    End Sub
#End Region

#Region " picRule38"
    Private Sub picRule38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule38.Click
        Rule_Click(38)
        f_iRuleIndex = 38
    End Sub
#End Region

#Region " picRule39"
    Private Sub picRule39_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule39.Click
        Rule_Click(39)
        f_iRuleIndex = 39
    End Sub
#End Region

#Region " picRule40"
    Private Sub picRule40_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule40.Click
        Rule_Click(40)
        f_iRuleIndex = 40
    End Sub
#End Region

#Region " picRule41"
    Private Sub picRule41_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule41.Click
        Rule_Click(41)
        f_iRuleIndex = 41
    End Sub
#End Region

#Region " picRule42"
    Private Sub picRule42_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule42.Click
        Rule_Click(42)
        f_iRuleIndex = 42
    End Sub
#End Region

#Region " picRule43"
    Private Sub picRule43_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule43.Click
        Rule_Click(43)
        f_iRuleIndex = 43
    End Sub
#End Region

#Region " picRule44"
    Private Sub picRule44_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule44.Click
        Rule_Click(44)
        f_iRuleIndex = 44
    End Sub
#End Region

#Region " picRule45"
    Private Sub picRule45_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule45.Click
        Rule_Click(45)
        f_iRuleIndex = 45
    End Sub
#End Region

#Region " picRule46"
    Private Sub picRule46_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule46.Click
        Rule_Click(46)
        f_iRuleIndex = 46
    End Sub
#End Region

#Region " picRule47"
    Private Sub picRule47_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule47.Click
        Rule_Click(47)
        f_iRuleIndex = 47
    End Sub
#End Region

#Region " picRule48"
    Private Sub picRule48_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule48.Click
        Rule_Click(48)
        f_iRuleIndex = 48
    End Sub
#End Region

#Region " picRule49"
    Private Sub picRule49_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule49.Click
        Rule_Click(49)
        f_iRuleIndex = 49
    End Sub
#End Region

#Region " picRule50"
    ''' <summary>
    ''' The row number is a literal in each handler and is not taken from sender, so a handler
    ''' copied for a new picture needs its Handles control name and both literals changed together.
    ''' </summary>
    Private Sub picRule50_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule50.Click
        Rule_Click(50)
        f_iRuleIndex = 50
    End Sub
#End Region

#Region " picRule51"
    Private Sub picRule51_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule51.Click
        Rule_Click(51)
        f_iRuleIndex = 51
    End Sub
#End Region

#Region " picRule52"
    Private Sub picRule52_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule52.Click
        Rule_Click(52)
        f_iRuleIndex = 52
    End Sub
#End Region

#Region " picRule53"
    Private Sub picRule53_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule53.Click
        Rule_Click(53)
        f_iRuleIndex = 53
    End Sub
#End Region

#Region " picRule54"
    Private Sub picRule54_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule54.Click
        Rule_Click(54)
        f_iRuleIndex = 54
    End Sub
#End Region

#Region " picRule55"
    Private Sub picRule55_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule55.Click
        Rule_Click(55)
        f_iRuleIndex = 55
    End Sub
#End Region

#Region " picRule56"
    Private Sub picRule56_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule56.Click
        Rule_Click(56)
        f_iRuleIndex = 56
    End Sub
#End Region

#Region " picRule57"
    Private Sub picRule57_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule57.Click
        Rule_Click(57)
        f_iRuleIndex = 57
    End Sub
#End Region

#Region " picRule58"
    Private Sub picRule58_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule58.Click
        Rule_Click(58)
        f_iRuleIndex = 58
    End Sub
#End Region

#Region " picRule59"
    Private Sub picRule59_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule59.Click
        Rule_Click(59)
        f_iRuleIndex = 59
    End Sub
#End Region

#Region " picRule60"
    Private Sub picRule60_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule60.Click
        Rule_Click(60)
        f_iRuleIndex = 60
    End Sub
#End Region

#Region " picRule61"
    Private Sub picRule61_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule61.Click
        Rule_Click(61)
        f_iRuleIndex = 61
    End Sub
#End Region

#Region " picRule62"
    Private Sub picRule62_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule62.Click
        Rule_Click(62)
        f_iRuleIndex = 62
    End Sub
#End Region

#Region " picRule63"
    Private Sub picRule63_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule63.Click
        Rule_Click(63)
        f_iRuleIndex = 63
    End Sub
#End Region

#Region " picRule64"
    Private Sub picRule64_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule64.Click
        Rule_Click(64)
        f_iRuleIndex = 64
    End Sub
#End Region

#Region " picRule65"
    Private Sub picRule65_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule65.Click
        Rule_Click(65)
        f_iRuleIndex = 65
    End Sub
#End Region

#Region " picRule66"
    Private Sub picRule66_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule66.Click
        Rule_Click(66)
        f_iRuleIndex = 66
    End Sub
#End Region

#Region " picRule67"
    Private Sub picRule67_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule67.Click
        Rule_Click(67)
        f_iRuleIndex = 67
    End Sub
#End Region

#Region " picRule68"
    Private Sub picRule68_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule68.Click
        Rule_Click(68)
        f_iRuleIndex = 68
    End Sub
#End Region

#Region " picRule69"
    Private Sub picRule69_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule69.Click
        Rule_Click(69)
        f_iRuleIndex = 69
    End Sub
#End Region

#Region " picRule70"
    Private Sub picRule70_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule70.Click
        Rule_Click(70)
        f_iRuleIndex = 70
    End Sub
#End Region

#Region " picRule71"
    Private Sub picRule71_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule71.Click
        Rule_Click(71)
        f_iRuleIndex = 71
    End Sub
#End Region

#Region " picRule72"
    Private Sub picRule72_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule72.Click
        Rule_Click(72)
        f_iRuleIndex = 72
    End Sub
#End Region

#Region " picRule73"
    Private Sub picRule73_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule73.Click
        Rule_Click(73)
        f_iRuleIndex = 73
    End Sub
#End Region

#Region " picRule74"
    Private Sub picRule74_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule74.Click
        Rule_Click(74)
        f_iRuleIndex = 74
    End Sub
#End Region

#Region " picRule75"
    Private Sub picRule75_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule75.Click
        Rule_Click(75)
        f_iRuleIndex = 75
    End Sub
#End Region

#Region " picRule76"
    Private Sub picRule76_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule76.Click
        Rule_Click(76)
        f_iRuleIndex = 76
    End Sub
#End Region

#Region " picRule77"
    Private Sub picRule77_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule77.Click
        Rule_Click(77)
        f_iRuleIndex = 77
    End Sub
#End Region

#Region " picRule78"
    Private Sub picRule78_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule78.Click
        Rule_Click(78)
        f_iRuleIndex = 78
    End Sub
#End Region

#Region " picRule79"
    Private Sub picRule79_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule79.Click
        Rule_Click(79)
        f_iRuleIndex = 79
    End Sub
#End Region

#Region " picRule80"
    Private Sub picRule80_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule80.Click
        Rule_Click(80)
        f_iRuleIndex = 80
    End Sub
#End Region

#Region " picRule81"
    Private Sub picRule81_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule81.Click
        Rule_Click(81)
        f_iRuleIndex = 81
    End Sub
#End Region

#Region " picRule82"
    Private Sub picRule82_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule82.Click
        Rule_Click(82)
        f_iRuleIndex = 82
    End Sub
#End Region

#Region " picRule83"
    Private Sub picRule83_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule83.Click
        Rule_Click(83)
        f_iRuleIndex = 83
    End Sub
#End Region

#Region " picRule84"
    Private Sub picRule84_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule84.Click
        Rule_Click(84)
        f_iRuleIndex = 84
    End Sub
#End Region

#Region " picRule85"
    Private Sub picRule85_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule85.Click
        Rule_Click(85)
        f_iRuleIndex = 85
    End Sub
#End Region

#Region " picRule86"
    Private Sub picRule86_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule86.Click
        Rule_Click(86)
        f_iRuleIndex = 86
    End Sub
#End Region

#Region " picRule87"
    Private Sub picRule87_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule87.Click
        Rule_Click(87)
        f_iRuleIndex = 87
    End Sub
#End Region

#Region " picRule88"
    Private Sub picRule88_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule88.Click
        Rule_Click(88)
        f_iRuleIndex = 88
    End Sub
#End Region

#Region " picRule89"
    Private Sub picRule89_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule89.Click
        Rule_Click(89)
        f_iRuleIndex = 89
    End Sub
#End Region

#Region " picRule90"
    Private Sub picRule90_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule90.Click
        Rule_Click(90)
        f_iRuleIndex = 90
    End Sub
#End Region

#Region " picRule91"
    Private Sub picRule91_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule91.Click
        Rule_Click(91)
        f_iRuleIndex = 91
    End Sub
#End Region

#Region " picRule92"
    Private Sub picRule92_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule92.Click
        Rule_Click(92)
        f_iRuleIndex = 92
    End Sub
#End Region

#Region " picRule93"
    Private Sub picRule93_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule93.Click
        Rule_Click(93)
        f_iRuleIndex = 93
    End Sub
#End Region

#Region " picRule94"
    Private Sub picRule94_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule94.Click
        Rule_Click(94)
        f_iRuleIndex = 94
    End Sub
#End Region

#Region " picRule95"
    Private Sub picRule95_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule95.Click
        Rule_Click(95)
        f_iRuleIndex = 95
    End Sub
#End Region

#Region " picRule96"
    Private Sub picRule96_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule96.Click
        Rule_Click(96)
        f_iRuleIndex = 96
    End Sub
#End Region

#Region " picRule97"
    Private Sub picRule97_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule97.Click
        Rule_Click(97)
        f_iRuleIndex = 97
    End Sub
#End Region

#Region " picRule98"
    Private Sub picRule98_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule98.Click
        Rule_Click(98)
        f_iRuleIndex = 98
    End Sub
#End Region

#Region " picRule99"
    Private Sub picRule99_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule99.Click
        Rule_Click(99)
        f_iRuleIndex = 99
    End Sub
#End Region

#Region " picRule100"
    ''' <summary>
    ''' Three-digit rows follow the same call-then-store order. These handlers do not compare the
    ''' number with f_iRuleMaxIndex before passing it on or storing it.
    ''' </summary>
    Private Sub picRule100_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule100.Click
        Rule_Click(100)
        f_iRuleIndex = 100
    End Sub
#End Region

#Region " picRule101"
    Private Sub picRule101_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule101.Click
        Rule_Click(101)
        f_iRuleIndex = 101
    End Sub
#End Region

#Region " picRule102"
    Private Sub picRule102_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule102.Click
        Rule_Click(102)
        f_iRuleIndex = 102
    End Sub
#End Region

#Region " picRule103"
    Private Sub picRule103_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule103.Click
        Rule_Click(103)
        f_iRuleIndex = 103
    End Sub
#End Region

#Region " picRule104"
    Private Sub picRule104_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule104.Click
        Rule_Click(104)
        f_iRuleIndex = 104
    End Sub
#End Region

#Region " picRule105"
    Private Sub picRule105_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule105.Click
        Rule_Click(105)
        f_iRuleIndex = 105
    End Sub
#End Region

#Region " picRule106"
    Private Sub picRule106_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule106.Click
        Rule_Click(106)
        f_iRuleIndex = 106
    End Sub
#End Region

#Region " picRule107"
    Private Sub picRule107_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule107.Click
        Rule_Click(107)
        f_iRuleIndex = 107
    End Sub
#End Region

#Region " picRule108"
    Private Sub picRule108_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule108.Click
        Rule_Click(108)
        f_iRuleIndex = 108
    End Sub
#End Region

#Region " picRule109"
    Private Sub picRule109_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule109.Click
        Rule_Click(109)
        f_iRuleIndex = 109
    End Sub
#End Region

#Region " picRule110"
    Private Sub picRule110_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule110.Click
        Rule_Click(110)
        f_iRuleIndex = 110
    End Sub
#End Region

#Region " picRule111"
    Private Sub picRule111_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule111.Click
        Rule_Click(111)
        f_iRuleIndex = 111
    End Sub
#End Region

#Region " picRule112"
    Private Sub picRule112_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule112.Click
        Rule_Click(112)
        f_iRuleIndex = 112
    End Sub
#End Region

#Region " picRule113"
    Private Sub picRule113_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule113.Click
        Rule_Click(113)
        f_iRuleIndex = 113
    End Sub
#End Region

#Region " picRule114"
    Private Sub picRule114_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule114.Click
        Rule_Click(114)
        f_iRuleIndex = 114
    End Sub
#End Region

#Region " picRule115"
    Private Sub picRule115_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule115.Click
        Rule_Click(115)
        f_iRuleIndex = 115
    End Sub
#End Region

#Region " picRule116"
    Private Sub picRule116_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule116.Click
        Rule_Click(116)
        f_iRuleIndex = 116
    End Sub
#End Region

#Region " picRule117"
    Private Sub picRule117_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule117.Click
        Rule_Click(117)
        f_iRuleIndex = 117
    End Sub
#End Region

#Region " picRule118"
    ''' <summary>
    ''' picRule118 is the last picture handled, so across the 119 handlers from picRule0 to
    ''' picRule118 the only values these clicks write into f_iRuleIndex are 0 through 118.
    ''' </summary>
    Private Sub picRule118_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRule118.Click
        Rule_Click(118)
        f_iRuleIndex = 118
    End Sub
#End Region

End Class
