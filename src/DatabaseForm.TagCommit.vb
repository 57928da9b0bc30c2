Partial Public Class DatabaseForm
    Inherits Form

    Private Sub btnCommit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCommit.Click
        Dim Index As Integer
        Dim Index1 As Integer
        Dim objRow As Integer
        Dim iKeyRows As Integer
        Dim objTempCommand As OleDb.OleDbCommand
        Dim objTempDataReader As OleDb.OleDbDataReader
        Dim objFileName As String
        Dim objSQLQuery As String
        Dim objSQLCommit As String
        Dim sCategory As String
        Dim strMsg As String
        Dim ex As Exception
        Dim iForeColor As Integer


        gs_TrimControls(TabTag)
        If m_sAction = "Add" Or m_sAction = "Update" Then
            '**************************************************************
            'Modification Log
            'Date: 2004/11/10
            'To solve the screen picture and I/O Driver Tagname Validation mismatch problem
            '**************************************************************
            If Tags.Text = "" Then
                Tags.Focus()
                MsgBox(LoadLangString("0309") & Space(6), MsgBoxStyle.Exclamation, "Tag Database")
                Exit Sub
            ElseIf Mid(Tags.Text, 1, 1) = "I" Then
                If Not (IsNumeric(Mid(Tags.Text, 2)) And (Val(Mid(Tags.Text, 2)) >= 0 And Val(Mid(Tags.Text, 2)) <= 255 And Val(Mid(Tags.Text, 2)) = Int(Val(Mid(Tags.Text, 2))))) Then
                    Tags.Focus()
                    MsgBox(LoadLangString("9052") & " 0 ~ 255" & Space(6), MsgBoxStyle.Exclamation, "Tag Database")
                    Exit Sub
                Else
                    Tags.Text = "I" & Val(Mid(Tags.Text, 2))
                End If
            ElseIf Mid(Tags.Text, 1, 1) = "Q" Then
                If Not (IsNumeric(Mid(Tags.Text, 2)) And (Val(Mid(Tags.Text, 2)) >= 0 And Val(Mid(Tags.Text, 2)) <= 127 And Val(Mid(Tags.Text, 2)) = Int(Val(Mid(Tags.Text, 2))))) Then
                    Tags.Focus()
                    MsgBox(LoadLangString("9053") & " 0 ~ 127" & Space(6), MsgBoxStyle.Exclamation, "Tag Database")
                    Exit Sub
                Else
                    Tags.Text = "Q" & Val(Mid(Tags.Text, 2))
                End If
            ElseIf Mid(Tags.Text, 1, 1) = "M" Then
                If Not (IsNumeric(Mid(Tags.Text, 2)) And (Val(Mid(Tags.Text, 2)) >= 0 And Val(Mid(Tags.Text, 2)) <= 511 And Val(Mid(Tags.Text, 2)) = Int(Val(Mid(Tags.Text, 2))))) Then
                    Tags.Focus()
                    MsgBox(LoadLangString("9054") & " 0 ~ 511" & Space(6), MsgBoxStyle.Exclamation, "Tag Database")
                    Exit Sub
                Else
                    Tags.Text = "M" & Val(Mid(Tags.Text, 2))
                End If
            ElseIf Mid(Tags.Text, 1, 2) = "AI" Then
                If Not (IsNumeric(Mid(Tags.Text, 3)) And (Val(Mid(Tags.Text, 3)) >= 0 And Val(Mid(Tags.Text, 3)) <= 63 And Val(Mid(Tags.Text, 3)) = Int(Val(Mid(Tags.Text, 3))))) Then
                    Tags.Focus()
                    MsgBox(LoadLangString("9055") & " 0 ~ 63" & Space(6), MsgBoxStyle.Exclamation, "Tag Database")
                    Exit Sub
                Else
                    Tags.Text = "AI" & Val(Mid(Tags.Text, 3))
                End If
            ElseIf Mid(Tags.Text, 1, 2) = "AQ" Then
                If Not (IsNumeric(Mid(Tags.Text, 3)) And (Val(Mid(Tags.Text, 3)) >= 0 And Val(Mid(Tags.Text, 3)) <= 31 And Val(Mid(Tags.Text, 3)) = Int(Val(Mid(Tags.Text, 3))))) Then
                    Tags.Focus()
                    MsgBox(LoadLangString("9056") & " 0 ~ 31" & Space(6), MsgBoxStyle.Exclamation, "Tag Database")
                    Exit Sub
                Else
                    Tags.Text = "AQ" & Val(Mid(Tags.Text, 3))
                End If
            ElseIf Mid(Tags.Text, 1, 2) = "AM" Then
                If Not (IsNumeric(Mid(Tags.Text, 3)) And (Val(Mid(Tags.Text, 3)) >= 0 And Val(Mid(Tags.Text, 3)) <= 511 And Val(Mid(Tags.Text, 3)) = Int(Val(Mid(Tags.Text, 3))))) Then
                    Tags.Focus()
                    MsgBox(LoadLangString("9057") & " 0 ~ 511" & Space(6), MsgBoxStyle.Exclamation, "Tag Database")
                    Exit Sub
                Else
                    Tags.Text = "AM" & Val(Mid(Tags.Text, 3))
                End If
            Else
                strMsg = ""
                strMsg = LoadLangString("9051") & Space(6) & vbCrLf & vbCrLf
                strMsg = strMsg & DigitalInputCategory & " : " & "I0~I255" & vbCrLf
                strMsg = strMsg & DigitalOutputCategory & " : " & "Q0~Q127" & vbCrLf
                strMsg = strMsg & DigitalFlagCategory & " : " & "M0~M511" & vbCrLf
                strMsg = strMsg & AnalogInputCategory & " : " & "AI0~AI63" & vbCrLf
                strMsg = strMsg & AnalogOutputCategory & " : " & "AQ0~AQ31" & vbCrLf
                strMsg = strMsg & AnalogFlagCategory & " : " & "AM0~AM511" & Space(6)
                MsgBox(strMsg, MsgBoxStyle.Exclamation, "Tag Database")
                Exit Sub
            End If
            If sAlias.Text = "" Then
                sAlias.Focus()
                MsgBox(LoadLangString("0317") & Space(6), MsgBoxStyle.Exclamation, "Tag Database")
                Exit Sub
            End If
        End If

        If m_sAction = "Add" Then
            objSQLQuery = "Select Category From TagName Where SNum=? And Tags=?"
            objTempCommand = New OleDb.OleDbCommand(objSQLQuery, g_cnControl)
            objTempCommand.Parameters.AddWithValue("@SNum", m_sSNum)
            objTempCommand.Parameters.AddWithValue("@Tags", Tags.Text)
            objTempDataReader = objTempCommand.ExecuteReader()
            sCategory = ""
            If objTempDataReader.Read() Then sCategory = objTempDataReader("Category").ToString
            If sCategory <> "" Then
                objTempDataReader.Close()
                'Modification Log
                'For standardising Register Tag Number
                'and Changing Tag Length
                'Date : 24/11/2004
                objSQLQuery = "Select MDesc, SDesc From CategoryPrimary CP, CategorySecondary CS " & _
                                "Where CP.SNum=? And CS.SNum=?" & " And " & _
                                "CP.MainID=CS.MainID " & "And CP.MainID=? And CS.SubID=?"
                objTempCommand = New OleDb.OleDbCommand(objSQLQuery, g_cnControl)
                objTempCommand.Parameters.AddWithValue("@PrimarySNum", m_sSNum)
                objTempCommand.Parameters.AddWithValue("@SecondarySNum", m_sSNum)
                objTempCommand.Parameters.AddWithValue("@MainID", Mid(sCategory, 1, 4))
                objTempCommand.Parameters.AddWithValue("@SubID", Mid(sCategory, 5, 4))
                objTempDataReader = objTempCommand.ExecuteReader()
                objTempDataReader.Read()
                MsgBox(Tags.Text & " " & LoadLangString("9058") & " " & objTempDataReader("MDesc").ToString & " - " & _
                            objTempDataReader("SDesc").ToString & Space(6), MsgBoxStyle.Exclamation, "Tag Database")
                objTempDataReader.Close()
                Tags.Focus()
                Exit Sub
            Else
                objTempDataReader.Close()
            End If
        End If
        objFileName = ""
        objSQLCommit = ""
        Select Case m_sAction
            Case "Query"
                iForeColor = 1
                m_sMainAnd = "And SNum='" & m_sSNum & "' " & gf_GetAndLikeCondition(TabTag)
            Case "Add"
                iForeColor = 2
                objSQLCommit = "Update " & m_sTableName & " Set " & _
                                "Category=?," & _
                                "sAlias=? " & _
                                "Where SNum=? And " & _
                                "Tags=?"
            Case "Update"
                iForeColor = 3
                objSQLCommit = "Update " & m_sTableName & " Set " & _
                                "sAlias=? " & _
                                "Where SNum=? And " & _
                                "Tags=?"
                objRow = m_iCurrentRow
                MainID.ReadOnly = False
        End Select
        If m_sAction = "Add" Or m_sAction = "Update" Then
            objSQLCommit = Replace(objSQLCommit, "'", "rOjeFfCk")
            objSQLCommit = Replace(objSQLCommit, "jAvICkYnE", "'")
            objSQLCommit = Replace(objSQLCommit, "rOjeFfCk", "''")

            objTempCommand = New OleDb.OleDbCommand(objSQLCommit, g_cnControl)
            If m_sAction = "Add" Then objTempCommand.Parameters.AddWithValue("@Category", Category.Text)
            objTempCommand.Parameters.AddWithValue("@sAlias", sAlias.Text)
            objTempCommand.Parameters.AddWithValue("@SNum", m_sSNum)
            objTempCommand.Parameters.AddWithValue("@Tags", Tags.Text)
            Try
                iKeyRows = objTempCommand.ExecuteNonQuery()
                gs_ReleaseLabelAlarm(TabTag)
                objFileName = m_objKey.Text
                iKeyRows = gf_GetRowCount("Select Count(*) From " & m_sTableName _
                    & " Where " & m_objKey.Name & "='" & Replace(objFileName, "'", "''") & "' " & m_sAnd _
                    & " And SNum='" & m_sSNum & "'")

            Catch ex
                m_objKey.Focus()
                MsgBox(ex.Message & Space(6), MsgBoxStyle.Exclamation, "Tag Database")
                Exit Sub
            End Try
        End If
        DataGridView1.Enabled = True
        If m_sAction = "Query" Then
            gs_FillDataTable(m_dtTable, DataGridView1, m_sSelectFrom & m_sAnd & m_sMainAnd & m_sOrderBy, m_iRowCount, True)
            m_iCurrentRow = 0
            gs_DisplayRecord(TabTag, lblRecordTag, m_dtTable, DataGridView1, m_iCurrentRow, m_iRowCount)
        ElseIf m_sAction = "Add" Then
            If iKeyRows > 0 Then
                gs_FillDataTable(m_dtTable, DataGridView1, m_sSelectFrom & m_sAnd & m_sOrderBy, m_iRowCount, True)
                Index = gf_GetSelectedRow(DataGridView1, m_objKey, objFileName)
                g_flgExitRowEnter = True
                DataGridView1.Focus()
                g_flgExitRowEnter = False
                If DataGridView1.Rows(Index).Cells(0).Visible = True Then
                    DataGridView1.CurrentCell = DataGridView1.Item(0, Index)
                ElseIf DataGridView1.Rows(Index).Cells(1).Visible = True Then
                    DataGridView1.CurrentCell = DataGridView1.Item(1, Index)
                Else
                    DataGridView1.CurrentCell = DataGridView1.Item(2, Index)
                End If
                gs_DisplayRecord(TabTag, lblRecordTag, m_dtTable, DataGridView1, Index, m_iRowCount)
            Else
                m_sAnd = "And " & m_objKey.Name & "='" & Replace(objFileName, "'", "''") & "'"
                gs_FillDataTable(m_dtTable, DataGridView1, m_sSelectFrom & m_sAnd, m_iRowCount, True)
                lblRecordTag.Text = LoadLangString("0215") & " : 1 / 1"
            End If
        ElseIf m_sAction = "Update" Then
            If iKeyRows > 0 Then
                gs_UpdateDataTable(TabTag, m_dtTable, m_objKey)
                g_flgExitRowEnter = True
                DataGridView1.Focus()
                g_flgExitRowEnter = False
                m_iCurrentRow = objRow
                If DataGridView1.Rows(m_iCurrentRow).Cells(0).Visible = True Then
                    DataGridView1.CurrentCell = DataGridView1.Item(0, m_iCurrentRow)
                ElseIf DataGridView1.Rows(m_iCurrentRow).Cells(1).Visible = True Then
                    DataGridView1.CurrentCell = DataGridView1.Item(1, m_iCurrentRow)
                Else
                    DataGridView1.CurrentCell = DataGridView1.Item(2, m_iCurrentRow)
                End If
                gs_DisplayRecord(TabTag, lblRecordTag, m_dtTable, DataGridView1, m_iCurrentRow, m_iRowCount)
            Else
                m_sAnd = "And " & m_objKey.Name & "='" & Replace(objFileName, "'", "''") & "'"
                gs_FillDataTable(m_dtTable, DataGridView1, m_sSelectFrom & m_sAnd, m_iRowCount, True)
            End If
        End If

        If iForeColor = 2 Or iForeColor = 3 Then
            If Mid(Tags.Text, 1, 1) = "I" Then
                For Index = 0 To 255
                    If f_arrTagIndexMapping(Index).Tags = Tags.Text Then
                        Exit For
                    End If
                Next

                ' DI
                f_arrTagDI(Index).Tags = Tags.Text
                f_arrTagDI(Index).Category = Category.Text
                f_arrTagDI(Index).sAlias = sAlias.Text
                m_arrDBTagDI(Index).Tags = Tags.Text
                m_arrDBTagDI(Index).Category = Category.Text
                m_arrDBTagDI(Index).sAlias = sAlias.Text
                f_flgDigitalRefresh = True
            ElseIf Mid(Tags.Text, 1, 1) = "Q" Then
                For Index = 256 To 383
                    If f_arrTagIndexMapping(Index).Tags = Tags.Text Then
                        Index1 = f_arrTagIndexMapping(Index).Index
                        Exit For
                    End If
                Next

                ' DO
                f_arrTagDQ(Index1 - 257).Tags = Tags.Text
                f_arrTagDQ(Index1 - 257).Category = Category.Text
                f_arrTagDQ(Index1 - 257).sAlias = sAlias.Text
                m_arrDBTagDQ(Index1 - 257).Tags = Tags.Text
                m_arrDBTagDQ(Index1 - 257).Category = Category.Text
                m_arrDBTagDQ(Index1 - 257).sAlias = sAlias.Text
                f_flgDigitalRefresh = True
            ElseIf Mid(Tags.Text, 1, 1) = "M" Then
                For Index = 384 To 895
                    If f_arrTagIndexMapping(Index).Tags = Tags.Text Then
                        Index1 = f_arrTagIndexMapping(Index).Index
                        Exit For
                    End If
                Next

                'DF
                f_arrTagDFlag(Index1 - 385).Tags = Tags.Text
                f_arrTagDFlag(Index1 - 385).Category = Category.Text
                f_arrTagDFlag(Index1 - 385).sAlias = sAlias.Text
                m_arrDBTagDFlag(Index1 - 385).Tags = Tags.Text
                m_arrDBTagDFlag(Index1 - 385).Category = Category.Text
                m_arrDBTagDFlag(Index1 - 385).sAlias = sAlias.Text
                f_flgDigitalRefresh = True
            ElseIf Mid(Tags.Text, 1, 2) = "AI" Then
                For Index = 896 To 959
                    If f_arrTagIndexMapping(Index).Tags = Tags.Text Then
                        Index1 = f_arrTagIndexMapping(Index).Index
                        Exit For
                    End If
                Next
                ' AI
                f_arrTagAI(Index1 - 897).Tags = Tags.Text
                f_arrTagAI(Index1 - 897).Category = Category.Text
                f_arrTagAI(Index1 - 897).sAlias = sAlias.Text
                m_arrDBTagAI(Index1 - 897).Tags = Tags.Text
                m_arrDBTagAI(Index1 - 897).Category = Category.Text
                m_arrDBTagAI(Index1 - 897).sAlias = sAlias.Text
                f_flgAnalogRefresh = True
            ElseIf Mid(Tags.Text, 1, 2) = "AQ" Then
                For Index = 960 To 991
                    If f_arrTagIndexMapping(Index).Tags = Tags.Text Then
                        Index1 = f_arrTagIndexMapping(Index).Index
                        Exit For
                    End If
                Next
                ' AO
                f_arrTagAQ(Index1 - 961).Tags = Tags.Text
                f_arrTagAQ(Index1 - 961).Category = Category.Text
                f_arrTagAQ(Index1 - 961).sAlias = sAlias.Text
                m_arrDBTagAQ(Index1 - 961).Tags = Tags.Text
                m_arrDBTagAQ(Index1 - 961).Category = Category.Text
                m_arrDBTagAQ(Index1 - 961).sAlias = sAlias.Text
                f_flgAnalogRefresh = True
            ElseIf Mid(Tags.Text, 1, 2) = "AM" Then
                For Index = 992 To 1503
                    If f_arrTagIndexMapping(Index).Tags = Tags.Text Then
                        Index1 = f_arrTagIndexMapping(Index).Index
                        Exit For
                    End If
                Next
                'AF
                f_arrTagAFlag(Index1 - 993).Tags = Tags.Text
                f_arrTagAFlag(Index1 - 993).Category = Category.Text
                f_arrTagAFlag(Index1 - 993).sAlias = sAlias.Text
                m_arrDBTagAFlag(Index1 - 993).Tags = Tags.Text
                m_arrDBTagAFlag(Index1 - 993).Category = Category.Text
                m_arrDBTagAFlag(Index1 - 993).sAlias = sAlias.Text
                f_flgAnalogRefresh = True
            End If
        End If

        gs_SetControlsEnabled(TabTag, btnCommit, btnRollBack, 1)


        cboMCateTag.Enabled = True
        cboSCateTag.Enabled = True
        m_flgRefreshGridAllTags = True
        m_sAction = ""
        lblStatusTag.Text = LoadLangString("0153") & " : " & LoadLangString("0304")
    End Sub

End Class
