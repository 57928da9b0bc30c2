Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports System.Management

Partial Public Class DatabaseForm3
    Inherits System.Windows.Forms.Form

#Region "Variables for CategoryMain request"
    'For Category Main request
    'For Category Sub request
#End Region

    Protected WithEvents btnCommit2 As System.Windows.Forms.Button
    Protected WithEvents btnRollBack1 As System.Windows.Forms.Button
    Protected WithEvents btnCommit1 As System.Windows.Forms.Button

    Private Sub btnCommit1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCommit1.Click
        Dim flgExist As Boolean
        Dim iCurrentRow As Integer
        Dim objCommand As OleDbCommand
        Dim objMainReader As OleDbDataReader
        Dim sSQL As String = ""
        Dim sKey As String
        Dim iFor As Integer
        Dim iRow As Integer
        Dim iActionFlag As Integer
        Dim sMDesc As String

        If m_sMainAction = "Add" Then
            sSQL = "Select * From " & m_sMainTableName & " Where SNum=? And MDesc =?"
        ElseIf m_sMainAction = "Update" Then
            sSQL = "Select * From " & m_sMainTableName & " Where SNum=? And MainID <> ? And MDesc =?"
        ElseIf m_sMainAction = "Query" Then
            GoTo NormalQuery
        End If

        'Check the existing
        objCommand = New OleDbCommand(sSQL, g_cnControl)
        objCommand.Parameters.AddWithValue("@SNum", m_sSNum)
        If m_sMainAction = "Update" Then
            objCommand.Parameters.AddWithValue("@MainID", MainID.Text)
        End If
        objCommand.Parameters.AddWithValue("@MDesc", Trim(MDesc.Text))
        objMainReader = objCommand.ExecuteReader()
        If objMainReader.HasRows() = True Then
            flgExist = True
        End If
        objMainReader.Close()

        If flgExist = True Then
            If frmMainMDI.f_sLanguage = "Eng" Then sSQL = MDesc.Text & " " & LoadLangString("9058") & " " & LoadLangString("0211") _
            Else sSQL = MDesc.Text & " " & LoadLangString("9058") & LoadLangString("0211")
            MsgBox(sSQL & Space(6), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATC")
            Exit Sub
        End If

NormalQuery:
        gs_TrimControls(grpMainClass)

        'Check same Category item
        If m_sMainAction = "Add" Or m_sMainAction = "Update" Then
            If MDesc.Text = "" Then
                MDesc.Focus()
                MsgBox(LoadLangString("0310") & Space(6), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATC")
                Exit Sub
            End If
        End If

        'Execute add, update, or modify action
        sSQL = ""
        sMDesc = MDesc.Text
        Select Case m_sMainAction
            Case "Query"
                iActionFlag = 1
                m_sMainAnd = "And SNum='" & m_sSNum & "' " & gf_GetAndLikeCondition(grpMainClass)
            Case "Add"
                iActionFlag = 2
                sSQL = "Insert Into " & m_sMainTableName & " Values(?,?,?)"
            Case "Update"
                iActionFlag = 3
                sSQL = "Update " & m_sMainTableName & " Set" & " MDesc=?" & " Where" & " SNum=? And MainID=?"
                iCurrentRow = m_iMainCurrentRow
                MainID.ReadOnly = False 'fill the main ID(new) to database
        End Select

        'Add, update, or modify record in the database
        sKey = ""
        If m_sMainAction = "Add" Or m_sMainAction = "Update" Then
            objCommand = New OleDbCommand(sSQL, g_cnControl)
            If m_sMainAction = "Add" Then
                objCommand.Parameters.AddWithValue("@SNum", m_sSNum)
                objCommand.Parameters.AddWithValue("@MainID", MainID.Text)
                objCommand.Parameters.AddWithValue("@MDesc", MDesc.Text)
            Else
                objCommand.Parameters.AddWithValue("@MDesc", MDesc.Text)
                objCommand.Parameters.AddWithValue("@SNum", m_sSNum)
                objCommand.Parameters.AddWithValue("@MainID", MainID.Text)
            End If
            Try
                iFor = objCommand.ExecuteNonQuery()
                gs_ReleaseLabelAlarm(grpMainClass)
                sKey = m_objMainKey.Text
                iFor = gf_GetRowCount("Select Count(*) From " & m_sMainTableName & " Where " & m_objMainKey.Name & "='" & _
                    Replace(sKey, "'", "''") & "' " & m_sMainAnd & " And SNum='" & m_sSNum & "'")
            Catch ex As Exception
                m_objMainKey.Focus()
                MsgBox(ex.Message & Space(6), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATC")
                Exit Sub
            End Try
        End If

        'Redisplay the Category field after refreshing the database
        GridCategoryMain.Enabled = True
        If m_sMainAction = "Query" Then
            gs_FillDataTable(m_dtMainTable, GridCategoryMain, m_sMainSelectFrom & m_sMainAnd & m_sMainOrderBy, m_iMainRowCount, True)
            m_iMainCurrentRow = 0
            gs_DisplayRecord(grpMainClass, lblMainRecord, m_dtMainTable, GridCategoryMain, m_iMainCurrentRow, m_iMainRowCount)
            gs_FillDataTable(m_dtSubTable, GridCategorySub, GetSubQuery(""), m_iSubRowCount, True)
            m_iSubCurrentRow = 0
            gs_DisplayRecord(grpSubClass, lblSubRecord, m_dtSubTable, GridCategorySub, m_iSubCurrentRow, m_iSubRowCount)
        Else
            If m_sMainAction = "Add" Then
                'Display the new main class have been added successfully
                If iFor > 0 Then
                    gs_FillDataTable(m_dtMainTable, GridCategoryMain, m_sMainSelectFrom & m_sMainAnd & m_sMainOrderBy, m_iMainRowCount, True)
                    iRow = gf_GetSelectedRow(GridCategoryMain, m_objMainKey, sKey)
                    GridCategoryMain.Focus()
                    If GridCategoryMain.Rows(iRow).Cells(0).Visible = True Then
                        GridCategoryMain.CurrentCell = GridCategoryMain(0, iRow)
                    ElseIf GridCategoryMain.Rows(iRow).Cells(1).Visible = True Then
                        GridCategoryMain.CurrentCell = GridCategoryMain(1, iRow)
                    Else
                        GridCategoryMain.CurrentCell = GridCategoryMain(2, iRow)
                    End If
                    gs_DisplayRecord(grpMainClass, lblMainRecord, m_dtMainTable, GridCategoryMain, iRow, m_iMainRowCount)
                Else
                    m_sMainAnd = "And " & m_objMainKey.Name & "='" & Replace(sKey, "'", "''") & "'"
                    gs_FillDataTable(m_dtMainTable, GridCategoryMain, m_sMainSelectFrom & m_sMainAnd, m_iMainRowCount, True)
                    lblMainRecord.Text = LoadLangString("0215") & " : 1 / 1"
                End If
                gs_FillDataTable(m_dtSubTable, GridCategorySub, GetSubQuery(""), m_iSubRowCount, True)
                m_iSubCurrentRow = 0
                gs_DisplayRecord(grpSubClass, lblSubRecord, m_dtSubTable, GridCategorySub, m_iSubCurrentRow, m_iSubRowCount)
            ElseIf m_sMainAction = "Update" Then
                'Display the main class have modified successfully
                If iFor > 0 Then
                    gs_UpdateDataTable(grpMainClass, m_dtMainTable, m_objMainKey)
                    GridCategoryMain.Focus()
                    m_iMainCurrentRow = iCurrentRow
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
                    m_sMainAnd = "And " & m_objMainKey.Name & "='" & Replace(sKey, "'", "''") & "'"
                    gs_FillDataTable(m_dtMainTable, GridCategoryMain, m_sMainSelectFrom & m_sMainAnd, m_iMainRowCount, True)
                    gs_FillDataTable(m_dtSubTable, GridCategorySub, GetSubQuery(""), m_iSubRowCount, True)
                End If
            End If
        End If

        If iFor > 0 Then
            For iFor = 0 To GridCategoryMain.Rows.Count - 1
                If GridCategoryMain.Rows(iFor).Cells(2).Value = sMDesc Then
                    m_iMainCurrentRow = iFor
                    GridCategoryMain.FirstDisplayedScrollingRowIndex = iFor
                    gs_DisplayRecord(grpMainClass, lblMainRecord, m_dtMainTable, GridCategoryMain, m_iMainCurrentRow, m_iMainRowCount)
                    Exit For
                End If
            Next
        End If

        grpMainClass.Enabled = True
        grpSubClass.Enabled = True
        gs_SetControlsEnabled(grpMainClass, btnCommit1, btnRollBack1, True)
        m_sMainAction = ""
        lblMainStatus.Text = LoadLangString("0153") & " : " & LoadLangString("0304")

        'Variables for main and sub initial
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

    Private Sub btnRollBack1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRollBack1.Click
        Dim iFor As Integer

        If m_sMainAction = "Add" Or m_sMainAction = "Query" Then
            If GridCategorySub.RowCount > 0 Then
                gs_DisplayRecord(grpSubClass, lblSubRecord, m_dtSubTable, GridCategorySub, m_iSubCurrentRow, m_iSubRowCount)
            Else
                gs_ClearControls(grpSubClass)
            End If
            For iFor = 0 To GridCategorySub.RowCount - 1
                GridCategorySub.Rows(iFor).Visible = True
            Next
        End If
        m_sMainAction = ""
        m_objMainKey.ReadOnly = False
        lblMainStatus.Text = LoadLangString("0153") & " : " & LoadLangString("0304")

        GridCategoryMain.Enabled = True

        gs_ReleaseLabelAlarm(grpMainClass)
        gs_SetControlsEnabled(grpMainClass, btnCommit1, btnRollBack1, True)
        grpSubClass.Enabled = True
        If GridCategoryMain.RowCount > 0 Then
            gs_DisplayRecord(grpMainClass, lblMainRecord, m_dtMainTable, GridCategoryMain, m_iMainCurrentRow, m_iMainRowCount)
        Else
            gs_ClearControls(grpMainClass)
        End If
    End Sub

    Private Sub btnImport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnImport.Click

        Dim dlgOpenFile As OpenFileDialog

        'Check has package receive, open com port or not
        If m_flgWriteToDB = True Then
            MsgBox(LoadLangString("9046") & Space(6) & vbCrLf & LoadLangString("9049"), _
                   MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "ATC")
            Exit Sub
        ElseIf TimerRealTime.Enabled = True Then
            MsgBox(LoadLangString("9047") & Space(6) & vbCrLf & LoadLangString("9049"), _
                   MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "ATC")
            Exit Sub
        End If

        dlgOpenFile = OpenCategoryFile
        With dlgOpenFile
            .Title = LoadLangString("9016")
            .AddExtension = True
            .Filter = "Access Files(*.mdb)|*.mdb"
            .FileName = m_sCategoryFile
            If .ShowDialog = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If
            If Replace(.FileName, Application.StartupPath & "/", Application.StartupPath & "\") = f_sDatabaseFile Then
                MsgBox(LoadLangString("9050") & Space(6), MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "ATC")
                Exit Sub
            Else
                m_sCategoryFile = .FileName
            End If
        End With
        dlgOpenFile = Nothing

        f_flgRefreshDB1188 = False
        TimerMonitor.Enabled = False
        TimerDisplay.Enabled = False

        'Pass the variable to windows form CategoryFile
        frmCategoryFile.f_sFormName = Me.Name
        frmCategoryFile.f_sNum = m_sSNum
        frmCategoryFile.f_sType = "2"
        frmCategoryFile.f_sFileName = m_sCategoryFile
        frmCategoryFile.ShowDialog()

        TimerMonitor.Enabled = True
        TimerDisplay.Enabled = True

        'Check refresh category database successfully
        If f_flgRefreshDB1188 = False Then Exit Sub

        'Redisplay category
        ResetCategory()
        SetHistPens()
        If m_flgTabRTTrendLoaded = True Then SetRealPens()
        btnQuery1_Click(sender, e)
        btnCommit1_Click(sender, e)

    End Sub
    Private Sub btnFirst2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFirst2.Click
        If m_iSubRowCount = 0 Then Exit Sub
        m_iSubCurrentRow = 0
        gs_DisplayRecord(grpSubClass, lblSubRecord, m_dtSubTable, GridCategorySub, m_iSubCurrentRow, m_iSubRowCount)
        GridCategorySub.FirstDisplayedScrollingRowIndex = 0
    End Sub

    Private Sub btnPrevious2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrevious2.Click
        If m_iSubRowCount = 0 OrElse m_iSubCurrentRow = 0 Then Exit Sub
        m_iSubCurrentRow -= 1
        gs_DisplayRecord(grpSubClass, lblSubRecord, m_dtSubTable, GridCategorySub, m_iSubCurrentRow, m_iSubRowCount)
        If m_iSubCurrentRow < GridCategorySub.FirstDisplayedScrollingRowIndex Then
            GridCategorySub.FirstDisplayedScrollingRowIndex -= 1
        End If
    End Sub

    Private Sub btnNext2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNext2.Click
        If m_iSubRowCount = 0 OrElse m_iSubCurrentRow = m_iSubRowCount - 1 Then Exit Sub
        m_iSubCurrentRow += 1
        gs_DisplayRecord(grpSubClass, lblSubRecord, m_dtSubTable, GridCategorySub, m_iSubCurrentRow, m_iSubRowCount)
        If m_iSubCurrentRow > GridCategorySub.DisplayedRowCount(True) + GridCategorySub.FirstDisplayedScrollingRowIndex - 1 Then
            GridCategorySub.FirstDisplayedScrollingRowIndex += 1
        End If
    End Sub

    Private Sub btnLast2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLast2.Click
        If m_iSubRowCount = 0 Then Exit Sub
        m_iSubCurrentRow = m_iSubRowCount - 1
        gs_DisplayRecord(grpSubClass, lblSubRecord, m_dtSubTable, GridCategorySub, m_iSubCurrentRow, m_iSubRowCount)
        GridCategorySub.FirstDisplayedScrollingRowIndex = GridCategorySub.Rows.Count - 1
    End Sub

    Private Sub btnQuery2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnQuery2.Click
        If GridCategoryMain.RowCount = 0 Then Exit Sub

        gs_SetActionLayout(grpSubClass, lblSubStatus, m_objSubKey, btnCommit2, btnRollBack2, m_sSubAction, _
            "Query", m_sSubStatus, "Query", GridCategorySub)

        'Disable the main class while querying the sub class
        grpMainClass.Enabled = False

        m_iGridSelected = 2
    End Sub
End Class
