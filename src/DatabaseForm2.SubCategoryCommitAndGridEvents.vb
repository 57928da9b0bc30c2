Imports System.Data.OleDb
Imports System.Math
Partial Public Class DatabaseForm2
    Inherits System.Windows.Forms.Form

    Private m_sAliasName As String
    Private m_sSubAndLike As String

    Private m_dtTable As DataTable
    Private m_iRowCount As Integer
    Private m_iCurrentRow As Integer
    Private m_sTagStatus As String
    Private m_objKey As Object
    Private m_sTagMainID As String
    Private m_sTagSubID As String

    Friend WithEvents TabTag As System.Windows.Forms.TabPage
    Protected WithEvents btnTagHelp As System.Windows.Forms.Button
    Protected WithEvents lblRecordTag As System.Windows.Forms.Label
    Friend WithEvents cboSCateTag As System.Windows.Forms.ComboBox
    Friend WithEvents cboMCateTag As System.Windows.Forms.ComboBox
    Public WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Protected WithEvents btnRollBack As System.Windows.Forms.Button
    Protected WithEvents btnCommit As System.Windows.Forms.Button

    Private Sub btnCommit2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCommit2.Click
        Dim flgRecordExist As Boolean
        Dim cmdTemp As OleDbCommand
        Dim drTemp As OleDbDataReader
        Dim sSQL As String, sErrMsg As String
        Dim sSDesc As String
        Dim sSubKeyTemp As String
        Dim iQueryCase As Integer
        Dim iRowIndex As Integer
        Dim i As Integer, iResult As Integer

        'Check if the record has existed.
        sSQL = ""

        Select Case m_sSubAction
            Case "Add"
                sSQL = "Select * From " & m_sSubTableName & " Where SNum=?" & _
                        " And MainID=?" & _
                        " And SDesc=?"
            Case "Update"
                sSQL = "Select * From " & m_sSubTableName & " Where SNum=?" & _
                      " And MainID=?" & _
                      " And SubID <> ?" & _
                      " And SDesc =?"
            Case "Query"
                GoTo Jump2
        End Select

        cmdTemp = New OleDbCommand(sSQL, g_cnControl)
        cmdTemp.Parameters.AddWithValue("@SNum", If(m_sSNum, String.Empty))
        cmdTemp.Parameters.AddWithValue("@MainID", MainID.Text)
        If m_sSubAction = "Update" Then
            cmdTemp.Parameters.AddWithValue("@SubID", SubID.Text)
        End If
        cmdTemp.Parameters.AddWithValue("@SDesc", Trim(SDesc.Text))
        drTemp = cmdTemp.ExecuteReader
        If drTemp.HasRows Then
            flgRecordExist = True
        End If
        drTemp.Close()
        If flgRecordExist = True Then
            If frmMainMDI.f_sLanguage = "Eng" Then
                sSQL = SDesc.Text & " " & LoadLangString("9058") & " " & LoadLangString("0217")
            Else
                sSQL = SDesc.Text & " " & LoadLangString("9058") & LoadLangString("0217")
            End If
            MsgBox(sSQL & Space(6), MsgBoxStyle.Exclamation, "ATC")
            Exit Sub
        End If
