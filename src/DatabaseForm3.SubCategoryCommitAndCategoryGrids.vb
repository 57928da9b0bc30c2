Imports System.Data.OleDb

Partial Public Class DatabaseForm3
    Inherits System.Windows.Forms.Form

    Protected WithEvents btnTagHelp As System.Windows.Forms.Button
    Protected WithEvents lblRecordTag As System.Windows.Forms.Label
    Public WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Protected WithEvents btnRollBack As System.Windows.Forms.Button

    Private Sub btnCommit2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCommit2.Click
        Dim l_flgFound As Boolean
        Dim l_iDummy As Integer = 0
        Dim l_sSQL As String = ""
        Dim l_cmdCommand As OleDbCommand
        Dim l_drStatus As OleDbDataReader

        l_flgFound = False
        If Me.m_sSubAction = "Add" Then
            l_sSQL = "Select * " _
                   & "From " & Me.m_sSubTableName & " " _
                   & "Where SNum=? " _
                   & "And MainID=? " _
                   & "And SDesc=?"
        ElseIf Me.m_sSubAction = "Update" Then
            l_sSQL = "Select * " _
                   & "From " & Me.m_sSubTableName & " " _
                   & "Where SNum=? " _
                   & "And MainID=? " _
                   & "And SubID <> ? " _
                   & "And SDesc =?"
        ElseIf Me.m_sSubAction = "Query" Then
            GoTo Jump_Sub_Query
        End If

        Call gs_TrimControls(grpSubClass)
        l_cmdCommand = New OleDbCommand(l_sSQL, g_cnControl)
        l_cmdCommand.Parameters.AddWithValue("SNum", If(m_sSNum, String.Empty))
        l_cmdCommand.Parameters.AddWithValue("MainID", Me.MainID.Text)
        If Me.m_sSubAction = "Update" Then
            l_cmdCommand.Parameters.AddWithValue("SubID", Me.SubID.Text)
        End If
        l_cmdCommand.Parameters.AddWithValue("SDesc", Me.SDesc.Text)
        l_drStatus = l_cmdCommand.ExecuteReader()
        If l_drStatus.HasRows Then
            l_flgFound = True
        End If
        l_drStatus.Close()
        If l_flgFound = True Then
            If frmMainMDI.f_sLanguage = "Eng" Then
                l_sSQL = SDesc.Text & " " & LoadLangString("9058") & " " & LoadLangString("0217")
            Else
                l_sSQL = SDesc.Text & " " & LoadLangString("9058") & LoadLangString("0217")
            End If
            MsgBox(l_sSQL & Space(6), MsgBoxStyle.Exclamation, "ATC")
            Exit Sub
        End If
