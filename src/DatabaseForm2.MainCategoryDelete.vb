' Deletes the selected main category from the control database after the user confirms, then
' brings the form and the cached tag data in line with the removal. The handler deletes the row
' matching SNum and the key control, reloads the main grid from the stored query parts, and
' reselects a nearby row. It reloads the sub grid from its first row and re-initialises the main
' and sub structures. It then raises refresh flags, blanks matching entries in the six in-memory
' tag arrays and their database-side copies, and clears Category and sAlias for the category in
' the tag table.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports Microsoft.Office.Interop

Partial Public Class DatabaseForm2
    Inherits System.Windows.Forms.Form

    'Control main data table object
    Dim m_dtMainTable As DataTable
    ''' <summary>
    ''' Table that the delete statement removes the main category row from.
    ''' </summary>
    Dim m_sMainTableName As String
    ''' <summary>
    ''' Row count of the main grid, read after each reload to keep the selected index in range.
    ''' </summary>
    Dim m_iMainRowCount As Integer
    Dim m_iMainCurrentRow As Integer

    ''' <summary>
    ''' Concatenated in this order with no separators to form the reload query, so each part must
    ''' carry its own leading and trailing spaces.
    ''' </summary>
    Dim m_sMainSelectFrom As String
    Dim m_sMainAnd As String
    Dim m_sMainOrderBy As String
    ''' <summary>
    ''' Key control: its Name is used as the key column name and its Text as the key value. It is
    ''' declared Object, so both resolve by late binding under Option Strict Off.
    ''' </summary>
    Dim m_objMainKey As Object

    'Control sub data table object
    Dim m_dtSubTable As DataTable
    Dim m_iSubRowCount As Integer
    Dim m_iSubCurrentRow As Integer
    ''' <summary>
    ''' Tag table whose Category and sAlias columns are blanked for the deleted category.
    ''' </summary>
    Dim m_sTableName As String

    Dim m_flgDIQRefresh As Boolean

    Dim m_flgDBRefresh As Boolean

    Private Sub btnDel1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel1.Click

        Dim iCount As Integer
        Dim msg1 As String
        Dim Msg2 As String
        Dim objSQLCmd As OleDb.OleDbCommand
        Dim sCategory As String

        Dim sCate As String
        Dim sSQL As String
        Dim iAnswer As Short
        Dim iCurrentRow As Integer

        ' An empty grid has no current row to delete, so the user only gets a notice.
        If Me.GridCategoryMain.RowCount = 0 Then
            MsgBox(LoadLangString("0311") & Space(6), MsgBoxStyle.Information, "ATC")
            Exit Sub
        End If
        Dim iRow As Integer

        Msg2 = ""

        ' The ID in MainID is used to match tags, while column 2 of the current row is the name
        ' shown in the prompt.
        sCategory = Me.MainID.Text
        sCate = CStr(Me.GridCategoryMain.Rows(m_iMainCurrentRow).Cells(2).Value)

        m_sMainAction = "Del"

        Me.lblMainStatus.Text = LoadLangString("0153") & " : " & LoadLangString("0303")

        ' Non-English prompts append an extra phrase after the category name.
        If frmMainMDI.f_sLanguage = "Eng" Then
            Msg2 = LoadLangString("0306") & " " & sCate & " "
        Else
            Msg2 = LoadLangString("0306") & " " & sCate & " " & LoadLangString("0308") & " "
        End If

        iAnswer = MsgBox(Msg2 & "?" & Space(6), MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "ATC")
        ' Answering No resets the status and the action marker and leaves everything unchanged.
        If iAnswer = MsgBoxResult.No Then
            Me.lblMainStatus.Text = LoadLangString("0153") & " : " & LoadLangString("0304")
            Me.m_sMainAction = ""
            Exit Sub
        End If

        ' The index is saved before the reload because the reload changes the grid rows.
        iCurrentRow = m_iMainCurrentRow

        ' OleDb binds "?" placeholders by position, so the parameters must be added in the same
        ' order as the placeholders. Appending "" turns a Nothing value into an empty string.
        sSQL = "Delete From " & m_sMainTableName & " " & "Where SNum=? And " & m_objMainKey.Name & "=? "
        objSQLCmd = New OleDb.OleDbCommand(sSQL, g_cnControl)
        objSQLCmd.Parameters.AddWithValue("@SNum", m_sSNum & "")
        objSQLCmd.Parameters.AddWithValue("@Key", m_objMainKey.Text & "")

        ' If the delete fails, the status is reset and the handler exits before any grid or cache
        ' is refreshed.
        Try
            iCount = objSQLCmd.ExecuteNonQuery()
        Catch Excep As Exception
            Me.lblMainStatus.Text = LoadLangString("0153") & " : " & LoadLangString("0304")
            MsgBox(Excep.Message, MsgBoxStyle.Exclamation, "ATC")
            Exit Sub
        End Try

        Call gs_FillDataTable(m_dtMainTable, Me.GridCategoryMain, _
            m_sMainSelectFrom & m_sMainAnd & m_sMainOrderBy, _
            m_iMainRowCount, True)
        m_iMainCurrentRow = iCurrentRow
        ' If the last row was deleted, the old index now equals the row count and steps back one.
        ' For example, deleting index 4 of 5 rows leaves 4 rows, so the index becomes 3. Deleting
        ' the only row gives -1.
        If m_iMainCurrentRow = m_iMainRowCount Then
            m_iMainCurrentRow = m_iMainRowCount - 1
            iCurrentRow = m_iMainCurrentRow
        End If

        Me.GridCategoryMain.Focus()
        m_iGridSelected = 1
        ' Selects the first visible cell among columns 0 to 2. This is skipped when no rows
        ' remain.
        If m_iMainRowCount > 0 Then
            If Me.GridCategoryMain.Rows(iCurrentRow).Cells(0).Visible = True Then
                Me.GridCategoryMain.CurrentCell = Me.GridCategoryMain.Item(0, iCurrentRow)
            ElseIf Me.GridCategoryMain.Rows(iCurrentRow).Cells(1).Visible = True Then
                Me.GridCategoryMain.CurrentCell = Me.GridCategoryMain.Item(1, iCurrentRow)
            Else
                Me.GridCategoryMain.CurrentCell = Me.GridCategoryMain.Item(2, iCurrentRow)
            End If
        End If

        Call gs_DisplayRecord(Me.grpMainClass, Me.lblMainRecord, m_dtMainTable, Me.GridCategoryMain, m_iMainCurrentRow, m_iMainRowCount)

        Me.m_sMainAction = ""
        Me.lblMainStatus.Text = LoadLangString("0153") & " : " & LoadLangString("0304")

        ' The sub grid is reloaded with an empty filter and positioned at its first row.
        sSQL = GetSubQuery("")
        Call gs_FillDataTable(m_dtSubTable, Me.GridCategorySub, _
                            sSQL, m_iSubRowCount, True)

        m_iSubCurrentRow = 0
        Call gs_DisplayRecord(Me.grpSubClass, Me.lblSubRecord, m_dtSubTable, Me.GridCategorySub, m_iSubCurrentRow, m_iSubRowCount)

        InitialMainStruct()
        InitialSubStruct()
        InitialDBMainStruct()
        InitialDBSubStruct()

        m_flgTagRefresh = True
        m_flgDIQRefresh = True
        m_flgDFlagRefresh = True
        m_flgAIQRefresh = True
        m_flgAFlagRefresh = True
        m_flgCateAllTagsRefresh = True
        m_flgRefreshGridAllTags = True
        m_flgDBRefresh = True
        Dim iIndex As Integer

        ' A tag matches when the first two characters of its Category equal the ID. Each m_arrDB
        ' array is indexed with the bound of the matching f_arr array, so it must be at least as
        ' long.
        For iIndex = 0 To UBound(f_arrTagDI)
            If Mid(f_arrTagDI(iIndex).Category, 1, 2) = sCategory Then
                f_arrTagDI(iIndex).Index = 0
                f_arrTagDI(iIndex).Tags = ""
                f_arrTagDI(iIndex).Category = ""
                f_arrTagDI(iIndex).sAlias = ""
                ' Digital arrays raise the digital refresh flag, and the analog arrays below raise
                ' the analog flag.
                f_flgDigitalRefresh = True
                m_arrDBTagDI(iIndex).Index = 0
                m_arrDBTagDI(iIndex).Tags = ""
                m_arrDBTagDI(iIndex).Category = ""
                m_arrDBTagDI(iIndex).sAlias = ""
            End If
        Next
        For iIndex = 0 To UBound(f_arrTagDQ)
            If Mid(f_arrTagDQ(iIndex).Category, 1, 2) = sCategory Then
                f_arrTagDQ(iIndex).Index = 0
                f_arrTagDQ(iIndex).Tags = ""
                f_arrTagDQ(iIndex).Category = ""
                f_arrTagDQ(iIndex).sAlias = ""
                f_flgDigitalRefresh = True
                m_arrDBTagDQ(iIndex).Index = 0
                m_arrDBTagDQ(iIndex).Tags = ""
                m_arrDBTagDQ(iIndex).Category = ""
                m_arrDBTagDQ(iIndex).sAlias = ""
            End If
        Next
        For iIndex = 0 To UBound(f_arrTagDFlag)
            If Mid(f_arrTagDFlag(iIndex).Category, 1, 2) = sCategory Then
                f_arrTagDFlag(iIndex).Index = 0
                f_arrTagDFlag(iIndex).Tags = ""
                f_arrTagDFlag(iIndex).Category = ""
                f_arrTagDFlag(iIndex).sAlias = ""
                f_flgDigitalRefresh = True
                m_arrDBTagDFlag(iIndex).Index = 0
                m_arrDBTagDFlag(iIndex).Tags = ""
                m_arrDBTagDFlag(iIndex).Category = ""
                m_arrDBTagDFlag(iIndex).sAlias = ""
            End If
        Next

        For iIndex = 0 To UBound(f_arrTagAI)
            If Mid(f_arrTagAI(iIndex).Category, 1, 2) = sCategory Then
                f_arrTagAI(iIndex).Index = 0
                f_arrTagAI(iIndex).Tags = ""
                f_arrTagAI(iIndex).Category = ""
                f_arrTagAI(iIndex).sAlias = ""
                f_flgAnalogRefresh = True
                m_arrDBTagAI(iIndex).Index = 0
                m_arrDBTagAI(iIndex).Tags = ""
                m_arrDBTagAI(iIndex).Category = ""
                m_arrDBTagAI(iIndex).sAlias = ""
            End If
        Next
        For iIndex = 0 To UBound(f_arrTagAQ)
            If Mid(f_arrTagAQ(iIndex).Category, 1, 2) = sCategory Then
                f_arrTagAQ(iIndex).Index = 0
                f_arrTagAQ(iIndex).Tags = ""
                f_arrTagAQ(iIndex).Category = ""
                f_arrTagAQ(iIndex).sAlias = ""
                f_flgAnalogRefresh = True
                m_arrDBTagAQ(iIndex).Index = 0
                m_arrDBTagAQ(iIndex).Tags = ""
                m_arrDBTagAQ(iIndex).Category = ""
                m_arrDBTagAQ(iIndex).sAlias = ""
            End If
        Next
        For iIndex = 0 To UBound(f_arrTagAFlag)
            If Mid(f_arrTagAFlag(iIndex).Category, 1, 2) = sCategory Then
                f_arrTagAFlag(iIndex).Index = 0
                f_arrTagAFlag(iIndex).Tags = ""
                f_arrTagAFlag(iIndex).Category = ""
                f_arrTagAFlag(iIndex).sAlias = ""
                f_flgAnalogRefresh = True
                m_arrDBTagAFlag(iIndex).Index = 0
                m_arrDBTagAFlag(iIndex).Tags = ""
                m_arrDBTagAFlag(iIndex).Category = ""
                m_arrDBTagAFlag(iIndex).sAlias = ""
            End If
        Next

        ' Clear the category of the deleted tags.
        sSQL = "Update " & m_sTableName & " Set Category='',sAlias=''" & " Where SNum=? And Category Like ?"
        ' Like with the ID followed by "%" matches every Category that begins with the ID. For
        ' example, ID 03 matches 03 and 0301.
        objSQLCmd = New OleDb.OleDbCommand(sSQL, g_cnControl)
        objSQLCmd.Parameters.AddWithValue("@SNum", m_sSNum & "")
        objSQLCmd.Parameters.AddWithValue("@Category", sCategory & "%")

        ' If this update fails, a message is shown. The deleted row and the cache entries cleared
        ' above stay as they are.
        Try
            iCount = objSQLCmd.ExecuteNonQuery()
        Catch Excep As Exception
            MsgBox(Excep.Message, MsgBoxStyle.Exclamation, "ATC")
            Exit Sub
        End Try


    End Sub

End Class
