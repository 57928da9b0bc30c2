Option Strict Off
Option Explicit On
Imports System.Data.OleDb

Partial Public Class DatabaseForm3
    Inherits System.Windows.Forms.Form

#Region "Main category toolbar"
    Private Sub btnQuery1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQuery1.Click
        gs_SetActionLayout(grpMainClass, lblMainStatus, m_objMainKey, btnCommit1, btnRollBack1, m_sMainAction, "Query", m_sMainStatus, "Query", GridCategoryMain)
        grpSubClass.Enabled = False
        m_iGridSelected = 1
    End Sub

    Private Sub btnAdd1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd1.Click
        Dim strSQL As String
        Dim cmdTemp As OleDbCommand
        Dim drMain As OleDbDataReader
        Dim strMainID As String = ""
        Dim iIdxTerm As Integer = 1
        Dim flgIsDigit As Boolean = True

        gs_SetActionLayout(grpMainClass, lblMainStatus, m_objMainKey, btnCommit1, btnRollBack1, m_sMainAction, "Add", m_sMainStatus, "Add", GridCategoryMain)
        grpSubClass.Enabled = False
        m_iGridSelected = 1

        'Find the first free # of main class and assign it as default value
        strSQL = "Select MainID From " & m_sMainTableName & " Where SNum=? Order By MainID"
        cmdTemp = New OleDbCommand(strSQL, g_cnControl)
        cmdTemp.Parameters.AddWithValue("SNum", If(m_sSNum, ""))
        drMain = cmdTemp.ExecuteReader
        If drMain.HasRows Then
            Do While drMain.Read
                strMainID = drMain("MainID").ToString
                If Val(strMainID) > iIdxTerm Then
                    strMainID = CStr(Val(strMainID) - 1)
                    flgIsDigit = False
                    Exit Do
                End If
                iIdxTerm = iIdxTerm + 1
            Loop
            If flgIsDigit Then strMainID = CStr(Val(strMainID) + 1)
        Else
            strMainID = CStr(1)
        End If
        drMain.Close()
        MainID.Text = Strings.Right("000" & strMainID, 4)

        MainID.ReadOnly = True
        MDesc.Focus()
    End Sub

    Private Sub btnUpdate1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate1.Click
        If GridCategoryMain.RowCount = 0 Then
            MsgBox(LoadLangString("0311") & Space(6), MsgBoxStyle.Information, "ATC")
            Exit Sub
        End If
        If m_objMainKey.Text = "" Then
            Exit Sub
        End If
        gs_SetActionLayout(grpMainClass, lblMainStatus, m_objMainUpdateFocus, btnCommit1, btnRollBack1, m_sMainAction, "Update", m_sMainStatus, "Update", GridCategoryMain)
        m_objMainKey.ReadOnly = True
        grpSubClass.Enabled = False
        m_iGridSelected = 1
        MDesc.Focus()
    End Sub
#End Region

    ''' <summary>
    ''' Captions and fonts of the Tag Configuration tab (categories and tags).
    ''' </summary>
    Private Sub SetLayoutTagConfiguration()
        SSTabTagName.Font = g_fFontT9
        grpMainClass.Text = " " & LoadLangString("0211") & " "
        grpMainClass.Font = g_fFontA9
        grpSubClass.Text = " " & LoadLangString("0217") & " "
        grpSubClass.Font = g_fFontA9
        lblMainID.Text = LoadLangString("0213")
        lblSubID.Text = LoadLangString("0218")
        lblNotes.Text = LoadLangString("0216")
        lblNotes1.Text = "1. " & LoadLangString("0111")
        lblNotes2.Text = "2. " & LoadLangString("0101")
        lblNotes3.Text = "3. " & LoadLangString("0102")

        lblMCateTag.Text = LoadLangString("0211")
        lblMCateTag.Font = g_fFontA9
        lblSCateTag.Text = LoadLangString("0217")
        lblSCateTag.Font = g_fFontA9
        lblCategory.Text = LoadLangString("0210")
        lblCategory.Font = g_fFontA9
        lblTag.Text = LoadLangString("0220")
        lblTag.Font = g_fFontA9
        lblAlias.Text = LoadLangString("0221")
        lblAlias.Font = g_fFontA9

        ToolTip1.SetToolTip(btnFirst, LoadLangString("0223"))
        ToolTip1.SetToolTip(btnPrevious, LoadLangString("0224"))
        ToolTip1.SetToolTip(btnNext, LoadLangString("0225"))
        ToolTip1.SetToolTip(btnLast, LoadLangString("0226"))
    End Sub

    ''' <summary>
    ''' Thread-pool entry for the Excel export (cmdExcel); ExportToExcel clears
    ''' m_flgExportingToExcel itself when it ends.
    ''' </summary>
    Private Sub ExportToExcelHandler(ByVal state As Object)
        ExportToExcel()
    End Sub

End Class
