''' <summary>
''' Edits the gate type of rule RuleForm.f_iRuleIndex. Slot use lives in frmRF's f_arr*Index flag
''' arrays (True = in use). This form claims and frees slots in them only on OK.
''' </summary>
Public Class frmRFLogicGate

    ' Just been loaded
    Dim m_flgJustLoaded As Boolean

    ' Loaded Logic type
    Dim m_sLoadedLogicType As String

    ' Loaded cboIndex
    Dim m_iLoadedIndex As Integer

    ' Previous Index if change Logic Type to Timer
    Dim m_iPreTimerIndex As Integer

    ' Previous Value if change Logic Type to Timer
    Dim m_iPreTimerValue As Integer

    ' Previous Index if change Logic Type to Counter
    Dim m_iPreCounterIndex As Integer

    ' Previous Value if change Logic Type to Counter
    Dim m_iPreCounterValue As Integer

    ' Previous Index if change Logic Type to Entity Output
    Dim m_iPreEntityIndex As Integer

    ' Previous Index if change Logic Type to M Flag
    Dim m_iPreMFlagIndex As Integer


    Private Sub frmLogicType_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' 27 is Escape. KeyPreview is set in the designer, so this fires even while a child
        ' control has focus.
        If Asc(e.KeyChar) = 27 Then
            Me.Close()
        End If
    End Sub


    Private Sub frmLogicType_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Setting cboLogicGate.Text below selects a list item and raises SelectedIndexChanged.
        ' This flag makes that handler exit, so it does not overwrite the loaded index and value
        ' with the defaults for the type.
        m_flgJustLoaded = True

        ' Set if the form is enabled OK button or not depends on warning message
        cmdOK.Enabled = True

        ' Set warning message invisible
        lblWarning.Visible = False

        ' Display the Logic type on its combo-box
        cboLogicGate.Text = RuleForm.f_structRule(RuleForm.f_iRuleIndex).sLogicGate

        ' Only the loaded type takes its index and value from the rule. Every other type starts at
        ' its first free slot with value 0.
        If cboLogicGate.Text = "Timer" Then
            ' Set Components Visible/In-Visible
            SetIndex(cboLogicGate.Text)
            SetComponent(True, ".Timer")
            ' Previous Index if change Logic Type to Timer
            m_iPreTimerIndex = RuleForm.f_structRule(RuleForm.f_iRuleIndex).iTimerIndex
            ' Previous Value if change Logic Type to Timer
            m_iPreTimerValue = RuleForm.f_structRule(RuleForm.f_iRuleIndex).iValue
            ' Previous Index if change Logic Type to Counter
            m_iPreCounterIndex = FindCounterIndex()
            ' Previous Value if change Logic Type to Counter
            m_iPreCounterValue = 0
            ' Previous Index if change Logic Type to Entity Output
            m_iPreEntityIndex = FindEntityIndex()
            ' Previous Index if change Logic Type to M Flag
            m_iPreMFlagIndex = FindMFlagIndex()

            ' Loaded Logic type
            m_sLoadedLogicType = "Timer"
            ' Loaded cboIndex
            m_iLoadedIndex = m_iPreTimerIndex
            ' Display the index and value
            cboIndex.Text = CStr(m_iPreTimerIndex)
            txtValue.Text = CStr(m_iPreTimerValue)
        ElseIf cboLogicGate.Text = "Counter" Then
            ' Set Components Visible/In-Visible
            SetIndex(cboLogicGate.Text)
            SetComponent(True, ".Counter")
            ' Previous Index if change Logic Type to Timer
            m_iPreTimerIndex = FindTimerIndex()
            ' Previous Value if change Logic Type to Timer
            m_iPreTimerValue = 0
            ' Previous Index if change Logic Type to Counter
            m_iPreCounterIndex = RuleForm.f_structRule(RuleForm.f_iRuleIndex).iCounterIndex
            ' Previous Value if change Logic Type to Counter
            m_iPreCounterValue = RuleForm.f_structRule(RuleForm.f_iRuleIndex).iValue
            ' Previous Index if change Logic Type to Entity Output
            m_iPreEntityIndex = FindEntityIndex()
            ' Previous Index if change Logic Type to M Flag
            m_iPreMFlagIndex = FindMFlagIndex()

            ' Loaded Logic type
            m_sLoadedLogicType = "Counter"
            ' Loaded cboIndex
            m_iLoadedIndex = m_iPreCounterIndex
            ' Display the index and value
            cboIndex.Text = CStr(m_iPreCounterIndex)
            txtValue.Text = CStr(m_iPreCounterValue)
        ElseIf cboLogicGate.Text = "Entity Output" Then
            ' Set Components Visible/In-Visible
            SetIndex(cboLogicGate.Text)
            ' SetComponent(True, ...) shows the value box, and the lines after it hide it again
            ' for this type, so they must stay after this call.
            SetComponent(True, ".Entity Output")
            ' Previous Index if change Logic Type to Timer
            m_iPreTimerIndex = FindTimerIndex()
            ' Previous Value if change Logic Type to Timer
            m_iPreTimerValue = 0
            ' Previous Index if change Logic Type to Counter
            m_iPreCounterIndex = FindCounterIndex()
            ' Previous Value if change Logic Type to Counter
            m_iPreCounterValue = 0
            ' Previous Index if change Logic Type to Entity Output
            m_iPreEntityIndex = RuleForm.f_structRule(RuleForm.f_iRuleIndex).iEntityIndex
            ' Previous Index if change Logic Type to M Flag
            m_iPreMFlagIndex = FindMFlagIndex()

            ' Loaded Logic type
            m_sLoadedLogicType = "Entity Output"
            ' Loaded cboIndex
            m_iLoadedIndex = m_iPreEntityIndex
            ' Display the index
            cboIndex.Text = CStr(m_iPreEntityIndex)
            ' Set invisible due to the value of entity output is 0 or 1 (0 - OFF, 1 - ON)
            lblValue.Visible = False
            txtValue.Visible = False
            lblRange.Visible = False
        ElseIf cboLogicGate.Text = "M Flag" Then
            ' Set Components Visible/In-Visible
            SetIndex(cboLogicGate.Text)
            ' As with Entity Output, the hiding of the value controls below must follow this call.
            SetComponent(True, ".M Flag")
            ' Previous Index if change Logic Type to Timer
            m_iPreTimerIndex = FindTimerIndex()
            ' Previous Value if change Logic Type to Timer
            m_iPreTimerValue = 0
            ' Previous Index if change Logic Type to Counter
            m_iPreCounterIndex = FindCounterIndex()
            ' Previous Value if change Logic Type to Counter
            m_iPreCounterValue = 0
            ' Previous Index if change Logic Type to Entity Output
            m_iPreEntityIndex = FindEntityIndex()
            ' Previous Index if change Logic Type to M Flag
            m_iPreMFlagIndex = RuleForm.f_structRule(RuleForm.f_iRuleIndex).iMFlagIndex

            ' Loaded Logic type
            m_sLoadedLogicType = "M Flag"
            ' Loaded cboIndex
            m_iLoadedIndex = m_iPreMFlagIndex
            ' Display the index
            cboIndex.Text = CStr(m_iPreMFlagIndex)
            ' Set invisible due to the value of M flag is 0 or 1 (0 - OFF, 1 - ON)
            lblValue.Visible = False
            txtValue.Visible = False
            lblRange.Visible = False
        Else
            ' Set Components Visible/In-Visible
            SetComponent(False, ".Logic")
            ' Previous Index if change Logic Type to Timer
            m_iPreTimerIndex = FindTimerIndex()
            ' Previous Value if change Logic Type to Timer
            m_iPreTimerValue = 0
            ' Previous Index if change Logic Type to Counter
            m_iPreCounterIndex = FindCounterIndex()
            ' Previous Value if change Logic Type to Counter
            m_iPreCounterValue = 0
            ' Previous Index if change Logic Type to Entity Output
            m_iPreEntityIndex = FindEntityIndex()
            ' Previous Index if change Logic Type to M Flag
            m_iPreMFlagIndex = FindMFlagIndex()

            ' Loaded Logic type
            m_sLoadedLogicType = cboLogicGate.Text
            ' Loaded cboIndex
            m_iLoadedIndex = m_iPreCounterIndex
        End If

        ' Cleared only after every m_iPre value is filled, so later user changes run the full
        ' SelectedIndexChanged handler.
        m_flgJustLoaded = False

        ' SetLayout overwrites the designer bounds, fonts and button texts with g_fFontA9,
        ' g_strCmdOK and g_strCmdCancel, so designer-only layout edits have no effect on these
        ' controls.
        SetLayout()
    End Sub


    ''' <summary>
    ''' Late-bound through Object: any control passed must have Font, Left and Top, and this is
    ''' checked only at run time.
    ''' </summary>
    Private Sub SetPos(ByRef obj As Object, ByVal x As Integer, ByVal y As Integer)
        obj.Font = g_fFontA9
        obj.Left = x
        obj.Top = y
    End Sub


    Private Sub SetLayout()
        ' Height and Width are outer sizes including border and title bar, unlike the designer's
        ' ClientSize of 322 x 248.
        Me.Height = 280
        Me.Width = 322 + 6

        SetPos(Me.Label1, 80, 21)
        SetPos(Me.lblDescription, 155, 21)
        SetPos(Me.Label2, 49, 56)
        SetPos(Me.lblIndex, 79, 86)
        SetPos(Me.lblValue, 77, 116)
        SetPos(Me.lblWarning, 79, 211)

        With Me.cboLogicGate
            .SetBounds(126, 52, 101, 23)
            .Font = g_fFontA9
            .SelectionLength = 0
        End With
        With Me.cboIndex
            .SetBounds(126, 82, 101, 23)
            .Font = g_fFontA9
            .SelectionLength = 0
        End With
        With Me.txtValue
            .SetBounds(126, 113, 101, 21)
            .Font = g_fFontA9
        End With
        With Me.cmdOK
            .SetBounds(65, 168, 64, 28)
            .Font = g_fFontA9
            .Text = g_strCmdOK
        End With
        With Me.cmdCancel
            .SetBounds(190, 168, 64, 28)
            .Font = g_fFontA9
            .Text = g_strCmdCancel
        End With
    End Sub


    ' Subroutines or Functions
    ' ---------------------------------------------------------------------------------
    Private Function FindTimerIndex() As Integer
        ' Returns the first timer slot 0-15 whose flag is False, or -1 when all 16 are in use. A
        ' -1 makes SelectedIndexChanged disable OK and show the warning.
        Dim i As Integer

        For i = 0 To RuleForm.f_iTimerMaxIndex
            If RuleForm.f_arrTimerIndex(i) = False Then
                Return i
            End If
        Next

        Return -1
    End Function


    Private Function FindCounterIndex() As Integer
        ' Same rule for counters: first free slot 0-15, or -1 when all 16 are in use.
        Dim i As Integer

        For i = 0 To RuleForm.f_iCounterMaxIndex
            If RuleForm.f_arrCounterIndex(i) = False Then
                Return i
            End If
        Next

        Return -1
    End Function


    Private Function FindEntityIndex() As Integer
        ' Entity outputs have 7 slots, 0-6. Returns -1 when all are in use.
        Dim i As Integer

        For i = 0 To RuleForm.f_iEntityMaxIndex
            If RuleForm.f_arrEntityIndex(i) = False Then
                Return i
            End If
        Next

        Return -1
    End Function


    Private Function FindMFlagIndex() As Integer
        ' M Flags have 32 slots, 0-31. Returns -1 when all are in use.
        Dim i As Integer

        For i = 0 To RuleForm.f_iMFlagMaxIndex
            If RuleForm.f_arrMFlagIndex(i) = False Then
                Return i
            End If
        Next

        Return -1
    End Function


    ' to determine if the components are visible or not
    Private Sub SetComponent(ByVal flgVisible As Boolean, ByVal sDescription As String)
        lblIndex.Visible = flgVisible
        cboIndex.Visible = flgVisible
        lblValue.Visible = flgVisible
        txtValue.Visible = flgVisible

        ' & binds looser than +, so the index is added first. f_iRuleIndex 0 with ".Timer" gives
        ' "Rule1.Timer".
        lblDescription.Text = "Rule" & RuleForm.f_iRuleIndex + 1 & sDescription
    End Sub


    ' initialize cboIndex content
    Private Sub SetIndex(ByVal sType As String)
        ' Lists the free slots plus the slot this rule already holds, so its current index stays
        ' selectable. A slot held by another rule falls into the empty If branch and is skipped. M
        ' Flag lists all 32 slots whether taken or not.
        Dim iTimerIndex As Integer
        Dim iCounterIndex As Integer
        Dim iEntityIndex As Integer
        Dim iMFlag As Integer

        ' Clear items in combo
        cboIndex.Items.Clear()

        Select Case sType
            Case "Timer"
                For iTimerIndex = 0 To RuleForm.f_iTimerMaxIndex
                    If RuleForm.f_arrTimerIndex(iTimerIndex) = True AndAlso RuleForm.f_structRule(RuleForm.f_iRuleIndex).iTimerIndex <> iTimerIndex Then
                    Else
                        cboIndex.Items.Add(iTimerIndex)
                    End If
                Next
            Case "Counter"
                For iCounterIndex = 0 To RuleForm.f_iCounterMaxIndex
                    If RuleForm.f_arrCounterIndex(iCounterIndex) = True AndAlso RuleForm.f_structRule(RuleForm.f_iRuleIndex).iCounterIndex <> iCounterIndex Then
                    Else
                        cboIndex.Items.Add(iCounterIndex)
                    End If
                Next
            Case "Entity Output"
                For iEntityIndex = 0 To RuleForm.f_iEntityMaxIndex
                    If RuleForm.f_arrEntityIndex(iEntityIndex) = True AndAlso RuleForm.f_structRule(RuleForm.f_iRuleIndex).iEntityIndex <> iEntityIndex Then
                    Else
                        cboIndex.Items.Add(iEntityIndex)
                    End If

                Next
            Case "M Flag"
                For iMFlag = 0 To RuleForm.f_iMFlagMaxIndex
                    cboIndex.Items.Add(iMFlag)
                Next
        End Select
    End Sub


    ''' <summary>
    ''' Writes straight into frmRF's rule and slot arrays. The designer gives this button
    ''' DialogResult.Cancel, so under ShowDialog the dialog closes after this handler and the caller
    ''' gets Cancel even on OK. The result cannot tell OK from Cancel.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        ' Record the Logic Gate
        RuleForm.f_structRule(RuleForm.f_iRuleIndex).sLogicGate = cboLogicGate.Text

        ' Should clear those values of not this Logic Type
        Select Case cboLogicGate.Text   ' New Logic Type
            Case "Timer"  ' NOT EGO Timer
                RuleForm.lblOutput.Text = "Timer(" & Val(cboIndex.Text) & ")"
                RuleForm.f_structRule(RuleForm.f_iRuleIndex).iTimerIndex = CInt(cboIndex.Text)
                ' Val turns text that does not start with a number into 0 before CInt.
                RuleForm.f_structRule(RuleForm.f_iRuleIndex).iValue = CInt(Val(txtValue.Text))
                ' The new slot is claimed before the old one is released.
                RuleForm.f_arrTimerIndex(CInt(cboIndex.Text)) = True

                ' Should clear flag if the loaded Logic Type is not this Logic Type
                If m_sLoadedLogicType = "Timer" Then
                    ' The old slot is freed only when the index changed. With the same index,
                    ' freeing it would undo the claim just made above.
                    If m_iLoadedIndex <> CDbl(cboIndex.Text) Then
                        RuleForm.f_arrTimerIndex(m_iLoadedIndex) = False
                    End If
                    ' The type is unchanged, so the rule's inputs stay and ClearInput is skipped.
                    Exit Select
                ElseIf m_sLoadedLogicType = "Counter" Then
                    RuleForm.f_structRule(RuleForm.f_iRuleIndex).iCounterIndex = -1
                    RuleForm.f_arrCounterIndex(m_iLoadedIndex) = False
                ElseIf m_sLoadedLogicType = "Entity Output" Then
                    RuleForm.f_structRule(RuleForm.f_iRuleIndex).iEntityIndex = -1
                    RuleForm.f_arrEntityIndex(m_iLoadedIndex) = False
                ElseIf m_sLoadedLogicType = "M Flag" Then
                    RuleForm.f_structRule(RuleForm.f_iRuleIndex).iMFlagIndex = -1
                    RuleForm.f_arrMFlagIndex(m_iLoadedIndex) = False
                End If

                ' When the rule leaves another type, that type's slot is freed and its index set
                ' to -1. The inputs are cleared because they were chosen for the old gate.
                ClearInput()
            Case "Counter"  ' NOT EGO Counter
                RuleForm.lblOutput.Text = "Counter(" & Val(cboIndex.Text) & ")"
                RuleForm.f_structRule(RuleForm.f_iRuleIndex).iCounterIndex = CInt(cboIndex.Text)
                RuleForm.f_structRule(RuleForm.f_iRuleIndex).iValue = CInt(txtValue.Text)
                RuleForm.f_arrCounterIndex(CInt(cboIndex.Text)) = True
                If m_sLoadedLogicType = "Timer" Then
                    RuleForm.f_structRule(RuleForm.f_iRuleIndex).iTimerIndex = -1
                    RuleForm.f_arrTimerIndex(m_iLoadedIndex) = False
                ElseIf m_sLoadedLogicType = "Counter" Then
                    If m_iLoadedIndex <> CDbl(cboIndex.Text) Then
                        RuleForm.f_arrCounterIndex(m_iLoadedIndex) = False
                    End If
                    Exit Select
                ElseIf m_sLoadedLogicType = "Entity Output" Then
                    RuleForm.f_structRule(RuleForm.f_iRuleIndex).iEntityIndex = -1
                    RuleForm.f_arrEntityIndex(m_iLoadedIndex) = False
                ElseIf m_sLoadedLogicType = "M Flag" Then
                    RuleForm.f_structRule(RuleForm.f_iRuleIndex).iMFlagIndex = -1
                    RuleForm.f_arrMFlagIndex(m_iLoadedIndex) = False
                End If

                ClearInput()
            Case "Entity Output"  ' NOT EGO Entity Output
                RuleForm.lblOutput.Text = "Entity Output(" & Val(cboIndex.Text) & ")"
                RuleForm.f_structRule(RuleForm.f_iRuleIndex).iEntityIndex = CInt(cboIndex.Text)
                RuleForm.f_arrEntityIndex(CInt(cboIndex.Text)) = True
                If m_sLoadedLogicType = "Timer" Then
                    RuleForm.f_structRule(RuleForm.f_iRuleIndex).iTimerIndex = -1
                    ' The value belongs only to timers and counters, so it is reset to 0 when the
                    ' rule leaves those types.
                    RuleForm.f_structRule(RuleForm.f_iRuleIndex).iValue = 0
                    RuleForm.f_arrTimerIndex(m_iLoadedIndex) = False
                ElseIf m_sLoadedLogicType = "Counter" Then
                    RuleForm.f_structRule(RuleForm.f_iRuleIndex).iCounterIndex = -1
                    RuleForm.f_structRule(RuleForm.f_iRuleIndex).iValue = 0
                    RuleForm.f_arrCounterIndex(m_iLoadedIndex) = False
                ElseIf m_sLoadedLogicType = "Entity Output" Then
                    If m_iLoadedIndex <> CDbl(cboIndex.Text) Then
                        RuleForm.f_arrEntityIndex(m_iLoadedIndex) = False
                    End If
                    Exit Select
                ElseIf m_sLoadedLogicType = "M Flag" Then
                    RuleForm.f_structRule(RuleForm.f_iRuleIndex).iMFlagIndex = -1
                    RuleForm.f_arrMFlagIndex(m_iLoadedIndex) = False
                End If

                ClearInput()
            Case "M Flag"  ' NOT EGO Mflags
                RuleForm.lblOutput.Text = "M Flag(" & Val(cboIndex.Text) & ")"
                RuleForm.f_structRule(RuleForm.f_iRuleIndex).iMFlagIndex = CInt(cboIndex.Text)
                RuleForm.f_arrMFlagIndex(CInt(cboIndex.Text)) = True
                If m_sLoadedLogicType = "Timer" Then
                    RuleForm.f_structRule(RuleForm.f_iRuleIndex).iTimerIndex = -1
                    RuleForm.f_structRule(RuleForm.f_iRuleIndex).iValue = 0
                    RuleForm.f_arrTimerIndex(m_iLoadedIndex) = False
                ElseIf m_sLoadedLogicType = "Counter" Then
                    RuleForm.f_structRule(RuleForm.f_iRuleIndex).iCounterIndex = -1
                    RuleForm.f_structRule(RuleForm.f_iRuleIndex).iValue = 0
                    RuleForm.f_arrCounterIndex(m_iLoadedIndex) = False
                ElseIf m_sLoadedLogicType = "Entity Output" Then
                    RuleForm.f_structRule(RuleForm.f_iRuleIndex).iEntityIndex = -1
                    RuleForm.f_arrEntityIndex(m_iLoadedIndex) = False
                ElseIf m_sLoadedLogicType = "M Flag" Then
                    If m_iLoadedIndex <> CDbl(cboIndex.Text) Then
                        RuleForm.f_arrMFlagIndex(m_iLoadedIndex) = False
                    End If
                    Exit Select
                End If

                ClearInput()
            Case Else
                ' Uses the zero-based rule index. Rule index 2 gives "Logic Gate Output(2)" while
                ' the description reads "Rule3.Logic".
                RuleForm.lblOutput.Text = "Logic Gate Output(" & RuleForm.f_iRuleIndex & ")"
                If m_sLoadedLogicType = "Timer" Then
                    RuleForm.f_structRule(RuleForm.f_iRuleIndex).iTimerIndex = -1
                    RuleForm.f_structRule(RuleForm.f_iRuleIndex).iValue = 0
                    RuleForm.f_arrTimerIndex(m_iLoadedIndex) = False
                ElseIf m_sLoadedLogicType = "Counter" Then
                    RuleForm.f_structRule(RuleForm.f_iRuleIndex).iCounterIndex = -1
                    RuleForm.f_structRule(RuleForm.f_iRuleIndex).iValue = 0
                    RuleForm.f_arrCounterIndex(m_iLoadedIndex) = False
                ElseIf m_sLoadedLogicType = "Entity Output" Then
                    RuleForm.f_structRule(RuleForm.f_iRuleIndex).iEntityIndex = -1
                    RuleForm.f_arrEntityIndex(m_iLoadedIndex) = False
                ElseIf m_sLoadedLogicType = "M Flag" Then
                    RuleForm.f_structRule(RuleForm.f_iRuleIndex).iMFlagIndex = -1
                    RuleForm.f_arrMFlagIndex(m_iLoadedIndex) = False
                ElseIf (cboLogicGate.Text <> "NOT" AndAlso m_sLoadedLogicType = "NOT") _
                    OrElse (cboLogicGate.Text = "NOT" AndAlso m_sLoadedLogicType <> "NOT") Then
                    ' Clear the inputs due to input # varies
                Else
                    ' A switch between gates with the same input count, such as AND to OR, keeps
                    ' the inputs. Only a change to or from NOT, or away from an indexed type,
                    ' clears them.
                    Exit Select
                End If

                ClearInput()
        End Select

        ' Set the output
        RuleForm.f_structRule(RuleForm.f_iRuleIndex).sOutput = RuleForm.lblOutput.Text

        ' The title is rebuilt from f_sFormTitle and f_sRulFName each time, so pressing OK
        ' repeatedly leaves a single "*".
        RuleForm.Text = RuleForm.f_sFormTitle + RuleForm.f_sRulFName + "*"   ' to save rule file when quit
    End Sub


    Private Sub ClearInput()
        ' Every input slot goes back to "NOP" with index -1, whatever the new gate's input count.
        RuleForm.f_structRule(RuleForm.f_iRuleIndex).sInput0 = "NOP"
        RuleForm.f_structRule(RuleForm.f_iRuleIndex).iIndex0 = -1
        RuleForm.f_structRule(RuleForm.f_iRuleIndex).sInput1 = "NOP"
        RuleForm.f_structRule(RuleForm.f_iRuleIndex).iIndex1 = -1
        RuleForm.f_structRule(RuleForm.f_iRuleIndex).sInput2 = "NOP"
        RuleForm.f_structRule(RuleForm.f_iRuleIndex).iIndex2 = -1
    End Sub


    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Nothing is written to frmRF until OK, so closing here discards every change.
        Me.Close()
    End Sub


    ''' <summary>
    ''' Typing is blocked so Text always equals one of the list items, which the Select Case blocks
    ''' compare against.
    ''' </summary>
    Private Sub cboLogicGate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboLogicGate.KeyPress

        ' Disallow key entry
        e.KeyChar = ""
    End Sub


    Private Sub cboLogicGate_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboLogicGate.SelectedIndexChanged
        If m_flgJustLoaded Then
            Exit Sub
        End If

        ' A previous choice with no free slot disabled these controls. They are re-enabled here
        ' before each type decides again.
        cboIndex.Enabled = True
        txtValue.Enabled = True
        cmdOK.Enabled = True
        lblWarning.Visible = False

        Select Case cboLogicGate.Text
            Case "Timer"
                lblDescription.Text = "Rule" & RuleForm.f_iRuleIndex + 1 & ".Timer"
                lblIndex.Visible = True
                cboIndex.Visible = True
                lblValue.Visible = True
                txtValue.Visible = True
                lblRange.Visible = True
                lblRange.Text = "0 ~ 65535 ms"

                ' -1 comes from FindTimerIndex at load and means no free timer. OK is disabled so
                ' cmdOK never runs with an empty index.
                If m_iPreTimerIndex = "-1" Then ' No available timers
                    cboIndex.Text = ""
                    txtValue.Text = ""
                    cboIndex.Enabled = False
                    txtValue.Enabled = False
                    cmdOK.Enabled = False
                    lblWarning.Visible = True
                Else
                    cboIndex.Text = CStr(m_iPreTimerIndex)
                    txtValue.Text = CStr(m_iPreTimerValue)
                End If
            Case "Counter"
                lblDescription.Text = "Rule" & RuleForm.f_iRuleIndex + 1 & ".Counter"
                lblIndex.Visible = True
                cboIndex.Visible = True
                lblValue.Visible = True
                txtValue.Visible = True
                lblRange.Visible = True
                lblRange.Text = "0 ~ 65535"

                If m_iPreCounterIndex = "-1" Then ' No available counters
                    cboIndex.Text = ""
                    txtValue.Text = ""
                    cboIndex.Enabled = False
                    txtValue.Enabled = False
                    cmdOK.Enabled = False
                    lblWarning.Visible = True
                Else
                    cboIndex.Text = CStr(m_iPreCounterIndex)
                    txtValue.Text = CStr(m_iPreCounterValue)
                End If
            Case "Entity Output"
                lblDescription.Text = "Rule" & RuleForm.f_iRuleIndex + 1 & ".Entity Output"
                lblIndex.Visible = True
                cboIndex.Visible = True
                lblValue.Visible = False
                txtValue.Visible = False
                lblRange.Visible = False

                If m_iPreEntityIndex = "-1" Then ' No available Entity Output
                    cboIndex.Text = ""
                    cboIndex.Enabled = False
                    cmdOK.Enabled = False
                    lblWarning.Visible = True
                Else
                    cboIndex.Text = CStr(m_iPreEntityIndex)
                End If
            Case "M Flag"
                lblDescription.Text = "Rule" & RuleForm.f_iRuleIndex + 1 & ".M Flag"
                lblIndex.Visible = True
                cboIndex.Visible = True
                lblValue.Visible = False
                txtValue.Visible = False
                lblRange.Visible = False

                If m_iPreMFlagIndex = "-1" Then ' No available M Flag
                    cboIndex.Text = ""
                    cboIndex.Enabled = False
                    cmdOK.Enabled = False
                    lblWarning.Visible = True
                Else
                    cboIndex.Text = CStr(m_iPreMFlagIndex)
                End If
            Case Else
                lblDescription.Text = "Rule" & RuleForm.f_iRuleIndex + 1 & ".Logic"
                lblIndex.Visible = False
                cboIndex.Visible = False
                lblValue.Visible = False
                txtValue.Visible = False
                lblRange.Visible = False
        End Select

        ' Rebuilds the index list for the new type. For logic gates it only empties the list.
        SetIndex(cboLogicGate.Text)
    End Sub


    ''' <summary>
    ''' Typing is blocked so the index is always a listed slot number, which the CInt calls in
    ''' cboIndex_SelectedIndexChanged and cmdOK expect.
    ''' </summary>
    Private Sub cboIndex_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboIndex.KeyPress

        ' Disallow key entry
        e.KeyChar = ""
    End Sub


    Private Sub cboIndex_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboIndex.SelectedIndexChanged
        Select Case cboLogicGate.Text
            Case "Timer"
                ' Remembers the pick per type, so switching to another type and back restores it
                ' instead of the first free slot.
                m_iPreTimerIndex = CInt(cboIndex.Text)
            Case "Counter"
                m_iPreCounterIndex = CInt(cboIndex.Text)
            Case "Entity Output"
                m_iPreEntityIndex = CInt(cboIndex.Text)
            Case "M Flag"
                m_iPreMFlagIndex = CInt(cboIndex.Text)
        End Select
    End Sub


    Private Sub txtValue_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtValue.KeyPress
        ' The decimal separator passes through. Leave later normalises the text with Val, and CInt
        ' rounds any fraction.
        If Asc(e.KeyChar) = Asc(g_sDecimalSeparator) Then
            Exit Sub
        End If

        ' Only backspace (8) and digits 0-9 (48-57) get through, so the value can never be
        ' negative.
        If (Asc(e.KeyChar) <> 8 AndAlso (Asc(e.KeyChar) < 48 OrElse Asc(e.KeyChar) > 57)) Then
            e.KeyChar = ""
            Exit Sub
        End If
    End Sub


    Private Sub txtValue_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValue.Leave
        ' Normalises the text, e.g. "007" becomes "7". It stores the value per type so a switch
        ' back to Timer or Counter restores it.
        txtValue.Text = CStr(Val(txtValue.Text))

        If cboLogicGate.Text = "Timer" Then
            m_iPreTimerValue = CInt(txtValue.Text)
        ElseIf cboLogicGate.Text = "Counter" Then
            m_iPreCounterValue = CInt(txtValue.Text)
        End If
    End Sub


    Private Sub txtValue_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValue.TextChanged
        ' Caps the value at 65535, the top of the range shown in lblRange. Typing 70000 leaves
        ' 65535.
        If Val(txtValue.Text) > 65535 Then
            txtValue.Text = "65535"
        End If
    End Sub

End Class
