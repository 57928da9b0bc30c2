' Handles the add, update and delete buttons for the sub-level table of a two-level category
' editor, where each sub row belongs to the main row chosen in GridCategoryMain. Add picks the
' lowest free sub ID under that main row and locks it. Update only switches the sub panel into
' edit mode through gs_SetActionLayout. Neither of them writes to the database. Delete asks for
' confirmation, removes the sub row, reloads the sub grid, clears every in-memory tag whose
' category is the main ID joined with the sub ID, raises refresh flags, and then blanks that
' category in the tag table.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb

Partial Public Class DatabaseForm
    Inherits System.Windows.Forms.Form

    'Category

    'SubType
    Dim m_sSubTableName As String
    ''' <summary>
    ''' Update passes this to gs_SetActionLayout in the slot where add passes m_objSubKey.
    ''' </summary>
    Dim m_objSubUpdateFocus As Object

    'Tags

    Private Sub btnAdd2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd2.Click
        'Function Description: To Add New Record to Sub Table

        If GridCategoryMain.RowCount = 0 Then Exit Sub

        ' The guard above ensures a main row exists for the new sub row to belong to.
        gs_SetActionLayout(grpSubClass, lblSubStatus, m_objSubKey, btnCommit2, btnRollBack2, m_sSubAction, "Add", m_sSubStatus, "Add", GridCategorySub)
        ' Disabled so the main selection, which MainID and the query below depend on, cannot
        ' change while adding.
        grpMainClass.Enabled = False

        ' Marks the sub grid as the one the pending action applies to.
        m_iGridSelected = 2

        'Generate auto Seq.No. for SubID
        Dim sMyCommand As String
        Dim iNewSubID As Integer = 1
        Dim flgCheck As Boolean = True

        Dim sSubID As String
        sSubID = ""
        ' Sorting by SubID lets the loop find the first gap by comparing each ID with its expected
        ' position.
        sMyCommand = "Select SubID From " & m_sSubTableName & " Where SNum=? And MainID=? Order By SubID"
        Dim cmdTmp As New OleDbCommand(sMyCommand, g_cnControl)
        cmdTmp.Parameters.AddWithValue("?", If(m_sSNum, ""))
        cmdTmp.Parameters.AddWithValue("?", MainID.Text)
        Dim dtrTmp As OleDbDataReader = cmdTmp.ExecuteReader

        ' Example: with IDs 0001, 0002 and 0004, iNewSubID counts 1, 2 and 3. Then 4 > 3, so
        ' sSubID becomes 3. If the first ID is 0002, then 2 > 1 gives 1.
        If dtrTmp.HasRows Then
            Do While dtrTmp.Read
                sSubID = dtrTmp.Item("SubID").ToString
                If Val(sSubID) > iNewSubID Then
                    sSubID = Val(sSubID) - 1
                    flgCheck = False
                    Exit Do
                End If
                iNewSubID = iNewSubID + 1
            Loop
            ' The loop found no gap, so the new ID is one past the highest. Option Strict Off lets
            ' "0002" + 1 evaluate to 3.
            If flgCheck = True Then
                sSubID = sSubID + 1
            End If
        Else
            ' The first sub row under this main row gets 1.
            sSubID = 1
        End If
        dtrTmp.Close()
        ' Pads to four digits: 3 becomes "0003", and 12 becomes "00012" cut to "0012".
        SubID.Text = Strings.Right("000" & sSubID, 4)
        ' Locked so the generated ID is not edited before commit.
        SubID.ReadOnly = True
        SDesc.Focus()

    End Sub

    Private Sub btnUpdate2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUpdate2.Click
        'Function Description: To Verify and Add Data to Sub Table

        If GridCategorySub.RowCount = 0 Then
            ' There are no sub rows, so there is nothing to update.
            MsgBox(LoadLangString("0311") & Space(6), MsgBoxStyle.Information, "ATC")
            Exit Sub
        End If

        ' An empty key means no sub record is loaded into the panel.
        If m_objSubKey.Text = "" Then Exit Sub

        gs_SetActionLayout(grpSubClass, lblSubStatus, m_objSubUpdateFocus, btnCommit2, btnRollBack2, m_sSubAction, "Update", m_sSubStatus, "Update", GridCategorySub)

        ' The key identifies the row being updated, so it must not change during the edit.
        m_objSubKey.ReadOnly = True

        grpMainClass.Enabled = False

        m_iGridSelected = 2

        SDesc.Focus()

    End Sub

    Private Sub btnDel2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel2.Click
        Dim iCurrentRow As Integer
        Dim iNoofRecord As Integer
        Dim cmdCommand As OleDbCommand
        Dim sMyCommand As String
        Dim iMyReply As Integer
        Dim sMyMessage As String
        Dim sSubIDval As String
        Dim sMyTmp As String

        If GridCategorySub.RowCount = 0 Then
            MsgBox(LoadLangString("0311") & Space(6), MsgBoxStyle.Information, "ATC")
            Exit Sub
        End If

        sMyMessage = ""
        ' The ID is saved now so the tag cleanup below still uses the deleted row's ID after the
        ' grid is reloaded and redisplayed.
        sSubIDval = SubID.Text
        ' Column 1 of the current sub row supplies the name shown in the confirmation prompt.
        sMyTmp = GridCategorySub.Rows(m_iSubCurrentRow).Cells.Item(1).Value

        m_sSubAction = "Del"
        lblSubStatus.Text = LoadLangString("0153") & " : " & LoadLangString("0303")
        ' Languages other than English append an extra phrase (0308) after the name.
        If frmMainMDI.f_sLanguage = "Eng" Then
            sMyMessage = LoadLangString("0306") & " " & sMyTmp & " "
        Else
            sMyMessage = LoadLangString("0306") & " " & sMyTmp & " " & LoadLangString("0308") & " "
        End If
        iMyReply = MsgBox(sMyMessage & "?" & Space(6), MsgBoxStyle.Question + MsgBoxStyle.YesNo, "ATC")

        If iMyReply = MsgBoxResult.No Then
            lblSubStatus.Text = LoadLangString("0153") & " : " & LoadLangString("0304")
            m_sSubAction = ""
            Exit Sub
        End If

        iCurrentRow = m_iSubCurrentRow
        ' The key columns are named after the key controls' Name properties. A null m_sSNum is
        ' sent as an empty string.
        sMyCommand = "Delete From " & m_sSubTableName & " " _
                   & "Where SNum=? And " & m_objMainKey.Name & "=? " _
                   & "And " & m_objSubKey.Name & "=?"

        cmdCommand = New OleDbCommand(sMyCommand, g_cnControl)
        cmdCommand.Parameters.AddWithValue("?", If(m_sSNum, ""))
        cmdCommand.Parameters.AddWithValue("?", CStr(m_objMainKey.Text))
        cmdCommand.Parameters.AddWithValue("?", CStr(m_objSubKey.Text))
        ' On failure the status is reset and nothing else, neither the grid nor the tags, is
        ' touched.
        Try
            iNoofRecord = cmdCommand.ExecuteNonQuery
        Catch MyExp As Exception
            lblSubStatus.Text = LoadLangString("0153") & " : " & LoadLangString("0304")
            MsgBox(MyExp.Message, MsgBoxStyle.Exclamation, "ATC")
            Exit Sub
        End Try

        ' Reloads the sub rows from the database so the grid and m_iSubRowCount reflect the
        ' delete.
        gs_FillDataTable(m_dtSubTable, GridCategorySub, GetSubQuery(""), m_iSubRowCount, True)

        m_iSubCurrentRow = iCurrentRow
        ' If the deleted row was last, selection moves to the new last row. Example: 5 rows, row 4
        ' deleted, count 4, so the current row becomes 3. If the table becomes empty it becomes
        ' -1, and the block below is skipped.
        If m_iSubCurrentRow = m_iSubRowCount Then
            m_iSubCurrentRow = m_iSubRowCount - 1
            iCurrentRow = m_iSubCurrentRow
        End If
        GridCategorySub.Focus()

        m_iGridSelected = 2
        If m_iSubRowCount > 0 Then
            ' Column 0 may be hidden, and CurrentCell needs a visible cell, so column 1 is used
            ' instead.
            If GridCategorySub.Rows(iCurrentRow).Cells(0).Visible Then
                GridCategorySub.CurrentCell = GridCategorySub.Item(0, iCurrentRow)
            Else
                GridCategorySub.CurrentCell = GridCategorySub.Item(1, iCurrentRow)
            End If
        End If
        gs_DisplayRecord(grpSubClass, lblSubRecord, m_dtSubTable, GridCategorySub, m_iSubCurrentRow, m_iSubRowCount)

        m_sSubAction = ""
        lblSubStatus.Text = LoadLangString("0153") & " : " & LoadLangString("0304")

        Dim iTagCounter As Integer

        ' Resets the sub structures and sets every refresh flag so the other tag views reload
        ' after the delete.
        InitialSubStruct()
        InitialDBSubStruct()
        m_flgTagRefresh = True
        m_flgDIQRefresh = True
        m_flgDFlagRefresh = True
        m_flgAIQRefresh = True
        m_flgAFlagRefresh = True
        m_flgCateAllTagsRefresh = True

        m_flgRefreshGridAllTags = True
        m_flgDBRefresh = True
        ' The category key is MainID.Text followed by the sub ID, e.g. "01" & "0003". Each
        ' matching slot is blanked in both the f_ array and the m_arrDB array at the same index,
        ' so the m_arrDB array must be at least as long.
        For iTagCounter = 0 To UBound(f_arrTagDI)
            If f_arrTagDI(iTagCounter).Category = MainID.Text & sSubIDval Then
                f_arrTagDI(iTagCounter).Index = 0
                f_arrTagDI(iTagCounter).Tags = ""
                f_arrTagDI(iTagCounter).Category = ""
                f_arrTagDI(iTagCounter).sAlias = ""
                ' The DI, DQ and DFlag loops raise the digital refresh flag.
                f_flgDigitalRefresh = True

                m_arrDBTagDI(iTagCounter).Index = 0
                m_arrDBTagDI(iTagCounter).Tags = ""
                m_arrDBTagDI(iTagCounter).Category = ""
                m_arrDBTagDI(iTagCounter).sAlias = ""
            End If
        Next

        For iTagCounter = 0 To UBound(f_arrTagDQ)
            If f_arrTagDQ(iTagCounter).Category = MainID.Text & sSubIDval Then
                f_arrTagDQ(iTagCounter).Index = 0
                f_arrTagDQ(iTagCounter).Tags = ""
                f_arrTagDQ(iTagCounter).Category = ""
                f_arrTagDQ(iTagCounter).sAlias = ""
                f_flgDigitalRefresh = True

                m_arrDBTagDQ(iTagCounter).Index = 0
                m_arrDBTagDQ(iTagCounter).Tags = ""
                m_arrDBTagDQ(iTagCounter).Category = ""
                m_arrDBTagDQ(iTagCounter).sAlias = ""
            End If
        Next

        For iTagCounter = 0 To UBound(f_arrTagDFlag)
            If f_arrTagDFlag(iTagCounter).Category = MainID.Text & sSubIDval Then
                f_arrTagDFlag(iTagCounter).Index = 0
                f_arrTagDFlag(iTagCounter).Tags = ""
                f_arrTagDFlag(iTagCounter).Category = ""
                f_arrTagDFlag(iTagCounter).sAlias = ""
                f_flgDigitalRefresh = True

                m_arrDBTagDFlag(iTagCounter).Index = 0
                m_arrDBTagDFlag(iTagCounter).Tags = ""
                m_arrDBTagDFlag(iTagCounter).Category = ""
                m_arrDBTagDFlag(iTagCounter).sAlias = ""
            End If

        Next

        ' The AI, AQ and AFlag loops raise the analog refresh flag instead.
        For iTagCounter = 0 To UBound(f_arrTagAI)
            If f_arrTagAI(iTagCounter).Category = MainID.Text & sSubIDval Then
                f_arrTagAI(iTagCounter).Index = 0
                f_arrTagAI(iTagCounter).Tags = ""
                f_arrTagAI(iTagCounter).Category = ""
                f_arrTagAI(iTagCounter).sAlias = ""
                f_flgAnalogRefresh = True

                m_arrDBTagAI(iTagCounter).Index = 0
                m_arrDBTagAI(iTagCounter).Tags = ""
                m_arrDBTagAI(iTagCounter).Category = ""
                m_arrDBTagAI(iTagCounter).sAlias = ""
            End If
        Next

        For iTagCounter = 0 To UBound(f_arrTagAQ)
            If f_arrTagAQ(iTagCounter).Category = MainID.Text & sSubIDval Then
                f_arrTagAQ(iTagCounter).Index = 0
                f_arrTagAQ(iTagCounter).Tags = ""
                f_arrTagAQ(iTagCounter).Category = ""
                f_arrTagAQ(iTagCounter).sAlias = ""
                f_flgAnalogRefresh = True

                m_arrDBTagAQ(iTagCounter).Index = 0
                m_arrDBTagAQ(iTagCounter).Tags = ""
                m_arrDBTagAQ(iTagCounter).Category = ""
                m_arrDBTagAQ(iTagCounter).sAlias = ""
            End If
        Next

        For iTagCounter = 0 To UBound(f_arrTagAFlag)
            If f_arrTagAFlag(iTagCounter).Category = MainID.Text & sSubIDval Then
                f_arrTagAFlag(iTagCounter).Index = 0
                f_arrTagAFlag(iTagCounter).Tags = ""
                f_arrTagAFlag(iTagCounter).Category = ""
                f_arrTagAFlag(iTagCounter).sAlias = ""
                f_flgAnalogRefresh = True

                m_arrDBTagAFlag(iTagCounter).Index = 0
                m_arrDBTagAFlag(iTagCounter).Tags = ""
                m_arrDBTagAFlag(iTagCounter).Category = ""
                m_arrDBTagAFlag(iTagCounter).sAlias = ""
            End If

        Next

        ' Blanks Category and sAlias in the tag table for the same key, so stored tags match the
        ' cleared in-memory arrays. This runs after the sub row is already deleted; a failure here
        ' only shows the message.
        sMyCommand = "Update " & m_sTableName & " Set Category='',sAlias=''" _
                   & " Where SNum=? And Category=?"

        cmdCommand = New OleDbCommand(sMyCommand, g_cnControl)
        cmdCommand.Parameters.AddWithValue("?", If(m_sSNum, ""))
        cmdCommand.Parameters.AddWithValue("?", MainID.Text & sSubIDval)
        Try
            iNoofRecord = cmdCommand.ExecuteNonQuery
        Catch MyExp As Exception
            MsgBox(MyExp.Message, MsgBoxStyle.Exclamation, "ATC")
            Exit Sub
        End Try

    End Sub

End Class
