' Keeps linked main and sub category combo boxes in step for three areas of the form: the analog
' flag sub category, the All Tags grids and the database view. It also sends the tag info buttons
' to a details dialog. A main combo's TextChanged finds the chosen main ID, refills the sub combo
' and selects its first entry. That selection fires the sub combo's TextChanged, which stores the
' sub ID and then either rebuilds the six tag grids or raises a refresh flag. Click and KeyDown
' reset a shared counter to 1, each sub handler adds 1, and TextChanged does nothing once the
' counter is above 1, so Text changes made by code after one user action are ignored.
Partial Public Class DatabaseForm2
    Inherits System.Windows.Forms.Form

    Private m_arrCateMain() As structMain               ' this is an array of all the main categories
    Private m_arrCateSub() As structSub                 ' this is an array of all the sub categories
    ''' <summary>
    ''' Database view counterpart of m_arrCateMain; unlike that array it is checked for Nothing
    ''' before use, so it may be unset.
    ''' </summary>
    Private m_arrDBCateMain() As structMain             ' this is an array of all the main categories
    Private m_arrDBCateSub() As structSub               ' this is an array of all the sub categories
    ''' <summary>
    ''' TextChanged on the analog flag sub combo runs only while this is 1 or less, and
    ''' HandleSCateAFlagTextChanged increments it on each run.
    ''' </summary>
    Private m_iAFlagCalledCount As Integer              ' keeps the status of a call to cboMCateAFlag_TextChanged
    Private m_sCateAllTagsMainID As String              ' keeps the id of the current main category for AllTags
    Private m_sCateAllTagsSubID As String               ' keeps the id of the current sub category for AllTags
    ''' <summary>
    ''' Click and KeyDown on either All Tags combo set this to 1 and the sub handler raises it to 2,
    ''' so only one cascade runs per user action; 10 blocks the handlers until the next click or
    ''' key.
    ''' </summary>
    Private m_iCateAllTagsCalledCount As Integer        ' keeps the status of a call to cboMCateAllTags_TextChanged
    ''' <summary>
    ''' Shared by both database combos; uses the same 1, increment, 10 protocol as
    ''' m_iCateAllTagsCalledCount.
    ''' </summary>
    Private m_iDBCalledCount As Integer                 ' keeps the status of a calls to cboMCateDB_TextChanged and cboSCateDB_TextChanged



    Private Sub cboDisplayAFlag_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDisplayAFlag.KeyPress
        ' Together with no typing, the display combo's text can only change by choosing an item
        ' from its list.
        e.KeyChar = Chr(0)                  ' suppress character
    End Sub

    Private Sub cboDisplayAFlag_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDisplayAFlag.TextChanged
        If m_flgInitializing = True Then Exit Sub
        ' Only raises the analog refresh flag and does no redraw here, so several changes in a row
        ' cost at most one refresh.
        f_flgAnalogRefresh = True
    End Sub

   
    Private Sub cboSCateAFlag_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSCateAFlag.TextChanged
        If m_iAFlagCalledCount > 1 Then Exit Sub
        HandleSCateAFlagTextChanged()
        f_flgAnalogRefresh = True
    End Sub

    Private Sub HandleSCateAFlagTextChanged()

        Dim iCategory As Integer

        For iCategory = 0 To UBound(m_arrCateSub)
            ' Descriptions are only unique within a main category, so the stored main ID is
            ' matched too; if several entries still match, the last one wins.
            If m_arrCateSub(iCategory).sMainID = m_sAFlagMainID AndAlso cboSCateAFlag.Text = m_arrCateSub(iCategory).sDesc Then
                m_sAFlagSubID = m_arrCateSub(iCategory).sSubID
            End If
        Next

        ' After this the counter is above 1, so later programmatic changes to the combo's text are
        ' ignored.
        m_iAFlagCalledCount = m_iAFlagCalledCount + 1
        
    End Sub

    Private Sub HandleMCateCateAllTags()
        Dim iCategory As Integer

        ' Fills the main combo from m_arrCateMain and selects the first entry, which fires
        ' cboMCateAllTags_TextChanged and starts the cascade down to the grids.
        cboMCateAllTags.Items.Clear()

        For iCategory = 0 To UBound(m_arrCateMain)
            cboMCateAllTags.Items.Add(m_arrCateMain(iCategory).sMDesc)
        Next

        cboMCateAllTags.Text = m_arrCateMain(0).sMDesc

    End Sub

    Private Sub cboMCateAllTags_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboMCateAllTags.Click
        m_iCateAllTagsCalledCount = 1
    End Sub

    Private Sub cboMCateAllTags_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboMCateAllTags.KeyDown
        m_iCateAllTagsCalledCount = 1
        ' Marking Delete as handled, together with the KeyPress suppression, keeps the text from
        ' being edited by keyboard.
        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub

    Private Sub cboMCateAllTags_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboMCateAllTags.KeyPress
        e.KeyChar = Chr(0)              ' suppress all keypress inputs
    End Sub

    Private Sub cboMCateAllTags_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboMCateAllTags.TextChanged
        If m_iCateAllTagsCalledCount > 1 Then Exit Sub
        ' With no sub categories loaded, the sub combo is emptied and the sub ID is set to "--"
        ' with the handlers blocked, so RefreshGridAllTags is not reached from here.
        If m_arrCateSub Is Nothing = False Then
            HandleMCateCateAllTagsTextChanged()
        Else
            m_iCateAllTagsCalledCount = 10                  ' using 10 to ensure nothing can activate the handle routine
            cboSCateAllTags.Items.Clear()
            cboSCateAllTags.Text = ""
            m_sCateAllTagsSubID = "--"
        End If
    End Sub

    Private Sub HandleMCateCateAllTagsTextChanged()

        Dim iMCateIndex As Integer
        Dim iSCateIndex As Integer
        Dim iCounter As Integer
        Dim iFirstMatch As Integer = -1
        Dim iSCateIndexMatches As Integer = 0
        ' Whenever it finds subs for the chosen main category, the routine sets
        ' cboSCateAllTags.Text. That fires cbosCateAllTags_TextChanged at once, while the counter
        ' is still 1, and so stores the sub ID and refills the grids before this routine returns.
        cboSCateAllTags.Items.Clear()

        ' first find which main category the user has selected
        For iMCateIndex = 0 To UBound(m_arrCateMain)
            If cboMCateAllTags.Text = m_arrCateMain(iMCateIndex).sMDesc Then        ' found the user's selected category
                m_sCateAllTagsMainID = m_arrCateMain(iMCateIndex).sMainID           ' store the ID of category
                Exit For
            End If
        Next

        ' then populate the sub categories with this selected main category
        For iSCateIndex = 0 To UBound(m_arrCateSub)
            ' Stops at the first sub category that belongs to the chosen main category.
            If m_arrCateMain(iMCateIndex).sMainID = m_arrCateSub(iSCateIndex).sMainID Then
                ' The outer loop only checks that at least one sub exists. This inner pass lists
                ' all of them from index 0. For example, sub main IDs "A","B","A" with main "A"
                ' selected add subs 0 and 2, give iFirstMatch = 0 and 2 matches.
                For iCounter = 0 To UBound(m_arrCateSub)
                    If m_arrCateMain(iMCateIndex).sMainID = m_arrCateSub(iCounter).sMainID Then
                        If iFirstMatch = -1 Then iFirstMatch = iCounter
                        cboSCateAllTags.Items.Add(m_arrCateSub(iCounter).sDesc)
                        iSCateIndexMatches = iSCateIndexMatches + 1
                    End If
                Next
                ' Selecting the first matching sub ensures the sub combo never shows a description
                ' from a previously selected main category.
                cboSCateAllTags.Text = m_arrCateSub(iFirstMatch).sDesc
                m_sCateAllTagsSubID = m_arrCateSub(iFirstMatch).sSubID
                Exit For                                                    ' don't need to know how many thereafter
            End If
        Next

        ' this is executed only when the sub categories is empty and a new category was selected by the user
        If iSCateIndexMatches = 0 Then
            ' Blocking first means the Text change to "" below doesn't trigger a refresh; the
            ' grids are emptied by hand instead.
            m_iCateAllTagsCalledCount = 10                      ' using 10 to ensure nothing can activate the handle routine
            cboSCateAllTags.Text = ""
            m_sCateAllTagsSubID = ""
            GridTagDI.RowCount = 0
            GridTagDQ.RowCount = 0
            GridTagDFlag.RowCount = 0
            GridTagAI.RowCount = 0
            GridTagAQ.RowCount = 0
            GridTagAFlag.RowCount = 0
        End If

    End Sub

    Private Sub cbosCateAllTags_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSCateAllTags.Click
        m_iCateAllTagsCalledCount = 1
    End Sub

    Private Sub cbosCateAllTags_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboSCateAllTags.KeyDown
        m_iCateAllTagsCalledCount = 1
        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub

    Private Sub cbosCateAllTags_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboSCateAllTags.KeyPress
        e.KeyChar = Chr(0)              ' suppress all keypress inputs
    End Sub

    Private Sub cbosCateAllTags_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSCateAllTags.TextChanged
        ' The counter is checked before the sub ID lookup, so a blocked call leaves
        ' m_sCateAllTagsSubID as it was and the grids untouched.
        If m_iCateAllTagsCalledCount > 1 Then Exit Sub
        HandleSCateCateAllTagsTextChanged()

        RefreshGridAllTags()
    End Sub

    Private Sub HandleSCateCateAllTagsTextChanged()

        Dim iCategory As Integer

        For iCategory = 0 To UBound(m_arrCateSub)
            If m_arrCateSub(iCategory).sMainID = m_sCateAllTagsMainID AndAlso cboSCateAllTags.Text = m_arrCateSub(iCategory).sDesc Then
                m_sCateAllTagsSubID = m_arrCateSub(iCategory).sSubID
            End If
        Next

        m_iCateAllTagsCalledCount = m_iCateAllTagsCalledCount + 1

    End Sub

    ''' <summary>
    ''' Rebuilds the six tag grids from the f_arrTag arrays. Each grid gets only tags whose Category
    ''' equals the main ID followed by the sub ID; for example main "01" and sub "03" match Category
    ''' "0103".
    ''' </summary>
    Private Sub RefreshGridAllTags()
        Dim iTagCounter As Integer

        ' start by clearing the grids
        GridTagDI.RowCount = 0
        GridTagDQ.RowCount = 0
        GridTagDFlag.RowCount = 0
        GridTagAI.RowCount = 0
        GridTagAQ.RowCount = 0
        GridTagAFlag.RowCount = 0

        With GridTagDI
            For iTagCounter = 0 To UBound(f_arrTagDI)
                If f_arrTagDI(iTagCounter).Category = m_sCateAllTagsMainID & m_sCateAllTagsSubID Then
                    ' Each match adds one row at the end. Columns 0, 2 and 3 receive the tag,
                    ' alias and index, and column 1 is left unset.
                    .RowCount = .RowCount + 1
                    .Rows(.RowCount - 1).Cells(0).Value = f_arrTagDI(iTagCounter).Tags
                    .Rows(.RowCount - 1).Cells(2).Value = f_arrTagDI(iTagCounter).sAlias
                    .Rows(.RowCount - 1).Cells(3).Value = f_arrTagDI(iTagCounter).Index
                End If
            Next
            ' Sorting on the index column orders the rows by tag index, whatever their order in
            ' the source array.
            .Sort(.Columns(3), System.ComponentModel.ListSortDirection.Ascending)
        End With

        With GridTagDQ
            For iTagCounter = 0 To UBound(f_arrTagDQ)
                If f_arrTagDQ(iTagCounter).Category = m_sCateAllTagsMainID & m_sCateAllTagsSubID Then
                    .RowCount = .RowCount + 1
                    .Rows(.RowCount - 1).Cells(0).Value = f_arrTagDQ(iTagCounter).Tags
                    .Rows(.RowCount - 1).Cells(2).Value = f_arrTagDQ(iTagCounter).sAlias
                    .Rows(.RowCount - 1).Cells(3).Value = f_arrTagDQ(iTagCounter).Index
                End If
            Next
            .Sort(.Columns(3), System.ComponentModel.ListSortDirection.Ascending)
        End With

        With GridTagDFlag
            For iTagCounter = 0 To UBound(f_arrTagDFlag)
                If f_arrTagDFlag(iTagCounter).Category = m_sCateAllTagsMainID & m_sCateAllTagsSubID Then
                    .RowCount = .RowCount + 1
                    .Rows(.RowCount - 1).Cells(0).Value = f_arrTagDFlag(iTagCounter).Tags
                    .Rows(.RowCount - 1).Cells(2).Value = f_arrTagDFlag(iTagCounter).sAlias
                    .Rows(.RowCount - 1).Cells(3).Value = f_arrTagDFlag(iTagCounter).Index
                End If
            Next
            .Sort(.Columns(3), System.ComponentModel.ListSortDirection.Ascending)
        End With

        With GridTagAI
            For iTagCounter = 0 To UBound(f_arrTagAI)
                If f_arrTagAI(iTagCounter).Category = m_sCateAllTagsMainID & m_sCateAllTagsSubID Then
                    .RowCount = .RowCount + 1
                    .Rows(.RowCount - 1).Cells(0).Value = f_arrTagAI(iTagCounter).Tags
                    .Rows(.RowCount - 1).Cells(2).Value = f_arrTagAI(iTagCounter).sAlias
                    .Rows(.RowCount - 1).Cells(3).Value = f_arrTagAI(iTagCounter).Index
                End If
            Next
            .Sort(.Columns(3), System.ComponentModel.ListSortDirection.Ascending)
        End With

        With GridTagAQ
            For iTagCounter = 0 To UBound(f_arrTagAQ)
                If f_arrTagAQ(iTagCounter).Category = m_sCateAllTagsMainID & m_sCateAllTagsSubID Then
                    .RowCount = .RowCount + 1
                    .Rows(.RowCount - 1).Cells(0).Value = f_arrTagAQ(iTagCounter).Tags
                    .Rows(.RowCount - 1).Cells(2).Value = f_arrTagAQ(iTagCounter).sAlias
                    .Rows(.RowCount - 1).Cells(3).Value = f_arrTagAQ(iTagCounter).Index
                End If
            Next
            .Sort(.Columns(3), System.ComponentModel.ListSortDirection.Ascending)
        End With

        With GridTagAFlag
            For iTagCounter = 0 To UBound(f_arrTagAFlag)
                If f_arrTagAFlag(iTagCounter).Category = m_sCateAllTagsMainID & m_sCateAllTagsSubID Then
                    .RowCount = .RowCount + 1
                    .Rows(.RowCount - 1).Cells(0).Value = f_arrTagAFlag(iTagCounter).Tags
                    .Rows(.RowCount - 1).Cells(2).Value = f_arrTagAFlag(iTagCounter).sAlias
                    .Rows(.RowCount - 1).Cells(3).Value = f_arrTagAFlag(iTagCounter).Index
                End If
            Next
            .Sort(.Columns(3), System.ComponentModel.ListSortDirection.Ascending)
        End With

        ' The grids now match the current category, so the pending All Tags refresh flag is
        ' cleared.
        m_flgRefreshGridAllTags = False

    End Sub

    ''' <summary>
    ''' Item 0 is always "All", followed by one item per database main category. The list may hold
    ''' only "All" when m_arrDBCateMain is Nothing.
    ''' </summary>
    Private Sub HandleMCateDB()
        Dim iCategory As Integer

        cboMCateDB.Items.Clear()

        ' Add the "All" to the combobox, index is 0
        cboMCateDB.Items.Add("All")

        ' follow it up by the rest of the main categories
        If Not (m_arrDBCateMain Is Nothing) Then
            For iCategory = 0 To UBound(m_arrDBCateMain)
                cboMCateDB.Items.Add(m_arrDBCateMain(iCategory).sMDesc)
            Next
        End If

        ' Selecting "All" fires cboMCateDB_TextChanged unless the form is initializing or the
        ' counter is above 1.
        cboMCateDB.Text = "All"

    End Sub

    Private Sub cboMCateDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboMCateDB.Click
        m_iDBCalledCount = 1
    End Sub

    Private Sub cboMCateDB_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboMCateDB.KeyDown
        m_iDBCalledCount = 1
        If e.KeyCode = Keys.Delete Then e.Handled = True

    End Sub

    Private Sub cboMCateDB_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboMCateDB.KeyPress
        e.KeyChar = Chr(0)              ' suppress all keystrokes
    End Sub

    Private Sub cboMCateDB_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboMCateDB.TextChanged
        If m_flgInitializing = True Then Exit Sub
        ' During initialization the cascade is skipped entirely, and the sub combo and sub ID are
        ' left as they were.
        If m_iDBCalledCount > 1 Then Exit Sub
        If m_arrDBCateSub Is Nothing = False Then
            HandleMCateDBTextChanged()
        Else
            m_iDBCalledCount = 10                  ' using a big number to ensure nothing activates the handle routine at this stage
            cboSCateDB.Items.Clear()
            cboSCateDB.Text = ""
            m_sDBSubID = "--"
        End If
    End Sub

    Private Sub HandleMCateDBTextChanged()
        Dim iMCateIndex As Integer
        Dim iSCateIndex As Integer
        Dim iCounter As Integer
        Dim iFirstMatch As Integer = -1
        Dim iSCateIndexMatches As Integer = 0
        cboSCateDB.Items.Clear()

        ' "All" means no main category filter. The sub combo is cleared, the display combo is set
        ' to m_sTag and locked, and m_sDBMainID keeps its previous value.
        If cboMCateDB.Text = "All" Then
            cboSCateDB.Text = ""
            cboDisplayDB.Text = m_sTag
            cboDisplayDB.Enabled = False
            Exit Sub

        Else
            ' Picking a real main category unlocks the display combo again.
            cboDisplayDB.Enabled = True
        End If

        ' first find which main category the user has selected
        For iMCateIndex = 0 To UBound(m_arrDBCateMain)
            If cboMCateDB.Text = m_arrDBCateMain(iMCateIndex).sMDesc Then
                m_sDBMainID = m_arrDBCateMain(iMCateIndex).sMainID
                Exit For
            End If
        Next

        ' then populate the sub categories with this selected main category
        For iSCateIndex = 0 To UBound(m_arrDBCateSub)
            ' Uses the same two pass fill as the All Tags combos: the outer loop finds one match,
            ' then the inner loop lists every sub with that main ID from index 0.
            If m_arrDBCateMain(iMCateIndex).sMainID = m_arrDBCateSub(iSCateIndex).sMainID Then
                For iCounter = 0 To UBound(m_arrDBCateSub)
                    If m_arrDBCateMain(iMCateIndex).sMainID = m_arrDBCateSub(iCounter).sMainID Then
                        If iFirstMatch = -1 Then iFirstMatch = iCounter
                        cboSCateDB.Items.Add(m_arrDBCateSub(iCounter).sDesc)
                        iSCateIndexMatches = iSCateIndexMatches + 1
                    End If
                Next
                ' This Text change fires cboSCateDB_TextChanged, which stores the sub ID and
                ' raises the digital refresh flag.
                cboSCateDB.Text = m_arrDBCateSub(iFirstMatch).sDesc
                m_sDBSubID = m_arrDBCateSub(iFirstMatch).sSubID
                Exit For                                                    ' don't need to know how many thereafter
            End If
        Next

        ' this is executed only when the sub categories is empty and a new category was selected by the user
        If iSCateIndexMatches = 0 Then
            ' The sub ID is set to "" here, while the branch in cboMCateDB_TextChanged sets "--";
            ' code that reads m_sDBSubID may see either value.
            m_iDBCalledCount = 10                   ' using a big number to ensure nothing activates the handle routine at this stage
            cboSCateDB.Text = ""
            m_sDBSubID = ""
            ' While loading, the refresh request is skipped and only the combo and sub ID are
            ' reset.
            If m_isLoading = True Then Exit Sub
            f_flgDigitalRefresh = True
        End If
    End Sub

    Private Sub cboSCateDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSCateDB.Click
        m_iDBCalledCount = 1
    End Sub

    Private Sub cboSCateDB_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboSCateDB.KeyDown
        m_iDBCalledCount = 1
        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub

    Private Sub cboSCateDB_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboSCateDB.KeyPress
        e.KeyChar = Chr(0)              ' suppress all keystrokes
    End Sub

    Private Sub cboDisplayDB_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDisplayDB.KeyDown
        ' The display combo takes no typing or Delete, so only list selections change its text.
        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub

    Private Sub cboDisplayDB_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDisplayDB.KeyPress
        e.KeyChar = Chr(0)              ' suppress all keystrokes
    End Sub

    Private Sub cboDisplayDB_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDisplayDB.TextChanged
        If m_flgInitializing = True Then Exit Sub
        ' Changing the display choice only raises the digital refresh flag.
        f_flgDigitalRefresh = True
    End Sub

    Private Sub cboSCateDB_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSCateDB.TextChanged
        If m_flgInitializing = True Then Exit Sub
        ' Both database combos share m_iDBCalledCount. After one sub change brings it to 2,
        ' further cascades stay blocked until a click or key on either combo resets it.
        If m_iDBCalledCount > 1 Then Exit Sub
        HandleSCateDBTextChanged()
        f_flgDigitalRefresh = True
    End Sub

    Private Sub HandleSCateDBTextChanged()

        Dim iCategory As Integer

        For iCategory = 0 To UBound(m_arrDBCateSub)
            ' The description is only matched among subs of m_sDBMainID, because equal
            ' descriptions may appear under different main categories.
            If m_arrDBCateSub(iCategory).sMainID = m_sDBMainID AndAlso cboSCateDB.Text = m_arrDBCateSub(iCategory).sDesc Then
                m_sDBSubID = m_arrDBCateSub(iCategory).sSubID
            End If
        Next

        m_iDBCalledCount = m_iDBCalledCount + 1

    End Sub

    Private Sub cmdTagInfo1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTagInfo1.Click
        ' Each of the eight buttons passes the tag shown in the lblDataRight entry with the same
        ' number, from 1 to 8.
        TagInfo(lblDataRight(1).Text)
    End Sub

    Private Sub cmdTagInfo2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTagInfo2.Click
        TagInfo(lblDataRight(2).Text)
    End Sub

    Private Sub cmdTagInfo3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTagInfo3.Click
        TagInfo(lblDataRight(3).Text)
    End Sub

    Private Sub cmdTagInfo4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTagInfo4.Click
        TagInfo(lblDataRight(4).Text)
    End Sub

    Private Sub cmdTagInfo5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTagInfo5.Click
        TagInfo(lblDataRight(5).Text)
    End Sub

    Private Sub cmdTagInfo6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTagInfo6.Click
        TagInfo(lblDataRight(6).Text)
    End Sub

    Private Sub cmdTagInfo7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTagInfo7.Click
        TagInfo(lblDataRight(7).Text)
    End Sub

    Private Sub cmdTagInfo8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTagInfo8.Click
        TagInfo(lblDataRight(8).Text)
    End Sub

    Private Sub TagInfo(ByVal sTag As String)
        ' A blank label or "None" means no tag is shown, so a localized notice padded with six
        ' spaces appears and no dialog opens.
        If sTag = "" OrElse sTag = "None" Then
            MsgBox(LoadLangString("0285") & Space(6), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "ATC")
            Exit Sub
        End If
        ' The dialog's fields are set before ShowDialog, and ShowDialog keeps this form waiting
        ' until the dialog closes.
        frmTagInformation.f_strNum = m_sSNum
        frmTagInformation.f_strTag = sTag
        frmTagInformation.ShowDialog()
    End Sub

End Class
