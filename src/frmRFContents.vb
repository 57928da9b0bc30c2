''' <summary>
''' The project contents of RuleForm: one read-only row per rule (128) with its gate, inputs and
''' output, as RuleForm shows them on the rule panel.
''' </summary>
Public Class frmRFContents

    Private Sub frmRFContents_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer

        Me.Text = RuleForm.f_sFormTitle & RuleForm.f_sRulFName
        With GridContents
            .Rows.Clear()
            .ColumnCount = 6
            .Columns(0).HeaderText = "Rule"
            .Columns(1).HeaderText = "Logic Gate"
            .Columns(2).HeaderText = "Input 0"
            .Columns(3).HeaderText = "Input 1"
            .Columns(4).HeaderText = "Input 2"
            .Columns(5).HeaderText = "Output"
            .Columns(0).Width = 60
            .Columns(5).Width = 160
            For i = 0 To .ColumnCount - 1
                .Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
            Next
            For i = 0 To UBound(RuleForm.f_structRule)
                With RuleForm.f_structRule(i)
                    GridContents.Rows.Add("Rule" & CStr(i + 1), .sLogicGate, InputText(.sInput0, .iIndex0), _
                                          InputText(.sInput1, .iIndex1), InputText(.sInput2, .iIndex2), .sOutput)
                End With
            Next
        End With
    End Sub

    ''' <summary>
    ''' "NOP" is shown bare; a connected input adds its index, e.g. "Timer(3)".
    ''' </summary>
    Private Function InputText(ByVal sInput As String, ByVal iIndex As Integer) As String
        If sInput = "NOP" OrElse sInput = "" Then Return sInput
        Return sInput & "(" & CStr(iIndex) & ")"
    End Function

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

End Class
