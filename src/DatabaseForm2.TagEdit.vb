' Handles the Add, Update, Delete and help buttons on the tag-editing tab. Add and Update only
' check their preconditions, pass the form into the "Add" or "Update" state through
' gs_SetActionLayout, lock the category combo boxes and set m_iGridSelected to 3. Delete works on
' its own: it blanks the record's Category and sAlias in m_sTableName and clears the matching
' entry in a pair of in-memory tag arrays. It then sets refresh flags, reloads the grid from
' m_sSelectFrom, m_sAnd and m_sOrderBy, and puts the cursor back near the row it was on. The help
' button shows the address range for each tag kind.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Data.OleDb

Partial Public Class DatabaseForm2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the current action as LoadLangString("0153") followed by a state string;
    ''' gs_SetActionLayout also receives it and updates it for Add and Update.
    ''' </summary>
    Protected WithEvents lblStatusTag As System.Windows.Forms.Label

    '---------------------------------------------------------------
    '- Variables to Display Data ---
    '---------------------------------------------------------------
    Private m_sSelectFrom As String 'String Select in SQL
    ''' <summary>
    ''' The select, where and order-by parts are joined with no separator when the grid is refilled
    ''' after a delete, so any spacing has to be inside the strings themselves.
    ''' </summary>
    Private m_sAnd As String 'String Where in SQL
    Private m_sOrderBy As String 'String Order by in SQL
    ''' <summary>
    ''' Passed to gs_SetActionLayout by Update in place of m_objKey, which Add passes, so the two
    ''' actions can direct the layout at different controls.
    ''' </summary>
    Private m_objUpdateFocus As Object


    ''' <summary>
    ''' Add needs both a main and a sub category chosen first, because the new record's Category is
    ''' built from them.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        If cboMCateTag.Text = "" Then
            ' The message joins two localized strings; Space(6) adds padding after the first line.
            MsgBox(LoadLangString("0315") & Space(6) & vbNewLine & LoadLangString("0314"), MsgBoxStyle.Exclamation, "ATC")
            Exit Sub
        End If

        If cboSCateTag.Text = "" Then
            MsgBox(LoadLangString("0316") & Space(6) & vbNewLine & LoadLangString("0314"), MsgBoxStyle.Exclamation, "ATC")
            Exit Sub
        End If

        '--- Action Button Update ---
        Call gs_SetActionLayout(TabTag, lblStatusTag, m_objKey, btnCommit, btnRollBack, m_sAction, "Add", m_sTagStatus, "Add", DataGridView1)

        ' The combos are locked so the category cannot change while the add is pending, and help
        ' is turned on to show valid tag addresses.
        cboMCateTag.Enabled = False
        cboSCateTag.Enabled = False
        btnTagHelp.Enabled = True

        m_iGridSelected = 3

        ' The two IDs are joined directly, so a main ID "A" and a sub ID "B" give "AB".
        Category.Text = m_sTagMainID & m_sTagSubID
        Category.ReadOnly = True

    End Sub

    '----------------------------------------------------------------------------
    '--- ACTION : BUTTON UPDATE ---
    '----------------------------------------------------------------------------
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click

        ' Update needs a selected record, so an empty key field stops it before any layout change.
        If m_objKey.Text = "" Then
            MsgBox(LoadLangString("0311") & vbNewLine & LoadLangString("0313") & Space(6), MsgBoxStyle.Exclamation, "ATC")
            Exit Sub
        End If

        '--- Action Button Update ---
        Call gs_SetActionLayout(TabTag, lblStatusTag, m_objUpdateFocus, btnCommit, btnRollBack, m_sAction, "Update", m_sTagStatus, "Update", DataGridView1)

        cboMCateTag.Enabled = False
        cboSCateTag.Enabled = False
        btnTagHelp.Enabled = False

        ' The key is locked so the record being edited keeps its identity; focus then moves to the
        ' alias field.
        m_objKey.ReadOnly = True

        Category.ReadOnly = True
        m_iGridSelected = 3
        sAlias.Focus()

    End Sub

    '----------------------------------------------------------------------------
    '--- ACTION : BUTTON DELETE ---
    '----------------------------------------------------------------------------
    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        Dim iReply As Integer, iRecord As Integer, sMsg As String, sTags As String, sSQL As String
        Dim iIndex As Integer

        ' A grid with no rows has no current row to read, so the delete stops here.
        If DataGridView1.RowCount = 0 Then
            MsgBox(LoadLangString("0311") & vbNewLine & LoadLangString("0312") & Space(6), MsgBoxStyle.Information, "ATC")
            Exit Sub
        End If

        sMsg = ""

        ' The tag name comes from column 2 of the current grid row and is used both in the prompt
        ' and in the array search below.
        sTags = CType(DataGridView1.Rows(m_iCurrentRow).Cells(2).Value, String)
        m_sAction = "Del"

        lblStatusTag.Text = LoadLangString("0153") & " : " & LoadLangString("0303")

        ' For languages other than "Eng", a closing phrase (string "0308") follows the tag name.
        If frmMainMDI.f_sLanguage = "Eng" Then
            sMsg = LoadLangString("0307") & " " & sTags & " "
        Else
            sMsg = LoadLangString("0307") & " " & sTags & " " & LoadLangString("0308") & " "
        End If

        iReply = MsgBox(sMsg & "?" & Space(6), MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "ATC")

        ' Declining restores the idle status text and clears m_sAction, so the form goes back to
        ' its state before the delete.
        If iReply = MsgBoxResult.No Then
            lblStatusTag.Text = LoadLangString("0153") & " : " & LoadLangString("0304")
            m_sAction = ""
            Exit Sub
        End If

        ' The row is not removed; only its Category and sAlias are blanked. OleDb binds "?"
        ' markers by position, so the parameters must be added in the same order as SNum and Tags,
        ' and a Nothing m_sSNum is sent as "".
        sSQL = "Update " & m_sTableName & " Set Category='',sAlias='' Where SNum=? And Tags=?"
        Dim CmdDB As New OleDb.OleDbCommand(sSQL, g_cnControl)
        CmdDB.Parameters.AddWithValue("@SNum", If(m_sSNum, ""))
        CmdDB.Parameters.AddWithValue("@Tags", Tags.Text)

        ' If the update throws, the method exits before the in-memory arrays are touched, so they
        ' are left unchanged.
        Try
            Dim RecordsAffected = CmdDB.ExecuteNonQuery()
        Catch ex As Exception
            lblStatusTag.Text = LoadLangString("0153") & " : " & LoadLangString("0304")
            m_sAction = ""
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "ATC")
            Exit Sub
        End Try

        If Mid(sTags, 1, 1) = "I" Then

            ' Digital tags are told apart by their first letter (I, Q, M) and analog tags by their
            ' first two (AI, AQ, AM). Every analog tag starts with "A", so the one-letter checks
            ' never catch them. A tag with any other prefix clears no array and sets no refresh
            ' flag, but the database update above has still run.
            For iIndex = 0 To UBound(f_arrTagDI)
                ' The f_ array and the m_arrDB array are cleared at the same index, so they are
                ' kept in parallel; only the first match is cleared.
                If f_arrTagDI(iIndex).Tags = sTags Then
                    f_arrTagDI(iIndex).Tags = ""
                    f_arrTagDI(iIndex).Category = ""
                    f_arrTagDI(iIndex).sAlias = ""

                    m_arrDBTagDI(iIndex).Tags = ""
                    m_arrDBTagDI(iIndex).Category = ""
                    m_arrDBTagDI(iIndex).sAlias = ""

                    Exit For
                End If
            Next iIndex
            ' The refresh flag is set whenever the prefix matches, even if no array entry held the
            ' tag.
            f_flgDigitalRefresh = True
        ElseIf Mid(sTags, 1, 1) = "Q" Then

            For iIndex = 0 To UBound(f_arrTagDQ)
                If f_arrTagDQ(iIndex).Tags = sTags Then
                    f_arrTagDQ(iIndex).Tags = ""
                    f_arrTagDQ(iIndex).Category = ""
                    f_arrTagDQ(iIndex).sAlias = ""

                    m_arrDBTagDQ(iIndex).Tags = ""
                    m_arrDBTagDQ(iIndex).Category = ""
                    m_arrDBTagDQ(iIndex).sAlias = ""

                    Exit For
                End If
            Next iIndex
            f_flgDigitalRefresh = True
        ElseIf Mid(sTags, 1, 1) = "M" Then

            For iIndex = 0 To UBound(f_arrTagDFlag)
                If f_arrTagDFlag(iIndex).Tags = sTags Then
                    f_arrTagDFlag(iIndex).Tags = ""
                    f_arrTagDFlag(iIndex).Category = ""
                    f_arrTagDFlag(iIndex).sAlias = ""

                    m_arrDBTagDFlag(iIndex).Tags = ""
                    m_arrDBTagDFlag(iIndex).Category = ""
                    m_arrDBTagDFlag(iIndex).sAlias = ""

                    Exit For
                End If
            Next iIndex
            f_flgDigitalRefresh = True
        ElseIf Mid(sTags, 1, 2) = "AI" Then

            For iIndex = 0 To UBound(f_arrTagAI)
                If f_arrTagAI(iIndex).Tags = sTags Then
                    f_arrTagAI(iIndex).Tags = ""
                    f_arrTagAI(iIndex).Category = ""
                    f_arrTagAI(iIndex).sAlias = ""

                    m_arrDBTagAI(iIndex).Tags = ""
                    m_arrDBTagAI(iIndex).Category = ""
                    m_arrDBTagAI(iIndex).sAlias = ""

                    Exit For
                End If
            Next iIndex
            f_flgAnalogRefresh = True
        ElseIf Mid(sTags, 1, 2) = "AQ" Then

            For iIndex = 0 To UBound(f_arrTagAQ)
                If f_arrTagAQ(iIndex).Tags = sTags Then
                    f_arrTagAQ(iIndex).Tags = ""
                    f_arrTagAQ(iIndex).Category = ""
                    f_arrTagAQ(iIndex).sAlias = ""

                    m_arrDBTagAQ(iIndex).Tags = ""
                    m_arrDBTagAQ(iIndex).Category = ""
                    m_arrDBTagAQ(iIndex).sAlias = ""

                    Exit For
                End If
            Next iIndex
            f_flgAnalogRefresh = True
        ElseIf Mid(sTags, 1, 2) = "AM" Then

            For iIndex = 0 To UBound(f_arrTagAFlag)
                If f_arrTagAFlag(iIndex).Tags = sTags Then
                    f_arrTagAFlag(iIndex).Tags = ""
                    f_arrTagAFlag(iIndex).Category = ""
                    f_arrTagAFlag(iIndex).sAlias = ""

                    m_arrDBTagAFlag(iIndex).Tags = ""
                    m_arrDBTagAFlag(iIndex).Category = ""
                    m_arrDBTagAFlag(iIndex).sAlias = ""

                    Exit For
                End If
            Next iIndex
            f_flgAnalogRefresh = True
        End If

        ' The row index is saved because refilling the grid can change m_iCurrentRow.
        iRecord = m_iCurrentRow

        gs_FillDataTable(m_dtTable, DataGridView1, m_sSelectFrom & m_sAnd & m_sOrderBy, m_iRowCount, True)

        m_iCurrentRow = iRecord
        ' Clamps the cursor if the refreshed query returns one row fewer, e.g. deleting at index 4
        ' of 5 rows leaves 4 rows, and the index moves to 3.
        If m_iCurrentRow = m_iRowCount Then
            m_iCurrentRow = m_iRowCount - 1
            iRecord = m_iCurrentRow
        End If

        ' The flag is set before the grid is focused and its current cell is moved.
        g_flgExitRowEnter = True
        DataGridView1.Focus()
        m_iGridSelected = 3

        ' A DataGridView will not accept an invisible cell as CurrentCell, so the first visible
        ' column among 0, 1 and 2 is chosen; with no rows this step is skipped.
        If m_iRowCount > 0 Then
            If DataGridView1.Rows(iRecord).Cells(0).Visible = True Then
                DataGridView1.CurrentCell = DataGridView1.Item(0, iRecord)
            ElseIf DataGridView1.Rows(iRecord).Cells(1).Visible = True Then
                DataGridView1.CurrentCell = DataGridView1.Item(1, iRecord)
            Else
                DataGridView1.CurrentCell = DataGridView1.Item(2, iRecord)
            End If
        End If
        Call gs_DisplayRecord(TabTag, lblRecordTag, m_dtTable, DataGridView1, m_iCurrentRow, m_iRowCount)
        ' Marks the grid of all tags for a refresh, because its data changed.
        m_flgRefreshGridAllTags = True

        '--- Reset attributes to the "BEFORE ADD/UPDATE/DELETE DATA STATE" ---
        m_sAction = ""
        lblStatusTag.Text = LoadLangString("0153") & " : " & LoadLangString("0304")

    End Sub

    '-------------------------------------------------------------------------------------------
    '-  Subroutine : Request Tag Help
    '-------------------------------------------------------------------------------------------
    Private Sub btnTagHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTagHelp.Click

        ' Builds one message that lists the valid address range for each of the six tag kinds,
        ' using the form's label for each kind.
        Dim str As String = ""

        str = LoadLangString("9051") & Space(6) & vbNewLine & vbNewLine

        '--- Digital ---
        str = str & _digitalInputLabel & " : I0~I255" & vbNewLine
        str = str & _digitalOutputLabel & " : Q0~Q127" & vbNewLine
        str = str & _digitalFlagLabel & " : M0~M511" & vbNewLine

        '--- Analog ---
        str = str & _analogInputLabel & " : AI0~AI63" & vbNewLine
        str = str & _analogOutputLabel & " : AQ0~AQ31" & vbNewLine
        ' The last line ends with padding instead of a line break, matching how the other dialogs
        ' pad their text.
        str = str & _analogFlagLabel & " : AM0~AM511" & Space(6)

        MsgBox(str, MsgBoxStyle.Information, "ATC")

    End Sub

End Class
