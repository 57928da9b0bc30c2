' Keeps category combo boxes in step: picking a main category fills its sub-category combo with
' every sub whose main ID matches, and the resulting pair of IDs either rebuilds eight tag grids
' (all-tags group) or raises f_flgAnalogRefresh / f_flgDigitalRefresh for code elsewhere to act
' on. Each group has a call counter that its TextChanged handlers check, running only while it is
' at most 1; the sub-ID resolver increments it, and setting it to 10 mutes the group. For the
' all-tags and DB groups, a click or key-down resets their counter to 1, so only changes following
' user input pass the guard. Delete and typed characters are discarded in the combos whose key
' events are handled here, leaving list selection or code as the only way their text changes. The
' tag-info buttons open a modal dialog for the tag shown in the label with the same index.
Partial Public Class DatabaseForm3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Marking Delete as handled stops the key from clearing the combo text; together with the
    ''' KeyPress handler below, the box only changes through list picks or code.
    ''' </summary>
    Private Sub cboDisplayAFlag_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDisplayAFlag.KeyDown
        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub

    Private Sub cboDisplayAFlag_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDisplayAFlag.KeyPress
        ' Replacing every typed character with Chr(0) discards it, so free text can never produce
        ' a description that matches no category.
        e.KeyChar = Chr(0)
    End Sub

    Private Sub cboDisplayAFlag_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDisplayAFlag.TextChanged
        ' Text assigned while the form is initializing must not request an analog redraw.
        If m_flgInitializing = True Then Exit Sub
        ' Only raises the flag; the analog display is rebuilt wherever f_flgAnalogRefresh is read.
        f_flgAnalogRefresh = True
    End Sub

    Private Sub cboSCateAFlag_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSCateAFlag.TextChanged
        '   This checker is introduced to avoid repeated calling of the over code at the form_load time
        '   After initialization, we need to sure this call back could be executed more than once.
        If m_iAFlagCalledCount > 1 Then Exit Sub

        ' HandleSCateAFlagTextChanged increments m_iAFlagCalledCount, so starting from 0 the
        ' handler runs twice (0 to 1, then 1 to 2) and exits on every later change; nothing in
        ' this file resets that counter.
        HandleSCateAFlagTextChanged()
        f_flgAnalogRefresh = True
    End Sub

    ''' <summary>
    ''' Scans every sub-category for one with main ID m_sAFlagMainID and description equal to the
    ''' combo text; the loop does not stop early, so a duplicate later in the array wins, and with
    ''' no match m_sAFlagSubID keeps its previous value.
    ''' </summary>
    Private Sub HandleSCateAFlagTextChanged()
        Dim iSub As Integer

        For iSub = 0 To UBound(m_arrCateSub)
            If m_arrCateSub(iSub).sMainID = m_sAFlagMainID AndAlso _
                    cboSCateAFlag.Text = m_arrCateSub(iSub).sDesc Then
                m_sAFlagSubID = m_arrCateSub(iSub).sSubID
            End If
        Next iSub

        m_iAFlagCalledCount = m_iAFlagCalledCount + 1
    End Sub

    ''' <summary>
    ''' Needs m_arrCateMain to hold at least one entry, since element 0 is read; assigning Text
    ''' raises cboMCateAllTags_TextChanged, which in turn fills the sub-category combo.
    ''' </summary>
    Private Sub HandleMCateCateAllTags()
        Dim iMain As Integer


        cboMCateAllTags.Items.Clear()
        For iMain = 0 To UBound(m_arrCateMain)
            cboMCateAllTags.Items.Add(m_arrCateMain(iMain).sMDesc)
        Next iMain
        cboMCateAllTags.Text = m_arrCateMain(0).sMDesc
    End Sub

    ''' <summary>
    ''' Resetting the counter to 1 re-arms the TextChanged guards of both all-tags combos for the
    ''' selection the user is about to make.
    ''' </summary>
    Private Sub cboMCateAllTags_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMCateAllTags.Click
        m_iCateAllTagsCalledCount = 1
    End Sub

    Private Sub cboMCateAllTags_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboMCateAllTags.KeyDown
        m_iCateAllTagsCalledCount = 1
        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub

    Private Sub cboMCateAllTags_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboMCateAllTags.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    Private Sub cboMCateAllTags_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMCateAllTags.TextChanged
        ' A value above 1 means the change came from code after the counter was bumped or muted
        ' with 10, so nothing is recalculated.
        If m_iCateAllTagsCalledCount > 1 Then Exit Sub

        ' Without a sub-category array the sub combo is emptied and its ID set to "--"; the
        ' counter is set to 10 first so that clearing its text does not trigger a grid refresh.
        If Not (m_arrCateSub Is Nothing) Then
            HandleMCateCateAllTagsTextChanged()
        Else
            m_iCateAllTagsCalledCount = 10
            cboSCateAllTags.Items.Clear()
            cboSCateAllTags.Text = ""
            m_sCateAllTagsSubID = "--"
        End If

    End Sub

    ''' <summary>
    ''' Looks up the main ID for the chosen description, then lists that main's sub-categories in
    ''' array order and selects the first. Example: subs with main IDs A, B, A and main A chosen:
    ''' the outer loop stops at index 0, the inner loop adds entries 0 and 2, and iSubSel becomes 0.
    ''' </summary>
    Private Sub HandleMCateCateAllTagsTextChanged()
        Const ALL_SCATE As Integer = -1
        Dim iMain As Integer
        Dim iSubCheck As Integer
        Dim iSub As Integer
        Dim iSubSel As Integer
        Dim iCountSubs As Integer

        ' ALL_SCATE (-1) marks that no sub-category has been picked yet; the first match replaces
        ' it.
        iSubSel = ALL_SCATE
        iCountSubs = 0
        cboSCateAllTags.Items.Clear()
        ' iMain is used after this loop, so it must stop at the matching main entry.
        For iMain = 0 To UBound(m_arrCateMain)
            If cboMCateAllTags.Text = m_arrCateMain(iMain).sMDesc Then
                m_sCateAllTagsMainID = m_arrCateMain(iMain).sMainID
                Exit For
            End If
        Next iMain

        ' The outer loop only detects whether any sub belongs to the main; once one does, the
        ' inner pass adds all of them and Exit For ends the scan, so each sub is listed once.
        For iSubCheck = 0 To UBound(m_arrCateSub)
            If m_arrCateMain(iMain).sMainID = m_arrCateSub(iSubCheck).sMainID Then
                For iSub = 0 To UBound(m_arrCateSub)
                    If m_arrCateMain(iMain).sMainID = m_arrCateSub(iSub).sMainID Then
                        If iSubSel = ALL_SCATE Then
                            iSubSel = iSub
                        End If
                        cboSCateAllTags.Items.Add(m_arrCateSub(iSub).sDesc)
                        iCountSubs = iCountSubs + 1
                    End If
                Next iSub

                ' Setting Text raises cbosCateAllTags_TextChanged, which resolves the sub ID and
                ' rebuilds the grids when the counter is still at most 1; the ID is then set
                ' directly so it is right even when that guard exits.
                cboSCateAllTags.Text = m_arrCateSub(iSubSel).sDesc
                m_sCateAllTagsSubID = m_arrCateSub(iSubSel).sSubID
                Exit For
            End If
        Next iSubCheck

        ' A main category with no subs leaves nothing to filter by, so the sub combo is muted with
        ' 10, its ID cleared and all eight tag grids emptied.
        If iCountSubs = 0 Then
            m_iCateAllTagsCalledCount = 10

            cboSCateAllTags.Text = ""
            m_sCateAllTagsSubID = ""

            GridTagDI.RowCount = 0
            GridTagDQ.RowCount = 0
            GridTagDFlag.RowCount = 0
            GridTagDFlagRM.RowCount = 0
            GridTagAI.RowCount = 0
            GridTagAQ.RowCount = 0
            GridTagAFlag.RowCount = 0
            GridTagAFlagRAM.RowCount = 0

        End If

    End Sub

    ''' <summary>
    ''' Same re-arming as the main combo, so a user pick in the sub combo refreshes the grids.
    ''' </summary>
    Private Sub cbosCateAllTags_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSCateAllTags.Click
        m_iCateAllTagsCalledCount = 1
    End Sub

    Private Sub cbosCateAllTags_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboSCateAllTags.KeyDown
        m_iCateAllTagsCalledCount = 1
        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub

    Private Sub cbosCateAllTags_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboSCateAllTags.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    Private Sub cbosCateAllTags_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSCateAllTags.TextChanged

        ' Blocks the echo raised when the main handler assigns this combo's text after the counter
        ' has gone above 1.
        If m_iCateAllTagsCalledCount > 1 Then Exit Sub

        ' The sub ID must be resolved before the grids are rebuilt, because RefreshGridAllTags
        ' filters on it.
        HandleSCateCateAllTagsTextChanged()
        RefreshGridAllTags()

    End Sub

    ''' <summary>
    ''' Maps the shown sub description back to its sub ID within m_sCateAllTagsMainID; a later
    ''' duplicate wins and no match leaves the old ID.
    ''' </summary>
    Private Sub HandleSCateCateAllTagsTextChanged()
        Dim iSub As Integer

        For iSub = 0 To UBound(m_arrCateSub)
            If m_arrCateSub(iSub).sMainID = m_sCateAllTagsMainID AndAlso _
                    cboSCateAllTags.Text = m_arrCateSub(iSub).sDesc Then
                m_sCateAllTagsSubID = m_arrCateSub(iSub).sSubID
            End If
        Next iSub

        ' The increment lets a following change from code be ignored once the count exceeds 1.
        m_iCateAllTagsCalledCount = m_iCateAllTagsCalledCount + 1

    End Sub

    ''' <summary>
    ''' Rebuilds eight grids from the eight f_arrTag arrays, keeping tags whose Category equals main
    ''' ID followed by sub ID (main "01" with sub "03" keeps Category "0103"). Cells 0, 2 and 3
    ''' receive Tags, sAlias and Index; cell 1 is not written here.
    ''' </summary>
    Private Sub RefreshGridAllTags()
        Dim iDQ As Integer
        Dim iDI As Integer
        Dim iDFlag As Integer
        Dim iDFlagRM As Integer
        Dim iAQ As Integer
        Dim iAI As Integer
        Dim iAFlag As Integer
        Dim iAFlagRAM As Integer

        ' Emptying the grids first keeps rows of the previous category out of the new result.
        GridTagDI.RowCount = 0
        GridTagDQ.RowCount = 0
        GridTagDFlag.RowCount = 0
        GridTagDFlagRM.RowCount = 0

        GridTagAI.RowCount = 0
        GridTagAQ.RowCount = 0
        GridTagAFlag.RowCount = 0
        GridTagAFlagRAM.RowCount = 0

        With GridTagDI
            For iDI = 0 To UBound(f_arrTagDI)
                If f_arrTagDI(iDI).Category = m_sCateAllTagsMainID & m_sCateAllTagsSubID Then
                    ' Rows are appended one at a time, so the new row is always at RowCount - 1.
                    .RowCount = .RowCount + 1
                    .Rows(.RowCount - 1).Cells(0).Value = f_arrTagDI(iDI).Tags
                    .Rows(.RowCount - 1).Cells(2).Value = f_arrTagDI(iDI).sAlias
                    .Rows(.RowCount - 1).Cells(3).Value = f_arrTagDI(iDI).Index
                End If
            Next

            ' Sorting on column 3 orders the rows by the tag Index rather than array order.
            .Sort(.Columns(3), System.ComponentModel.ListSortDirection.Ascending)
        End With

        With GridTagDQ
            For iDQ = 0 To UBound(f_arrTagDQ)
                If f_arrTagDQ(iDQ).Category = m_sCateAllTagsMainID & m_sCateAllTagsSubID Then
                    .RowCount = .RowCount + 1
                    .Rows(.RowCount - 1).Cells(0).Value = f_arrTagDQ(iDQ).Tags
                    .Rows(.RowCount - 1).Cells(2).Value = f_arrTagDQ(iDQ).sAlias
                    .Rows(.RowCount - 1).Cells(3).Value = f_arrTagDQ(iDQ).Index
                End If
            Next

            .Sort(.Columns(3), System.ComponentModel.ListSortDirection.Ascending)
        End With

        With GridTagDFlag
            For iDFlag = 0 To UBound(f_arrTagDFlag)
                If f_arrTagDFlag(iDFlag).Category = m_sCateAllTagsMainID & m_sCateAllTagsSubID Then
                    .RowCount = .RowCount + 1
                    .Rows(.RowCount - 1).Cells(0).Value = f_arrTagDFlag(iDFlag).Tags
                    .Rows(.RowCount - 1).Cells(2).Value = f_arrTagDFlag(iDFlag).sAlias
                    .Rows(.RowCount - 1).Cells(3).Value = f_arrTagDFlag(iDFlag).Index
                End If
            Next

            .Sort(.Columns(3), System.ComponentModel.ListSortDirection.Ascending)
        End With

        With GridTagDFlagRM
            For iDFlagRM = 0 To UBound(f_arrTagDFlagRM)
                If f_arrTagDFlagRM(iDFlagRM).Category = m_sCateAllTagsMainID & m_sCateAllTagsSubID Then
                    .RowCount = .RowCount + 1
                    .Rows(.RowCount - 1).Cells(0).Value = f_arrTagDFlagRM(iDFlagRM).Tags
                    .Rows(.RowCount - 1).Cells(2).Value = f_arrTagDFlagRM(iDFlagRM).sAlias
                    .Rows(.RowCount - 1).Cells(3).Value = f_arrTagDFlagRM(iDFlagRM).Index
                End If
            Next

            .Sort(.Columns(3), System.ComponentModel.ListSortDirection.Ascending)
        End With

        With GridTagAI
            For iAI = 0 To UBound(f_arrTagAI)
                If f_arrTagAI(iAI).Category = m_sCateAllTagsMainID & m_sCateAllTagsSubID Then
                    .RowCount = .RowCount + 1
                    .Rows(.RowCount - 1).Cells(0).Value = f_arrTagAI(iAI).Tags
                    .Rows(.RowCount - 1).Cells(2).Value = f_arrTagAI(iAI).sAlias
                    .Rows(.RowCount - 1).Cells(3).Value = f_arrTagAI(iAI).Index
                End If
            Next

            .Sort(.Columns(3), System.ComponentModel.ListSortDirection.Ascending)
        End With

        With GridTagAQ
            For iAQ = 0 To UBound(f_arrTagAQ)
                If f_arrTagAQ(iAQ).Category = m_sCateAllTagsMainID & m_sCateAllTagsSubID Then
                    .RowCount = .RowCount + 1
                    .Rows(.RowCount - 1).Cells(0).Value = f_arrTagAQ(iAQ).Tags
                    .Rows(.RowCount - 1).Cells(2).Value = f_arrTagAQ(iAQ).sAlias
                    .Rows(.RowCount - 1).Cells(3).Value = f_arrTagAQ(iAQ).Index
                End If
            Next

            .Sort(.Columns(3), System.ComponentModel.ListSortDirection.Ascending)
        End With

        With GridTagAFlag
            For iAFlag = 0 To UBound(f_arrTagAFlag)
                If f_arrTagAFlag(iAFlag).Category = m_sCateAllTagsMainID & m_sCateAllTagsSubID Then
                    .RowCount = .RowCount + 1
                    .Rows(.RowCount - 1).Cells(0).Value = f_arrTagAFlag(iAFlag).Tags
                    .Rows(.RowCount - 1).Cells(2).Value = f_arrTagAFlag(iAFlag).sAlias
                    .Rows(.RowCount - 1).Cells(3).Value = f_arrTagAFlag(iAFlag).Index
                End If
            Next

            .Sort(.Columns(3), System.ComponentModel.ListSortDirection.Ascending)
        End With

        With GridTagAFlagRAM
            For iAFlagRAM = 0 To UBound(f_arrTagAFlagRAM)
                If f_arrTagAFlagRAM(iAFlagRAM).Category = m_sCateAllTagsMainID & m_sCateAllTagsSubID Then
                    .RowCount = .RowCount + 1
                    .Rows(.RowCount - 1).Cells(0).Value = f_arrTagAFlagRAM(iAFlagRAM).Tags
                    .Rows(.RowCount - 1).Cells(2).Value = f_arrTagAFlagRAM(iAFlagRAM).sAlias
                    .Rows(.RowCount - 1).Cells(3).Value = f_arrTagAFlagRAM(iAFlagRAM).Index
                End If
            Next

            .Sort(.Columns(3), System.ComponentModel.ListSortDirection.Ascending)
        End With

        ' The grids now match the current selection, so a pending refresh request is cleared.
        m_flgRefreshGridAllTags = False

    End Sub

    ''' <summary>
    ''' "All" is always the first item, even when m_arrDBCateMain is Nothing; assigning "All" raises
    ''' cboMCateDB_TextChanged.
    ''' </summary>
    Private Sub HandleMCateDB()
        Dim iMain As Integer

        cboMCateDB.Items.Clear()
        cboMCateDB.Items.Add("All")
        If Not (m_arrDBCateMain Is Nothing) Then
            For iMain = 0 To UBound(m_arrDBCateMain)
                cboMCateDB.Items.Add(m_arrDBCateMain(iMain).sMDesc)
            Next iMain
        End If
        cboMCateDB.Text = "All"

    End Sub

    Private Sub cboMCateDB_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMCateDB.Click

        m_iDBCalledCount = 1

    End Sub

    Private Sub cboMCateDB_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboMCateDB.KeyDown
        m_iDBCalledCount = 1
        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub

    Private Sub cboMCateDB_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboMCateDB.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    Private Sub cboMCateDB_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMCateDB.TextChanged

        If m_flgInitializing = True Then Exit Sub
        ' Same counter rule as the all-tags group: only the first change after a click or key-down
        ' is processed.
        If m_iDBCalledCount > 1 Then Exit Sub

        ' With no DB sub-category array the sub combo is emptied and muted with 10, and its ID set
        ' to "--".
        If Not (m_arrDBCateSub Is Nothing) Then
            HandleMCateDBTextChanged()
        Else
            m_iDBCalledCount = 10
            cboSCateDB.Items.Clear()
            cboSCateDB.Text = ""
            m_sDBSubID = "--"
        End If

    End Sub

    ''' <summary>
    ''' "All" disables cboDisplayDB, shows m_sTag in it and leaves m_sDBMainID and m_sDBSubID
    ''' untouched; any other choice enables it and fills cboSCateDB with that main's subs, selecting
    ''' the first, as in the all-tags group.
    ''' </summary>
    Private Sub HandleMCateDBTextChanged()
        Const ALL_SCATE As Integer = -1
        Dim iMain As Integer
        Dim iSubCheck As Integer
        Dim iSub As Integer
        Dim iSubSel As Integer
        Dim iCountSubs As Integer

        iSubSel = ALL_SCATE
        iCountSubs = 0
        cboSCateDB.Items.Clear()
        If cboMCateDB.Text = "All" Then
            cboSCateDB.Text = ""
            ' This Text assignment raises cboDisplayDB_TextChanged, which flags a digital refresh
            ' outside initialization.
            cboDisplayDB.Text = m_sTag
            cboDisplayDB.Enabled = False
        Else
            cboDisplayDB.Enabled = True
            For iMain = 0 To UBound(m_arrDBCateMain)
                If cboMCateDB.Text = m_arrDBCateMain(iMain).sMDesc Then
                    m_sDBMainID = m_arrDBCateMain(iMain).sMainID
                    Exit For
                End If
            Next iMain

            For iSubCheck = 0 To UBound(m_arrDBCateSub)
                If m_arrDBCateMain(iMain).sMainID = m_arrDBCateSub(iSubCheck).sMainID Then
                    For iSub = 0 To UBound(m_arrDBCateSub)
                        If m_arrDBCateMain(iMain).sMainID = m_arrDBCateSub(iSub).sMainID Then
                            If iSubSel = ALL_SCATE Then
                                iSubSel = iSub
                            End If
                            cboSCateDB.Items.Add(m_arrDBCateSub(iSub).sDesc)
                            iCountSubs = iCountSubs + 1
                        End If
                    Next iSub

                    ' The assignment raises cboSCateDB_TextChanged, which sets the refresh flag
                    ' when the counter is at most 1.
                    cboSCateDB.Text = m_arrDBCateSub(iSubSel).sDesc
                    m_sDBSubID = m_arrDBCateSub(iSubSel).sSubID
                    Exit For
                End If
            Next iSubCheck

            If iCountSubs = 0 Then
                m_iDBCalledCount = 10
                cboSCateDB.Text = ""
                m_sDBSubID = ""

                '   If we are in initialization and do not have sub-category, no need to populate the groups
                If m_isLoading = True Then Exit Sub
                ' With no subs, no sub-combo event gets past the counter of 10, so the refresh is
                ' requested directly here.
                f_flgDigitalRefresh = True

            End If
        End If
    End Sub

    ''' <summary>
    ''' Resets the counter so the user's sub-category pick passes the TextChanged guard.
    ''' </summary>
    Private Sub cboSCateDB_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSCateDB.Click
        m_iDBCalledCount = 1
    End Sub

    Private Sub cboSCateDB_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboSCateDB.KeyDown
        m_iDBCalledCount = 1
        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub

    Private Sub cboSCateDB_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboSCateDB.KeyPress
        e.KeyChar = Chr(0)
    End Sub


    Private Sub cboDisplayDB_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDisplayDB.KeyDown
        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub

    Private Sub cboDisplayDB_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDisplayDB.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    ''' <summary>
    ''' A change in the display combo alone is enough to require a digital refresh, outside
    ''' initialization.
    ''' </summary>
    Private Sub cboDisplayDB_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDisplayDB.TextChanged
        If m_flgInitializing = True Then Exit Sub
        f_flgDigitalRefresh = True
    End Sub

    ''' <summary>
    ''' Both guards apply: nothing during initialization, and nothing once the counter exceeds 1.
    ''' </summary>
    Private Sub cboSCateDB_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSCateDB.TextChanged
        If m_flgInitializing = True Then Exit Sub
        If m_iDBCalledCount > 1 Then Exit Sub
        HandleSCateDBTextChanged()
        f_flgDigitalRefresh = True
    End Sub

    ''' <summary>
    ''' Resolves m_sDBSubID from the shown description within m_sDBMainID; a later duplicate wins,
    ''' no match keeps the old ID, and the counter is bumped.
    ''' </summary>
    Private Sub HandleSCateDBTextChanged()
        Dim iSub As Integer

        For iSub = 0 To UBound(m_arrDBCateSub)
            If m_arrDBCateSub(iSub).sMainID = m_sDBMainID AndAlso _
                    cboSCateDB.Text = m_arrDBCateSub(iSub).sDesc Then
                m_sDBSubID = m_arrDBCateSub(iSub).sSubID
            End If
        Next iSub

        m_iDBCalledCount = m_iDBCalledCount + 1
    End Sub

    ''' <summary>
    ''' Each of the eight buttons passes the text of the lblDataRight label with its own number.
    ''' </summary>
    Private Sub cmdTagInfo1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdTagInfo1.Click
        TagInfo(lblDataRight(1).Text)
    End Sub

    Private Sub cmdTagInfo2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdTagInfo2.Click
        TagInfo(lblDataRight(2).Text)
    End Sub

    Private Sub cmdTagInfo3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdTagInfo3.Click
        TagInfo(lblDataRight(3).Text)
    End Sub

    Private Sub cmdTagInfo4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdTagInfo4.Click
        TagInfo(lblDataRight(4).Text)
    End Sub

    Private Sub cmdTagInfo5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdTagInfo5.Click
        TagInfo(lblDataRight(5).Text)
    End Sub

    Private Sub cmdTagInfo6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdTagInfo6.Click
        TagInfo(lblDataRight(6).Text)
    End Sub

    Private Sub cmdTagInfo7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdTagInfo7.Click
        TagInfo(lblDataRight(7).Text)
    End Sub

    Private Sub cmdTagInfo8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdTagInfo8.Click
        TagInfo(lblDataRight(8).Text)
    End Sub

    ''' <summary>
    ''' An empty label or "None" gets the information message from LoadLangString("0285") with six
    ''' spaces added; otherwise m_sSNum and the tag are set on frmTagInformation before ShowDialog,
    ''' which blocks until the dialog closes.
    ''' </summary>
    Private Sub TagInfo(ByVal sTag As String)
        If sTag = "" OrElse sTag = "None" Then
            MsgBox(LoadLangString("0285") & Space(6), MsgBoxStyle.Information, "ATC")
        Else
            frmTagInformation.f_strNum = m_sSNum
            frmTagInformation.f_strTag = sTag
            frmTagInformation.ShowDialog()
        End If
    End Sub
End Class
