Partial Public Class RuleForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Redraws the shared gate panel and the rule's label from f_structRule(iIndex). iIndex must be
    ''' valid for f_structRule, picRule and lblRule. A gate name that matches no case leaves picRule
    ''' and the gate images as they were, but the texts are still rewritten.
    ''' </summary>
    Private Sub SetPictureBox(ByVal iIndex As Integer)
        ' Every port label is shown, the right side is reset and the gate label is moved back
        ' here, because each case below only hides or moves what its gate lacks. Without this
        ' reset, labels hidden by the previous rule would stay hidden.
        lblInput0.Visible = True
        lblInput1.Visible = True
        lblInput2.Visible = True
        lblOutput.Visible = True
        picLGRight.Image = ILBothSide.Images(0) ' Output without flag connection
        lblLogicGate.Location = New Point(343, 117)
        Select Case f_structRule(iIndex).sLogicGate
            Case "NOT"
                ' The unconnected image is used only when all three inputs are "NOP"; any one real
                ' input selects the connected image.
                If f_structRule(iIndex).sInput0 = "NOP" AndAlso _
                   f_structRule(iIndex).sInput1 = "NOP" AndAlso _
                   f_structRule(iIndex).sInput2 = "NOP" Then
                    ' In ILRule each gate has a pair of images, unconnected at the even index and
                    ' connected at the next odd index, e.g. AND uses 2 and 3.
                    picRule(iIndex).Image = ILRule.Images(0) ' No input connection exists
                Else
                    picRule(iIndex).Image = ILRule.Images(1) ' Rule with input and output connection
                End If
                ' In ILLogicGate each gate's normal image is at an even index and its highlight at
                ' the next index, which picLogicGate_MouseMove relies on, e.g. AND uses 2 and 3.
                picLogicGate.Image = ILLogicGate.Images(0) ' NOT logic gate image
                picLGLeft.Image = ILBothSide.Images(0) ' no flag input
                lblInput0.Visible = False ' no input port for NOT gate
                lblInput2.Visible = False ' no input port for NOT gate
            Case "AND"
                If f_structRule(iIndex).sInput0 = "NOP" AndAlso _
                   f_structRule(iIndex).sInput1 = "NOP" AndAlso _
                   f_structRule(iIndex).sInput2 = "NOP" Then
                    picRule(iIndex).Image = ILRule.Images(2) ' No input connection exists
                Else
                    picRule(iIndex).Image = ILRule.Images(3) ' Rule with input and output connection
                End If
                picLogicGate.Image = ILLogicGate.Images(2) ' AND logic gate image
                picLGLeft.Image = ILBothSide.Images(2) ' Flag input exists
            Case "NAND"
                If f_structRule(iIndex).sInput0 = "NOP" AndAlso _
                   f_structRule(iIndex).sInput1 = "NOP" AndAlso _
                   f_structRule(iIndex).sInput2 = "NOP" Then
                    picRule(iIndex).Image = ILRule.Images(4) ' No input connection exists
                Else
                    picRule(iIndex).Image = ILRule.Images(5) ' Rule with input and output connection
                End If
                picLogicGate.Image = ILLogicGate.Images(4) ' NAND logic gate image
                picLGLeft.Image = ILBothSide.Images(2) ' Flag input exists
            Case "OR"
                If f_structRule(iIndex).sInput0 = "NOP" AndAlso _
                   f_structRule(iIndex).sInput1 = "NOP" AndAlso _
                   f_structRule(iIndex).sInput2 = "NOP" Then
                    picRule(iIndex).Image = ILRule.Images(6) ' No input connection exists
                Else
                    picRule(iIndex).Image = ILRule.Images(7) ' Rule with input and output connection
                End If
                picLogicGate.Image = ILLogicGate.Images(6) ' OR logic gate image
                picLGLeft.Image = ILBothSide.Images(2) ' Flag input exists
            Case "NOR"
                If f_structRule(iIndex).sInput0 = "NOP" AndAlso _
                   f_structRule(iIndex).sInput1 = "NOP" AndAlso _
                   f_structRule(iIndex).sInput2 = "NOP" Then
                    picRule(iIndex).Image = ILRule.Images(8) ' No input connection exists
                Else
                    picRule(iIndex).Image = ILRule.Images(9) ' Rule with input and output connection
                End If
                picLogicGate.Image = ILLogicGate.Images(8) ' NOR logic gate image
                picLGLeft.Image = ILBothSide.Images(2) ' Flag input exists
            Case "XOR"
                If f_structRule(iIndex).sInput0 = "NOP" AndAlso _
                   f_structRule(iIndex).sInput1 = "NOP" AndAlso _
                   f_structRule(iIndex).sInput2 = "NOP" Then
                    picRule(iIndex).Image = ILRule.Images(10) ' No input connection exists
                Else
                    picRule(iIndex).Image = ILRule.Images(11) ' Rule with input and output connection
                End If
                picLogicGate.Image = ILLogicGate.Images(10) ' XOR logic gate image
                picLGLeft.Image = ILBothSide.Images(2) ' Flag input exists
            Case "NXOR"
                If f_structRule(iIndex).sInput0 = "NOP" AndAlso _
                   f_structRule(iIndex).sInput1 = "NOP" AndAlso _
                   f_structRule(iIndex).sInput2 = "NOP" Then
                    picRule(iIndex).Image = ILRule.Images(12) ' No input connection exists
                Else
                    picRule(iIndex).Image = ILRule.Images(13) ' Rule with input and output connection
                End If
                picLogicGate.Image = ILLogicGate.Images(12) ' NXOR logic gate image
                picLGLeft.Image = ILBothSide.Images(2) ' Flag input exists
            Case "Timer"
                If f_structRule(iIndex).sInput0 = "NOP" AndAlso _
                   f_structRule(iIndex).sInput1 = "NOP" AndAlso _
                   f_structRule(iIndex).sInput2 = "NOP" Then
                    picRule(iIndex).Image = ILRule.Images(14) ' No input connection exists
                Else
                    picRule(iIndex).Image = ILRule.Images(15) ' Rule with input and output connection
                End If
                picLogicGate.Image = ILLogicGate.Images(14) ' Timer logic gate image
                picLGLeft.Image = ILBothSide.Images(1) ' Message input
                lblInput1.Visible = False ' no need for input port 1
                ' Timer, Counter and M Flag move the gate name to x 353; the other gates use 343.
                lblLogicGate.Location = New Point(353, 117)
            Case "Counter"
                If f_structRule(iIndex).sInput0 = "NOP" AndAlso _
                   f_structRule(iIndex).sInput1 = "NOP" AndAlso _
                   f_structRule(iIndex).sInput2 = "NOP" Then
                    picRule(iIndex).Image = ILRule.Images(16) ' No input connection exists
                Else
                    picRule(iIndex).Image = ILRule.Images(17) ' Rule with input and output connection
                End If
                picLogicGate.Image = ILLogicGate.Images(16) ' Counter logic gate image
                picLGLeft.Image = ILBothSide.Images(1) ' Message input
                lblInput1.Visible = False ' no need for input port 1
                lblLogicGate.Location = New Point(353, 117)
            Case "Entity Output"
                If f_structRule(iIndex).sInput0 = "NOP" AndAlso _
                   f_structRule(iIndex).sInput1 = "NOP" AndAlso _
                   f_structRule(iIndex).sInput2 = "NOP" Then
                    picRule(iIndex).Image = ILRule.Images(18) ' No input connection exists
                Else
                    picRule(iIndex).Image = ILRule.Images(19) ' Rule with input and output connection
                End If
                picLogicGate.Image = ILLogicGate.Images(18) ' Entity logic gate image
                picLGLeft.Image = ILBothSide.Images(0) ' no flag input
                ' Entity Output and M Flag show only input 1 and use right image 3 in place of an
                ' output label.
                picLGRight.Image = ILBothSide.Images(3)
                lblInput0.Visible = False ' no need for input
                lblInput2.Visible = False ' no need for input port 2
                lblOutput.Visible = False ' no need for output
                lblLogicGate.Location = New Point(343, 117)
            Case "M Flag"
                If f_structRule(iIndex).sInput0 = "NOP" AndAlso _
                   f_structRule(iIndex).sInput1 = "NOP" AndAlso _
                   f_structRule(iIndex).sInput2 = "NOP" Then
                    picRule(iIndex).Image = ILRule.Images(20) ' No input connection exists
                Else
                    picRule(iIndex).Image = ILRule.Images(21) ' Rule with input and output connection
                End If
                picLogicGate.Image = ILLogicGate.Images(20) ' M flag logic gate image
                picLGLeft.Image = ILBothSide.Images(0) ' no flag input
                picLGRight.Image = ILBothSide.Images(3)
                lblInput0.Visible = False ' no need for input
                lblInput2.Visible = False ' no need for input port 2
                lblOutput.Visible = False ' no need for output
                lblLogicGate.Location = New Point(353, 117)
        End Select
        ' Timer, Counter, Entity Output and M Flag show their own index in brackets; all other
        ' gates show iLogicIndex. For example, the rule at index 4 with iLogicIndex 4 reads
        ' "Rule5(4)".
        Select Case f_structRule(iIndex).sLogicGate
            Case "Timer"
                lblRule(iIndex).Text = "Rule" + CStr(iIndex + 1) + "(" + CStr(f_structRule(iIndex).iTimerIndex) + ")"
            Case "Counter"
                lblRule(iIndex).Text = "Rule" + CStr(iIndex + 1) + "(" + CStr(f_structRule(iIndex).iCounterIndex) + ")"
            Case "Entity Output"
                lblRule(iIndex).Text = "Rule" + CStr(iIndex + 1) + "(" + CStr(f_structRule(iIndex).iEntityIndex) + ")"
            Case "M Flag"
                lblRule(iIndex).Text = "Rule" + CStr(iIndex + 1) + "(" + CStr(f_structRule(iIndex).iMFlagIndex) + ")"
            Case Else
                lblRule(iIndex).Text = "Rule" + CStr(iIndex + 1) + "(" + CStr(f_structRule(iIndex).iLogicIndex) + ")"
        End Select
        lblLogicGate.Text = f_structRule(iIndex).sLogicGate
        ' "NOP" is shown bare; a connected input adds its index, e.g. "X(3)".
        If f_structRule(iIndex).sInput0 = "NOP" Then
            lblInput0.Text = f_structRule(iIndex).sInput0
        Else
            lblInput0.Text = f_structRule(iIndex).sInput0 + "(" + CStr(f_structRule(iIndex).iIndex0) + ")"
        End If
        If f_structRule(iIndex).sInput1 = "NOP" Then
            lblInput1.Text = f_structRule(iIndex).sInput1
        Else
            lblInput1.Text = f_structRule(iIndex).sInput1 + "(" + CStr(f_structRule(iIndex).iIndex1) + ")"
        End If
        If f_structRule(iIndex).sInput2 = "NOP" Then
            lblInput2.Text = f_structRule(iIndex).sInput2
        Else
            lblInput2.Text = f_structRule(iIndex).sInput2 + "(" + CStr(f_structRule(iIndex).iIndex2) + ")"
        End If
        picLGLeft.SetBounds(263, picLGLeft.Top, 65, 101)
        lblOutput.Text = f_structRule(iIndex).sOutput
    End Sub
    Private Sub lblInput0_Click(ByVal sender As System.Object, _
                                ByVal e As System.EventArgs) Handles lblInput0.Click
        ' The port number is set before the modal dialog opens, and the lines after ShowDialog run
        ' only once it closes.
        f_iInputIndex = 0
        frmRFInput.ShowDialog() ' Pop up the input 0 form
        f_lblInput(0).Text = f_structRule(f_iRuleIndex).sInput0 _
                                + "(" + CStr(f_structRule(f_iRuleIndex).iIndex0) + ")"
        ' The panel is rebuilt from the stored rule, so the images match whatever the dialog left
        ' in f_structRule.
        SetPictureBox(f_iRuleIndex) ' Redraw the new picture box
    End Sub
    Private Sub lblInput1_Click(ByVal sender As System.Object, _
                                ByVal e As System.EventArgs) Handles lblInput1.Click
        f_iInputIndex = 1
        frmRFInput.ShowDialog() ' Pop up the input 1 form
        f_lblInput(1).Text = f_structRule(f_iRuleIndex).sInput1 _
                                + "(" + CStr(f_structRule(f_iRuleIndex).iIndex1) + ")"
        SetPictureBox(f_iRuleIndex) ' Redraw the new picture box
    End Sub
    Private Sub lblInput2_Click(ByVal sender As System.Object, _
                                ByVal e As System.EventArgs) Handles lblInput2.Click
        f_iInputIndex = 2
        frmRFInput.ShowDialog() ' Pop up the input 2 form
        f_lblInput(2).Text = f_structRule(f_iRuleIndex).sInput2 _
                                + "(" + CStr(f_structRule(f_iRuleIndex).iIndex2) + ")"
        SetPictureBox(f_iRuleIndex) ' Redraw the new picture box
    End Sub
    Private Sub lblInput0_MouseLeave(ByVal sender As System.Object, _
                                     ByVal e As System.EventArgs) Handles lblInput0.MouseLeave
        lblInput0.BackColor = Panel2.BackColor
        lblInput0.BorderStyle = BorderStyle.None
    End Sub
    Private Sub lblInput0_MouseMove(ByVal sender As System.Object, _
                                    ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblInput0.MouseMove
        lblInput0.BackColor = Color.Yellow
        lblInput0.BorderStyle = BorderStyle.FixedSingle
    End Sub
    Private Sub lblInput1_MouseLeave(ByVal sender As System.Object, _
                                     ByVal e As System.EventArgs) Handles lblInput1.MouseLeave
        lblInput1.BackColor = Panel2.BackColor
        lblInput1.BorderStyle = BorderStyle.None
    End Sub
    Private Sub lblInput1_MouseMove(ByVal sender As System.Object, _
                                    ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblInput1.MouseMove
        lblInput1.BackColor = Color.Yellow
        lblInput1.BorderStyle = BorderStyle.FixedSingle
    End Sub
    Private Sub lblInput2_MouseLeave(ByVal sender As System.Object, _
                                     ByVal e As System.EventArgs) Handles lblInput2.MouseLeave
        lblInput2.BackColor = Panel2.BackColor
        lblInput2.BorderStyle = BorderStyle.None
    End Sub
    Private Sub lblInput2_MouseMove(ByVal sender As System.Object, _
                                    ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblInput2.MouseMove
        lblInput2.BackColor = Color.Yellow
        lblInput2.BorderStyle = BorderStyle.FixedSingle
    End Sub
    Private Sub picLogicGate_MouseLeave(ByVal sender As System.Object, _
                                        ByVal e As System.EventArgs) Handles picLogicGate.MouseLeave
        ' Calls the full redraw rather than swapping one image back, so the normal gate image and
        ' all labels are restored together.
        SetPictureBox(f_iRuleIndex) ' Always display one rule
    End Sub
    Private Sub picLogicGate_MouseMove(ByVal sender As System.Object, _
                                       ByVal e As System.Windows.Forms.MouseEventArgs) Handles picLogicGate.MouseMove
        ' The highlight is always the image just after the gate's normal image in ILLogicGate. An
        ' unknown gate name leaves the image unchanged.
        Select Case f_structRule(f_iRuleIndex).sLogicGate
            Case "NOT"
                picLogicGate.Image = ILLogicGate.Images(1) ' NOT logic gate highlight image
            Case "AND"
                picLogicGate.Image = ILLogicGate.Images(3) ' AND logic gate highlight image
            Case "NAND"
                picLogicGate.Image = ILLogicGate.Images(5) ' NAND logic gate highlight image
            Case "OR"
                picLogicGate.Image = ILLogicGate.Images(7) ' OR logic gate highlight image
            Case "NOR"
                picLogicGate.Image = ILLogicGate.Images(9) ' NOR logic gate highlight image
            Case "XOR"
                picLogicGate.Image = ILLogicGate.Images(11) ' XOR logic gate highlight image
            Case "NXOR"
                picLogicGate.Image = ILLogicGate.Images(13) ' NXOR logic gate highlight image
            Case "Timer"
                picLogicGate.Image = ILLogicGate.Images(15) ' Timer logic gate highlight image
            Case "Counter"
                picLogicGate.Image = ILLogicGate.Images(17) ' Counter logic gate highlight image
            Case "Entity Output"
                picLogicGate.Image = ILLogicGate.Images(19) ' Entity output logic gate highlight image
            Case "M Flag"
                picLogicGate.Image = ILLogicGate.Images(21) ' M Flag logic gate highlight image
        End Select
    End Sub
    ''' <summary>
    ''' Moving over the panel clears any highlight left on the three inputs and the output.
    ''' f_lblInput must hold at least indexes 0 to 2.
    ''' </summary>
    Private Sub Panel2_MouseMove(ByVal sender As System.Object, _
                                 ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel2.MouseMove
        Dim i As Integer
        For i = 0 To 2
            f_lblInput(i).BackColor = Panel2.BackColor
            f_lblInput(i).BorderStyle = BorderStyle.None
        Next
        lblOutput.BackColor = Panel2.BackColor
        lblOutput.BorderStyle = BorderStyle.None
    End Sub
    Private Sub ToolbarNew_Click(ByVal sender As System.Object, _
                                 ByVal e As System.EventArgs) Handles ToolbarNew.Click
        Dim iRetval As Integer

        ' check if is already a file open, if yes, do we want to save this file?
        If Microsoft.VisualBasic.Right(Me.Text, 1) = "*" Then
            iRetval = MsgBox(LoadLangString("9010") + Space(6), _
                        MsgBoxStyle.YesNoCancel + MsgBoxStyle.Question, "ATC")
            If iRetval = vbYes Then
                ' The save can itself be cancelled, and m_flgCancel reports that. The reset is
                ' skipped so the unsaved rules are kept.
                ToolbarSave_Click(sender, e)
                If m_flgCancel Then
                    Exit Sub
                End If
            ElseIf iRetval = vbNo Then
                ' Do nothing and continue
            ElseIf iRetval = vbCancel Then
                Exit Sub
            End If
        End If

        ' reset all rules
        Call NewScreen()
    End Sub
    ''' <summary>
    ''' Resets every rule to an unconnected AND gate, clears all index tables, selects rule 1 and
    ''' names the file "NewFile.rul".
    ''' </summary>
    Private Sub NewScreen()
        Dim iIndex As Integer

        Me.Cursor = Cursors.WaitCursor
        ' Screen drawing is frozen while the rules are rewritten and released by
        ' LockWindowUpdate(0) further down; the two calls must stay paired.
        LockWindowUpdate(Me.Handle.ToInt64)

        ' The toolbar is disabled so no toolbar command can run while the rules are only partly
        ' reset.
        ToolStrip1.Enabled = False
        ProgressBar1.Value = 0
        If m_flgProgressBar = True Then
            ProgressBar1.Visible = True
        End If

        ' set the default settings for the new panel
        ProgressBar1.Maximum = UBound(picRule)
        ' f_structRule and lblRule must have at least as many entries as picRule.
        For iIndex = LBound(picRule) To UBound(picRule)
            ' Image 2 is the unconnected AND image, matching what SetPictureBox picks for the
            ' defaults set below.
            picRule(iIndex).Image = ILRule.Images(2)
            lblRule(iIndex).BorderStyle = BorderStyle.None
            lblRule(iIndex).BackColor = Color.White
            f_structRule(iIndex).sLogicGate = "AND"
            f_structRule(iIndex).sInput0 = "NOP"
            ' -1 marks an index as not assigned, and "NOP" marks an input with no connection.
            f_structRule(iIndex).iIndex0 = -1
            f_structRule(iIndex).sInput1 = "NOP"
            f_structRule(iIndex).iIndex1 = -1
            f_structRule(iIndex).sInput2 = "NOP"
            f_structRule(iIndex).iIndex2 = -1
            f_structRule(iIndex).sOutput = "Logic Gate Output" + "(" + CStr(iIndex) + ")"
            ' Each rule's logic output number equals its position, e.g. index 0 gets "Logic Gate
            ' Output(0)" and the label "Rule1(0)".
            f_structRule(iIndex).iLogicIndex = iIndex
            f_structRule(iIndex).iTimerIndex = -1
            f_structRule(iIndex).iCounterIndex = -1
            f_structRule(iIndex).iEntityIndex = -1
            f_structRule(iIndex).iMFlagIndex = -1
            f_structRule(iIndex).iValue = 0
            lblRule(iIndex).Text = "Rule" + CStr(iIndex + 1) + "(" + CStr(iIndex) + ")"
            ProgressBar1.Value = iIndex
            ' The 5 ms pause per rule makes the reset take at least 5 ms times the number of
            ' rules.
            Threading.Thread.Sleep(5)
        Next
        ' Clears 16 timer and 16 counter entries (0 to 15), 7 entity entries (0 to 6) and 32 M
        ' flag entries (0 to 31, up to f_iMFlagMaxIndex). Each array must have at least that many
        ' entries.
        For iIndex = 0 To 31
            If iIndex <= 15 Then
                f_arrCounterIndex(iIndex) = False
                f_arrTimerIndex(iIndex) = False
            End If
            If iIndex <= 6 Then
                f_arrEntityIndex(iIndex) = False
            End If
            f_arrMFlagIndex(iIndex) = False
        Next

        ' display the new panel
        f_iRuleIndex = 0
        lblRule(f_iRuleIndex).BorderStyle = BorderStyle.FixedSingle
        lblRule(f_iRuleIndex).BackColor = Color.PaleTurquoise
        picLogicGate.Image = ILLogicGate.Images(2) ' AND logic gate image
        picLGLeft.Image = ILBothSide.Images(2) ' flag input connection
        ' Image 0 on the right is the normal output side; image 3 is used only by Entity Output
        ' and M Flag.
        picLGRight.Image = ILBothSide.Images(0) ' no flag output connection
        lblInput0.Visible = True
        lblInput0.Text = "NOP"
        lblInput1.Visible = True
        lblInput1.Text = "NOP"
        lblInput2.Visible = True
        lblInput2.Text = "NOP"
        lblLogicGate.Text = "AND"
        grpRule.Text = " Rule" + CStr(f_iRuleIndex + 1) + " - " + f_structRule(f_iRuleIndex).sOutput
        lblOutput.Text = f_structRule(f_iRuleIndex).sOutput

        ' change the mouse cursor back to normal
        Me.Cursor = Cursors.Default
        ToolStrip1.Enabled = True
        ProgressBar1.Visible = False
        Me.Cursor = Cursors.Default
        LockWindowUpdate(0)

        ' set a default file name
        m_sNewFile = "NewFile.rul"
        f_sRulFName = m_sNewFile
        ' The new title has no trailing "*", so the next New will not prompt until something marks
        ' the rules as changed.
        Me.Text = f_sFormTitle + m_sNewFile
        ' The progress bar and the completion message appear only while m_flgProgressBar is True.
        ' It is cleared below, so later resets show neither unless something sets it again.
        If m_flgProgressBar = True Then
            MsgBox(LoadLangString("1550") + Space(6), _
                        MsgBoxStyle.Information, "ATC")
        End If
        m_flgProgressBar = False
        m_flgRuleClicking = True ' disable screens from switch rule
        PictureBox1.Visible = False
        PictureBox2.Visible = False
        ' PictureBox1 and PictureBox2 are disposed here, so no later code may use them.
        PictureBox1.Dispose()
        PictureBox2.Dispose()
    End Sub
End Class
