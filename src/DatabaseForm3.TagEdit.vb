' Handles the tag tab's Add, Update, Delete and help buttons. Add and Update validate their
' inputs, switch the tab into an edit layout through gs_SetActionLayout and lock the category
' combos, leaving Commit or Rollback to finish the action. Delete asks for confirmation and blanks
' Category and sAlias in the table row for SNum and Tags. It then clears the matching in-memory
' tag entry, refills the grid and restores the selected row. m_sAction, m_iCurrentRow, m_iRowCount
' and m_iGridSelected are form state shared with the rest of the class.
Imports System.Data.OleDb
Partial Public Class DatabaseForm3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Status line for the tag tab; gs_SetActionLayout receives it for Add and Update, and Delete
    ''' writes its start and end states here directly.
    ''' </summary>
    Protected WithEvents lblStatusTag As System.Windows.Forms.Label

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' A new tag needs both a main and a sub category chosen, because its Category value is
        ' built from them below.
        If (cboMCateTag.Text = "") Then
            MsgBox(modOperation.LoadLangString("0315") & Space(6) & vbCrLf & modOperation.LoadLangString("0314"), MsgBoxStyle.Exclamation, "ATC")
            Exit Sub
        End If
        If (cboSCateTag.Text = "") Then
            MsgBox(modOperation.LoadLangString("0316") & Space(6) & vbCrLf & modOperation.LoadLangString("0314"), MsgBoxStyle.Exclamation, "ATC")
            Exit Sub
        End If
        ' Unlike Update, Add passes m_objKey as the control to focus.
        gs_SetActionLayout(TabTag, lblStatusTag, m_objKey, btnCommit, btnRollBack, m_sAction, "Add", m_sTagStatus, "Add", DataGridView1)
        cboMCateTag.Enabled = False
        cboSCateTag.Enabled = False
        ' The address-range help is offered only while adding; Update disables it.
        btnTagHelp.Enabled = True
        m_iGridSelected = 3
        ' Category is the main ID followed by the sub ID, and it is made read-only so the new
        ' record keeps the selected category.
        Category.Text = m_sTagMainID & m_sTagSubID
        Category.ReadOnly = True
    End Sub

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        ' Update needs a key value already shown, so an empty key means no record is selected.
        If (m_objKey.Text = "") Then
            MsgBox(modOperation.LoadLangString("0311") & vbCrLf & modOperation.LoadLangString("0313") & Space(6), MsgBoxStyle.Exclamation, "ATC")
            Exit Sub
        End If
        gs_SetActionLayout(TabTag, lblStatusTag, m_objUpdateFocus, btnCommit, btnRollBack, m_sAction, "Update", m_sTagStatus, "Update", DataGridView1)
        cboMCateTag.Enabled = False
        cboSCateTag.Enabled = False
        btnTagHelp.Enabled = False
        ' The key is locked so the edited record keeps its identity; only fields such as sAlias
        ' stay editable.
        m_objKey.ReadOnly = True
        Category.ReadOnly = True
        m_iGridSelected = 3
        sAlias.Focus()
    End Sub

    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        Dim iRet As Integer
        Dim iCnt As Integer
        Dim sSql As String
        Dim sMsgTitle As String
        Dim sTags As String

        ' With no rows there is nothing to delete, and indexing m_iCurrentRow below would fail.
        If (DataGridView1.RowCount = 0) Then
            MsgBox(modOperation.LoadLangString("0311") & vbCrLf & modOperation.LoadLangString("0312") & Space(6), MsgBoxStyle.Information, "ATC")
            Exit Sub
        End If

        sMsgTitle = ""

        ' The tag name comes from column 2 of the current grid row and picks the in-memory array
        ' further down.
        sTags = DataGridView1.Rows(m_iCurrentRow).Cells(2).Value
        m_sAction = "Del"
        lblStatusTag.Text = modOperation.LoadLangString("0153") & " : " & modOperation.LoadLangString("0303")
        ' Non-English text adds a second language string after the tag name, so the question reads
        ' in that language's word order.
        If (frmMainMDI.f_sLanguage = "Eng") Then
            sMsgTitle = modOperation.LoadLangString("0307") & " " & sTags & " "
        Else
            sMsgTitle = modOperation.LoadLangString("0307") & " " & sTags & " " & modOperation.LoadLangString("0308") & " "
        End If
        iRet = MsgBox(sMsgTitle & "?" & Space(6), MsgBoxStyle.Question + MsgBoxStyle.YesNo, "ATC")
        ' A No answer resets the status text and m_sAction and changes nothing.
        If (iRet = vbNo) Then
            lblStatusTag.Text = modOperation.LoadLangString("0153") & " : " & modOperation.LoadLangString("0304")
            m_sAction = ""
            Exit Sub
        End If

        ' The row itself is kept; only Category and sAlias are blanked. OleDb placeholders are
        ' positional, so the parameters must be added in the order SNum, then Tags.
        sSql = "Update " & m_sTableName & " Set Category='',sAlias='' Where SNum=?" & " And Tags=?"

        Dim cmd As OleDbCommand = New OleDbCommand(sSql, modOperation.g_cnControl)
        ' A Nothing SNum is sent as an empty string.
        cmd.Parameters.AddWithValue("@SNum", If(m_sSNum, ""))
        cmd.Parameters.AddWithValue("@Tags", Tags.Text)
        Try
            iRet = cmd.ExecuteNonQuery()
        Catch ex As Exception
            lblStatusTag.Text = modOperation.LoadLangString("0153") & " : " & modOperation.LoadLangString("0304")
            m_sAction = ""
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "ATC")
            Exit Sub
        End Try

        ' The prefix chooses the array. "M" is tested on one character, while "RM", "AI", "AQ",
        ' "AM" and "RAM" start with R or A, so none of the branches overlap. A tag with no known
        ' prefix only has its database row cleared.
        If (Mid(sTags, 1, 1) = "I") Then
            For iCnt = 0 To UBound(f_arrTagDI)
                ' Each f_ array and its m_arrDB partner share the index iCnt. Only the first match
                ' is cleared.
                If (f_arrTagDI(iCnt).Tags = sTags) Then
                    f_arrTagDI(iCnt).Tags = ""
                    f_arrTagDI(iCnt).Category = ""
                    f_arrTagDI(iCnt).sAlias = ""
                    m_arrDBTagDI(iCnt).Tags = ""
                    m_arrDBTagDI(iCnt).Category = ""
                    m_arrDBTagDI(iCnt).sAlias = ""
                    Exit For
                End If
            Next
            ' Digital prefixes raise f_flgDigitalRefresh; the analog branches below raise
            ' f_flgAnalogRefresh instead.
            f_flgDigitalRefresh = True

        ElseIf (Mid(sTags, 1, 1) = "Q") Then
            For iCnt = 0 To UBound(f_arrTagDQ)
                If (f_arrTagDQ(iCnt).Tags = sTags) Then
                    f_arrTagDQ(iCnt).Tags = ""
                    f_arrTagDQ(iCnt).Category = ""
                    f_arrTagDQ(iCnt).sAlias = ""
                    m_arrDBTagDQ(iCnt).Tags = ""
                    m_arrDBTagDQ(iCnt).Category = ""
                    m_arrDBTagDQ(iCnt).sAlias = ""
                    Exit For
                End If
            Next
            f_flgDigitalRefresh = True

        ElseIf (Mid(sTags, 1, 1) = "M") Then
            For iCnt = 0 To UBound(f_arrTagDFlag)
                If (f_arrTagDFlag(iCnt).Tags = sTags) Then
                    f_arrTagDFlag(iCnt).Tags = ""
                    f_arrTagDFlag(iCnt).Category = ""
                    f_arrTagDFlag(iCnt).sAlias = ""
                    m_arrDBTagDFlag(iCnt).Tags = ""
                    m_arrDBTagDFlag(iCnt).Category = ""
                    m_arrDBTagDFlag(iCnt).sAlias = ""
                    Exit For
                End If
            Next
            f_flgDigitalRefresh = True
        ElseIf (Mid(sTags, 1, 2) = "RM") Then
            For iCnt = 0 To UBound(f_arrTagDFlagRM)
                If (f_arrTagDFlagRM(iCnt).Tags = sTags) Then
                    f_arrTagDFlagRM(iCnt).Tags = ""
                    f_arrTagDFlagRM(iCnt).Category = ""
                    f_arrTagDFlagRM(iCnt).sAlias = ""
                    m_arrDBTagDFlagRM(iCnt).Tags = ""
                    m_arrDBTagDFlagRM(iCnt).Category = ""
                    m_arrDBTagDFlagRM(iCnt).sAlias = ""
                    Exit For
                End If
            Next
            f_flgDigitalRefresh = True
        ElseIf (Mid(sTags, 1, 2) = "AI") Then
            For iCnt = 0 To UBound(f_arrTagAI)
                If (f_arrTagAI(iCnt).Tags = sTags) Then
                    f_arrTagAI(iCnt).Tags = ""
                    f_arrTagAI(iCnt).Category = ""
                    f_arrTagAI(iCnt).sAlias = ""
                    m_arrDBTagAI(iCnt).Tags = ""
                    m_arrDBTagAI(iCnt).Category = ""
                    m_arrDBTagAI(iCnt).sAlias = ""
                    Exit For
                End If
            Next
            f_flgAnalogRefresh = True

        ElseIf (Mid(sTags, 1, 2) = "AQ") Then
            For iCnt = 0 To UBound(f_arrTagAQ)
                If (f_arrTagAQ(iCnt).Tags = sTags) Then
                    f_arrTagAQ(iCnt).Tags = ""
                    f_arrTagAQ(iCnt).Category = ""
                    f_arrTagAQ(iCnt).sAlias = ""
                    m_arrDBTagAQ(iCnt).Tags = ""
                    m_arrDBTagAQ(iCnt).Category = ""
                    m_arrDBTagAQ(iCnt).sAlias = ""
                    Exit For
                End If
            Next
            f_flgAnalogRefresh = True

        ElseIf (Mid(sTags, 1, 2) = "AM") Then
            For iCnt = 0 To UBound(f_arrTagAFlag)
                If (f_arrTagAFlag(iCnt).Tags = sTags) Then
                    f_arrTagAFlag(iCnt).Tags = ""
                    f_arrTagAFlag(iCnt).Category = ""
                    f_arrTagAFlag(iCnt).sAlias = ""
                    m_arrDBTagAFlag(iCnt).Tags = ""
                    m_arrDBTagAFlag(iCnt).Category = ""
                    m_arrDBTagAFlag(iCnt).sAlias = ""
                    Exit For
                End If
            Next
            f_flgAnalogRefresh = True
        ElseIf (Mid(sTags, 1, 3) = "RAM") Then
            For iCnt = 0 To UBound(f_arrTagAFlagRAM)
                If (f_arrTagAFlagRAM(iCnt).Tags = sTags) Then
                    f_arrTagAFlagRAM(iCnt).Tags = ""
                    f_arrTagAFlagRAM(iCnt).Category = ""
                    f_arrTagAFlagRAM(iCnt).sAlias = ""
                    m_arrDBTagAFlagRAM(iCnt).Tags = ""
                    m_arrDBTagAFlagRAM(iCnt).Category = ""
                    m_arrDBTagAFlagRAM(iCnt).sAlias = ""
                    Exit For
                End If
            Next
            f_flgAnalogRefresh = True
        End If
        ' The row index is saved because gs_FillDataTable resets the grid and m_iRowCount.
        iCnt = m_iCurrentRow

        gs_FillDataTable(m_dtTable, DataGridView1, m_sSelectFrom & m_sAnd & m_sOrderBy, m_iRowCount, True)
        m_iCurrentRow = iCnt
        ' This clamps the row after a delete at the end of the grid. For example, with 5 rows and
        ' row index 4 selected, a refill that returns 4 rows moves the index to 3.
        If (m_iCurrentRow = m_iRowCount) Then
            m_iCurrentRow = m_iRowCount - 1
            iCnt = m_iCurrentRow
        End If
        ' The flag is set before the grid takes focus and its current cell moves, since both raise
        ' grid events.
        g_flgExitRowEnter = True
        DataGridView1.Focus()
        m_iGridSelected = 3
        ' An empty result leaves no row to select.
        If (m_iRowCount > 0) Then
            ' The first visible column of columns 0 to 2 is used, because WinForms throws if
            ' CurrentCell is set to a hidden cell.
            If (DataGridView1.Rows(iCnt).Cells(0).Visible = True) Then
                DataGridView1.CurrentCell = DataGridView1(0, iCnt)
            ElseIf (DataGridView1.Rows(iCnt).Cells(1).Visible = True) Then
                DataGridView1.CurrentCell = DataGridView1(1, iCnt)
            Else
                DataGridView1.CurrentCell = DataGridView1(2, iCnt)
            End If
        End If
        ' The record display is refreshed for the clamped row and the new row count.
        gs_DisplayRecord(TabTag, lblRecordTag, m_dtTable, DataGridView1, m_iCurrentRow, m_iRowCount)

        ' This marks the all-tags grid for refresh after the change.
        m_flgRefreshGridAllTags = True
        m_sAction = ""
        lblStatusTag.Text = modOperation.LoadLangString("0153") & " : " & modOperation.LoadLangString("0304")
    End Sub

    Private Sub btnTagHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTagHelp.Click
        Dim sMsg As String

        sMsg = ""
        ' Each line of the message pairs a type label with its address range. The two digital flag
        ' lines and the two analog flag lines share one label each.
        sMsg = modOperation.LoadLangString("9051") & Space(6) & vbCrLf & vbCrLf
        sMsg = sMsg & _digitalInputLabel & " : I0~I255" & vbCrLf
        sMsg = sMsg & _digitalOutputLabel & " : Q0~Q127" & vbCrLf
        sMsg = sMsg & _digitalFlagLabel & " : M0~M511" & vbCrLf
        sMsg = sMsg & _digitalFlagLabel & " : RM0~RM255" & vbCrLf
        sMsg = sMsg & _analogInputLabel & " : AI0~AI63" & vbCrLf
        sMsg = sMsg & _analogOutputLabel & " : AQ0~AQ31" & vbCrLf
        sMsg = sMsg & _analogFlagLabel & " : AM0~AM511" & vbCrLf
        sMsg = sMsg & _analogFlagLabel & " : RAM0~RAM255" & Space(6)
        MsgBox(sMsg, MsgBoxStyle.Information, "ATC")
    End Sub

End Class
