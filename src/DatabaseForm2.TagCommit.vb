' Saves the Tag tab of the database form after an Add, Update or Query action, and then brings the
' grid and the in-memory tag tables up to date. It checks the address typed in Tags against six
' address families and their ranges, and writes a canonical form back to the textbox. For Add it
' first rejects a tag that already has a category. It then runs a parameterised UPDATE, reloads
' the grid around the edited key and copies Tags, Category and sAlias into the matching display
' array and database mirror array. Last, it raises the digital or analog refresh flag and
' re-enables the editing controls.
Option Strict Off
Option Explicit On
Imports Microsoft.Office.Interop
Imports VB = Microsoft.VisualBasic
Imports System.Data.OleDb
Imports Microsoft.Win32


Partial Public Class DatabaseForm2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs in a fixed order: validation, duplicate check (Add only), SQL write, grid refresh,
    ''' array mapping, then control reset. Every failed check or failed write returns early with a
    ''' message box and focuses the offending control, so m_sAction stays set and the user can
    ''' correct the input and commit again.
    ''' </summary>
    Private Sub btnCommit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCommit.Click

        Dim iCount As Integer
        Dim cmdTagExist As OleDbCommand
        Dim rdTagExist As OleDbDataReader
        Dim iMode As Integer
        Dim iCurrentRow As Integer

        Dim sKey As String
        Dim sSql As String
        Dim sSqlCommit As String

        Dim lMax As Integer
        Dim sCategory As String

        Dim sMsg As String
        Dim iSub As Integer
        Dim iTagIndex As Integer

        ' Trims the tab's controls before any check, so a Tags or alias box that holds only spaces
        ' counts as empty and the prefix and number tests see no leading blanks.
        Call gs_TrimControls(TabTag)
        '檢查輸入之資料是否都有資料
        If m_sAction = "Add" OrElse m_sAction = "Update" Then
            lMax = Len(Tags.Text)
            If Tags.Text = "" Then
                Tags.Focus()
                MsgBox(LoadLangString("0309") & Space(6), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATC")
                Exit Sub
            End If
            ' Single-letter prefixes are tested before the two-letter ones. This cannot catch
            ' "AI", "AQ" or "AM", because those start with "A". Anything that matches no family
            ' falls through to the message that lists every valid range.
            If Mid(Tags.Text, 1, 1) = "I" Then
                If IsNumeric(Mid(Tags.Text, 2)) Then
                    If Val(Mid(Tags.Text, 2)) < 0 OrElse Val(Mid(Tags.Text, 2)) > 255 Then
                        Tags.Focus()
                        MsgBox(LoadLangString("9052") & " 0 ~ 255" & Space(6), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATC")
                        Exit Sub
                    Else
                        ' Rebuilds the text from the numeric value to get a canonical form: "I007"
                        ' becomes "I7". The duplicate query and the scan of f_arrTagIndexMapping
                        ' further down both compare against this normalised text.
                        Tags.Text = "I" & Val(Mid(Tags.Text, 2))
                    End If
                Else
                    Tags.Focus()
                    MsgBox(LoadLangString("9052") & " 0 ~ 255" & Space(6), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATC")
                    Exit Sub
                End If
            ElseIf Mid(Tags.Text, 1, 1) = "Q" Then
                If IsNumeric(Mid(Tags.Text, 2)) Then
                    ' Output addresses use the range 0 to 127, so "Q128" and "q5" both fail here.
                    ' A lowercase "q5" never reaches this branch because the prefix test is
                    ' case-sensitive.
                    If Val(Mid(Tags.Text, 2)) < 0 OrElse Val(Mid(Tags.Text, 2)) > 127 Then
                        Tags.Focus()
                        MsgBox(LoadLangString("9053") & " 0 ~ 127" & Space(6), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATC")
                        Exit Sub
                    Else
                        Tags.Text = "Q" & Val(Mid(Tags.Text, 2))
                    End If
                Else
                    Tags.Focus()
                    MsgBox(LoadLangString("9053") & " 0 ~ 127" & Space(6), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATC")
                    Exit Sub
                End If
            ElseIf Mid(Tags.Text, 1, 1) = "M" Then
                If IsNumeric(Mid(Tags.Text, 2)) Then
                    ' Digital flag addresses M0 to M511 give 512 entries, which matches the 384 to
                    ' 895 block scanned in the mapping table below.
                    If Val(Mid(Tags.Text, 2)) < 0 OrElse Val(Mid(Tags.Text, 2)) > 511 Then
                        Tags.Focus()
                        MsgBox(LoadLangString("9054") & " 0 ~ 511" & Space(6), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATC")
                        Exit Sub
                    Else
                        Tags.Text = "M" & Val(Mid(Tags.Text, 2))
                    End If
                Else
                    Tags.Focus()
                    MsgBox(LoadLangString("9054") & " 0 ~ 511" & Space(6), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATC")
                    Exit Sub
                End If
            ElseIf Mid(Tags.Text, 1, 2) = "AI" Then
                If IsNumeric(Mid(Tags.Text, 3)) Then
                    If Val(Mid(Tags.Text, 3)) < 0 OrElse Val(Mid(Tags.Text, 3)) > 63 Then
                        Tags.Focus()
                        MsgBox(LoadLangString("9055") & " 0 ~ 63" & Space(6), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATC")
                        Exit Sub
                    Else
                        Tags.Text = "AI" & Val(Mid(Tags.Text, 3))
                    End If
                Else
                    Tags.Focus()
                    MsgBox(LoadLangString("9055") & " 0 ~ 63" & Space(6), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATC")
                    Exit Sub
                End If
            ElseIf Mid(Tags.Text, 1, 2) = "AQ" Then
                If IsNumeric(Mid(Tags.Text, 3)) Then
                    If Val(Mid(Tags.Text, 3)) < 0 OrElse Val(Mid(Tags.Text, 3)) > 31 Then
                        Tags.Focus()
                        MsgBox(LoadLangString("9056") & " 0 ~ 31" & Space(6), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATC")
                        Exit Sub
                    Else
                        Tags.Text = "AQ" & Val(Mid(Tags.Text, 3))
                    End If
                Else
                    Tags.Focus()
                    MsgBox(LoadLangString("9056") & " 0 ~ 31" & Space(6), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATC")
                    Exit Sub
                End If
            ElseIf Mid(Tags.Text, 1, 2) = "AM" Then
                If IsNumeric(Mid(Tags.Text, 3)) Then
                    If Val(Mid(Tags.Text, 3)) < 0 OrElse Val(Mid(Tags.Text, 3)) > 511 Then
                        Tags.Focus()
                        MsgBox(LoadLangString("9057") & " 0 ~ 511" & Space(6), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATC")
                        Exit Sub
                    Else
                        Tags.Text = "AM" & Val(Mid(Tags.Text, 3))
                    End If
                Else
                    Tags.Focus()
                    MsgBox(LoadLangString("9057") & " 0 ~ 511" & Space(6), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATC")
                    Exit Sub
                End If
            Else
                ' Builds a help text that lists every family label with its legal range, so the
                ' user sees all six accepted formats at once.
                sMsg = ""
                sMsg = LoadLangString("9051") & Space(6) & vbCrLf & vbCrLf
                sMsg = sMsg & _digitalInputLabel & " : " & "I0~I255" & vbCrLf
                sMsg = sMsg & _digitalOutputLabel & " : " & "Q0~Q127" & vbCrLf
                sMsg = sMsg & _digitalFlagLabel & " : " & "M0~M511" & vbCrLf
                sMsg = sMsg & _analogInputLabel & " : " & "AI0~AI63" & vbCrLf
                sMsg = sMsg & _analogOutputLabel & " : " & "AQ0~AQ31" & vbCrLf
                sMsg = sMsg & _analogFlagLabel & " : " & "AM0~AM511" & Space(6)
                MsgBox(sMsg, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATC")
                Exit Sub

            End If

            ' The alias is required for both Add and Update, because each UPDATE statement below
            ' writes it.
            If sAlias.Text = "" Then
                sAlias.Focus()
                MsgBox(LoadLangString("0317") & Space(6), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATC")
                Exit Sub
            End If

        End If

        ' Add fills an existing TagName row rather than inserting one. The row's Category must
        ' still be empty; a non-empty category means the tag already belongs to a category.
        If m_sAction = "Add" Then
            sSql = "Select Category From TagName Where SNum=? And Tags=?"
            cmdTagExist = New OleDbCommand(sSql, g_cnControl)
            cmdTagExist.Parameters.AddWithValue("SNum", m_sSNum)
            cmdTagExist.Parameters.AddWithValue("Tags", Tags.Text)
            rdTagExist = cmdTagExist.ExecuteReader
            rdTagExist.Read()
            ' Category holds two four-character codes back to back, for example "00030012", which
            ' gives MainID "0003" and SubID "0012" for the description lookup.
            sCategory = rdTagExist("Category").ToString
            If sCategory <> "" Then
                ' The first reader is closed before a new command is run on the same g_cnControl
                ' connection.
                rdTagExist.Close()
                sSql = "Select MDesc, SDesc From CategoryPrimary CP, CategorySecondary CS " & _
                       "Where CP.SNum=? And CS.SNum=? And CP.MainID=CS.MainID And " & _
                       "CP.MainID=? And " & _
                       "CS.SubID=?"
                cmdTagExist = New OleDbCommand(sSql, g_cnControl)
                cmdTagExist.Parameters.AddWithValue("SNum1", m_sSNum)
                cmdTagExist.Parameters.AddWithValue("SNum2", m_sSNum)
                cmdTagExist.Parameters.AddWithValue("MainID", Mid(sCategory, 1, 4))
                cmdTagExist.Parameters.AddWithValue("SubID", Mid(sCategory, 5, 4))
                rdTagExist = cmdTagExist.ExecuteReader
                rdTagExist.Read()
                ' Tells the user which main and secondary category already holds the tag, using
                ' the two descriptions from the join.
                MsgBox(Tags.Text & " " & LoadLangString("9058") & " " & rdTagExist("MDesc").ToString & " - " & rdTagExist("SDesc").ToString & Space(6), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATC")
                rdTagExist.Close()
                Tags.Focus()
                Exit Sub
            Else
                rdTagExist.Close()
            End If
        End If

        sKey = ""
        sSqlCommit = ""

        '檢查模式並且執行相對SQL
        Select Case m_sAction
            ' Query writes nothing. It only builds the extra SNum filter plus the LIKE conditions
            ' from the tab's fields, which are used to reload the grid below.
            Case "Query"
                iMode = 1
                m_sMainAnd = "And SNum='" & m_sSNum & "' " & gf_GetAndLikeCondition(TabTag)
            Case "Add"
                iMode = 2
                ' Add sets both Category and sAlias on the row found by SNum and Tags.
                sSqlCommit = "Update " & m_sTableName & " Set " & _
                            "Category=?," & _
                            "sAlias=? " & _
                            "Where SNum=? And " & _
                            "Tags=?"
            Case "Update"
                iMode = 3
                ' Update changes only the alias, so the category of an existing tag stays as it
                ' is.
                sSqlCommit = "Update " & m_sTableName & " Set " & _
                            "sAlias=? " & _
                            "Where SNum=? And " & _
                            "Tags=?"

                ' Saves the grid row being edited so that it can be reselected after the table is
                ' refreshed in place.
                iCurrentRow = m_iCurrentRow
                MainID.ReadOnly = False
        End Select


        '將DataTable資料存入資料庫
        If m_sAction = "Add" OrElse m_sAction = "Update" Then
            ' OleDb binds "?" markers by position, not by name. The parameters must therefore be
            ' added in the same order as the markers: Category (Add only), sAlias, SNum, Tags.
            cmdTagExist = New OleDbCommand(sSqlCommit, g_cnControl)
            If m_sAction = "Add" Then
                cmdTagExist.Parameters.AddWithValue("Category", Category.Text)
            End If
            cmdTagExist.Parameters.AddWithValue("sAlias", sAlias.Text)
            cmdTagExist.Parameters.AddWithValue("SNum", m_sSNum)
            cmdTagExist.Parameters.AddWithValue("Tags", Tags.Text)
            Try
                ' The affected-row count from ExecuteNonQuery is not kept. iCount is overwritten
                ' just below.
                iCount = cmdTagExist.ExecuteNonQuery

                Call gs_ReleaseLabelAlarm(TabTag)

                ' Counts how many rows with this key still match the grid's current filter m_sAnd.
                ' Single quotes in the key are doubled so the literal stays valid SQL. A count of
                ' 0 means the saved row would drop out of the visible list.
                sKey = m_objKey.Text
                'return rows count 
                iCount = gf_GetRowCount("Select Count(*) From " & m_sTableName & _
                                            " Where " & m_objKey.Name & "='" & Replace(sKey, "'", "''") & "' " & m_sAnd & " And SNum='" & m_sSNum & "'")

            Catch ex As Exception
                ' Any failure in the write or the count ends the commit here. The form stays in
                ' edit mode and the message from the exception is shown.
                m_objKey.Focus()
                MsgBox(ex.Message & Space(6), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATC")
                Exit Sub
            End Try
        End If

        DataGridView1.Enabled = True
        'Refresh Grid Content
        If m_sAction = "Query" Then
            ' Query reloads using the main filter and always starts at the first record.
            Call gs_FillDataTable(m_dtTable, DataGridView1, m_sSelectFrom & m_sAnd & m_sMainAnd & m_sOrderBy, m_iRowCount, True)
            m_iCurrentRow = 0
            Call gs_DisplayRecord(TabTag, lblRecordTag, m_dtTable, DataGridView1, m_iCurrentRow, m_iRowCount)
        ElseIf m_sAction = "Add" Then
            ' The row still matches the active filter, so the whole filtered list is reloaded and
            ' the row holding the key is found and selected again.
            If iCount > 0 Then
                Call gs_FillDataTable(m_dtTable, DataGridView1, m_sSelectFrom & m_sAnd & m_sOrderBy, m_iRowCount, True)
                iCurrentRow = gf_GetSelectedRow(DataGridView1, m_objKey, sKey)
                ' g_flgExitRowEnter is true only while the grid takes focus, and is reset right
                ' after the Focus call.
                g_flgExitRowEnter = True
                DataGridView1.Focus()
                g_flgExitRowEnter = False

                ' The current cell must sit on a visible column. The code tries columns 0, 1 and 2
                ' in turn and uses column 2 when the first two are hidden.
                If DataGridView1.Rows(iCurrentRow).Cells(0).Visible Then
                    DataGridView1.CurrentCell = DataGridView1(0, iCurrentRow)
                Else
                    If DataGridView1.Rows(iCurrentRow).Cells(1).Visible Then
                        DataGridView1.CurrentCell = DataGridView1(1, iCurrentRow)
                    Else
                        DataGridView1.CurrentCell = DataGridView1(2, iCurrentRow)
                    End If
                End If
                Call gs_DisplayRecord(TabTag, lblRecordTag, m_dtTable, DataGridView1, iCurrentRow, m_iRowCount)
            Else
                ' The row falls outside the current filter, so the filter is narrowed to that key
                ' alone and the grid shows just this one record as "1 / 1".
                m_sAnd = "And " & m_objKey.Name & "='" & Replace(sKey, "'", "''") & "'"
                Call gs_FillDataTable(m_dtTable, DataGridView1, m_sSelectFrom & m_sAnd, m_iRowCount, True)
                lblRecordTag.Text = LoadLangString("0215") & " : 1 / 1"
            End If
        ElseIf m_sAction = "Update" Then
            If iCount > 0 Then
                ' The edited values are written into the existing DataTable row instead of being
                ' fetched again, which keeps the saved row position valid.
                Call gs_UpdateDataTable(TabTag, m_dtTable, m_objKey)
                g_flgExitRowEnter = True
                DataGridView1.Focus()
                g_flgExitRowEnter = False
                m_iCurrentRow = iCurrentRow
                If DataGridView1.Rows(m_iCurrentRow).Cells(0).Visible Then
                    DataGridView1.CurrentCell = DataGridView1(0, m_iCurrentRow)
                Else
                    If DataGridView1.Rows(m_iCurrentRow).Cells(1).Visible Then
                        DataGridView1.CurrentCell = DataGridView1(1, m_iCurrentRow)
                    Else
                        DataGridView1.CurrentCell = DataGridView1(2, m_iCurrentRow)
                    End If
                End If
                Call gs_DisplayRecord(TabTag, lblRecordTag, m_dtTable, DataGridView1, m_iCurrentRow, m_iRowCount)
            Else
                m_sAnd = "And " & m_objKey.Name & "='" & Replace(sKey, "'", "''") & "'"
                Call gs_FillDataTable(m_dtTable, DataGridView1, m_sSelectFrom & m_sAnd, m_iRowCount, True)
            End If
        End If
        'Grid mapping AI,DI,.........
        Select Case iMode
            ' Runs only for Add (2) and Update (3). The flat f_arrTagIndexMapping table holds the
            ' families in consecutive blocks: I 0–255, Q 256–383, M 384–895, AI 896–959, AQ
            ' 960–991, AM 992–1503.
            Case 2, 3
                If Mid(Tags.Text, 1, 1) = "I" Then
                    ' Digital inputs fill the first block, so the position found here is used
                    ' directly as the f_arrTagDI slot.
                    For iTagIndex = 0 To 255
                        If f_arrTagIndexMapping(iTagIndex).Tags = Tags.Text Then
                            Exit For
                        End If
                    Next

                    ' Both the display copy (f_) and the database mirror (m_arrDB) get the same
                    ' values, so the two stay in step after the commit.
                    f_arrTagDI(iTagIndex).Tags = Tags.Text
                    f_arrTagDI(iTagIndex).Category = Category.Text
                    f_arrTagDI(iTagIndex).sAlias = sAlias.Text
                    m_arrDBTagDI(iTagIndex).Tags = Tags.Text
                    m_arrDBTagDI(iTagIndex).Category = Category.Text
                    m_arrDBTagDI(iTagIndex).sAlias = sAlias.Text
                    f_flgDigitalRefresh = True

                ElseIf Mid(Tags.Text, 1, 1) = "Q" Then
                    ' For the other families, the slot comes from the entry's Index field, not
                    ' from the scan position.
                    For iTagIndex = 256 To 383
                        If f_arrTagIndexMapping(iTagIndex).Tags = Tags.Text Then
                            iSub = f_arrTagIndexMapping(iTagIndex).Index
                            Exit For
                        End If
                    Next

                    ' Subtracting 257, one more than the block start, maps Index to a zero-based
                    ' slot: an Index of 257 gives f_arrTagDQ(0).
                    f_arrTagDQ(iSub - 257).Tags = Tags.Text
                    f_arrTagDQ(iSub - 257).Category = Category.Text
                    f_arrTagDQ(iSub - 257).sAlias = sAlias.Text
                    m_arrDBTagDQ(iSub - 257).Tags = Tags.Text
                    m_arrDBTagDQ(iSub - 257).Category = Category.Text
                    m_arrDBTagDQ(iSub - 257).sAlias = sAlias.Text
                    f_flgDigitalRefresh = True

                ElseIf Mid(Tags.Text, 1, 1) = "M" Then
                    ' Flag block: an Index of 385 gives f_arrTagDFlag(0).
                    For iTagIndex = 384 To 895
                        If f_arrTagIndexMapping(iTagIndex).Tags = Tags.Text Then
                            iSub = f_arrTagIndexMapping(iTagIndex).Index
                            Exit For
                        End If
                    Next

                    f_arrTagDFlag(iSub - 385).Tags = Tags.Text
                    f_arrTagDFlag(iSub - 385).Category = Category.Text
                    f_arrTagDFlag(iSub - 385).sAlias = sAlias.Text
                    m_arrDBTagDFlag(iSub - 385).Tags = Tags.Text
                    m_arrDBTagDFlag(iSub - 385).Category = Category.Text
                    m_arrDBTagDFlag(iSub - 385).sAlias = sAlias.Text
                    f_flgDigitalRefresh = True

                ElseIf Mid(Tags.Text, 1, 2) = "AI" Then
                    ' Analog inputs: an Index of 897 gives f_arrTagAI(0).
                    For iTagIndex = 896 To 959
                        If f_arrTagIndexMapping(iTagIndex).Tags = Tags.Text Then
                            iSub = f_arrTagIndexMapping(iTagIndex).Index
                            Exit For
                        End If
                    Next

                    f_arrTagAI(iSub - 897).Tags = Tags.Text
                    f_arrTagAI(iSub - 897).Category = Category.Text
                    f_arrTagAI(iSub - 897).sAlias = sAlias.Text
                    m_arrDBTagAI(iSub - 897).Tags = Tags.Text
                    m_arrDBTagAI(iSub - 897).Category = Category.Text
                    m_arrDBTagAI(iSub - 897).sAlias = sAlias.Text
                    ' Analog families raise f_flgAnalogRefresh, while I, Q and M raise
                    ' f_flgDigitalRefresh.
                    f_flgAnalogRefresh = True

                ElseIf Mid(Tags.Text, 1, 2) = "AQ" Then
                    ' Analog outputs: an Index of 961 gives f_arrTagAQ(0).
                    For iTagIndex = 960 To 991
                        If f_arrTagIndexMapping(iTagIndex).Tags = Tags.Text Then
                            iSub = f_arrTagIndexMapping(iTagIndex).Index
                            Exit For
                        End If
                    Next

                    f_arrTagAQ(iSub - 961).Tags = Tags.Text
                    f_arrTagAQ(iSub - 961).Category = Category.Text
                    f_arrTagAQ(iSub - 961).sAlias = sAlias.Text
                    m_arrDBTagAQ(iSub - 961).Tags = Tags.Text
                    m_arrDBTagAQ(iSub - 961).Category = Category.Text
                    m_arrDBTagAQ(iSub - 961).sAlias = sAlias.Text
                    f_flgAnalogRefresh = True

                ElseIf Mid(Tags.Text, 1, 2) = "AM" Then
                    ' Analog flags: an Index of 993 gives f_arrTagAFlag(0).
                    For iTagIndex = 992 To 1503
                        If f_arrTagIndexMapping(iTagIndex).Tags = Tags.Text Then
                            iSub = f_arrTagIndexMapping(iTagIndex).Index
                            Exit For
                        End If
                    Next

                    f_arrTagAFlag(iSub - 993).Tags = Tags.Text
                    f_arrTagAFlag(iSub - 993).Category = Category.Text
                    f_arrTagAFlag(iSub - 993).sAlias = sAlias.Text
                    m_arrDBTagAFlag(iSub - 993).Tags = Tags.Text
                    m_arrDBTagAFlag(iSub - 993).Category = Category.Text
                    m_arrDBTagAFlag(iSub - 993).sAlias = sAlias.Text
                    f_flgAnalogRefresh = True

                End If
        End Select

        ' Only a successful commit reaches this point. It puts the buttons and category filters
        ' back into browse mode and marks the all-tags grid for a reload.
        Call gs_SetControlsEnabled(TabTag, btnCommit, btnRollBack, True)
        cboMCateTag.Enabled = True
        cboSCateTag.Enabled = True
        m_flgRefreshGridAllTags = True
        ' Clearing m_sAction ends the edit session, so the next commit needs a new Add, Update or
        ' Query action to be chosen first.
        m_sAction = ""
        lblStatusTag.Text = LoadLangString("0153") & " : " & LoadLangString("0304")

    End Sub
End Class
