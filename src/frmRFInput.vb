''' <summary>
''' Picks the source of one input of rule RuleForm.f_iRuleIndex; the input number (0-2) is
''' RuleForm.f_iInputIndex. Nothing is written to RuleForm until OK.
''' </summary>
Public Class frmRFInput

    ''' <summary>
    ''' Loads the input's current source and index from the rule.
    ''' </summary>
    Private Sub frmRFInput_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sInput As String
        Dim iIndex As Integer

        GetInput(sInput, iIndex)
        Me.Text = "Rule" & CStr(RuleForm.f_iRuleIndex + 1) & " - Input " & CStr(RuleForm.f_iInputIndex)

        ' Setting the text raises SelectedIndexChanged, which fills cboIndex for that source.
        If cboInput.Items.Contains(sInput) Then
            cboInput.Text = sInput
        Else
            cboInput.Text = "NOP"
        End If
        If cboIndex.Items.Contains(CStr(iIndex)) Then
            cboIndex.Text = CStr(iIndex)
        ElseIf cboIndex.Items.Count > 0 Then
            cboIndex.SelectedIndex = 0
        End If
    End Sub

    Private Sub GetInput(ByRef sInput As String, ByRef iIndex As Integer)
        With RuleForm.f_structRule(RuleForm.f_iRuleIndex)
            Select Case RuleForm.f_iInputIndex
                Case 0
                    sInput = .sInput0 : iIndex = .iIndex0
                Case 1
                    sInput = .sInput1 : iIndex = .iIndex1
                Case Else
                    sInput = .sInput2 : iIndex = .iIndex2
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Lists the indexes a source may take, the same ranges RuleForm.VerifyInput accepts: RF Input
    ''' 0-15, Digital Output 0 to f_iEntityMaxIndex, the counters, timers and M flags that some rule
    ''' already outputs, and the rules (other than this one) whose gate is a logic gate.
    ''' </summary>
    Private Sub cboInput_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboInput.SelectedIndexChanged
        Dim i As Integer

        cboIndex.Items.Clear()
        Select Case cboInput.Text
            Case "NOP"
                cboIndex.Items.Add("-1")
            Case "RF Input"
                For i = 0 To 15
                    cboIndex.Items.Add(CStr(i))
                Next
            Case "Digital Output"
                For i = 0 To RuleForm.f_iEntityMaxIndex
                    cboIndex.Items.Add(CStr(i))
                Next
            Case "Counter"
                For i = 0 To UBound(RuleForm.f_arrCounterIndex)
                    If RuleForm.f_arrCounterIndex(i) Then cboIndex.Items.Add(CStr(i))
                Next
            Case "Timer"
                For i = 0 To UBound(RuleForm.f_arrTimerIndex)
                    If RuleForm.f_arrTimerIndex(i) Then cboIndex.Items.Add(CStr(i))
                Next
            Case "M Flag"
                For i = 0 To RuleForm.f_iMFlagMaxIndex
                    If RuleForm.f_arrMFlagIndex(i) Then cboIndex.Items.Add(CStr(i))
                Next
            Case "Logic Gate Output"
                For i = 0 To UBound(RuleForm.f_structRule)
                    If i <> RuleForm.f_iRuleIndex Then
                        Select Case RuleForm.f_structRule(i).sLogicGate
                            Case "NOT", "AND", "NAND", "OR", "NOR", "XOR", "NXOR"
                                cboIndex.Items.Add(CStr(i))
                        End Select
                    End If
                Next
        End Select
        cboIndex.Enabled = (cboInput.Text <> "NOP")
        If cboIndex.Items.Count > 0 Then cboIndex.SelectedIndex = 0
        ' A source with nothing to pick cannot be chosen.
        cmdOK.Enabled = (cboIndex.Items.Count > 0)
    End Sub

    ''' <summary>
    ''' Stores the chosen source and index in the rule and marks the rule file as changed.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Dim iIndex As Integer

        iIndex = CInt(Val(cboIndex.Text))
        If cboInput.Text = "NOP" Then iIndex = -1

        Select Case RuleForm.f_iInputIndex
            Case 0
                RuleForm.f_structRule(RuleForm.f_iRuleIndex).sInput0 = cboInput.Text
                RuleForm.f_structRule(RuleForm.f_iRuleIndex).iIndex0 = iIndex
            Case 1
                RuleForm.f_structRule(RuleForm.f_iRuleIndex).sInput1 = cboInput.Text
                RuleForm.f_structRule(RuleForm.f_iRuleIndex).iIndex1 = iIndex
            Case Else
                RuleForm.f_structRule(RuleForm.f_iRuleIndex).sInput2 = cboInput.Text
                RuleForm.f_structRule(RuleForm.f_iRuleIndex).iIndex2 = iIndex
        End Select

        RuleForm.Text = RuleForm.f_sFormTitle + RuleForm.f_sRulFName + "*"   ' to save rule file when quit
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

End Class
