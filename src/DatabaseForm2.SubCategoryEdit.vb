' Handles the sub-category half of the category editor: adding, updating and deleting sub-category
' rows that sit under the main category selected in the main grid. Add and Update only switch the
' sub-category group into an edit layout and preset fields; the commit happens elsewhere. Delete
' works at once: it removes the row through the shared OleDb connection, refills and repositions
' the sub grid, and clears the category on every tag that used it. It clears that category in the
' in-memory tag arrays, in their database-side copies and in the tag table. It raises refresh
' flags so other views reload.
Partial Public Class DatabaseForm2
    Inherits System.Windows.Forms.Form

#Region "Internal variables of subclass"
    '-Variables for subclass category
    Private m_sSubTableName As String
    ''' <summary>
    ''' Control handed to the layout helper as the edit target in Update mode, where Add passes the
    ''' key control instead.
    ''' </summary>
    Private m_objSubUpdateFocus As Object

#End Region

#Region "Designer Object"
#End Region

    '============subclass=======================
#Region "btnAdd2 click"
    Private Sub btnAdd2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd2.Click
        Dim strSQL As String
        Dim cmdTemp As OleDb.OleDbCommand
        Dim drSub As OleDb.OleDbDataReader

        ' A sub-category needs a parent, so with no main category rows there is nothing to add
        ' under.
        If GridCategoryMain.RowCount = 0 Then
            Exit Sub
        End If

        '-Setup Action mode
        gs_SetActionLayout( _
        Me.grpSubClass, Me.lblSubStatus, m_objSubKey, Me.btnCommit2, Me.btnRollBack2, _
        m_sSubAction, "Add", m_sSubStatus, "Add", Me.GridCategorySub)
        Me.grpMainClass.Enabled = False
        ' Marks the sub grid as the active one, so later commit or rollback handling acts on it.
        m_iGridSelected = 2
        Dim strSubID As String = ""
        Dim iExpectedID As Integer = 1
        Dim flgNoGap As Boolean = True
        'Find the first free # of subclass and assign it as default value
        strSQL = "Select SubID From " & m_sSubTableName & " Where SNum=? " & _
        "And MainID=? Order By  SubID"
        cmdTemp = New OleDb.OleDbCommand(strSQL, g_cnControl)
        cmdTemp.Parameters.AddWithValue("SNum", m_sSNum)
        cmdTemp.Parameters.AddWithValue("MainID", Me.MainID.Text)
        ' This reader holds the shared connection until it is closed, before any other command
        ' runs.
        drSub = cmdTemp.ExecuteReader
        If drSub.HasRows Then
            Do While drSub.Read
                strSubID = drSub("SubID").ToString
                If Val(strSubID) > iExpectedID Then
                    strSubID = CStr(Val(strSubID) - 1)
                    flgNoGap = False
                    Exit Do
                End If
                iExpectedID = iExpectedID + 1
            Loop
            If flgNoGap Then strSubID = CStr(CDbl(strSubID) + 1)
        Else
            strSubID = CStr(1)
        End If
        drSub.Close()
        ' Left-pads to four characters. "2" becomes "0002", and "12" becomes "0012".
        strSubID = Strings.Right("000" & strSubID, 4)
        SubID.Text = strSubID

        '-Special case for the blank primary key that could add new record
        Me.SubID.ReadOnly = True
        Me.SDesc.Focus()
    End Sub
#End Region

#Region "btnUpdate2 click"
    Private Sub btnUpdate2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate2.Click
        If Me.GridCategorySub.RowCount = 0 Then
            MsgBox(LoadLangString("0311") & Space(6), MsgBoxStyle.Information, "ATC")
            Exit Sub
        Else
            ' An empty key means no record is shown, so there is nothing to edit.
            If m_objSubKey.Text = "" Then
                Exit Sub
            End If
            gs_SetActionLayout( _
            Me.grpSubClass, Me.lblSubStatus, m_objSubUpdateFocus, _
            Me.btnCommit2, Me.btnRollBack2, _
            m_sSubAction, "Update", m_sSubStatus, "Update", Me.GridCategorySub)
            ' The key stays read-only during an update, so the row the commit will target cannot
            ' be renamed.
            m_objSubKey.ReadOnly = True
            Me.grpMainClass.Enabled = False
            m_iGridSelected = 2
            SDesc.Focus()
        End If
    End Sub
#End Region