Jump2:
        gs_TrimControls(grpSubClass)

        'Check if user key-in the required field.
        If m_sSubAction = "Add" Or m_sSubAction = "Update" Then
            If SDesc.Text = "" Then
                'Missing required field
                SDesc.Focus()
                MsgBox(LoadLangString("0310") & Space(6), MsgBoxStyle.Exclamation, "ATC")
                Exit Sub
            End If
        End If

        'Build the SQl command.
        sErrMsg = ""
        sSDesc = SDesc.Text
        Select Case m_sSubAction
            Case "Query"
                'Define which case to be used.
                iQueryCase = 1
                'Get value from controls that joins with AND for "like" clause.
                m_sSubAndLike = gf_GetAndLikeCondition(grpSubClass)
            Case "Add"
                'Define which case to be used.
                iQueryCase = 2
                sSQL = "Insert Into " & m_sSubTableName & "  " & _
                       "Values(?,?,?,?)"
                cmdTemp = New OleDbCommand(sSQL, g_cnControl)
                cmdTemp.Parameters.AddWithValue("@SNum", If(m_sSNum, String.Empty))
                cmdTemp.Parameters.AddWithValue("@MainID", MainID.Text)
                cmdTemp.Parameters.AddWithValue("@SubID", SubID.Text)
                cmdTemp.Parameters.AddWithValue("@SDesc", SDesc.Text)
            Case "Update"
                'Define which case to be used.
                iQueryCase = 3
                sSQL = "Update " & m_sSubTableName & " " & _
                            "Set SDesc=? " & _
                            "Where SNum=? " & _
                                "And MainID=? " & _
                                "And SubID=?"
                cmdTemp = New OleDbCommand(sSQL, g_cnControl)
                cmdTemp.Parameters.AddWithValue("@SDesc", SDesc.Text)
                cmdTemp.Parameters.AddWithValue("@SNum", If(m_sSNum, String.Empty))
                cmdTemp.Parameters.AddWithValue("@MainID", MainID.Text)
                cmdTemp.Parameters.AddWithValue("@SubID", SubID.Text)
                iRowIndex = m_iSubCurrentRow
                SubID.ReadOnly = False
        End Select
        sSubKeyTemp = ""
        If m_sSubAction = "Add" Or m_sSubAction = "Update" Then
            Try
                iResult = cmdTemp.ExecuteNonQuery
                Call gs_ReleaseLabelAlarm(grpSubClass)
                sSubKeyTemp = m_objSubKey.Text
                iResult = gf_GetRowCount("Select Count(*) From " & m_sSubTableName & " " & _
                                        m_sAliasName & " " & _
                                        "Where " & m_objMainKey.Name & "='" & Replace(m_objMainKey.Text, "'", "''") & "' " & _
                                        "And " & m_objSubKey.Name & "='" & Replace(sSubKeyTemp, "'", "''") & "'" & _
                                        m_sSubAndLike & " And SNum='" & m_sSNum & "'")
            Catch Ex As Exception
                m_objSubKey.Focus()
                MsgBox(Ex.Message & Space(6), MsgBoxStyle.Exclamation, "ATC")
                Exit Sub
            End Try
        End If
        GridCategorySub.Enabled = True
        Select Case m_sSubAction
            Case "Query"
                Call gs_FillDataTable(m_dtSubTable, GridCategorySub, GetSubQuery(m_sSubAndLike), m_iSubRowCount, True)
                m_iMainCurrentRow = 0
                m_iSubCurrentRow = 0
                Call gs_DisplayRecord(grpSubClass, lblSubRecord, m_dtSubTable, GridCategorySub, m_iSubCurrentRow, m_iSubRowCount)
            Case "Add"
                If iResult > 0 Then
                    Call gs_FillDataTable(m_dtSubTable, GridCategorySub, GetSubQuery(m_sSubAndLike), m_iSubRowCount, True)
                    iRowIndex = gf_GetSelectedRow(GridCategorySub, m_objSubKey, sSubKeyTemp)
                    GridCategorySub.Focus()
                    If GridCategorySub.Rows(iRowIndex).Cells(0).Visible = True Then
                        GridCategorySub.CurrentCell = GridCategorySub(0, iRowIndex)
                    Else
                        GridCategorySub.CurrentCell = GridCategorySub(1, iRowIndex)
                    End If
                    m_iSubCurrentRow = iRowIndex
                    Call gs_DisplayRecord(grpSubClass, lblSubRecord, m_dtSubTable, GridCategorySub, iRowIndex, m_iSubRowCount)
                Else
                    If m_sAliasName <> "" Then
                        m_sSubAndLike = "And " & m_sAliasName & "." & m_objSubKey.Name & "='" & Replace(sSubKeyTemp, "'", "''") & "'"
                    Else
                        m_sSubAndLike = "And " & m_objSubKey.Name & "='" & Replace(sSubKeyTemp, "'", "''") & "'"
                    End If
                    Call gs_FillDataTable(m_dtSubTable, GridCategorySub, GetSubQuery(m_sSubAndLike), m_iSubRowCount, True)
                    lblSubRecord.Text = LoadLangString("0215") & " : " & "1 / " & "1"
                End If
            Case "Update"
                If iResult > 0 Then
                    Call gs_UpdateDataTable(grpSubClass, m_dtSubTable, m_objSubKey)
                    GridCategorySub.Focus()
                    m_iSubCurrentRow = iRowIndex
                    If GridCategorySub.Rows(m_iSubCurrentRow).Cells(0).Visible = True Then
                        GridCategorySub.CurrentCell = GridCategorySub(0, m_iSubCurrentRow)
                    Else
                        GridCategorySub.CurrentCell = GridCategorySub(1, m_iSubCurrentRow)
                    End If
                    Call gs_DisplayRecord(grpSubClass, lblSubRecord, m_dtSubTable, GridCategorySub, m_iSubCurrentRow, m_iSubRowCount)
                Else
                    If m_sAliasName <> "" Then
                        m_sSubAndLike = "And " & m_sAliasName & "." & m_objSubKey.Name & "='" & Replace(sSubKeyTemp, "'", "''") & "'"
                    Else
                        m_sSubAndLike = "And " & m_objSubKey.Name & "='" & Replace(sSubKeyTemp, "'", "''") & "'"
                    End If
                    Call gs_FillDataTable(m_dtSubTable, GridCategorySub, GetSubQuery(m_sSubAndLike), m_iSubRowCount, True)
                End If
        End Select

        'Grid Scroll to last updated row.
        If iResult > 0 Then
            For i = 0 To GridCategorySub.Rows.Count - 1
                If GridCategorySub.Rows(i).Cells(1).Value = sSDesc Then
                    m_iSubCurrentRow = i
                    GridCategorySub.FirstDisplayedScrollingRowIndex = i
                    Call gs_DisplayRecord(grpSubClass, lblSubRecord, m_dtSubTable, GridCategorySub, m_iSubCurrentRow, m_iSubRowCount)
                    Exit For
                End If
            Next i
        End If

        grpMainClass.Enabled = True
        grpSubClass.Enabled = True

        Call gs_SetControlsEnabled(grpSubClass, btnCommit2, btnRollBack2, True)
        m_sSubAction = ""
        lblSubStatus.Text = LoadLangString("0153") & " : " & LoadLangString("0304")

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

    Private Sub btnRollBack2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRollBack2.Click
        m_sSubAction = ""
        m_objSubKey.ReadOnly = False
        lblSubStatus.Text = LoadLangString("0153") & " : " & LoadLangString("0304")
        GridCategorySub.Enabled = True
        Call gs_ReleaseLabelAlarm(grpSubClass)
        Call gs_SetControlsEnabled(grpSubClass, btnCommit2, btnRollBack2, True)
        grpMainClass.Enabled = True
        If GridCategorySub.RowCount > 0 Then
            Call gs_DisplayRecord(grpSubClass, lblSubRecord, m_dtSubTable, GridCategorySub, m_iSubCurrentRow, m_iSubRowCount)
        Else
            Call gs_ClearControls(grpSubClass)
        End If
    End Sub

    Private Sub grpMainClass_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles grpMainClass.Click
        m_iGridSelected = 1
    End Sub


    Private Sub GridCategoryMain_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridCategoryMain.CellClick
        If e.RowIndex < 0 Then Exit Sub

        m_iGridSelected = 1
        m_iMainCurrentRow = e.RowIndex
    End Sub

    Private Sub GridCategoryMain_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles GridCategoryMain.ColumnHeaderMouseClick
    End Sub

    Private Sub GridCategoryMain_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridCategoryMain.KeyDown
        m_iGridSelected = 1
    End Sub

    Private Sub GridCategoryMain_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridCategoryMain.RowEnter
        If g_flgExitRowEnter = True Then Exit Sub

        m_iMainCurrentRow = e.RowIndex
        Call gs_DisplayRecord(grpMainClass, lblMainRecord, m_dtMainTable, GridCategoryMain, m_iMainCurrentRow, m_iMainRowCount)
        If m_sMainAction = "Add" Or m_sMainAction = "Del" Then Exit Sub
        m_iSubCurrentRow = 0
        Call gs_FillDataTable(m_dtSubTable, GridCategorySub, GetSubQuery(""), m_iSubRowCount, True)
        Call gs_DisplayRecord(grpSubClass, lblSubRecord, m_dtSubTable, GridCategorySub, m_iSubCurrentRow, m_iSubRowCount)
    End Sub

    Private Sub grpSubClass_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles grpSubClass.Click
        m_iGridSelected = 2
    End Sub

    Private Sub GridCategorySub_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridCategorySub.CellClick
        If e.RowIndex < 0 Then Exit Sub
        m_iGridSelected = 2
        m_iSubCurrentRow = e.RowIndex
    End Sub

    Private Sub GridCategorySub_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridCategorySub.CellDoubleClick

    End Sub

    Private Sub GridCategorySub_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridCategorySub.KeyDown
        m_iGridSelected = 2
    End Sub

    Private Sub GridCategorySub_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridCategorySub.RowEnter
        If g_flgExitRowEnter = True Then Exit Sub

        m_iSubCurrentRow = e.RowIndex
        Call gs_DisplayRecord(grpSubClass, lblSubRecord, m_dtSubTable, GridCategorySub, m_iSubCurrentRow, m_iSubRowCount)
    End Sub

    Private Sub btnFirst_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFirst.Click
        If m_iRowCount = 0 Or m_iCurrentRow = 0 Then Exit Sub

        m_iCurrentRow = 0
        Call gs_DisplayRecord(TabTag, lblRecordTag, m_dtTable, DataGridView1, m_iCurrentRow, m_iRowCount)
        DataGridView1.FirstDisplayedScrollingRowIndex = 0
        DataGridView1.FirstDisplayedScrollingRowIndex = 0
    End Sub

    Private Sub btnPrevious_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrevious.Click
        If m_iRowCount = 0 Or m_iCurrentRow = 0 Then Exit Sub

        m_iCurrentRow = m_iCurrentRow - 1
        Call gs_DisplayRecord(TabTag, lblRecordTag, m_dtTable, DataGridView1, m_iCurrentRow, m_iRowCount)
        If m_iCurrentRow < DataGridView1.FirstDisplayedScrollingRowIndex Then
            DataGridView1.FirstDisplayedScrollingRowIndex = DataGridView1.FirstDisplayedScrollingRowIndex - 1
        End If
    End Sub

    Private Sub btnNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNext.Click
        If m_iRowCount = 0 Or m_iCurrentRow = m_iRowCount - 1 Then Exit Sub

        m_iCurrentRow = m_iCurrentRow + 1
        Call gs_DisplayRecord(TabTag, lblRecordTag, m_dtTable, DataGridView1, m_iCurrentRow, m_iRowCount)
        If m_iCurrentRow > DataGridView1.DisplayedRowCount(False) + DataGridView1.FirstDisplayedScrollingRowIndex - 1 Then
            DataGridView1.FirstDisplayedScrollingRowIndex = DataGridView1.FirstDisplayedScrollingRowIndex + 1
        End If
    End Sub

    Private Sub btnLast_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLast.Click
        If m_iRowCount = 0 Or m_iCurrentRow = m_iRowCount - 1 Then Exit Sub

        m_iCurrentRow = m_iRowCount - 1
        Call gs_DisplayRecord(TabTag, lblRecordTag, m_dtTable, DataGridView1, m_iCurrentRow, m_iRowCount)
        DataGridView1.FirstDisplayedScrollingRowIndex = DataGridView1.Rows.Count - 1
        DataGridView1.FirstDisplayedScrollingRowIndex = DataGridView1.Rows.Count - 1
    End Sub

    Private Sub btnQuery_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnQuery.Click
        Call gs_SetActionLayout(TabTag, lblRecordTag, m_objKey, btnCommit, btnRollBack, m_sAction, "Query", m_sTagStatus, "Query", DataGridView1)
        cboMCateTag.Enabled = False
        cboSCateTag.Enabled = False
        btnTagHelp.Enabled = False
        m_iGridSelected = 3
        Category.Text = m_sTagMainID & m_sTagSubID
        Category.ReadOnly = True
    End Sub

End Class