Jump_Sub_Query:
        Call gs_TrimControls(grpSubClass)

        If (Me.m_sSubAction = "Add" Or Me.m_sSubAction = "Update") Then
            If Me.SDesc.Text = "" Then
                Me.SDesc.Focus()
                MsgBox(LoadLangString("0310") & Space(6), MsgBoxStyle.Exclamation, "ATC")
                Exit Sub
            End If
        End If

        Dim l_sSubSQL As String
        l_sSubSQL = ""
        Dim SubDesc As String
        Dim m_iSubCommandAction As Integer
        Dim m_iSubOldRecord As Integer = 0
        Dim m_sSubMainID As String
        SubDesc = Me.SDesc.Text

        Select Case Me.m_sSubAction
            Case "Query"
                m_iSubCommandAction = 1

                Me.m_sSubAndLike = gf_GetAndLikeCondition(grpSubClass)

            Case "Add"
                m_iSubCommandAction = 2
                l_sSubSQL = "Insert Into " & Me.m_sSubTableName & "  " _
                          & "Values(?,?,?,?)"
                l_cmdCommand = New OleDbCommand(l_sSubSQL, g_cnControl)
                l_cmdCommand.Parameters.AddWithValue("SNum", If(m_sSNum, String.Empty))
                l_cmdCommand.Parameters.AddWithValue("MainID", Me.MainID.Text)
                l_cmdCommand.Parameters.AddWithValue("SubID", Me.SubID.Text)
                l_cmdCommand.Parameters.AddWithValue("SDesc", Me.SDesc.Text)
            Case "Update"
                m_iSubCommandAction = 3
                l_sSubSQL = "Update " & Me.m_sSubTableName & " " _
                          & "Set SDesc=? " _
                          & "Where SNum=? " _
                          & "And MainID=? " _
                          & "And SubID=?"
                l_cmdCommand = New OleDbCommand(l_sSubSQL, g_cnControl)
                l_cmdCommand.Parameters.AddWithValue("SDesc", Me.SDesc.Text)
                l_cmdCommand.Parameters.AddWithValue("SNum", If(m_sSNum, String.Empty))
                l_cmdCommand.Parameters.AddWithValue("MainID", Me.MainID.Text)
                l_cmdCommand.Parameters.AddWithValue("SubID", Me.SubID.Text)
                m_iSubOldRecord = Me.m_iSubCurrentRow
                Me.SubID.ReadOnly = False
        End Select
        m_sSubMainID = ""

        If Me.m_sSubAction = "Add" Or Me.m_sSubAction = "Update" Then
            Try
                l_iDummy = l_cmdCommand.ExecuteNonQuery()

                Call gs_ReleaseLabelAlarm(grpSubClass)
                m_sSubMainID = m_objSubKey.Text
                l_iDummy = gf_GetRowCount("Select Count(*) " _
                                   & "From " & Me.m_sSubTableName & " " & Me.m_sAliasName & " " _
                                   & "Where " & Me.m_objMainKey.Name & "='" & Replace(Me.m_objMainKey.Text, "'", "''") & "' " _
                                   & "And " & Me.m_objSubKey.Name & "='" & Replace(m_sSubMainID, "'", "''") & "'" & Me.m_sSubAndLike _
                                   & " And SNum='" & m_sSNum & "'")

            Catch ex As Exception
                Me.m_objSubKey.Focus()
                MsgBox(ex.Message & Space(6), MsgBoxStyle.Exclamation, "ATC")
                Exit Sub
            End Try
        End If


        Me.GridCategorySub.Enabled = True

        If Me.m_sSubAction = "Query" Then
            Call gs_FillDataTable(Me.m_dtSubTable, Me.GridCategorySub, GetSubQuery(Me.m_sSubAndLike), Me.m_iSubRowCount, True)

            Me.m_iMainCurrentRow = 0
            Me.m_iSubCurrentRow = 0

            Call gs_DisplayRecord(Me.grpSubClass, Me.lblSubRecord, Me.m_dtSubTable, Me.GridCategorySub, Me.m_iSubCurrentRow, Me.m_iSubRowCount)
        ElseIf Me.m_sSubAction = "Add" Then
            If l_iDummy > 0 Then
                Call gs_FillDataTable(Me.m_dtSubTable, Me.GridCategorySub, GetSubQuery(Me.m_sSubAndLike), Me.m_iSubRowCount, True)

                Dim l_RowPosition As Integer

                l_RowPosition = gf_GetSelectedRow(Me.GridCategorySub, Me.m_objSubKey, m_sSubMainID)
                Me.GridCategorySub.Focus()

                If GridCategorySub.Rows(l_RowPosition).Cells(0).Visible = True Then
                    GridCategorySub.CurrentCell = GridCategorySub(0, l_RowPosition)
                Else
                    GridCategorySub.CurrentCell = GridCategorySub(1, l_RowPosition)
                End If

                Me.m_iSubCurrentRow = l_RowPosition

                Call gs_DisplayRecord(Me.grpSubClass, Me.lblSubRecord, Me.m_dtSubTable, Me.GridCategorySub, l_RowPosition, Me.m_iSubRowCount)
            Else

                If Me.m_sAliasName <> "" Then
                    Me.m_sSubAndLike = "And " & Me.m_sAliasName & "." & Me.m_objSubKey.Name & "='" & Replace(m_sSubMainID, "'", "''") & "'"
                Else
                    Me.m_sSubAndLike = "And " & Me.m_objSubKey.Name & "='" & Replace(m_sSubMainID, "'", "''") & "'"
                End If
                Call gs_FillDataTable(Me.m_dtSubTable, Me.GridCategorySub, GetSubQuery(Me.m_sSubAndLike), Me.m_iSubRowCount, True)

                Me.lblSubRecord.Text = LoadLangString("0215") & " : 1 / 1"
            End If
        ElseIf Me.m_sSubAction = "Update" Then
            If l_iDummy > 0 Then

                Call gs_UpdateDataTable(grpSubClass, m_dtSubTable, m_objSubKey)

                Me.GridCategorySub.Focus()
                Me.m_iSubCurrentRow = m_iSubOldRecord
                If GridCategorySub.Rows(m_iSubCurrentRow).Cells(0).Visible = True Then
                    GridCategorySub.CurrentCell = GridCategorySub(0, m_iSubCurrentRow)
                Else
                    GridCategorySub.CurrentCell = GridCategorySub(1, m_iSubCurrentRow)
                End If

                Call gs_DisplayRecord(Me.grpSubClass, Me.lblSubRecord, Me.m_dtSubTable, Me.GridCategorySub, Me.m_iSubCurrentRow, Me.m_iSubRowCount)
            Else

                If Me.m_sAliasName <> "" Then
                    Me.m_sSubAndLike = "And " & Me.m_sAliasName & "." & Me.m_objSubKey.Name & "='" & Replace(m_sSubMainID, "'", "''") & "'"
                Else
                    Me.m_sSubAndLike = "And " & Me.m_objSubKey.Name & "='" & Replace(m_sSubMainID, "'", "''") & "'"
                End If
                Call gs_FillDataTable(Me.m_dtSubTable, Me.GridCategorySub, GetSubQuery(Me.m_sSubAndLike), Me.m_iSubRowCount, True)

            End If
        End If

        If l_iDummy > 0 Then
            Dim j As Integer

            For j = 0 To GridCategorySub.Rows.Count - 1
                If GridCategorySub.Rows(j).Cells(1).Value = SubDesc Then
                    Me.m_iSubCurrentRow = j
                    Me.GridCategorySub.FirstDisplayedScrollingRowIndex = j
                    Call gs_DisplayRecord(Me.grpSubClass, Me.lblSubRecord, Me.m_dtSubTable, Me.GridCategorySub, Me.m_iSubCurrentRow, Me.m_iSubRowCount)
                    Exit For
                End If
            Next
        End If

        Me.grpMainClass.Enabled = True
        Me.grpSubClass.Enabled = True
        Call gs_SetControlsEnabled(Me.grpSubClass, Me.btnCommit2, Me.btnRollBack2, True)

        Me.m_sSubAction = ""

        Me.lblSubStatus.Text = LoadLangString("0153") & " : " & LoadLangString("0304")

        Call InitialSubStruct()
        Call InitialDBSubStruct()

        m_flgTagRefresh = True
        m_flgDIQRefresh = True
        m_flgDFlagRefresh = True
        m_flgAIQRefresh = True
        m_flgAFlagRefresh = True
        m_flgCateAllTagsRefresh = True
        m_flgRefreshGridAllTags = True
        m_flgDBRefresh = True

    End Sub

    Private Sub btnRollBack2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRollBack2.Click

        Me.m_sSubAction = ""
        Me.m_objSubKey.ReadOnly = False
        Me.lblSubStatus.Text = LoadLangString("0153") & " : " & LoadLangString("0304")
        Me.GridCategorySub.Enabled = True
        gs_ReleaseLabelAlarm(Me.grpSubClass)
        Call gs_SetControlsEnabled(Me.grpSubClass, Me.btnCommit2, Me.btnRollBack2, True)
        Me.grpMainClass.Enabled = True

        If Me.GridCategorySub.RowCount > 0 Then
            Call gs_DisplayRecord(Me.grpSubClass, Me.lblSubRecord, Me.m_dtSubTable, Me.GridCategorySub, Me.m_iSubCurrentRow, Me.m_iSubRowCount)
        Else
            Call gs_ClearControls(Me.grpSubClass)
        End If

    End Sub

    Private Sub grpMainClass_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles grpMainClass.Click

        m_iGridSelected = 1

    End Sub

    Private Sub GridCategoryMain_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridCategoryMain.CellClick
        If e.RowIndex < 0 Then
            Exit Sub
        End If
        m_iGridSelected = 1
        Me.m_iMainCurrentRow = e.RowIndex
    End Sub

    Private Sub GridCategoryMain_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles GridCategoryMain.ColumnHeaderMouseClick

    End Sub


    Private Sub GridCategoryMain_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridCategoryMain.KeyDown

        m_iGridSelected = 1

    End Sub

    Private Sub GridCategoryMain_RowEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridCategoryMain.RowEnter

        If g_flgExitRowEnter = True Then
            Exit Sub
        End If

        Me.m_iMainCurrentRow = e.RowIndex

        Call gs_DisplayRecord(Me.grpMainClass, Me.lblMainRecord, Me.m_dtMainTable, Me.GridCategoryMain, Me.m_iMainCurrentRow, Me.m_iMainRowCount)
        If (Me.m_sMainAction = "Add" Or Me.m_sMainAction = "Del") Then
            Exit Sub
        End If
        Me.m_iSubCurrentRow = 0
        Call gs_FillDataTable(Me.m_dtSubTable, Me.GridCategorySub, GetSubQuery(""), Me.m_iSubRowCount, True)

        Call gs_DisplayRecord(Me.grpSubClass, Me.lblSubRecord, Me.m_dtSubTable, Me.GridCategorySub, Me.m_iSubCurrentRow, Me.m_iSubRowCount)

    End Sub

    Private Sub grpSubClass_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles grpSubClass.Click

        m_iGridSelected = 2

    End Sub

    Private Sub GridCategorySub_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridCategorySub.CellClick
        If e.RowIndex < 0 Then
            Exit Sub
        End If
        m_iGridSelected = 2
        Me.m_iSubCurrentRow = e.RowIndex
    End Sub

    Private Sub GridCategorySub_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridCategorySub.CellDoubleClick

    End Sub

    Private Sub GridCategorySub_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridCategorySub.KeyDown

        m_iGridSelected = 2

    End Sub

    Private Sub GridCategorySub_RowEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridCategorySub.RowEnter

        If g_flgExitRowEnter = True Then
            Exit Sub
        End If

        Me.m_iSubCurrentRow = e.RowIndex

        Call gs_DisplayRecord(Me.grpSubClass, Me.lblSubRecord, Me.m_dtSubTable, Me.GridCategorySub, Me.m_iSubCurrentRow, Me.m_iSubRowCount)

    End Sub


    Private Sub btnFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFirst.Click

        If Me.m_iRowCount = 0 Or Me.m_iCurrentRow = 0 Then
            Exit Sub
        End If

        Me.m_iCurrentRow = 0
        Call gs_DisplayRecord(Me.TabTag, Me.lblRecordTag, Me.m_dtTable, Me.DataGridView1, Me.m_iCurrentRow, Me.m_iRowCount)
        Me.DataGridView1.FirstDisplayedScrollingRowIndex = 0
        Me.DataGridView1.FirstDisplayedScrollingRowIndex = 0


    End Sub

    Private Sub btnPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevious.Click

        If Me.m_iRowCount = 0 Or Me.m_iCurrentRow = 0 Then
            Exit Sub
        End If

        Me.m_iCurrentRow = Me.m_iCurrentRow - 1
        Call gs_DisplayRecord(Me.TabTag, Me.lblRecordTag, Me.m_dtTable, Me.DataGridView1, Me.m_iCurrentRow, Me.m_iRowCount)
        If Me.m_iCurrentRow < Me.DataGridView1.FirstDisplayedScrollingRowIndex Then
            Me.DataGridView1.FirstDisplayedScrollingRowIndex = Me.DataGridView1.FirstDisplayedScrollingRowIndex - 1
        End If

    End Sub

    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click

        If Me.m_iRowCount = 0 Or Me.m_iCurrentRow = Me.m_iRowCount - 1 Then
            Exit Sub
        End If

        Me.m_iCurrentRow = Me.m_iCurrentRow + 1
        Call gs_DisplayRecord(Me.TabTag, Me.lblRecordTag, Me.m_dtTable, Me.DataGridView1, Me.m_iCurrentRow, Me.m_iRowCount)
        If Me.m_iCurrentRow > Me.DataGridView1.DisplayedRowCount(False) + Me.DataGridView1.FirstDisplayedScrollingRowIndex - 1 Then
            Me.DataGridView1.FirstDisplayedScrollingRowIndex = Me.DataGridView1.FirstDisplayedScrollingRowIndex + 1
        End If

    End Sub

    Private Sub btnLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLast.Click

        If Me.m_iRowCount = 0 Or Me.m_iCurrentRow = Me.m_iRowCount - 1 Then
            Exit Sub
        End If

        Me.m_iCurrentRow = Me.m_iRowCount - 1
        Call gs_DisplayRecord(Me.TabTag, Me.lblRecordTag, Me.m_dtTable, Me.DataGridView1, Me.m_iCurrentRow, Me.m_iRowCount)
        Me.DataGridView1.FirstDisplayedScrollingRowIndex = Me.DataGridView1.Rows.Count - 1
        Me.DataGridView1.FirstDisplayedScrollingRowIndex = Me.DataGridView1.Rows.Count - 1

    End Sub

    Private Sub btnQuery_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQuery.Click

        Call gs_SetActionLayout(Me.TabTag, Me.lblRecordTag, Me.m_objKey, Me.btnCommit, Me.btnRollBack, Me.m_sAction, _
                                "Query", m_sTagStatus, "Query", Me.DataGridView1)

        Me.cboMCateTag.Enabled = False
        Me.cboSCateTag.Enabled = False
        Me.btnTagHelp.Enabled = False
        m_iGridSelected = 3
        Me.Category.Text = m_sTagMainID & m_sTagSubID
        Me.Category.ReadOnly = True

    End Sub

End Class
