' Drives the tag-editing tab of this form. Add and Update check that their inputs are present,
' then pass the form's controls and action fields to gs_SetActionLayout and lock the category and
' key fields. Delete asks for confirmation and blanks Category and sAlias for the tag in the
' database through g_cnControl. It then blanks the matching entry in the f_arrTag and m_arrDBTag
' arrays for the tag's prefix, reloads the grid and restores the selection. m_sAction holds the
' current action ("Add", "Update", "Del" or "") across these handlers, and Help lists the address
' range of each tag category.
Imports System.Data.OleDb

Partial Public Class DatabaseForm
    Inherits System.Windows.Forms.Form

    'DataTable

    'String for filter
    Private m_sSelectFrom As String
    ''' <summary>
    ''' Joined straight after m_sSelectFrom and before m_sOrderBy when the grid is reloaded, with no
    ''' separator added, so each piece must carry its own spacing.
    ''' </summary>
    Private m_sAnd As String 'And Condition
    Private m_sOrderBy As String

    'Form Control Tab
    Private m_objUpdateFocus As Object

    'Tags for Projects

    Protected WithEvents lblStatusTag As System.Windows.Forms.Label

    ''' <summary>
    ''' Both category combos must be filled; otherwise a warning is shown and the form's state stays
    ''' untouched.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        If (cboMCateTag.Text = "") Then
            MsgBox(LoadLangString("0315") & Space(6) & vbNewLine & _
                    LoadLangString("0314"), MsgBoxStyle.Exclamation, "ATC")
            Exit Sub
        End If

        If (cboSCateTag.Text = "") Then
            MsgBox(LoadLangString("0316") & Space(6) & vbNewLine & _
                   LoadLangString("0314"), MsgBoxStyle.Exclamation, "ATC")
            Exit Sub
        End If

        ' For Add, m_objKey is passed where Update passes m_objUpdateFocus.
        gs_SetActionLayout(Me.TabTag, Me.lblStatusTag, Me.m_objKey, Me.btnCommit, Me.btnRollBack, Me.m_sAction, _
                           "Add", Me.m_sTagStatus, "Add", Me.DataGridView1)

        cboMCateTag.Enabled = False
        cboSCateTag.Enabled = False
        ' Help is available while adding, because the key is still typed in then; Update turns it
        ' off.
        btnTagHelp.Enabled = True
        ' Add, Update and Delete all set this same value.
        m_iGridSelected = 3

        ' The two IDs are joined with nothing between them, so main ID X and sub ID Y give a
        ' Category of XY.
        Me.Category.Text = m_sTagMainID & m_sTagSubID
        Me.Category.ReadOnly = True

    End Sub

    ''' <summary>
    ''' A blank m_objKey means no record is loaded, so there is nothing to edit.
    ''' </summary>
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        If (m_objKey.Text = "") Then
            MsgBox(LoadLangString("0311") & vbNewLine & _
                   LoadLangString("0313") & Space(6), MsgBoxStyle.Exclamation, "ATC")
            Exit Sub
        End If

        gs_SetActionLayout(Me.TabTag, Me.lblStatusTag, Me.m_objUpdateFocus, Me.btnCommit, Me.btnRollBack, Me.m_sAction, _
                           "Update", Me.m_sTagStatus, "Update", Me.DataGridView1)

        cboMCateTag.Enabled = False
        cboSCateTag.Enabled = False
        btnTagHelp.Enabled = False
        ' The key and Category stay fixed during Update, and focus goes to sAlias.
        m_objKey.ReadOnly = True
        Category.ReadOnly = True

        m_iGridSelected = 3
        sAlias.Focus()
    End Sub

    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        Dim iAnswer, iResult As Integer
        Dim cmdUpdate As OleDbCommand
        Dim sCmd As String
        Dim sMsg As String
        Dim sTag As String = ""

        Dim i, j, k, l, m, n As Integer

        ' With no rows there is no current row to read the tag from.
        If (DataGridView1.RowCount = 0) Then
            MsgBox(LoadLangString("0311") & vbNewLine & _
                   LoadLangString("0312") & Space(6), MsgBoxStyle.Information, "ATC")
            Exit Sub
        End If

        sMsg = ""
        ' The in-memory arrays below are matched on this grid cell, while the database row is
        ' matched on SNum and Tags.Text.
        sTag = CStr(DataGridView1.Rows(m_iCurrentRow).Cells(2).Value)

        m_sAction = "Del"
        lblStatusTag.Text = LoadLangString("0153") & " : " & LoadLangString("0303")

        ' Only the non-English message appends the extra language string after the tag.
        If (frmMainMDI.f_sLanguage = "Eng") Then
            sMsg = LoadLangString("0307") & " " & sTag & " "
        Else
            sMsg = LoadLangString("0307") & " " & sTag & " " & LoadLangString("0308") & " "
        End If

        'Added on 2012-02-04 for database delete
        iAnswer = MsgBox(sMsg & "?" & Space(6), MsgBoxStyle.Question + MsgBoxStyle.YesNo, "ATC")

        If (iAnswer = vbNo) Then
            lblStatusTag.Text = LoadLangString("0153") & " : " & LoadLangString("0304")
            m_sAction = ""
            Exit Sub
        End If

        ' The row is kept and only Category and sAlias are blanked. OleDb binds "?" by position,
        ' so the parameters must be added in SNum, Tags order; a null m_sSNum is sent as "".
        sCmd = "Update " & m_sTableName & " Set Category='',sAlias='' Where SNum=? And Tags=?"
        cmdUpdate = New OleDbCommand(sCmd, g_cnControl)
        cmdUpdate.Parameters.AddWithValue("@SNum", If(m_sSNum, ""))
        cmdUpdate.Parameters.AddWithValue("@Tags", Tags.Text)
        ' On failure nothing in memory has been cleared yet and the grid is not reloaded.
        Try
            iAnswer = cmdUpdate.ExecuteNonQuery()
        Catch ex As Exception
            lblStatusTag.Text = LoadLangString("0153") & " : " & LoadLangString("0304")
            m_sAction = ""
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "ATC")
            Exit Sub
        End Try

        ' A single-letter prefix (I, Q, M) never starts with "A", so testing these before the
        ' two-letter analog prefixes cannot misroute a tag. A tag with any other prefix clears
        ' nothing in memory, but the database update above has still run.
        If (Mid(sTag, 1, 1) = "I") Then 'DI
            ' The f_ and m_ arrays share the index i, so they must be parallel. The scan stops at
            ' the first match.
            For i = 0 To UBound(f_arrTagDI)
                If (f_arrTagDI(i).Tags = sTag) Then
                    f_arrTagDI(i).Tags = ""
                    f_arrTagDI(i).Category = ""
                    f_arrTagDI(i).sAlias = ""

                    m_arrDBTagDI(i).Tags = ""
                    m_arrDBTagDI(i).Category = ""
                    m_arrDBTagDI(i).sAlias = ""
                    Exit For
                End If
            Next

            ' The refresh flag is set even when no entry matched.
            f_flgDigitalRefresh = True

        ElseIf (Mid(sTag, 1, 1) = "Q") Then 'DO
            For j = 0 To UBound(f_arrTagDQ)
                If (f_arrTagDQ(j).Tags = sTag) Then
                    f_arrTagDQ(j).Tags = ""
                    f_arrTagDQ(j).Category = ""
                    f_arrTagDQ(j).sAlias = ""

                    m_arrDBTagDQ(j).Tags = ""
                    m_arrDBTagDQ(j).Category = ""
                    m_arrDBTagDQ(j).sAlias = ""
                    Exit For
                End If
            Next

            f_flgDigitalRefresh = True

        ElseIf (Mid(sTag, 1, 1) = "M") Then 'MS
            For k = 0 To UBound(f_arrTagDFlag)
                If (f_arrTagDFlag(k).Tags = sTag) Then
                    f_arrTagDFlag(k).Tags = ""
                    f_arrTagDFlag(k).Category = ""
                    f_arrTagDFlag(k).sAlias = ""

                    m_arrDBTagDFlag(k).Tags = ""
                    m_arrDBTagDFlag(k).Category = ""
                    m_arrDBTagDFlag(k).sAlias = ""
                    Exit For
                End If
            Next

            f_flgDigitalRefresh = True

        ElseIf (Mid(sTag, 1, 2) = "AI") Then 'AD
            For l = 0 To UBound(f_arrTagAI)
                If (f_arrTagAI(l).Tags = sTag) Then
                    f_arrTagAI(l).Tags = ""
                    f_arrTagAI(l).Category = ""
                    f_arrTagAI(l).sAlias = ""

                    m_arrDBTagAI(l).Tags = ""
                    m_arrDBTagAI(l).Category = ""
                    m_arrDBTagAI(l).sAlias = ""
                    Exit For
                End If
            Next

            f_flgAnalogRefresh = True

        ElseIf (Mid(sTag, 1, 2) = "AQ") Then 'DA
            For m = 0 To UBound(f_arrTagAQ)
                If (f_arrTagAQ(m).Tags = sTag) Then
                    f_arrTagAQ(m).Tags = ""
                    f_arrTagAQ(m).Category = ""
                    f_arrTagAQ(m).sAlias = ""

                    m_arrDBTagAQ(m).Tags = ""
                    m_arrDBTagAQ(m).Category = ""
                    m_arrDBTagAQ(m).sAlias = ""
                    Exit For
                End If
            Next

            f_flgAnalogRefresh = True

        ElseIf (Mid(sTag, 1, 2) = "AM") Then 'AF
            For n = 0 To UBound(f_arrTagAFlag)
                If (f_arrTagAFlag(n).Tags = sTag) Then
                    f_arrTagAFlag(n).Tags = ""
                    f_arrTagAFlag(n).Category = ""
                    f_arrTagAFlag(n).sAlias = ""

                    m_arrDBTagAFlag(n).Tags = ""
                    m_arrDBTagAFlag(n).Category = ""
                    m_arrDBTagAFlag(n).sAlias = ""
                    Exit For
                End If
            Next

            f_flgAnalogRefresh = True

        End If

        ' The row index is kept across the reload. If 5 rows shrink to 4 and the index was 4, it
        ' now equals the count and steps back to 3.
        iResult = m_iCurrentRow

        gs_FillDataTable(Me.m_dtTable, Me.DataGridView1, m_sSelectFrom & m_sAnd & m_sOrderBy, Me.m_iRowCount, True)
        m_iCurrentRow = iResult
        ' With zero rows left this gives -1, which the count check below keeps away from the grid.
        If m_iCurrentRow = m_iRowCount Then
            m_iCurrentRow = m_iRowCount - 1
            iResult = m_iCurrentRow
        End If

        ' Raised before focus and the current cell change below.
        g_flgExitRowEnter = True
        DataGridView1.Focus()
        m_iGridSelected = 3

        If (m_iRowCount > 0) Then
            ' The cursor goes to the first visible cell among columns 0, 1 and 2, with column 2 as
            ' the fallback.
            If (DataGridView1.Rows(iResult).Cells(0).Visible = True) Then
                DataGridView1.CurrentCell = DataGridView1.Item(0, iResult)
            ElseIf (DataGridView1.Rows(iResult).Cells(1).Visible = True) Then
                DataGridView1.CurrentCell = DataGridView1.Item(1, iResult)
            Else
                DataGridView1.CurrentCell = DataGridView1.Item(2, iResult)
            End If
        End If

        ' Runs whatever the row count is, using the adjusted index.
        gs_DisplayRecord(Me.TabTag, Me.lblRecordTag, Me.m_dtTable, Me.DataGridView1, m_iCurrentRow, m_iRowCount)

        'Update Other Forms
        m_flgRefreshGridAllTags = True

        ' Clearing the action here ends the "Del" state set at the start.
        m_sAction = ""
        lblStatusTag.Text = LoadLangString("0153") & " : " & LoadLangString("0304")


    End Sub

    ''' <summary>
    ''' The ranges are fixed text joined with each category's name and are not read from the tag
    ''' arrays.
    ''' </summary>
    Private Sub btnTagHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTagHelp.Click
        Dim sMsg As String = ""

        sMsg = LoadLangString("9051") & Space(6) & vbNewLine & vbNewLine
        sMsg = sMsg & DigitalInputCategory & " : I0~I255" & vbNewLine
        sMsg = sMsg & DigitalOutputCategory & " : Q0~Q127" & vbNewLine
        sMsg = sMsg & DigitalFlagCategory & " : M0~M511" & vbNewLine
        sMsg = sMsg & AnalogInputCategory & " : AI0~AI63" & vbNewLine
        sMsg = sMsg & AnalogOutputCategory & " : AQ0~AQ31" & vbNewLine
        sMsg = sMsg & AnalogFlagCategory & " : AM0~AM511" & Space(6)

        MsgBox(sMsg, MsgBoxStyle.Information, "ATC")

    End Sub

End Class
