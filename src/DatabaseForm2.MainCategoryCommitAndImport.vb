Imports System.Data.OleDb

Partial Public Class DatabaseForm2
    Inherits System.Windows.Forms.Form

    Public f_flgRefreshDB1188 As Boolean

    '========
    '== Main Class
    '========
    '========
    '== Sub Class
    '========
    Private m_sSubStatus As String
    Private m_objSubKey As Object '//Sub Key Field

    Public f_sDatabaseFile As String


    '=========
    '== Variables
    '=========

    Protected WithEvents btnCommit1 As System.Windows.Forms.Button

    Private Sub btnCommit1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCommit1.Click
        Dim sSql As String = ""
        Dim cmd As OleDbCommand
        Dim drCheck As OleDbDataReader
        Dim flgRecordExisted As Boolean

        '++
        '++ A0114 - Check That Current Record Is Not In The DB
        '++
        If m_sMainAction = "Add" Then
            sSql = "Select * From " & m_sMainTableName _
                 & " Where SNum=?" _
                 & " And MDesc =?"
        Else
            If m_sMainAction = "Update" Then
                sSql = "Select * From " & m_sMainTableName _
                     & " Where SNum=?" _
                     & " And MainID <> ?" _
                     & " And MDesc =?"
            Else
                If m_sMainAction = "Query" Then GoTo goto_B1
            End If
        End If
        cmd = New OleDbCommand(sSql, g_cnControl)
        cmd.Parameters.AddWithValue("@SNum", If(m_sSNum, ""))
        If m_sMainAction = "Update" Then cmd.Parameters.AddWithValue("@MainID", MainID.Text)
        cmd.Parameters.AddWithValue("@MDesc", Trim(MDesc.Text))
        drCheck = cmd.ExecuteReader
        If drCheck.HasRows = True Then
            flgRecordExisted = True
        End If
        drCheck.Close()

        If flgRecordExisted = True Then
            If frmMainMDI.f_sLanguage = "Eng" Then
                sSql = MDesc.Text & " " & LoadLangString("9058") & " " & LoadLangString("0211")
            Else
                sSql = MDesc.Text & " " & LoadLangString("9058") & LoadLangString("0211")
            End If
            MsgBox(sSql & Space(6), MsgBoxStyle.Exclamation, "ATC")
            Exit Sub
        End If
