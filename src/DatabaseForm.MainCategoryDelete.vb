' Deletes the selected main category after a yes/no prompt, then reloads the main and sub grids
' and reselects a row close to the deleted one. It also clears every in-memory tag entry whose
' category starts with the deleted main ID, and then blanks Category and sAlias on the matching
' rows in the table named by m_sTableName. The handler depends on form fields set elsewhere: the
' main table name, the key control, the three query pieces and the current row index. Once the
' data is cleared, it raises refresh flags so that dependent views reload.
Option Strict Off
Option Explicit On

Imports System.Data
Imports System.Data.OleDb
Partial Public Class DatabaseForm
    Inherits System.Windows.Forms.Form

    Protected WithEvents lblMainStatus As System.Windows.Forms.Label
    Protected WithEvents lblMainRecord As System.Windows.Forms.Label
    Public WithEvents GridCategoryMain As System.Windows.Forms.DataGridView

    'This is use as Main Table Selection 
    Private m_dtMainTable As DataTable
    Private m_sMainTableName As String
    Private m_iMainRowCount As Integer
    ''' <summary>
    ''' Row index into GridCategoryMain. The delete handler reads the category name from cell 2 of
    ''' this row and moves the index back inside the grid after a reload.
    ''' </summary>
    Private m_iMainCurrentRow As Integer

    ''' <summary>
    ''' Holds "Del" while a delete is running. It is set back to "" when the user declines and after
    ''' a successful delete.
    ''' </summary>
    Private m_sMainAction As String
    ''' <summary>
    ''' The main grid query is these three strings joined in order: select, filter, then order-by.
    ''' </summary>
    Private m_sMainSelectFrom As String
    Private m_sMainAnd As String
    Private m_sMainOrderBy As String
    ''' <summary>
    ''' Late bound under Option Strict Off. Its Name gives the key column for the DELETE, and its
    ''' Text gives the key value.
    ''' </summary>
    Private m_objMainKey As Object

    'Use for Sub Grid 
    Private m_dtSubTable As DataTable
    Private m_iSubRowCount As Integer
    Private m_iSubCurrentRow As Integer

    Private m_sTableName As String

    ''' <summary>
    ''' These flags and the others set after a delete tell dependent views to reload their data.
    ''' </summary>
    Private m_flgDIQRefresh As Boolean
    Private m_flgDBRefresh As Boolean

    Private Sub btnDel1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDel1.Click
        Dim iCurrentRow As Integer
        Dim iCount As Integer
        Dim dbCom As OleDbCommand
        Dim sMainID, sMainCategory, sMsg, sSQL As String
        Dim iRsp, X As Integer

        ' Exits on an empty grid, before Rows(m_iMainCurrentRow) is read below.
        If GridCategoryMain.RowCount = 0 Then
            MsgBox(LoadLangString("0311") & Space(6), MsgBoxStyle.Information, "ATC")
            Exit Sub
        End If

        sMsg = ""
        sMainID = MainID.Text
        sMainCategory = CStr(GridCategoryMain.Rows(m_iMainCurrentRow).Cells(2).Value)
        'System Now Start Delete 
        m_sMainAction = "Del"
        lblMainStatus.Text = LoadLangString("0153") & " : " & LoadLangString("0303")
        ' Only the English prompt leaves out the trailing "0308" string.
        If frmMainMDI.f_sLanguage = "Eng" Then
            sMsg = LoadLangString("0306") & " " & sMainCategory & " "
        Else
            sMsg = LoadLangString("0306") & " " & sMainCategory & " " & LoadLangString("0308") & " "
        End If
        iRsp = MsgBox(sMsg & "?" & Space(6), MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "ATC")
        ' MsgBox returns 7 for No.
        If iRsp = 7 Then
            lblMainStatus.Text = LoadLangString("0153") & " : " & LoadLangString("0304")
            m_sMainAction = ""
            Exit Sub
        Else
            iCurrentRow = m_iMainCurrentRow
            ' OleDb binds "?" parameters by position, so SNum must be added first and the key
            ' value second. A Nothing SNum is sent as an empty string.
            sSQL = "Delete From " & m_sMainTableName & " " & "Where SNum=? And " & m_objMainKey.Name & "=? "
            dbCom = New OleDbCommand(sSQL, g_cnControl)
            dbCom.Parameters.AddWithValue("?", If(m_sSNum, ""))
            dbCom.Parameters.AddWithValue("?", m_objMainKey.Text)
            ' If the delete fails, the error is shown and the grids, arrays and tag table are all
            ' left untouched.
            Try
                iCount = dbCom.ExecuteNonQuery()
            Catch ex As Exception
                lblMainStatus.Text = LoadLangString("0153") & " : " & LoadLangString("0304")
                MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATC")
                Exit Sub
            End Try

            ' The row check below reads m_iMainRowCount after this reload as the new row count.
            Call gs_FillDataTable(m_dtMainTable, GridCategoryMain, m_sMainSelectFrom & m_sMainAnd & m_sMainOrderBy, m_iMainRowCount, True)

            m_iMainCurrentRow = iCurrentRow
            ' Example: with 5 rows, deleting index 4 leaves 4 rows, so index 4 equals the count
            ' and moves to 3. Deleting a middle row keeps the same index, which then points at the
            ' row that followed it.
            If m_iMainCurrentRow = m_iMainRowCount Then
                m_iMainCurrentRow = m_iMainRowCount - 1
                iCurrentRow = m_iMainCurrentRow
            End If
            GridCategoryMain.Focus()
            m_iGridSelected = 1
            ' When no rows are left the index is -1, so no cell is selected.
            If m_iMainRowCount > 0 Then
                ' The current cell goes to the first visible column among 0 to 2.
                If GridCategoryMain.Rows(iCurrentRow).Cells(0).Visible = True Then
                    GridCategoryMain.CurrentCell = GridCategoryMain(0, iCurrentRow)
                ElseIf GridCategoryMain.Rows(iCurrentRow).Cells(1).Visible = True Then
                    GridCategoryMain.CurrentCell = GridCategoryMain(1, iCurrentRow)
                Else
                    GridCategoryMain.CurrentCell = GridCategoryMain(2, iCurrentRow)
                End If
            End If
            Call gs_DisplayRecord(grpMainClass, lblMainRecord, m_dtMainTable, GridCategoryMain, m_iMainCurrentRow, m_iMainRowCount)
            m_sMainAction = ""
            lblMainStatus.Text = LoadLangString("0153") & " : " & LoadLangString("0304")

            'Read Sub Category
            sSQL = GetSubQuery("")
            Call gs_FillDataTable(m_dtSubTable, GridCategorySub, sSQL, m_iSubRowCount, True)
            m_iSubCurrentRow = 0
            Call gs_DisplayRecord(grpSubClass, lblSubRecord, m_dtSubTable, GridCategorySub, m_iSubCurrentRow, m_iSubRowCount)

            'Initial Arry Here 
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

            ' Only the first two characters of Category are compared with the main ID. For
            ' example, ID "03" matches category "0305". Each cleared entry is also cleared at the
            ' same index in the matching m_arrDB array, and this loop and the next two digital
            ' loops set f_flgDigitalRefresh.
            For X = 0 To UBound(f_arrTagDI)
                If Mid(f_arrTagDI(X).Category, 1, 2) = sMainID Then
                    f_arrTagDI(X).Index = 0
                    f_arrTagDI(X).Tags = ""
                    f_arrTagDI(X).Category = ""
                    f_arrTagDI(X).sAlias = ""
                    f_flgDigitalRefresh = True
                    m_arrDBTagDI(X).Index = 0
                    m_arrDBTagDI(X).Tags = ""
                    m_arrDBTagDI(X).Category = ""
                    m_arrDBTagDI(X).sAlias = ""
                End If
            Next

            For X = 0 To UBound(f_arrTagDQ)
                If Mid(f_arrTagDQ(X).Category, 1, 2) = sMainID Then
                    f_arrTagDQ(X).Index = 0
                    f_arrTagDQ(X).Tags = ""
                    f_arrTagDQ(X).Category = ""
                    f_arrTagDQ(X).sAlias = ""
                    f_flgDigitalRefresh = True
                    m_arrDBTagDQ(X).Index = 0
                    m_arrDBTagDQ(X).Tags = ""
                    m_arrDBTagDQ(X).Category = ""
                    m_arrDBTagDQ(X).sAlias = ""
                End If
            Next

            For X = 0 To UBound(f_arrTagDFlag)
                If Mid(f_arrTagDFlag(X).Category, 1, 2) = sMainID Then
                    f_arrTagDFlag(X).Index = 0
                    f_arrTagDFlag(X).Tags = ""
                    f_arrTagDFlag(X).Category = ""
                    f_arrTagDFlag(X).sAlias = ""
                    f_flgDigitalRefresh = True
                    m_arrDBTagDFlag(X).Index = 0
                    m_arrDBTagDFlag(X).Tags = ""
                    m_arrDBTagDFlag(X).Category = ""
                    m_arrDBTagDFlag(X).sAlias = ""
                End If
            Next

            ' These three analog loops follow the same pattern as the digital ones but set
            ' f_flgAnalogRefresh instead.
            For X = 0 To UBound(f_arrTagAI)
                If Mid(f_arrTagAI(X).Category, 1, 2) = sMainID Then
                    f_arrTagAI(X).Index = 0
                    f_arrTagAI(X).Tags = ""
                    f_arrTagAI(X).Category = ""
                    f_arrTagAI(X).sAlias = ""
                    f_flgAnalogRefresh = True
                    m_arrDBTagAI(X).Index = 0
                    m_arrDBTagAI(X).Tags = ""
                    m_arrDBTagAI(X).Category = ""
                    m_arrDBTagAI(X).sAlias = ""
                End If
            Next

            For X = 0 To UBound(f_arrTagAQ)
                If Mid(f_arrTagAQ(X).Category, 1, 2) = sMainID Then
                    f_arrTagAQ(X).Index = 0
                    f_arrTagAQ(X).Tags = ""
                    f_arrTagAQ(X).Category = ""
                    f_arrTagAQ(X).sAlias = ""
                    f_flgAnalogRefresh = True
                    m_arrDBTagAQ(X).Index = 0
                    m_arrDBTagAQ(X).Tags = ""
                    m_arrDBTagAQ(X).Category = ""
                    m_arrDBTagAQ(X).sAlias = ""
                End If
            Next

            For X = 0 To UBound(f_arrTagAFlag)
                If Mid(f_arrTagAFlag(X).Category, 1, 2) = sMainID Then
                    f_arrTagAFlag(X).Index = 0
                    f_arrTagAFlag(X).Tags = ""
                    f_arrTagAFlag(X).Category = ""
                    f_arrTagAFlag(X).sAlias = ""
                    f_flgAnalogRefresh = True
                    m_arrDBTagAFlag(X).Index = 0
                    m_arrDBTagAFlag(X).Tags = ""
                    m_arrDBTagAFlag(X).Category = ""
                    m_arrDBTagAFlag(X).sAlias = ""
                End If
            Next

            ' The Like pattern ID & "%" matches the same two-character prefix that the loops above
            ' test, so the table rows and the arrays are cleared alike. A failure here is only
            ' shown to the user; the earlier delete is not undone.
            sSQL = "Update " & m_sTableName & " Set Category='',sAlias='' " & "Where SNum=? And Category Like ?"
            dbCom = New OleDbCommand(sSQL, g_cnControl)
            dbCom.Parameters.AddWithValue("?", If(m_sSNum, ""))
            dbCom.Parameters.AddWithValue("?", sMainID & "%")
            Try
                iCount = dbCom.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATC")
            End Try
        End If
    End Sub

End Class
