' Deletes the selected main category after a Yes/No confirmation, then brings the rest of the
' form's state in line with the removal. The handler runs a parameterized OleDb delete on the main
' category table, reloads the main grid and keeps the selection near the removed row, then reloads
' the sub-category grid from its first row and re-initializes the main and sub structures. Next it
' blanks every in-memory tag entry whose category begins with the deleted key, in both the
' form-level arrays and their database copies, and raises the refresh flags. Finally it clears
' Category and sAlias on the matching rows of the tag table. Shared form fields (current row
' indices, row counts, the action string, table names) carry state between these steps.
Partial Public Class DatabaseForm3
    Inherits System.Windows.Forms.Form


#Region "Member Variables / Properties ..."

#End Region

    ''' <summary>
    ''' Sub-category grid, refilled from a fresh query after a successful delete.
    ''' </summary>
    Public WithEvents GridCategorySub As System.Windows.Forms.DataGridView
    Public WithEvents grpMainClass As System.Windows.Forms.GroupBox
    Protected WithEvents lblMainStatus As System.Windows.Forms.Label
    Protected WithEvents lblMainRecord As System.Windows.Forms.Label
    ''' <summary>
    ''' Main category grid; m_iMainCurrentRow indexes its rows, and that row's third cell supplies
    ''' the name shown in the confirmation.
    ''' </summary>
    Public WithEvents GridCategoryMain As System.Windows.Forms.DataGridView

    Private Sub btnDel1_Click(sender As Object, e As EventArgs) Handles btnDel1.Click

        Dim iRecord As Integer
        Dim command As OleDb.OleDbCommand
        Dim strKey, strKeyValue, strSQL As String

        Dim iH As Integer
        Dim strMsg As String

        Dim iRowIndex As Integer

        Dim i As Integer

        ' With no rows there is nothing to delete, so the handler stops before changing the status
        ' or action state.
        If Me.GridCategoryMain.RowCount = 0 Then
            MsgBox(LoadLangString("0311") + Space(6), vbInformation, "ATC")
            Exit Sub
        End If

        strMsg = ""
        ' strKey is the prefix used later to find tags in the deleted category, both in memory and
        ' in the tag table.
        strKey = Me.MainID.Text
        ' This value only appears in the confirmation text; the delete itself matches on
        ' m_objMainKey.Text.
        strKeyValue = Me.GridCategoryMain.Rows(Me.m_iMainCurrentRow).Cells(2).Value
        m_sMainAction = "Del"
        lblMainStatus.Text = LoadLangString("0153") + " : " + LoadLangString("0303")

        ' With "Eng" the text ends after the key value; other languages append string "0308" after
        ' the key.
        If frmMainMDI.f_sLanguage = "Eng" Then
            strMsg = LoadLangString("0306") + " " + strKeyValue + " "
        Else
            strMsg = LoadLangString("0306") + " " + strKeyValue + " " + LoadLangString("0308") + " "
        End If

        iH = MsgBox(strMsg + "?" + Space(6), MsgBoxStyle.YesNo + MsgBoxStyle.Question, "ATC")
        ' On No, the status and m_sMainAction are reset and nothing is deleted.
        If iH = MsgBoxResult.No Then
            lblMainStatus.Text = LoadLangString("0153") + " : " + LoadLangString("0304")
            m_sMainAction = ""
            Exit Sub

        End If


        ' The index is saved here and restored after the reload below, so the selection returns to
        ' the same position.
        iRowIndex = Me.m_iMainCurrentRow

        strSQL = "Delete From " + m_sMainTableName + " " + _
                 "Where SNum=? And " + m_objMainKey.Name + "=? "

        ' OleDb binds "?" placeholders by position, not by name, so the parameters must be added
        ' in the same order as they appear in the SQL.
        command = New OleDb.OleDbCommand(strSQL, g_cnControl)
        ' A Nothing serial number is sent as an empty string rather than a null parameter.
        command.Parameters.AddWithValue("@SNum", If(m_sSNum, ""))
        command.Parameters.AddWithValue("@Key", CStr(m_objMainKey.Text))

        Try
            iRecord = command.ExecuteNonQuery()
        Catch ex As Exception
            lblMainStatus.Text = LoadLangString("0153") + " : " + LoadLangString("0304")

            MsgBox(ex.Message, vbExclamation, "ATC")
            Exit Sub
        Finally
            command.Dispose()
        End Try

        ' m_iMainRowCount is read immediately after this reload to place the selection.
        gs_FillDataTable(m_dtMainTable, Me.GridCategoryMain, m_sMainSelectFrom + m_sMainAnd + m_sMainOrderBy, m_iMainRowCount, True)

        Me.m_iMainCurrentRow = iRowIndex

        ' If the deleted row was the last one, the saved index now equals the row count and is
        ' stepped back one. Example: 5 rows, delete index 4, count becomes 4, index becomes 3.
        If Me.m_iMainCurrentRow = m_iMainRowCount Then
            Me.m_iMainCurrentRow = m_iMainRowCount - 1
            iRowIndex = Me.m_iMainCurrentRow
        End If
        Me.GridCategoryMain.Focus()

        m_iGridSelected = 1
        ' When the table is now empty, no cell is selected.
        If m_iMainRowCount > 0 Then
            ''''''If D/N/B to Show, otherwise leave the null columns 
            If GridCategoryMain.Rows(iRowIndex).Cells(0).Visible Then
                GridCategoryMain.CurrentCell = GridCategoryMain(0, iRowIndex)
            ElseIf GridCategoryMain.Rows(iRowIndex).Cells(1).Visible Then
                GridCategoryMain.CurrentCell = GridCategoryMain(1, iRowIndex)
            Else
                GridCategoryMain.CurrentCell = GridCategoryMain(2, iRowIndex)
            End If
        End If


        gs_DisplayRecord(Me.grpMainClass, Me.lblMainRecord, m_dtMainTable, Me.GridCategoryMain, Me.m_iMainCurrentRow, m_iMainRowCount)

        m_sMainAction = ""
        lblMainStatus.Text = LoadLangString("0153") + " : " + LoadLangString("0304")

        ' The sub grid is rebuilt from GetSubQuery("") and its position resets to the first row,
        ' whatever was selected before.
        strSQL = GetSubQuery("")
        gs_FillDataTable(Me.m_dtSubTable, GridCategorySub, strSQL, m_iSubRowCount, True)

        m_iSubCurrentRow = 0
        gs_DisplayRecord(Me.grpSubClass, Me.lblSubRecord, Me.m_dtSubTable, Me.GridCategorySub, Me.m_iSubCurrentRow, m_iSubRowCount)

        ' These re-initializations run only after both grids have been reloaded.
        InitialMainStruct()
        InitialSubStruct()

        InitialDBMainStruct()
        InitialDBSubStruct()

        ' These flags are raised on every successful delete, whether or not any tag below matches
        ' the key.
        m_flgTagRefresh = True
        m_flgDIQRefresh = True                                                                                          '' For D/N/B
        m_flgDFlagRefresh = True
        m_flgAIQRefresh = True                                                                                          '' For Analog
        m_flgAFlagRefresh = True

        m_flgCateAllTagsRefresh = True
        m_flgRefreshGridAllTags = True
        m_flgDBRefresh = True

        ' Each of the eight loops below applies the same rule to one tag kind: an entry whose
        ' Category starts with strKey is blanked, and so is the m_arrDB entry at the same index.
        ' The paired arrays must therefore have matching bounds. Example: key "03" and Category
        ' "0312" give Mid = "03", a match.
        For i = 0 To UBound(f_arrTagDI)
            If Mid(f_arrTagDI(i).Category, 1, 2) = strKey Then
                ' Only the first two characters are compared, so a key longer than two characters
                ' never matches here.
                f_arrTagDI(i).Index = 0                                                                                      '' clear Slot/Address Infor in MainForm AllTags.
                f_arrTagDI(i).Tags = ""
                f_arrTagDI(i).Category = ""
                f_arrTagDI(i).sAlias = ""
                ' The digital arrays (DI, DQ, DFlag, DFlagRM) set f_flgDigitalRefresh, and only
                ' when at least one entry matched.
                f_flgDigitalRefresh = True
                m_arrDBTagDI(i).Index = 0
                m_arrDBTagDI(i).Tags = ""
                m_arrDBTagDI(i).Category = ""
                m_arrDBTagDI(i).sAlias = ""
            End If
        Next

        For i = 0 To UBound(f_arrTagDQ)
            If Mid(f_arrTagDQ(i).Category, 1, 2) = strKey Then
                f_arrTagDQ(i).Index = 0                                                                                      '' clear Slot/Address Infor in MainForm AllTags.
                f_arrTagDQ(i).Tags = ""
                f_arrTagDQ(i).Category = ""
                f_arrTagDQ(i).sAlias = ""
                f_flgDigitalRefresh = True
                m_arrDBTagDQ(i).Index = 0
                m_arrDBTagDQ(i).Tags = ""
                m_arrDBTagDQ(i).Category = ""
                m_arrDBTagDQ(i).sAlias = ""
            End If
        Next

        For i = 0 To UBound(f_arrTagDFlag)
            If Mid(f_arrTagDFlag(i).Category, 1, 2) = strKey Then
                f_arrTagDFlag(i).Index = 0                                                                                      '' clear Slot/Address Infor in MainForm AllTags.
                f_arrTagDFlag(i).Tags = ""
                f_arrTagDFlag(i).Category = ""
                f_arrTagDFlag(i).sAlias = ""
                f_flgDigitalRefresh = True
                m_arrDBTagDFlag(i).Index = 0
                m_arrDBTagDFlag(i).Tags = ""
                m_arrDBTagDFlag(i).Category = ""
                m_arrDBTagDFlag(i).sAlias = ""
            End If
        Next

        For i = 0 To UBound(f_arrTagDFlagRM)
            If Mid(f_arrTagDFlagRM(i).Category, 1, 2) = strKey Then
                f_arrTagDFlagRM(i).Index = 0                                                                                      '' clear Slot/Address Infor in MainForm AllTags.
                f_arrTagDFlagRM(i).Tags = ""
                f_arrTagDFlagRM(i).Category = ""
                f_arrTagDFlagRM(i).sAlias = ""
                f_flgDigitalRefresh = True
                m_arrDBTagDFlagRM(i).Index = 0
                m_arrDBTagDFlagRM(i).Tags = ""
                m_arrDBTagDFlagRM(i).Category = ""
                m_arrDBTagDFlagRM(i).sAlias = ""
            End If
        Next

        ' The analog arrays (AI, AQ, AFlag, AFlagRAM) set f_flgAnalogRefresh instead.
        For i = 0 To UBound(f_arrTagAI)
            If Mid(f_arrTagAI(i).Category, 1, 2) = strKey Then
                f_arrTagAI(i).Index = 0                                                                                      '' clear Slot/Address Infor in MainForm AllTags.
                f_arrTagAI(i).Tags = ""
                f_arrTagAI(i).Category = ""
                f_arrTagAI(i).sAlias = ""
                f_flgAnalogRefresh = True
                m_arrDBTagAI(i).Index = 0
                m_arrDBTagAI(i).Tags = ""
                m_arrDBTagAI(i).Category = ""
                m_arrDBTagAI(i).sAlias = ""
            End If
        Next

        For i = 0 To UBound(f_arrTagAQ)
            If Mid(f_arrTagAQ(i).Category, 1, 2) = strKey Then
                f_arrTagAQ(i).Index = 0                                                                                      '' clear Slot/Address Infor in MainForm AllTags.
                f_arrTagAQ(i).Tags = ""
                f_arrTagAQ(i).Category = ""
                f_arrTagAQ(i).sAlias = ""
                f_flgAnalogRefresh = True
                m_arrDBTagAQ(i).Index = 0
                m_arrDBTagAQ(i).Tags = ""
                m_arrDBTagAQ(i).Category = ""
                m_arrDBTagAQ(i).sAlias = ""
            End If
        Next

        For i = 0 To UBound(f_arrTagAFlag)
            If Mid(f_arrTagAFlag(i).Category, 1, 2) = strKey Then
                f_arrTagAFlag(i).Index = 0                                                                                      '' clear Slot/Address Infor in MainForm AllTags.
                f_arrTagAFlag(i).Tags = ""
                f_arrTagAFlag(i).Category = ""
                f_arrTagAFlag(i).sAlias = ""
                f_flgAnalogRefresh = True
                m_arrDBTagAFlag(i).Index = 0
                m_arrDBTagAFlag(i).Tags = ""
                m_arrDBTagAFlag(i).Category = ""
                m_arrDBTagAFlag(i).sAlias = ""
            End If
        Next

        For i = 0 To UBound(f_arrTagAFlagRAM)
            If Mid(f_arrTagAFlagRAM(i).Category, 1, 2) = strKey Then
                f_arrTagAFlagRAM(i).Index = 0                                                                                      '' clear Slot/Address Infor in MainForm AllTags.
                f_arrTagAFlagRAM(i).Tags = ""
                f_arrTagAFlagRAM(i).Category = ""
                f_arrTagAFlagRAM(i).sAlias = ""
                f_flgAnalogRefresh = True
                m_arrDBTagAFlagRAM(i).Index = 0
                m_arrDBTagAFlagRAM(i).Tags = ""
                m_arrDBTagAFlagRAM(i).Category = ""
                m_arrDBTagAFlagRAM(i).sAlias = ""
            End If
        Next

        ' The tag table is updated only after the in-memory arrays are blanked, and it uses a
        ' prefix match through Like. Example: key "03" becomes the pattern "03%". Index and Tags
        ' are cleared only in memory; this statement resets only Category and sAlias.
        strSQL = "Update " + m_sTableName + " " + _
                 "Set Category='',sAlias='' " + _
                 "Where SNum=? And " + _
                 "Category Like ?"

        command = New OleDb.OleDbCommand(strSQL, g_cnControl)
        command.Parameters.AddWithValue("@SNum", If(m_sSNum, ""))
        command.Parameters.AddWithValue("@Category", strKey + "%")

        Try
            iRecord = command.ExecuteNonQuery()
        Catch ex As Exception
            ' A failure here is reported but does not exit early, and the arrays stay blanked.
            MsgBox(ex.Message, vbExclamation, "ATC")
        Finally
            command.Dispose()
        End Try


    End Sub


End Class