goto_B1:
        gs_TrimControls(grpMainClass)

        '++
        '++ Check Required Fields
        '++
        If m_sMainAction = "Add" Or m_sMainAction = "Update" Then
            If MDesc.Text = "" Then
                MDesc.Focus()
                MsgBox(LoadLangString("0310") & Space(6), MsgBoxStyle.Exclamation, "ATC")
                Exit Sub
            End If
        End If


        '++
        '++ A0115 - (Edit / Add) Record To DB
        '++
        Dim iMainAction As Integer
        Dim iNewMainCurrentRow As Integer
        Dim AddNewRowId As Integer
        sSql = ""

        Dim sTmpSelectedID As String
        sTmpSelectedID = MDesc.Text

        '//Update Command
        Select Case m_sMainAction
            Case "Query"
                iMainAction = 1
                m_sMainAnd = "And SNum='" & m_sSNum & "' " _
                           & gf_GetAndLikeCondition(grpMainClass)
            Case "Add"
                iMainAction = 2
                sSql = "Insert Into " & m_sMainTableName _
                     & " Values(?,?,?)"
            Case "Update"
                iMainAction = 3
                sSql = "Update " & m_sMainTableName _
                     & " Set MDesc=?" _
                     & " Where SNum=?" _
                     & " And MainID=?"
                iNewMainCurrentRow = m_iMainCurrentRow
                MainID.ReadOnly = False
        End Select

        '//Execute Command
        Dim obj As String = ""
        If m_sMainAction = "Add" Or m_sMainAction = "Update" Then
            cmd = New OleDbCommand(sSql, g_cnControl)
            If m_sMainAction = "Add" Then
                cmd.Parameters.AddWithValue("@SNum", If(m_sSNum, ""))
                cmd.Parameters.AddWithValue("@MainID", MainID.Text)
                cmd.Parameters.AddWithValue("@MDesc", MDesc.Text)
            Else
                cmd.Parameters.AddWithValue("@MDesc", MDesc.Text)
                cmd.Parameters.AddWithValue("@SNum", If(m_sSNum, ""))
                cmd.Parameters.AddWithValue("@MainID", MainID.Text)
            End If
            Try
                AddNewRowId = cmd.ExecuteNonQuery

                gs_ReleaseLabelAlarm(grpMainClass)

                '++
                '++ Check RowID Added Or Not(+ve No) Or Updated Or Not
                '++
                obj = m_objMainKey.Text

                AddNewRowId = gf_GetRowCount("Select Count(*) From " & m_sMainTableName _
                             & " Where " & m_objMainKey.Name & "='" & Replace(obj, "'", "''") & "' " _
                             & m_sMainAnd _
                             & " And SNum='" & m_sSNum & "'")
            Catch ex As Exception
                '++
                '++ It's for index(Unique) field
                '++
                m_objMainKey.Focus()
                MsgBox(ex.Message & Space(6), MsgBoxStyle.Exclamation, "ATC")
                Exit Sub
            End Try
        End If

        '++
        '++ A1083 - Refresh Table DB(System) According To Condition
        '++
        GridCategoryMain.Enabled = True

        If m_sMainAction = "Query" Then
            gs_FillDataTable(m_dtMainTable, GridCategoryMain, m_sMainSelectFrom & m_sMainAnd & m_sMainOrderBy, m_iMainRowCount, True)
            m_iMainCurrentRow = 0

            '++
            '++ A1076 - Display Current Record No & Highlight
            '++
            gs_DisplayRecord(grpMainClass, lblMainRecord, m_dtMainTable, GridCategoryMain, m_iMainCurrentRow, m_iMainRowCount)

            '++
            '++ Refresh Offence Class According To Definition Class
            '++
            gs_FillDataTable(m_dtSubTable, GridCategorySub, GetSubQuery(""), m_iSubRowCount, True)
            m_iSubCurrentRow = 0

            '++
            '++ A1076 - Display Current Record No
            '++
            gs_DisplayRecord(grpSubClass, lblSubRecord, m_dtSubTable, GridCategorySub, m_iSubCurrentRow, m_iSubRowCount)
        ElseIf m_sMainAction = "Add" Then
            If AddNewRowId > 0 Then
                gs_FillDataTable(m_dtMainTable, GridCategoryMain, m_sMainSelectFrom & m_sMainAnd & m_sMainOrderBy, m_iMainRowCount, True)
                iNewMainCurrentRow = gf_GetSelectedRow(GridCategoryMain, m_objMainKey, obj)

                GridCategoryMain.Focus()
                If GridCategoryMain.Rows(iNewMainCurrentRow).Cells(0).Visible = True Then
                    GridCategoryMain.CurrentCell = GridCategoryMain(0, iNewMainCurrentRow)
                ElseIf GridCategoryMain.Rows(iNewMainCurrentRow).Cells(1).Visible = True Then
                    GridCategoryMain.CurrentCell = GridCategoryMain(1, iNewMainCurrentRow)
                Else
                    GridCategoryMain.CurrentCell = GridCategoryMain(2, iNewMainCurrentRow)
                End If


                gs_DisplayRecord(grpMainClass, lblMainRecord, m_dtMainTable, GridCategoryMain, iNewMainCurrentRow, m_iMainRowCount)
            Else
                m_sMainAnd = "And " & m_objMainKey.Name & "='" & Replace(obj, "'", "''") & "'"
                gs_FillDataTable(m_dtMainTable, GridCategoryMain, m_sMainSelectFrom & m_sMainAnd, m_iMainRowCount, True)
                lblMainRecord.Text = LoadLangString("0215") & " : 1 / 1"
            End If

            '++
            '++ Refresh Offence Class According To Definition Class
            '++
            gs_FillDataTable(m_dtSubTable, GridCategorySub, GetSubQuery(""), m_iSubRowCount, True)
            m_iSubCurrentRow = 0

            '++
            '++ A1076 - Display Current Record No
            '++
            gs_DisplayRecord(grpSubClass, lblSubRecord, m_dtSubTable, GridCategorySub, m_iSubCurrentRow, m_iSubRowCount)
        ElseIf m_sMainAction = "Update" Then
            If AddNewRowId > 0 Then

                gs_UpdateDataTable(grpMainClass, m_dtMainTable, m_objMainKey)
                GridCategoryMain.Focus()
                m_iMainCurrentRow = iNewMainCurrentRow

                If GridCategoryMain.Rows(m_iMainCurrentRow).Cells(0).Visible = True Then
                    GridCategoryMain.CurrentCell = GridCategoryMain(0, m_iMainCurrentRow)
                ElseIf GridCategoryMain.Rows(m_iMainCurrentRow).Cells(1).Visible = True Then
                    GridCategoryMain.CurrentCell = GridCategoryMain(1, m_iMainCurrentRow)
                Else
                    GridCategoryMain.CurrentCell = GridCategoryMain(2, m_iMainCurrentRow)
                End If

                gs_FillDataTable(m_dtMainTable, GridCategoryMain, m_sMainSelectFrom & m_sMainAnd & m_sMainOrderBy, m_iMainRowCount, True)
                gs_DisplayRecord(grpMainClass, lblMainRecord, m_dtMainTable, GridCategoryMain, m_iMainCurrentRow, m_iMainRowCount)
            Else
                m_sMainAnd = "And " & m_objMainKey.Name & "='" & Replace(obj, "'", "''") & "'"
                gs_FillDataTable(m_dtMainTable, GridCategoryMain, m_sMainSelectFrom & m_sMainAnd, m_iMainRowCount, True)
                gs_FillDataTable(m_dtSubTable, GridCategorySub, GetSubQuery(""), m_iSubRowCount, True)
            End If
        End If


        '++
        '++ A1082 - Highlight The Concerned Record
        '++
        Dim indx As Integer
        If AddNewRowId > 0 Then
            For indx = 0 To GridCategoryMain.Rows.Count - 1
                If GridCategoryMain.Rows(indx).Cells(2).Value = sTmpSelectedID Then
                    m_iMainCurrentRow = indx
                    GridCategoryMain.FirstDisplayedScrollingRowIndex = indx
                    gs_DisplayRecord(grpMainClass, lblMainRecord, m_dtMainTable, GridCategoryMain, m_iMainCurrentRow, m_iMainRowCount)
                    Exit For
                End If
            Next
        End If

        '++
        '++ A1074 - Inhibit / Uninhibit Data Entry Fields
        '++
        grpMainClass.Enabled = True
        grpSubClass.Enabled = True
        gs_SetControlsEnabled(grpMainClass, btnCommit1, btnRollBack1, True)


        '++
        '++ A1073 - Change Main Action To "" And Activate Main Maintainance Sub
        '++
        m_sMainAction = ""
        lblMainStatus.Text = LoadLangString("0153") & " : " & LoadLangString("0304")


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
    End Sub
    Private Sub btnRollBack1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRollBack1.Click
        ' "When Current Main Action Is Add/Query And Class Is Changed
        ' "The Sub Records Is Still For First Definition Class. So Rollback
        If m_sMainAction = "Add" Or m_sMainAction = "Query" Then
            '++
            '++ A1078 & A1071 - Refresh Offence Class According To Definition Class & Activate Control
            '++
            If GridCategorySub.RowCount > 0 Then
                gs_DisplayRecord(grpSubClass, lblSubRecord, m_dtSubTable, GridCategorySub, m_iSubCurrentRow, m_iSubRowCount)
            Else
                gs_ClearControls(grpSubClass)
            End If

            Dim indx As Integer
            For indx = 0 To GridCategorySub.RowCount - 1
                GridCategorySub.Rows(indx).Visible = True
            Next
        End If

        '++
        '++ A1073 - Change Main Action To "" And Activate Main Maintainance Sub
        '++
        m_sMainAction = ""
        m_objMainKey.ReadOnly = False
        lblMainStatus.Text = LoadLangString("0153") & " : " & LoadLangString("0304")

        '++
        '++ A1074 - Inhibit / Uninhibit Data Entry Fields
        '++
        GridCategoryMain.Enabled = True
        gs_ReleaseLabelAlarm(grpMainClass)
        gs_SetControlsEnabled(grpMainClass, btnCommit1, btnRollBack1, True)


        grpSubClass.Enabled = True

        '++
        '++ A1076 - Display Current Record No
        '++
        ' "Also Highlight The Current Record
        If GridCategoryMain.RowCount > 0 Then
            gs_DisplayRecord(grpMainClass, lblMainRecord, m_dtMainTable, GridCategoryMain, m_iMainCurrentRow, m_iMainRowCount)
        Else
            gs_ClearControls(grpMainClass)
        End If
    End Sub
    Private Sub btnImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImport.Click
        Dim dlgFile As OpenFileDialog

        If m_flgWriteToDB = True Then
            MsgBox(LoadLangString("9046") & Space(6) & vbNewLine & LoadLangString("9049"), MsgBoxStyle.Exclamation, "ATC")
            Exit Sub
        End If

        If TimerRealTime.Enabled = True Then
            MsgBox(LoadLangString("9047") & Space(6) & vbNewLine & LoadLangString("9049"), MsgBoxStyle.Exclamation, "ATC")
            Exit Sub
        End If

        dlgFile = OpenCategoryFile
        dlgFile.Title = LoadLangString("9016")
        dlgFile.AddExtension = True
        dlgFile.Filter = "Access Files(*.mdb)|*.mdb"
        dlgFile.FileName = m_sCategoryFile
        If dlgFile.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub

        If Replace(dlgFile.FileName, Application.StartupPath & "/", Application.StartupPath & "\") = f_sDatabaseFile Then
            MsgBox(LoadLangString("9050") & Space(6), MsgBoxStyle.Exclamation, "ATC")
            Exit Sub
        Else
            m_sCategoryFile = dlgFile.FileName
        End If
        dlgFile = Nothing

        f_flgRefreshDB1188 = False

        TimerMonitor.Enabled = False
        TimerDisplay.Enabled = False

        frmCategoryFile.f_sFormName = Me.Name
        frmCategoryFile.f_sNum = m_sSNum
        frmCategoryFile.f_sType = "2"
        frmCategoryFile.f_sFileName = m_sCategoryFile
        frmCategoryFile.ShowDialog()

        TimerMonitor.Enabled = True
        TimerDisplay.Enabled = True

        If f_flgRefreshDB1188 = False Then Exit Sub

        ResetCategory()

        '//Refresh Pens
        SetHistPens()
        If m_flgTabRTTrendLoaded Then SetRealPens()

        btnQuery1_Click(sender, e)

        btnCommit1_Click(sender, e)


    End Sub
    Private Sub btnFirst2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFirst2.Click
        If m_iSubRowCount = 0 Then Exit Sub

        m_iSubCurrentRow = 0
        gs_DisplayRecord(grpSubClass, lblSubRecord, m_dtSubTable, GridCategorySub, m_iSubCurrentRow, m_iSubRowCount)
        GridCategorySub.FirstDisplayedScrollingRowIndex = 0
    End Sub
    Private Sub btnPrevious2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevious2.Click
        If m_iSubRowCount = 0 OrElse m_iSubCurrentRow = 0 Then Exit Sub

        m_iSubCurrentRow -= 1

        gs_DisplayRecord(grpSubClass, lblSubRecord, m_dtSubTable, GridCategorySub, m_iSubCurrentRow, m_iSubRowCount)

        If m_iSubCurrentRow < GridCategorySub.FirstDisplayedScrollingRowIndex Then
            GridCategorySub.FirstDisplayedScrollingRowIndex -= 1
        End If
    End Sub
    Private Sub btnNext2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext2.Click
        If m_iSubRowCount = 0 OrElse m_iSubCurrentRow = m_iSubRowCount - 1 Then Exit Sub

        m_iSubCurrentRow += 1

        gs_DisplayRecord(grpSubClass, lblSubRecord, m_dtSubTable, GridCategorySub, m_iSubCurrentRow, m_iSubRowCount)

        If m_iSubCurrentRow > GridCategorySub.DisplayedRowCount(True) + GridCategorySub.FirstDisplayedScrollingRowIndex - 1 Then
            GridCategorySub.FirstDisplayedScrollingRowIndex += 1
        End If
    End Sub
    Private Sub btnLast2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLast2.Click
        If m_iSubRowCount = 0 Then Exit Sub

        m_iSubCurrentRow = m_iSubRowCount - 1
        gs_DisplayRecord(grpSubClass, lblSubRecord, m_dtSubTable, GridCategorySub, m_iSubCurrentRow, m_iSubRowCount)
        GridCategorySub.FirstDisplayedScrollingRowIndex = GridCategorySub.Rows.Count - 1
    End Sub
    Private Sub btnQuery2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQuery2.Click
        If GridCategoryMain.RowCount = 0 Then Exit Sub

        gs_SetActionLayout(grpSubClass, lblSubStatus, m_objSubKey, btnCommit2, btnRollBack2, m_sSubAction, "Query", m_sSubStatus, "Query", GridCategorySub)
        grpMainClass.Enabled = False
        m_iGridSelected = 2
    End Sub
End Class