#Region "btnDel2 click"
    'Purpose: Delete Sub category
    'Note: Delete data from sub category and clear the category of all tags
    '      that relevant to current deleting subcategory from database as well as the collection
    Private Sub btnDel2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel2.Click
        '-Declare variable for deleting
        Dim iRowState As Integer        '-State of sub datagrid boxes
        Dim strSQL As String            '-SQL declaration
        Dim cmdTemp As OleDb.OleDbCommand
        Dim strMsg As String            '-Error message
        Dim strSubKey As String
        If Me.GridCategorySub.RowCount = 0 Then
            MsgBox(LoadLangString("0311") & Space(6), MsgBoxStyle.Information, "ATC")
            Exit Sub
        End If

        strMsg = ""
        ' The SubID is captured before the grid is refilled, because the tag cleanup later matches
        ' categories on MainID text plus this value. It must be the deleted record's key, not
        ' whatever the refreshed display shows.
        Dim objSubKey As String = Me.SubID.Text
        ' Column 1 of the current grid row supplies the key text shown in the confirmation
        ' message.
        strSubKey = Me.GridCategorySub.Rows(m_iSubCurrentRow).Cells(1).Value
        m_sSubAction = "Del"
        Me.lblSubStatus.Text = LoadLangString("0153") & " : " & LoadLangString("0303")

        ' The non-English message appends an extra phrase after the key.
        If frmMainMDI.f_sLanguage = "Eng" Then
            strMsg = LoadLangString("0306") & " " & strSubKey & " "
        Else
            strMsg = LoadLangString("0306") & " " & strSubKey & " " & LoadLangString("0308") & " "
        End If
        Dim iResult As Integer
        iResult = MsgBox(strMsg & "?" & Space(6), MsgBoxStyle.YesNo + MsgBoxStyle.Question, "ATC")
        If iResult = MsgBoxResult.No Then
            Me.lblSubStatus.Text = LoadLangString("0153") & " : " & LoadLangString("0304")
            m_sSubAction = ""
        Else
            iRowState = m_iSubCurrentRow
            ' Column names come from the key controls' Name properties, so those controls must be
            ' named exactly like the table columns. The values are passed as positional OleDb
            ' parameters, in the same order as the question marks.
            strSQL = "Delete From " & m_sSubTableName & " " _
                & "Where SNum=? And " _
                & m_objMainKey.Name & "=? " _
                & "And " & m_objSubKey.Name & "=?"
            cmdTemp = New OleDb.OleDbCommand(strSQL, g_cnControl)
            cmdTemp.Parameters.AddWithValue("SNum", m_sSNum)
            cmdTemp.Parameters.AddWithValue("MainKey", m_objMainKey.Text)
            cmdTemp.Parameters.AddWithValue("SubKey", m_objSubKey.Text)
            Dim iAdded As Integer
            ' On failure the status is reset and the method leaves before any grid refresh or tag
            ' cleanup.
            Try
                iAdded = cmdTemp.ExecuteNonQuery
            Catch ex As Exception
                Me.lblSubStatus.Text = LoadLangString("0153") & " : " & LoadLangString("0304")
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "ATC")
                Exit Sub
            End Try
            'Refresh Grid
            gs_FillDataTable(m_dtSubTable, Me.GridCategorySub, GetSubQuery(""), m_iSubRowCount, True)
            'Set row after delete confirmation for update
            m_iSubCurrentRow = iRowState
            ' If the last row was deleted, the old index now equals the count and is stepped back
            ' one. For example, deleting index 4 of 5 rows leaves 4 rows, so the index becomes 3.
            ' When no rows remain, the index becomes -1, and the selection below is skipped.
            If m_iSubCurrentRow = m_iSubRowCount Then
                m_iSubCurrentRow = m_iSubRowCount - 1
                iRowState = m_iSubCurrentRow
            End If

            Me.GridCategorySub.Focus()
            '-Keep the selected grid
            m_iGridSelected = 2
            If m_iSubRowCount > 0 Then
                ' A cell in a hidden column cannot become a DataGridView's current cell, so column
                ' 1 is used when column 0 is hidden.
                If GridCategorySub.Rows(iRowState).Cells(0).Visible Then

                    Me.GridCategorySub.CurrentCell = GridCategorySub(0, iRowState)
                Else
                    Me.GridCategorySub.CurrentCell = GridCategorySub(1, iRowState)
                End If

            End If
            gs_DisplayRecord(Me.grpSubClass, Me.lblSubRecord, _
                          m_dtSubTable, Me.GridCategorySub, _
                          m_iSubCurrentRow, m_iSubRowCount)

            '-Set state of control to commit or undo command
            m_sSubAction = ""
            Me.lblSubStatus.Text = LoadLangString("0153") & " : " & LoadLangString("0304")
            ' The sub-category structures are reinitialised, and every dependent view is flagged
            ' to reload its tag and category data.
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
            ' A tag's category is the main key followed by the sub key, so matching entries are
            ' emptied. The f_ array and the m_arrDB array are cleared at the same index, which
            ' relies on both arrays being indexed in parallel. Each digital list that changes
            ' raises f_flgDigitalRefresh.
            For iTerm = 0 To UBound(f_arrTagDI)
                If f_arrTagDI(iTerm).Category = Me.MainID.Text & objSubKey Then
                    f_arrTagDI(iTerm).Index = Nothing
                    f_arrTagDI(iTerm).Tags = ""
                    f_arrTagDI(iTerm).Category = ""
                    f_arrTagDI(iTerm).sAlias = ""
                    f_flgDigitalRefresh = True
                    m_arrDBTagDI(iTerm).Index = Nothing
                    m_arrDBTagDI(iTerm).Tags = ""
                    m_arrDBTagDI(iTerm).Category = ""
                    m_arrDBTagDI(iTerm).sAlias = ""
                End If
            Next
            ' The same cleanup as above, applied to the DQ tag list and its database copy.
            For iTerm = 0 To UBound(f_arrTagDQ)
                If f_arrTagDQ(iTerm).Category = Me.MainID.Text & objSubKey Then
                    f_arrTagDQ(iTerm).Index = Nothing
                    f_arrTagDQ(iTerm).Tags = ""
                    f_arrTagDQ(iTerm).Category = ""
                    f_arrTagDQ(iTerm).sAlias = ""
                    f_flgDigitalRefresh = True

                    m_arrDBTagDQ(iTerm).Index = Nothing
                    m_arrDBTagDQ(iTerm).Tags = ""
                    m_arrDBTagDQ(iTerm).Category = ""
                    m_arrDBTagDQ(iTerm).sAlias = ""

                End If
            Next
            ' The same cleanup, applied to the digital flag tags.
            For iTerm = 0 To UBound(f_arrTagDFlag)
                If f_arrTagDFlag(iTerm).Category = Me.MainID.Text & objSubKey Then
                    f_arrTagDFlag(iTerm).Index = Nothing
                    f_arrTagDFlag(iTerm).Tags = ""
                    f_arrTagDFlag(iTerm).Category = ""
                    f_arrTagDFlag(iTerm).sAlias = ""
                    f_flgDigitalRefresh = True
                    m_arrDBTagDFlag(iTerm).Index = Nothing
                    m_arrDBTagDFlag(iTerm).Tags = ""
                    m_arrDBTagDFlag(iTerm).Category = ""
                    m_arrDBTagDFlag(iTerm).sAlias = ""

                End If
            Next

            '-Analog data
            For iTerm = 0 To UBound(f_arrTagAI)
                If f_arrTagAI(iTerm).Category = Me.MainID.Text & objSubKey Then
                    f_arrTagAI(iTerm).Index = Nothing
                    f_arrTagAI(iTerm).Tags = ""
                    f_arrTagAI(iTerm).Category = ""
                    f_arrTagAI(iTerm).sAlias = ""
                    f_flgAnalogRefresh = True
                    m_arrDBTagAI(iTerm).Index = Nothing
                    m_arrDBTagAI(iTerm).Tags = ""
                    m_arrDBTagAI(iTerm).Category = ""
                    m_arrDBTagAI(iTerm).sAlias = ""

                End If
            Next
            ' The same analog cleanup, applied to the AQ tags.
            For iTerm = 0 To UBound(f_arrTagAQ)
                If f_arrTagAQ(iTerm).Category = Me.MainID.Text & objSubKey Then
                    f_arrTagAQ(iTerm).Index = Nothing
                    f_arrTagAQ(iTerm).Tags = ""
                    f_arrTagAQ(iTerm).Category = ""
                    f_arrTagAQ(iTerm).sAlias = ""
                    f_flgAnalogRefresh = True
                    m_arrDBTagAQ(iTerm).Index = Nothing
                    m_arrDBTagAQ(iTerm).Tags = ""
                    m_arrDBTagAQ(iTerm).Category = ""
                    m_arrDBTagAQ(iTerm).sAlias = ""

                End If
            Next
            ' The same analog cleanup, applied to the analog flag tags.
            For iTerm = 0 To UBound(f_arrTagAFlag)
                If f_arrTagAFlag(iTerm).Category = Me.MainID.Text & objSubKey Then
                    f_arrTagAFlag(iTerm).Index = Nothing
                    f_arrTagAFlag(iTerm).Tags = ""
                    f_arrTagAFlag(iTerm).Category = ""
                    f_arrTagAFlag(iTerm).sAlias = ""
                    f_flgAnalogRefresh = True
                    m_arrDBTagAFlag(iTerm).Index = Nothing
                    m_arrDBTagAFlag(iTerm).Tags = ""
                    m_arrDBTagAFlag(iTerm).Category = ""
                    m_arrDBTagAFlag(iTerm).sAlias = ""

                End If
            Next

            ' This persists the tag cleanup in the tag table, blanking Category and sAlias for
            ' this station's tags that used the deleted sub-category.
            strSQL = "Update " & m_sTableName & _
            " Set Category='',sAlias='' Where SNum=? And Category=?"
            cmdTemp = New OleDb.OleDbCommand(strSQL, g_cnControl)
            cmdTemp.Parameters.AddWithValue("SNum", m_sSNum)
            cmdTemp.Parameters.AddWithValue("Category", Me.MainID.Text & objSubKey)
            ' A failure here is only reported. The sub-category row is already deleted and the
            ' in-memory arrays already cleared, so the two can differ until reloaded.
            Try
                iAdded = cmdTemp.ExecuteNonQuery
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "ATC")
            End Try
        End If

    End Sub
#End Region
End Class
