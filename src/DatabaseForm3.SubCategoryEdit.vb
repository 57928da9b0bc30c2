' Adds, edits and deletes sub-category records under the selected main category, in a sub grid
' kept beside the main grid. Adding computes the next SubID from the IDs already stored. Editing
' locks the key field and switches the sub panel into update mode. Both go through
' gs_SetActionLayout with the commit and rollback buttons and record the action in m_sSubAction.
' Deleting removes the database row, reloads the grid, and blanks every in-memory tag slot whose
' category is MainID plus SubID, in both the f_ arrays and their m_arrDB counterparts. It then
' clears that category from the tag table.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Data
Imports System.Data.OleDb
Imports System.Management

Partial Public Class DatabaseForm3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Starts an add. It proposes a four-digit SubID that fills the first gap in the stored IDs for
    ''' this SNum and MainID, or else follows the highest one.
    ''' </summary>
    Private Sub btnAdd2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd2.Click
        Dim iI As Integer
        Dim flgNewID As Boolean
        Dim sSQL As String
        Dim sTemp As String
        Dim tcnnLookup As OleDbCommand
        Dim trdrLookup As OleDbDataReader
        ' Without a main-category row there is no MainID to attach a sub-category to, so nothing
        ' happens.
        If GridCategoryMain.RowCount = 0 Then
            Exit Sub

        End If

        gs_SetActionLayout(grpSubClass, lblSubStatus, m_objSubKey, btnCommit2, btnRollBack2, m_sSubAction, "Add", m_sSubStatus, "Add", GridCategorySub)
        grpMainClass.Enabled = False
        m_iGridSelected = 2
        sTemp = ""
        iI = 1
        flgNewID = True
        ' The ascending order is what lets the loop below find a gap by comparing each ID to its
        ' position.
        sSQL = "Select SubID From " & m_sSubTableName & " Where SNum=? And MainID=? Order By  SubID"
        tcnnLookup = New OleDbCommand(sSQL, g_cnControl)
        tcnnLookup.Parameters.AddWithValue("@SNum", If(m_sSNum, ""))
        tcnnLookup.Parameters.AddWithValue("@MainID", Me.MainID.Text)
        trdrLookup = tcnnLookup.ExecuteReader

        If trdrLookup.HasRows Then
            ' iI is the expected position. For stored IDs 0001, 0002, 0004, the loop passes 1 and
            ' 2 and stops at 4 > 3, which yields 3. For a lone 0003 it stops at once and yields 2,
            ' one below the first ID that exceeds its position.
            Do While trdrLookup.Read

                sTemp = trdrLookup.Item("SubID").ToString()
                If Val(sTemp) > iI Then
                    sTemp = (Val(sTemp) - 1)
                    flgNewID = False
                    Exit Do
                End If

                iI = iI + 1

            Loop

            ' With no gap, sTemp still holds the last ID read. With Option Strict Off, "0002" + 1
            ' is numeric addition and gives 3.
            If flgNewID Then
                'check new ID if have been add or not
                sTemp = sTemp + 1

            End If

        Else
            ' The first sub-category under this main category gets ID 1.
            sTemp = 1
        End If
        trdrLookup.Close()
        ' Right keeps only the last four characters of the zero-padded text, so 3 becomes "0003".
        sTemp = Microsoft.VisualBasic.Right("000" & sTemp, 4)
        SubID.Text = sTemp
        ' The generated ID is locked so the user only enters the description.
        SubID.ReadOnly = True
        SDesc.Focus()


    End Sub

    ''' <summary>
    ''' Enters update mode for the selected sub record. The key must be non-empty because it
    ''' identifies the row to change.
    ''' </summary>
    Private Sub btnUpdate2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate2.Click

        If GridCategorySub.RowCount = 0 Then
            MsgBox(LoadLangString("0311") & Space(6), MsgBoxStyle.Information, "ATC")
            Exit Sub
        End If
        'Check primary key if null no update can be done
        If m_objSubKey.Text = "" Then
            Exit Sub
        End If
        gs_SetActionLayout(grpSubClass, lblSubStatus, m_objSubUpdateFocus, btnCommit2, btnRollBack2, m_sSubAction, "Update", m_sSubStatus, "Update", GridCategorySub)

        ' The key is made read-only so an update cannot change which record it targets.
        m_objSubKey.ReadOnly = True
        grpMainClass.Enabled = False
        m_iGridSelected = 2
        SDesc.Focus()

    End Sub

    ''' <summary>
    ''' Deletes the selected sub-category after a Yes/No confirmation. It then detaches every tag
    ''' that pointed to it, in memory and in the tag table.
    ''' </summary>
    Private Sub btnDel2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel2.Click

        Dim iReply As Integer
        Dim iRecordAffected As Integer
        Dim sPrompt As String
        Dim sSQL As String
        Dim sSubID As String
        Dim tcnCommand As OleDbCommand
        Dim iMainCurrentRow As Integer

        Dim ex As Exception
        Dim ex2 As Exception
        Dim iI, iJ, iK, iL, iM, [iN], iO, iP As Integer

        If GridCategorySub.RowCount = 0 Then
            MsgBox(LoadLangString("0311") & Space(6), MsgBoxStyle.Information, "ATC")
            Exit Sub

        End If

        sPrompt = ""
        ' The ID is captured before the grid is reloaded, so the category key used below belongs
        ' to the deleted record.
        sSubID = SubID.Text

        ' sSQL temporarily holds the description from column 1, used only in the confirmation
        ' prompt.
        sSQL = GridCategorySub.Rows(m_iSubCurrentRow).Cells(1).Value
        m_sSubAction = "Del"
        lblSubStatus.Text = LoadLangString("0153") & " : " & LoadLangString("0303")
        If frmMainMDI.f_sLanguage = "Eng" Then
            sPrompt = LoadLangString("0306") & " " & sSQL & " "
        Else
            ' Non-English prompts append the extra text 0308 after the description.
            sPrompt = LoadLangString("0306") & " " & sSQL & " " & LoadLangString("0308") & " "
        End If
        iReply = (MsgBox(sPrompt & "?" & Space(6), MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "ATC"))

        If iReply = vbNo Then
            lblSubStatus.Text = LoadLangString("0153") & " : " & LoadLangString("0304")
            m_sSubAction = ""
            Exit Sub
        End If
        ' The row index is kept so the selection can be restored after the reload.
        iMainCurrentRow = m_iSubCurrentRow

        ' Column names come from the key controls' Name properties. OleDb parameters are
        ' positional, so they must be added in the same order as the ? marks.
        sSQL = "Delete From " & m_sSubTableName & " " &
               "Where SNum=? And " & m_objMainKey.Name & "=? " &
               "And " & m_objSubKey.Name & "=?"
        tcnCommand = New OleDbCommand(sSQL, g_cnControl)
        tcnCommand.Parameters.AddWithValue("@SNum", If(m_sSNum, ""))
        tcnCommand.Parameters.AddWithValue("@MainKey", CStr(m_objMainKey.Text))
        tcnCommand.Parameters.AddWithValue("@SubKey", CStr(m_objSubKey.Text))

        Try

            iRecordAffected = tcnCommand.ExecuteNonQuery
        Catch ex
            lblSubStatus.Text = LoadLangString("0153") & " : " & LoadLangString("0304")
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "ATC")
            Exit Sub
        End Try
        ' The reload also updates m_iSubRowCount, which the bounds check below relies on.
        gs_FillDataTable(m_dtSubTable, GridCategorySub, GetSubQuery(""), m_iSubRowCount, True)
        m_iSubCurrentRow = iMainCurrentRow
        ' Deleting the last row leaves the saved index one past the end. With 5 rows, deleting
        ' index 4 leaves a count of 4, so the selection moves to index 3.
        If m_iSubCurrentRow = m_iSubRowCount Then
            m_iSubCurrentRow = m_iSubRowCount - 1
            iMainCurrentRow = m_iSubCurrentRow
        End If

        GridCategorySub.Focus()
        m_iGridSelected = 2

        If m_iSubRowCount > 0 Then
            ' CurrentCell cannot be set to a hidden cell, so column 1 is used when column 0 is not
            ' visible.
            If GridCategorySub.Rows(iMainCurrentRow).Cells(0).Visible Then
                GridCategorySub.CurrentCell = GridCategorySub.Item(0, iMainCurrentRow)

            Else
                GridCategorySub.CurrentCell = GridCategorySub.Item(1, iMainCurrentRow)
            End If


        End If
        gs_DisplayRecord(grpSubClass, lblSubRecord, m_dtSubTable, GridCategorySub, m_iSubCurrentRow, m_iSubRowCount)
        m_sSubAction = ""
        lblSubStatus.Text = LoadLangString("0153") & " : " & LoadLangString("0304")

        InitialSubStruct()
        InitialDBSubStruct()

        ' These flags mark the dependent tag and database views for reloading, since their
        ' category data has changed.
        m_flgTagRefresh = True
        m_flgDIQRefresh = True
        m_flgDFlagRefresh = True
        m_flgAIQRefresh = True
        m_flgAFlagRefresh = True
        m_flgCateAllTagsRefresh = True
        m_flgRefreshGridAllTags = True
        m_flgDBRefresh = True

        ' Category values are MainID followed by SubID, for example "01" and "0003" giving
        ' "010003". Each matching slot is cleared at the same index in the m_arrDB mirror, so the
        ' two arrays must stay index-aligned.
        For iI = 0 To UBound(f_arrTagDI)

            If f_arrTagDI(iI).Category = Me.MainID.Text & sSubID Then
                f_arrTagDI(iI).Index = 0
                f_arrTagDI(iI).Tags = ""
                f_arrTagDI(iI).Category = ""
                f_arrTagDI(iI).sAlias = ""
                f_flgDigitalRefresh = True

                ' The digital arrays (DI, DQ, DFlag, DFlagRM) set f_flgDigitalRefresh when they
                ' clear a slot.
                m_arrDBTagDI(iI).Index = 0
                m_arrDBTagDI(iI).Tags = ""
                m_arrDBTagDI(iI).Category = ""
                m_arrDBTagDI(iI).sAlias = ""
            End If
        Next

        For iJ = 0 To UBound(f_arrTagDQ)

            If f_arrTagDQ(iJ).Category = Me.MainID.Text & sSubID Then
                f_arrTagDQ(iJ).Index = 0
                f_arrTagDQ(iJ).Tags = ""
                f_arrTagDQ(iJ).Category = ""
                f_arrTagDQ(iJ).sAlias = ""
                f_flgDigitalRefresh = True

                m_arrDBTagDQ(iJ).Index = 0
                m_arrDBTagDQ(iJ).Tags = ""
                m_arrDBTagDQ(iJ).Category = ""
                m_arrDBTagDQ(iJ).sAlias = ""

            End If
        Next

        For iK = 0 To UBound(f_arrTagDFlag)

            If f_arrTagDFlag(iK).Category = Me.MainID.Text & sSubID Then
                f_arrTagDFlag(iK).Index = 0
                f_arrTagDFlag(iK).Tags = ""
                f_arrTagDFlag(iK).Category = ""
                f_arrTagDFlag(iK).sAlias = ""
                f_flgDigitalRefresh = True

                m_arrDBTagDFlag(iK).Index = 0
                m_arrDBTagDFlag(iK).Tags = ""
                m_arrDBTagDFlag(iK).Category = ""
                m_arrDBTagDFlag(iK).sAlias = ""

            End If
        Next

        For iL = 0 To UBound(f_arrTagDFlagRM)

            If f_arrTagDFlagRM(iL).Category = Me.MainID.Text & sSubID Then
                f_arrTagDFlagRM(iL).Index = 0
                f_arrTagDFlagRM(iL).Tags = ""
                f_arrTagDFlagRM(iL).Category = ""
                f_arrTagDFlagRM(iL).sAlias = ""
                f_flgDigitalRefresh = True

                m_arrDBTagDFlagRM(iL).Index = 0
                m_arrDBTagDFlagRM(iL).Tags = ""
                m_arrDBTagDFlagRM(iL).Category = ""
                m_arrDBTagDFlagRM(iL).sAlias = ""

            End If
        Next

        ' The analog arrays (AI, AQ, AFlag, AFlagRAM) follow the same pattern but set
        ' f_flgAnalogRefresh.
        For iM = 0 To UBound(f_arrTagAI)

            If f_arrTagAI(iM).Category = Me.MainID.Text & sSubID Then
                f_arrTagAI(iM).Index = 0
                f_arrTagAI(iM).Tags = ""
                f_arrTagAI(iM).Category = ""
                f_arrTagAI(iM).sAlias = ""
                f_flgAnalogRefresh = True

                m_arrDBTagAI(iM).Index = 0
                m_arrDBTagAI(iM).Tags = ""
                m_arrDBTagAI(iM).Category = ""
                m_arrDBTagAI(iM).sAlias = ""


            End If
        Next

        For [iN] = 0 To UBound(f_arrTagAQ)

            If f_arrTagAQ([iN]).Category = Me.MainID.Text & sSubID Then
                f_arrTagAQ([iN]).Index = 0
                f_arrTagAQ([iN]).Tags = ""
                f_arrTagAQ([iN]).Category = ""
                f_arrTagAQ([iN]).sAlias = ""
                f_flgAnalogRefresh = True

                m_arrDBTagAQ([iN]).Index = 0
                m_arrDBTagAQ([iN]).Tags = ""
                m_arrDBTagAQ([iN]).Category = ""
                m_arrDBTagAQ([iN]).sAlias = ""

            End If
        Next

        For iO = 0 To UBound(f_arrTagAFlag)

            If f_arrTagAFlag(iO).Category = Me.MainID.Text & sSubID Then
                f_arrTagAFlag(iO).Index = 0
                f_arrTagAFlag(iO).Tags = ""
                f_arrTagAFlag(iO).Category = ""
                f_arrTagAFlag(iO).sAlias = ""
                f_flgAnalogRefresh = True

                m_arrDBTagAFlag(iO).Index = 0
                m_arrDBTagAFlag(iO).Tags = ""
                m_arrDBTagAFlag(iO).Category = ""
                m_arrDBTagAFlag(iO).sAlias = ""

            End If
        Next

        For iP = 0 To UBound(f_arrTagAFlagRAM)

            If f_arrTagAFlagRAM(iP).Category = Me.MainID.Text & sSubID Then
                f_arrTagAFlagRAM(iP).Index = 0
                f_arrTagAFlagRAM(iP).Tags = ""
                f_arrTagAFlagRAM(iP).Category = ""
                f_arrTagAFlagRAM(iP).sAlias = ""
                f_flgAnalogRefresh = True

                m_arrDBTagAFlagRAM(iP).Index = 0
                m_arrDBTagAFlagRAM(iP).Tags = ""
                m_arrDBTagAFlagRAM(iP).Category = ""
                m_arrDBTagAFlagRAM(iP).sAlias = ""

            End If
        Next

        ' Clears the category and alias on every stored tag still assigned to the deleted
        ' sub-category. This runs after the in-memory arrays have already been cleared.
        sSQL = "Update " & m_sTableName & " " &
                  "Set Category='',sAlias=''" &
                  " Where SNum=? And Category=?"

        tcnCommand = New OleDbCommand(sSQL, g_cnControl)
        tcnCommand.Parameters.AddWithValue("@SNum", If(m_sSNum, ""))
        tcnCommand.Parameters.AddWithValue("@Category", Me.MainID.Text & sSubID)

        Try
            iRecordAffected = tcnCommand.ExecuteNonQuery

        Catch ex2
            ' A failure here is only reported, and the grid reload and array clearing above remain
            ' in place.
            MsgBox(ex2.Message, MsgBoxStyle.Exclamation, "ATC")
            Exit Sub

        End Try
    End Sub

End Class
