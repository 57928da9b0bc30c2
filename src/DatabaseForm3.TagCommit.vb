' Commits the tag tab's pending action, which m_sAction holds as "Query", "Add" or "Update". For
' Add and Update it checks and normalizes the tag address and requires an alias. It refuses an Add
' when the tag already has a category, then writes Category and/or sAlias to the existing database
' row through a parameterized OleDb command. It then reloads or patches the grid and copies the
' new values into the in-memory tag arrays for that address family. Query only builds a filter and
' reloads the grid, and every early exit leaves m_sAction unchanged.
Imports System.Data.OleDb

Partial Public Class DatabaseForm3
    Inherits Form

    ''' <summary>
    ''' Steps run in a fixed order: trim, validate, check the category, run the SQL, recount by key,
    ''' refresh the grid, mirror into the arrays, then reset the tab. Each failed check shows a
    ''' message and exits before anything later runs.
    ''' </summary>
    Private Sub btnCommit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCommit.Click
        Dim i_Index As Integer
        Dim i_Temp As Integer
        Dim i_RowNo As Integer
        Dim cmd As OleDb.OleDbCommand
        Dim dr As OleDb.OleDbDataReader
        Dim s_Key As String
        Dim s_SQLQuery As String
        Dim s_SQLCmd As String
        Dim i_Loop As Integer
        Dim s_Temp As String
        Dim Err As Exception
        Dim iReturn As Integer
        Dim i_Len As Integer

        ' Runs before any check reads Tags.Text or sAlias.Text, so the checks below see the
        ' processed values.
        Call gs_TrimControls(TabTag)

        If m_sAction = "Add" Or m_sAction = "Update" Then
            'Check Format
            i_Len = Len(Tags.Text)
            ' Single-letter prefixes are tested before the two- and three-letter ones. This works
            ' because no longer prefix starts with I, Q or M: RM and RAM start with R, and AI, AQ
            ' and AM start with A. "RAM5" skips the RM test because its first two characters are
            ' "RA".
            If Tags.Text = "" Then
                Tags.Focus()
                Call MsgBox(LoadLangString("0309") & Space(6), MsgBoxStyle.Exclamation, "ATC")
                Exit Sub
            ElseIf Mid(Tags.Text, 1, 1) = "I" Then
                ' Each branch requires the rest of the text to be numeric, inside the family's
                ' range and whole. "I1.5" fails the Int comparison, and a bare "I" fails because
                ' the remainder is empty and not numeric.
                If Not IsNumeric(Mid(Tags.Text, 2)) OrElse Val(Mid(Tags.Text, 2)) < 0 OrElse Val(Mid(Tags.Text, 2)) > 255 OrElse Val(Mid(Tags.Text, 2)) <> Int(Val(Mid(Tags.Text, 2))) Then
                    Tags.Focus()
                    Call MsgBox(LoadLangString("9052") & " 0 ~ 255" & Space(6), MsgBoxStyle.Exclamation, "ATC")
                    Exit Sub
                Else
                    ' Rewrites the tag in canonical form, so "I007" becomes "I7". Later lookups
                    ' and SQL compare against this exact text.
                    Tags.Text = "I" & Val(Mid(Tags.Text, 2))
                End If
            ElseIf Mid(Tags.Text, 1, 1) = "Q" Then
                If Not IsNumeric(Mid(Tags.Text, 2)) OrElse Val(Mid(Tags.Text, 2)) < 0 OrElse Val(Mid(Tags.Text, 2)) > 127 OrElse Val(Mid(Tags.Text, 2)) <> Int(Val(Mid(Tags.Text, 2))) Then
                    Tags.Focus()
                    Call MsgBox(LoadLangString("9053") & " 0 ~ 127" & Space(6), MsgBoxStyle.Exclamation, "ATC")
                    Exit Sub
                Else
                    Tags.Text = "Q" & Val(Mid(Tags.Text, 2))
                End If
            ElseIf Mid(Tags.Text, 1, 1) = "M" Then
                If Not IsNumeric(Mid(Tags.Text, 2)) OrElse Val(Mid(Tags.Text, 2)) < 0 OrElse Val(Mid(Tags.Text, 2)) > 511 OrElse Val(Mid(Tags.Text, 2)) <> Int(Val(Mid(Tags.Text, 2))) Then
                    Tags.Focus()
                    Call MsgBox(LoadLangString("9054") & " 0 ~ 511" & Space(6), MsgBoxStyle.Exclamation, "ATC")
                    Exit Sub
                Else
                    Tags.Text = "M" & Val(Mid(Tags.Text, 2))
                End If
            ElseIf Mid(Tags.Text, 1, 2) = "RM" Then
                ' RM shares message 9054 with M but allows only 0 to 255.
                If Not IsNumeric(Mid(Tags.Text, 3)) OrElse Val(Mid(Tags.Text, 3)) < 0 OrElse Val(Mid(Tags.Text, 3)) > 255 OrElse Val(Mid(Tags.Text, 3)) <> Int(Val(Mid(Tags.Text, 3))) Then
                    Tags.Focus()
                    Call MsgBox(LoadLangString("9054") & " 0 ~ 255" & Space(6), MsgBoxStyle.Exclamation, "ATC")
                    Exit Sub
                Else
                    Tags.Text = "RM" & Val(Mid(Tags.Text, 3))
                End If
            ElseIf Mid(Tags.Text, 1, 2) = "AI" Then
                If Not IsNumeric(Mid(Tags.Text, 3)) OrElse Val(Mid(Tags.Text, 3)) < 0 OrElse Val(Mid(Tags.Text, 3)) > 63 OrElse Val(Mid(Tags.Text, 3)) <> Int(Val(Mid(Tags.Text, 3))) Then
                    Tags.Focus()
                    Call MsgBox(LoadLangString("9055") & " 0 ~ 63" & Space(6), MsgBoxStyle.Exclamation, "ATC")
                    Exit Sub
                Else
                    Tags.Text = "AI" & Val(Mid(Tags.Text, 3))
                End If
            ElseIf Mid(Tags.Text, 1, 2) = "AQ" Then
                If Not IsNumeric(Mid(Tags.Text, 3)) OrElse Val(Mid(Tags.Text, 3)) < 0 OrElse Val(Mid(Tags.Text, 3)) > 31 OrElse Val(Mid(Tags.Text, 3)) <> Int(Val(Mid(Tags.Text, 3))) Then
                    Tags.Focus()
                    Call MsgBox(LoadLangString("9056") & " 0 ~ 31" & Space(6), MsgBoxStyle.Exclamation, "ATC")
                    Exit Sub
                Else
                    Tags.Text = "AQ" & Val(Mid(Tags.Text, 3))
                End If
            ElseIf Mid(Tags.Text, 1, 2) = "AM" Then
                If Not IsNumeric(Mid(Tags.Text, 3)) OrElse Val(Mid(Tags.Text, 3)) < 0 OrElse Val(Mid(Tags.Text, 3)) > 511 OrElse Val(Mid(Tags.Text, 3)) <> Int(Val(Mid(Tags.Text, 3))) Then
                    Tags.Focus()
                    Call MsgBox(LoadLangString("9057") & " 0 ~ 511" & Space(6), MsgBoxStyle.Exclamation, "ATC")
                    Exit Sub
                Else
                    Tags.Text = "AM" & Val(Mid(Tags.Text, 3))
                End If
            ElseIf Mid(Tags.Text, 1, 3) = "RAM" Then
                If Not IsNumeric(Mid(Tags.Text, 4)) OrElse Val(Mid(Tags.Text, 4)) < 0 OrElse Val(Mid(Tags.Text, 4)) > 255 OrElse Val(Mid(Tags.Text, 4)) <> Int(Val(Mid(Tags.Text, 4))) Then
                    Tags.Focus()
                    Call MsgBox(LoadLangString("9057") & " 0 ~ 255" & Space(6), MsgBoxStyle.Exclamation, "ATC")
                    Exit Sub
                Else
                    Tags.Text = "RAM" & Val(Mid(Tags.Text, 4))
                End If

            Else
                ' Any other prefix gets a message listing all eight accepted forms. M and RM share
                ' the digital flag label, and AM and RAM share the analog flag label.
                s_Temp = ""
                s_Temp = LoadLangString("9051") & Space(6) & vbCrLf & vbCrLf
                s_Temp = s_Temp & _digitalInputLabel & " : I0~I255" & vbCrLf
                s_Temp = s_Temp & _digitalOutputLabel & " : Q0~Q127" & vbCrLf
                s_Temp = s_Temp & _digitalFlagLabel & " : M0~M511" & vbCrLf
                s_Temp = s_Temp & _digitalFlagLabel & " : RM0~RM255" & vbCrLf
                s_Temp = s_Temp & _analogInputLabel & " : AI0~AI63" & vbCrLf
                s_Temp = s_Temp & _analogOutputLabel & " : AQ0~AQ31" & vbCrLf
                s_Temp = s_Temp & _analogFlagLabel & " : AM0~AM511" & vbCrLf
                s_Temp = s_Temp & _analogFlagLabel & " : RAM0~RAM255" & Space(6)
                Call MsgBox(s_Temp, MsgBoxStyle.Exclamation, "ATC")
                Exit Sub
            End If

            ' An alias is required for both Add and Update.
            If sAlias.Text = "" Then
                sAlias.Focus()
                Call MsgBox(LoadLangString("0317") & Space(6), MsgBoxStyle.Exclamation, "ATC")
                Exit Sub
            End If

        End If

        'Insure the category is correct
        If m_sAction = "Add" Then
            ' Add never creates a row. The tag's row must already exist for this SNum, and by now
            ' Tags.Text holds only a prefix and digits.
            s_SQLQuery = "Select Category From TagName Where SNum='" & m_sSNum & "' And Tags='" & Tags.Text & "'"

            cmd = New OleDb.OleDbCommand(s_SQLQuery, g_cnControl)
            dr = cmd.ExecuteReader()
            Call dr.Read()

            ' The return of Read is not checked, and Category is read from the current row. An
            ' empty value means the tag is free to be categorized.
            s_Temp = dr("Category").ToString
            If s_Temp <> "" Then
                Call dr.Close()
                ' A stored Category is split into MainID and SubID. For example, "00120034" gives
                ' MainID "0012" and SubID "0034", and both tables are matched on the same SNum.
                s_SQLQuery = "Select MDesc, SDesc From CategoryPrimary CP, CategorySecondary CS Where CP.SNum='" & m_sSNum & "' And CS.SNum='" & m_sSNum & "' And CP.MainID=CS.MainID And CP.MainID='" & Mid(s_Temp, 1, 4) & "' And CS.SubID='" & Mid(s_Temp, 5, 4) & "'"

                cmd = New OleDb.OleDbCommand(s_SQLQuery, g_cnControl)
                dr = cmd.ExecuteReader()
                Call dr.Read()

                ' Tells the user which main and sub category the tag already belongs to, then
                ' abandons the commit with nothing written.
                Call MsgBox(Tags.Text & " " & LoadLangString("9058") & " " & dr("MDesc").ToString & " - " & dr("SDesc").ToString & Space(6), MsgBoxStyle.Exclamation, "ATC")
                Call dr.Close()
                Call Tags.Focus()
                Exit Sub
            Else
                Call dr.Close()
            End If
        End If


        s_Key = ""
        s_SQLCmd = ""

        Select Case m_sAction
            'Prepare SQL Script
            Case "Query"
                ' i_Temp records the action for the array-mirroring step near the end, where 1
                ' means that step is skipped.
                i_Temp = 1
                ' Stored for the grid reload below, where it is appended after m_sAnd and before
                ' m_sOrderBy.
                m_sMainAnd = "And SNum='" & m_sSNum & "' " & gf_GetAndLikeCondition(TabTag)
            Case "Add"
                i_Temp = 2
                ' Add does not insert a row. It sets Category and sAlias on the row that
                ' already exists for this SNum and tag. The values are passed as parameters.
                s_SQLCmd = "Update " & m_sTableName & " Set Category=?,sAlias=? Where SNum=? And Tags=?"

            Case "Update"
                i_Temp = 3

                ' Update changes only the alias, so the stored Category is left as it is.
                s_SQLCmd = "Update " & m_sTableName & " Set sAlias=? Where SNum=? And Tags=?"

                ' Kept so the same grid row can be reselected after the update.
                i_RowNo = m_iCurrentRow
                MainID.ReadOnly = False

        End Select

        If m_sAction = "Add" Or m_sAction = "Update" Then
            'Add escape charactors
            s_SQLCmd = Replace(s_SQLCmd, "'", "rOjeFfCk")
            s_SQLCmd = Replace(s_SQLCmd, "jAvICkYnE", "'")
            s_SQLCmd = Replace(s_SQLCmd, "rOjeFfCk", "''")

            ' OleDb binds "?" placeholders by position, not by name, so the Add calls must follow
            ' the placeholder order. Category is added only for Add because only the Add statement
            ' starts with Category=?.
            cmd = New OleDb.OleDbCommand(s_SQLCmd, g_cnControl)
            If m_sAction = "Add" Then cmd.Parameters.AddWithValue("@Category", Category.Text)
            cmd.Parameters.AddWithValue("@sAlias", sAlias.Text)
            cmd.Parameters.AddWithValue("@SNum", m_sSNum)
            cmd.Parameters.AddWithValue("@Tags", Tags.Text)
            Try
                ' The affected-row count stored here is overwritten two lines later.
                iReturn = cmd.ExecuteNonQuery
                Call gs_ReleaseLabelAlarm(TabTag)

                s_Key = m_objKey.Text
                ' iReturn becomes the number of rows whose key column equals m_objKey.Text under
                ' m_sAnd and this SNum. The grid step below uses this count to choose between a
                ' full reload (above zero) and a grid narrowed to that key.
                iReturn = gf_GetRowCount("Select Count(*) From " & m_sTableName & " Where " & m_objKey.Name & "='" & Replace(s_Key, "'", "''") & "' " & m_sAnd & " And SNum='" & m_sSNum & "'")
            Catch Err
                ' On any database error the user sees the exception text and the handler exits.
                ' The controls are not re-enabled and m_sAction stays set.
                m_objKey.Focus()
                Call MsgBox(Err.Message & Space(6), MsgBoxStyle.Exclamation, "ATC")
                Exit Sub
            End Try


        End If

        DataGridView1.Enabled = True

        Select Case m_sAction
            Case "Query"
                ' Query reloads with its new filter and shows the first row.
                Call gs_FillDataTable(m_dtTable, DataGridView1, m_sSelectFrom & m_sAnd & m_sMainAnd & m_sOrderBy, m_iRowCount, True)
                m_iCurrentRow = 0
                Call gs_DisplayRecord(TabTag, lblRecordTag, m_dtTable, DataGridView1, m_iCurrentRow, m_iRowCount)

            Case "Add"
                If iReturn > 0 Then
                    ' Add reloads without m_sMainAnd, so an earlier query filter is dropped.
                    ' gf_GetSelectedRow then supplies the grid row for s_Key.
                    Call gs_FillDataTable(m_dtTable, DataGridView1, m_sSelectFrom & m_sAnd & m_sOrderBy, m_iRowCount, True)
                    i_Loop = gf_GetSelectedRow(DataGridView1, m_objKey, s_Key)
                    ' g_flgExitRowEnter is raised only for the duration of the Focus call.
                    g_flgExitRowEnter = True
                    DataGridView1.Focus()
                    g_flgExitRowEnter = False

                    ' The current cell is put in the first visible one of columns 0 to 2, because
                    ' a DataGridView throws when CurrentCell is set to a cell in a hidden column.
                    If DataGridView1.Rows(i_Loop).Cells(0).Visible = True Then
                        DataGridView1.CurrentCell = DataGridView1.Item(0, i_Loop)
                    ElseIf DataGridView1.Rows(i_Loop).Cells(1).Visible = True Then
                        DataGridView1.CurrentCell = DataGridView1.Item(1, i_Loop)
                    Else
                        DataGridView1.CurrentCell = DataGridView1.Item(2, i_Loop)
                    End If

                    Call gs_DisplayRecord(TabTag, lblRecordTag, m_dtTable, DataGridView1, i_Loop, m_iRowCount)
                Else
                    ' When no row matches the key, m_sAnd is replaced by a filter on that key
                    ' alone and the counter label is set to 1 / 1.
                    m_sAnd = "And " & m_objKey.Name & "='" & Replace(s_Key, "'", "''") & "'"
                    Call gs_FillDataTable(m_dtTable, DataGridView1, m_sSelectFrom & m_sAnd, m_iRowCount, True)
                    lblRecordTag.Text = LoadLangString("0215") & " : " & "1" & " / " & "1"
                End If


            Case "Update"
                If iReturn > 0 Then
                    ' Update calls gs_UpdateDataTable instead of refilling the table. It then
                    ' reselects the row saved in i_RowNo, using the same visible-column rule as
                    ' Add.
                    Call gs_UpdateDataTable(TabTag, m_dtTable, m_objKey)

                    g_flgExitRowEnter = True
                    DataGridView1.Focus()
                    g_flgExitRowEnter = False
                    m_iCurrentRow = i_RowNo

                    If DataGridView1.Rows(m_iCurrentRow).Cells(0).Visible = True Then
                        DataGridView1.CurrentCell = DataGridView1.Item(0, m_iCurrentRow)
                    ElseIf DataGridView1.Rows(m_iCurrentRow).Cells(1).Visible = True Then
                        DataGridView1.CurrentCell = DataGridView1.Item(1, m_iCurrentRow)
                    Else
                        DataGridView1.CurrentCell = DataGridView1.Item(2, m_iCurrentRow)
                    End If

                    Call gs_DisplayRecord(TabTag, lblRecordTag, m_dtTable, DataGridView1, m_iCurrentRow, m_iRowCount)
                Else
                    ' A zero count narrows the grid to the key, as Add does, but leaves the
                    ' counter label alone.
                    m_sAnd = "And " & m_objKey.Name & "='" & Replace(s_Key, "'", "''") & "'"
                    Call gs_FillDataTable(m_dtTable, DataGridView1, m_sSelectFrom & m_sAnd, m_iRowCount, True)
                End If

        End Select

        ' Only Add (2) and Update (3) mirror the committed values into both the f_ arrays and the
        ' m_arrDB arrays, chosen by the tag's prefix. The prefix tests run in the same order as
        ' the validation above.
        Select Case i_Temp
            Case 2, 3

                If Mid(Tags.Text, 1, 1) = "I" Then
                    For i_Index = 0 To 255
                        If f_arrTagIndexMapping(i_Index).Tags = Tags.Text Then
                            Exit For
                        End If
                    Next

                    f_arrTagDI(i_Index).Tags = Tags.Text
                    f_arrTagDI(i_Index).Category = Category.Text
                    f_arrTagDI(i_Index).sAlias = sAlias.Text

                    m_arrDBTagDI(i_Index).Tags = Tags.Text
                    m_arrDBTagDI(i_Index).Category = Category.Text
                    m_arrDBTagDI(i_Index).sAlias = sAlias.Text

                    ' Marks the digital view for refresh; the analog branches set
                    ' f_flgAnalogRefresh instead.
                    f_flgDigitalRefresh = True

                ElseIf Mid(Tags.Text, 1, 1) = "Q" Then
                    ' Q tags are searched in mapping entries 256 to 383, which holds 128 entries
                    ' for Q0 to Q127. The entry's Index, minus 257, is the slot, so Index 257 maps
                    ' to slot 0 and 384 to slot 127. i_Temp is reused here to hold that Index.
                    For i_Index = 256 To 383
                        If f_arrTagIndexMapping(i_Index).Tags = Tags.Text Then
                            i_Temp = f_arrTagIndexMapping(i_Index).Index
                            Exit For
                        End If
                    Next


                    f_arrTagDQ(i_Temp - 257).Tags = Tags.Text
                    f_arrTagDQ(i_Temp - 257).Category = Category.Text
                    f_arrTagDQ(i_Temp - 257).sAlias = sAlias.Text

                    m_arrDBTagDQ(i_Temp - 257).Tags = Tags.Text
                    m_arrDBTagDQ(i_Temp - 257).Category = Category.Text
                    m_arrDBTagDQ(i_Temp - 257).sAlias = sAlias.Text

                    f_flgDigitalRefresh = True

                ElseIf Mid(Tags.Text, 1, 1) = "M" Then
                    ' Each remaining family scans its own contiguous block, sized to its validated
                    ' range. M uses 384 to 895, which is 512 entries, and subtracts one more than
                    ' the block start from Index.
                    For i_Index = 384 To 895
                        If f_arrTagIndexMapping(i_Index).Tags = Tags.Text Then
                            i_Temp = f_arrTagIndexMapping(i_Index).Index
                            Exit For
                        End If
                    Next

                    f_arrTagDFlag(i_Temp - 385).Tags = Tags.Text
                    f_arrTagDFlag(i_Temp - 385).Category = Category.Text
                    f_arrTagDFlag(i_Temp - 385).sAlias = sAlias.Text

                    m_arrDBTagDFlag(i_Temp - 385).Tags = Tags.Text
                    m_arrDBTagDFlag(i_Temp - 385).Category = Category.Text
                    m_arrDBTagDFlag(i_Temp - 385).sAlias = sAlias.Text

                    f_flgDigitalRefresh = True

                ElseIf Mid(Tags.Text, 1, 2) = "RM" Then
                    ' RM uses block 896 to 1151, which is 256 entries, and the slot is Index minus
                    ' 897.
                    For i_Index = 896 To 1151
                        If f_arrTagIndexMapping(i_Index).Tags = Tags.Text Then
                            i_Temp = f_arrTagIndexMapping(i_Index).Index
                            Exit For
                        End If
                    Next

                    f_arrTagDFlagRM(i_Temp - 897).Tags = Tags.Text
                    f_arrTagDFlagRM(i_Temp - 897).Category = Category.Text
                    f_arrTagDFlagRM(i_Temp - 897).sAlias = sAlias.Text

                    m_arrDBTagDFlagRM(i_Temp - 897).Tags = Tags.Text
                    m_arrDBTagDFlagRM(i_Temp - 897).Category = Category.Text
                    m_arrDBTagDFlagRM(i_Temp - 897).sAlias = sAlias.Text

                    f_flgDigitalRefresh = True

                ElseIf Mid(Tags.Text, 1, 2) = "AI" Then
                    ' AI uses block 1152 to 1215, which is 64 entries, and the slot is Index minus
                    ' 1153.
                    For i_Index = 1152 To 1215
                        If f_arrTagIndexMapping(i_Index).Tags = Tags.Text Then
                            i_Temp = f_arrTagIndexMapping(i_Index).Index
                            Exit For
                        End If
                    Next

                    f_arrTagAI(i_Temp - 1153).Tags = Tags.Text
                    f_arrTagAI(i_Temp - 1153).Category = Category.Text
                    f_arrTagAI(i_Temp - 1153).sAlias = sAlias.Text

                    m_arrDBTagAI(i_Temp - 1153).Tags = Tags.Text
                    m_arrDBTagAI(i_Temp - 1153).Category = Category.Text
                    m_arrDBTagAI(i_Temp - 1153).sAlias = sAlias.Text

                    f_flgAnalogRefresh = True

                ElseIf Mid(Tags.Text, 1, 2) = "AQ" Then
                    ' AQ uses block 1216 to 1247, which is 32 entries, and the slot is Index minus
                    ' 1217.
                    For i_Index = 1216 To 1247
                        If f_arrTagIndexMapping(i_Index).Tags = Tags.Text Then
                            i_Temp = f_arrTagIndexMapping(i_Index).Index
                            Exit For
                        End If
                    Next

                    f_arrTagAQ(i_Temp - 1217).Tags = Tags.Text
                    f_arrTagAQ(i_Temp - 1217).Category = Category.Text
                    f_arrTagAQ(i_Temp - 1217).sAlias = sAlias.Text

                    m_arrDBTagAQ(i_Temp - 1217).Tags = Tags.Text
                    m_arrDBTagAQ(i_Temp - 1217).Category = Category.Text
                    m_arrDBTagAQ(i_Temp - 1217).sAlias = sAlias.Text

                    f_flgAnalogRefresh = True

                ElseIf Mid(Tags.Text, 1, 2) = "AM" Then
                    ' AM uses block 1248 to 1759, which is 512 entries, and the slot is Index
                    ' minus 1249.
                    For i_Index = 1248 To 1759
                        If f_arrTagIndexMapping(i_Index).Tags = Tags.Text Then
                            i_Temp = f_arrTagIndexMapping(i_Index).Index
                            Exit For
                        End If
                    Next

                    f_arrTagAFlag(i_Temp - 1249).Tags = Tags.Text
                    f_arrTagAFlag(i_Temp - 1249).Category = Category.Text
                    f_arrTagAFlag(i_Temp - 1249).sAlias = sAlias.Text

                    m_arrDBTagAFlag(i_Temp - 1249).Tags = Tags.Text
                    m_arrDBTagAFlag(i_Temp - 1249).Category = Category.Text
                    m_arrDBTagAFlag(i_Temp - 1249).sAlias = sAlias.Text

                    f_flgAnalogRefresh = True

                ElseIf Mid(Tags.Text, 1, 3) = "RAM" Then
                    ' RAM uses block 1760 to 2015, which is 256 entries, and the slot is Index
                    ' minus 1761.
                    For i_Index = 1760 To 2015
                        If f_arrTagIndexMapping(i_Index).Tags = Tags.Text Then
                            i_Temp = f_arrTagIndexMapping(i_Index).Index
                            Exit For
                        End If
                    Next

                    f_arrTagAFlagRAM(i_Temp - 1761).Tags = Tags.Text
                    f_arrTagAFlagRAM(i_Temp - 1761).Category = Category.Text
                    f_arrTagAFlagRAM(i_Temp - 1761).sAlias = sAlias.Text

                    m_arrDBTagAFlagRAM(i_Temp - 1761).Tags = Tags.Text
                    m_arrDBTagAFlagRAM(i_Temp - 1761).Category = Category.Text
                    m_arrDBTagAFlagRAM(i_Temp - 1761).sAlias = sAlias.Text

                    f_flgAnalogRefresh = True


                End If
        End Select

        ' Only reached after a completed commit, which returns the tab to its browsing state.
        Call gs_SetControlsEnabled(TabTag, btnCommit, btnRollBack, True)

        cboMCateTag.Enabled = True
        cboSCateTag.Enabled = True

        ' Flags the all-tags grid for a reload.
        m_flgRefreshGridAllTags = True
        ' Clearing the action ends the pending Add, Update or Query, so a further click finds no
        ' action to commit.
        m_sAction = ""
        lblStatusTag.Text = LoadLangString("0153") & " : " & LoadLangString("0304")
    End Sub

End Class
