' Handles the alarm toggle buttons and five pairs of main and sub category combo boxes: Tag, DIO,
' DFlag, AIO and AFlag. Each main combo is filled from m_arrCateMain. Picking a main item refills
' its sub combo with the m_arrCateSub entries that share its main ID and selects the first one,
' which can fire the sub combo's TextChanged and record the sub ID. Each pair has its own counter:
' a click or KeyDown sets it to 1, the sub handler raises it to 2, and some branches set it to 10,
' so text changes made by code stop cascading. The Tag pair re-queries the table by SNum and the
' combined category ID, while the other pairs set f_flgDigitalRefresh or f_flgAnalogRefresh
' instead of querying.
Partial Public Class DatabaseForm
    Inherits System.Windows.Forms.Form

#Region "Alarm Relative Function"
    ''' <summary>
    ''' Toggles one alarm slot; iIndex indexes lblDataRight, cmdAlarm and arrAlarm alike, so all
    ''' three must hold that index.
    ''' </summary>
    Private Sub AlarmClick(ByVal iIndex As Integer)
        ' While the master switch m_flgMainAlarmOnOff is off, clicks change neither the image nor
        ' arrAlarm.
        If m_flgMainAlarmOnOff = False Then Exit Sub

        ' A slot whose right-hand label reads "None" is left untouched.
        If lblDataRight(iIndex).Text = "None" Then Exit Sub

        ' Flips arrAlarm(iIndex) and keeps the button in step with it: image 8 of Image16 shows
        ' the on state and image 9 the off state.
        If arrAlarm(iIndex) = False Then
            cmdAlarm(iIndex).Image = Image16.Images.Item(8)
            arrAlarm(iIndex) = True
        Else
            cmdAlarm(iIndex).Image = Image16.Images.Item(9)
            arrAlarm(iIndex) = False
        End If
    End Sub
#End Region

#Region "Tag : Date Type (MainCategroy & SubCategroy)"

    ''' <summary>
    ''' Lists every main description in array order and selects entry 0, so m_arrCateMain needs at
    ''' least one entry. Setting Text can raise cboMCateTag_TextChanged, and whether the sub combo
    ''' is then rebuilt depends on m_iTagCalledCount at that moment.
    ''' </summary>
    Private Sub HandleMCateTag()
        Dim I As Integer

        cboMCateTag.Items.Clear()
        For I = 0 To UBound(m_arrCateMain)
            cboMCateTag.Items.Add(m_arrCateMain(I).sMDesc)
        Next I
        cboMCateTag.Text = m_arrCateMain(0).sMDesc
    End Sub

    Private Sub cboMCateTag_Click(sender As Object, e As EventArgs) Handles cboMCateTag.Click
        ' Arms the guard: a counter of 1 lets the next main or sub TextChanged be handled.
        m_iTagCalledCount = 1
    End Sub

    Private Sub cboMCateTag_Enter(sender As Object, e As EventArgs) Handles cboMCateTag.Enter
        ' Only the Tag combos clear m_flgHandleDel on focus; the other pairs here have no Enter
        ' handler.
        m_flgHandleDel = False
    End Sub

    Private Sub cboMCateTag_KeyDown(sender As Object, e As KeyEventArgs) Handles cboMCateTag.KeyDown
        m_iTagCalledCount = 1

        ' Marking Delete as handled stops it from editing the text, so the text changes only
        ' through list selection or code.
        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Replacing each typed character with ChrW(0) means typing inserts nothing, so no description
    ''' outside the list can be entered.
    ''' </summary>
    Private Sub cboMCateTag_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cboMCateTag.KeyPress
        ' Ignore key press
        e.KeyChar = ChrW(0)
    End Sub

    'Handle Main Categroy
    Private Sub cboMCateTag_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboMCateTag.TextChanged

        ' Handles only the first change after a click or key press. Once the sub handler has
        ' raised the counter to 2, or a branch has set it to 10, later text changes are ignored.
        If m_iTagCalledCount > 1 Then Exit Sub
        ' With no sub-category array there is nothing to list, so the sub combo is emptied and its
        ' ID set to "--" without any query.
        If IsNothing(m_arrCateSub) = False Then
            HandleMCateTagTextChanged()
        Else
            ' Set before the sub text is cleared, so the TextChanged raised by that clear exits at
            ' once.
            m_iTagCalledCount = 10
            cboSCateTag.Items.Clear()
            cboSCateTag.Text = ""
            m_sTagSubID = "--"
        End If

    End Sub

    'Handle Main Categroy
    Private Sub HandleMCateTagTextChanged()
        ' Rebuilds the Tag sub combo for the selected main description. iDIO counts the subs added
        ' and iRet holds the index of the first one, or -1 when none match.
        Dim I As Integer
        Dim N As Integer
        Dim iDIO As Integer
        Dim iRet As Integer = -1
        ' Handle Sub Categroy
        '  Partial Find the main item
        iDIO = 0

        cboSCateTag.Items.Clear()
        For I = 0 To UBound(m_arrCateMain)
            If cboMCateTag.Text = m_arrCateMain(I).sMDesc Then
                m_sTagMainID = m_arrCateMain(I).sMainID
                Exit For
            End If
        Next I

        ' The outer loop only detects whether any sub shares this main ID. At the first hit the
        ' inner loop scans the whole array, and Exit For ends the outer loop, so no sub is added
        ' twice. Example: sub main IDs A, B, A with A selected adds entries 0 and 2, giving iRet =
        ' 0 and iDIO = 2.
        For N = 0 To UBound(m_arrCateSub)
            If m_arrCateMain(I).sMainID = m_arrCateSub(N).sMainID Then
                For J As Integer = 0 To UBound(m_arrCateSub)
                    ' fill Sub Category
                    If m_arrCateMain(I).sMainID = m_arrCateSub(J).sMainID Then
                        If iRet = -1 Then
                            iRet = J
                            m_sTagMainID = m_arrCateSub(J).sMainID
                        End If
                        cboSCateTag.Items.Add(m_arrCateSub(J).sDesc)
                        iDIO += 1
                    End If
                Next
                ' This assignment can raise cboSCateTag_TextChanged while the counter is still 1,
                ' which runs HandleSCateTagTextChanged and its query before the next line. The sub
                ' ID is then set from iRet in either case.
                cboSCateTag.Text = m_arrCateSub(iRet).sDesc
                m_sTagSubID = m_arrCateSub(iRet).sSubID
                Exit For
            End If
        Next

        ' The main has no sub-categories. Setting the counter to 10 keeps the sub handler from
        ' running when its text is cleared, and the query runs here with the main ID alone; for
        ' example, main ID M1 gives Category='M1'.
        If iDIO = 0 Then
            m_iTagCalledCount = 10
            cboSCateTag.Text = ""
            m_sTagSubID = ""

            ' During loading the IDs are still recorded, but no query runs.
            If m_isLoading Then Exit Sub
            ' The three clause fields are joined in order, giving Select * From table Where
            ' SNum='...' And Category='mainsub' Order By Index.
            m_sSelectFrom = "Select * From " & m_sTableName & " Where SNum='" & m_sSNum & "' "
            m_sAnd = "And Category='" & m_sTagMainID & m_sTagSubID & "' "
            m_sOrderBy = "Order By Index"

            ' Unlike the sub-category path, this path does not reset m_iCurrentRow before the
            ' reload and redisplay.
            modDBFunction.gs_FillDataTable(m_dtTable, DataGridView1, m_sSelectFrom + m_sAnd + m_sOrderBy, m_iRowCount, True)
            modDBFunction.gs_DisplayRecord(TabTag, lblRecordTag, m_dtTable, DataGridView1, m_iCurrentRow, m_iRowCount)
        End If

    End Sub

    Private Sub cboSCateTag_Click(sender As Object, e As EventArgs) Handles cboSCateTag.Click
        ' Arms the sub combo's guard the same way as the main combo's.
        m_iTagCalledCount = 1
    End Sub

    Private Sub cboSCateTag_Enter(sender As Object, e As EventArgs) Handles cboSCateTag.Enter
        m_flgHandleDel = False
    End Sub

    Private Sub cboSCateTag_KeyDown(sender As Object, e As KeyEventArgs) Handles cboSCateTag.KeyDown
        m_iTagCalledCount = 1

        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub

    Private Sub cboSCateTag_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cboSCateTag.KeyPress
        ' Ignore key press
        e.KeyChar = ChrW(0)
    End Sub

    'Handle Sub Categroy
    Private Sub cboSCateTag_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSCateTag.TextChanged

        ' Runs only while the counter is at most 1. The handler itself raises the counter, so at
        ' most one sub change is processed per click or key press.
        If m_iTagCalledCount > 1 Then Exit Sub

        HandleSCateTagTextChanged()
    End Sub

    'Handle Sub Categroy
    Private Sub HandleSCateTagTextChanged()
        ' Matches on both m_sTagMainID and the description. The loop does not stop at a hit, so
        ' with duplicate descriptions under one main the last one wins, and with no hit
        ' m_sTagSubID keeps its old value.
        Dim I As Integer

        For I = 0 To UBound(m_arrCateSub)
            If m_arrCateSub(I).sMainID = m_sTagMainID AndAlso cboSCateTag.Text = m_arrCateSub(I).sDesc Then
                m_sTagSubID = m_arrCateSub(I).sSubID
            End If
        Next
        ' Raising the counter to 2 closes the guard until the next click or key press.
        m_iTagCalledCount = m_iTagCalledCount + 1

        If m_isLoading = False Then
            m_sSelectFrom = "Select * From " & m_sTableName & " Where SNum='" & m_sSNum & "' "
            m_sAnd = "And Category='" & m_sTagMainID & m_sTagSubID & "' "
            m_sOrderBy = "Order By Index"
            ' The reloaded set is displayed from row 0.
            m_iCurrentRow = 0

            ' Category is the main ID followed directly by the sub ID; for example, main 03 and
            ' sub 01 give Category='0301'.
            modDBFunction.gs_FillDataTable(m_dtTable, DataGridView1, m_sSelectFrom + m_sAnd + m_sOrderBy, m_iRowCount, True)
            modDBFunction.gs_DisplayRecord(TabTag, lblRecordTag, m_dtTable, DataGridView1, m_iCurrentRow, m_iRowCount)
        End If
    End Sub


#End Region

#Region "DIO Limitation : Date Type (MainCategroy & SubCategroy)"

    ''' <summary>
    ''' Fills the DIO main combo in the same way as the Tag main combo; its handlers are guarded by
    ''' m_iDIQCalledCount.
    ''' </summary>
    Private Sub HandleMCateDIO()
        Dim I As Integer

        cboMCateDIO.Items.Clear()
        For I = 0 To UBound(m_arrCateMain)
            cboMCateDIO.Items.Add(m_arrCateMain(I).sMDesc)
        Next I
        cboMCateDIO.Text = m_arrCateMain(0).sMDesc
    End Sub

    Private Sub cboMCateDIO_Click(sender As Object, e As EventArgs) Handles cboMCateDIO.Click
        m_iDIQCalledCount = 1
    End Sub

    Private Sub cboMCateDIO_KeyDown(sender As Object, e As KeyEventArgs) Handles cboMCateDIO.KeyDown
        m_iDIQCalledCount = 1

        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub

    Private Sub cboMCateDIO_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cboMCateDIO.KeyPress
        ' Ignore key press
        e.KeyChar = ChrW(0)
    End Sub

    'Handle Main Categroy
    Private Sub cboMCateDIO_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboMCateDIO.TextChanged

        ' Guarded like the Tag main combo. After a rebuild it requests a digital refresh instead
        ' of querying, and the no-array branch below leaves the flag unchanged.
        If m_iDIQCalledCount > 1 Then Exit Sub

        If IsNothing(m_arrCateSub) = False Then
            HandleMCateDIOTextChanged()
            f_flgDigitalRefresh = True
        Else
            ' Set before clearing, so the sub combo's TextChanged raised by the clear is ignored.
            m_iDIQCalledCount = 10
            cboSCateDIO.Items.Clear()
            cboSCateDIO.Text = ""
            m_sDIQSubID = "--"
        End If

    End Sub

    'Handle Main Categroy
    Private Sub HandleMCateDIOTextChanged()
        ' Same rebuild as the Tag version, recording m_sDIQMainID and m_sDIQSubID, but it never
        ' queries, even when no subs match.
        Dim I As Integer
        Dim N As Integer
        Dim iDIO As Integer
        Dim iRet As Integer = -1
        ' Handle Sub Categroy
        '  Partial Find the main item
        iDIO = 0

        cboSCateDIO.Items.Clear()
        For I = 0 To UBound(m_arrCateMain)
            If cboMCateDIO.Text = m_arrCateMain(I).sMDesc Then
                m_sDIQMainID = m_arrCateMain(I).sMainID

                Exit For
            End If
        Next I

        For N = 0 To UBound(m_arrCateSub)
            If m_arrCateMain(I).sMainID = m_arrCateSub(N).sMainID Then
                For J As Integer = 0 To UBound(m_arrCateSub)
                    ' fill Sub Category
                    If m_arrCateMain(I).sMainID = m_arrCateSub(J).sMainID Then
                        ' iRet keeps the first matching index, so the sub combo always opens on
                        ' the earliest sub of that main in array order.
                        If iRet = -1 Then iRet = J
                        cboSCateDIO.Items.Add(m_arrCateSub(J).sDesc)
                        iDIO += 1
                    End If
                Next
                ' Can raise cboSCateDIO_TextChanged at once while the counter is still 1, and that
                ' handler also sets f_flgDigitalRefresh.
                cboSCateDIO.Text = m_arrCateSub(iRet).sDesc
                m_sDIQSubID = m_arrCateSub(iRet).sSubID
                Exit For
            End If
        Next

        ' No subs under this main: the sub ID becomes an empty string, not the "--" used when the
        ' sub array is missing.
        If iDIO = 0 Then
            m_iDIQCalledCount = 10
            cboSCateDIO.Text = ""
            m_sDIQSubID = ""


            If m_isLoading Then Exit Sub
        End If

    End Sub

    Private Sub cboSCateDIO_Click(sender As Object, e As EventArgs) Handles cboSCateDIO.Click
        m_iDIQCalledCount = 1
    End Sub

    Private Sub cboSCateDIO_KeyDown(sender As Object, e As KeyEventArgs) Handles cboSCateDIO.KeyDown
        m_iDIQCalledCount = 1

        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub

    Private Sub cboSCateDIO_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cboSCateDIO.KeyPress
        ' Ignore key press
        e.KeyChar = ChrW(0)
    End Sub

    ''' <summary>
    ''' The display combo has no counter guard; only Delete and typing are blocked.
    ''' </summary>
    Private Sub cboDisplayDIO_KeyDown(sender As Object, e As KeyEventArgs) Handles cboDisplayDIO.KeyDown
        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub

    Private Sub cboDisplayDIO_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cboDisplayDIO.KeyPress
        ' Ignore key press
        e.KeyChar = ChrW(0)
    End Sub

    Private Sub cboDisplayDIO_TextChanged(sender As Object, e As EventArgs) Handles cboDisplayDIO.TextChanged
        ' Changes made while m_flgInitializing is set do not request a digital refresh.
        If m_flgInitializing Then Exit Sub
        f_flgDigitalRefresh = True
    End Sub


    'Handle Sub Categroy
    Private Sub cboSCateDIO_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSCateDIO.TextChanged

        ' Each sub change that passes the gate requests a digital refresh after its ID is
        ' recorded.
        If m_iDIQCalledCount > 1 Then Exit Sub


        HandleSCateDIOTextChanged()
        f_flgDigitalRefresh = True
    End Sub

    'Handle Sub Categroy
    Private Sub HandleSCateDIOTextChanged()
        ' Matches on m_sDIQMainID and the description, and the last hit wins. Raising the counter
        ' then closes the guard.
        Dim I As Integer

        For I = 0 To UBound(m_arrCateSub)
            If m_arrCateSub(I).sMainID = m_sDIQMainID AndAlso cboSCateDIO.Text = m_arrCateSub(I).sDesc Then
                m_sDIQSubID = m_arrCateSub(I).sSubID
            End If
        Next
        m_iDIQCalledCount = m_iDIQCalledCount + 1

    End Sub

#End Region

#Region "Digital Flag"
    ''' <summary>
    ''' Fills the DFlag main combo like the others; this pair uses m_iDFlagCalledCount and requests
    ''' digital refreshes.
    ''' </summary>
    Private Sub HandleMCateDFlag()
        Dim I As Integer

        cboMCateDFlag.Items.Clear()
        For I = 0 To UBound(m_arrCateMain)
            cboMCateDFlag.Items.Add(m_arrCateMain(I).sMDesc)
        Next I
        cboMCateDFlag.Text = m_arrCateMain(0).sMDesc

    End Sub

    Private Sub cboMCateDFlag_Click(sender As Object, e As EventArgs) Handles cboMCateDFlag.Click
        m_iDFlagCalledCount = 1
    End Sub

    Private Sub cboMCateDFlag_KeyDown(sender As Object, e As KeyEventArgs) Handles cboMCateDFlag.KeyDown
        m_iDFlagCalledCount = 1

        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub

    Private Sub cboMCateDFlag_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cboMCateDFlag.KeyPress
        ' Ignore key press
        e.KeyChar = ChrW(0)
    End Sub

    'Handle Main Categroy
    Private Sub cboMCateDFlag_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboMCateDFlag.TextChanged

        ' Same gate as the DIO main combo; both pairs share f_flgDigitalRefresh, so a change in
        ' either one raises it.
        If m_iDFlagCalledCount > 1 Then Exit Sub

        If IsNothing(m_arrCateSub) = False Then
            HandleMCateDFlagTextChanged()
            f_flgDigitalRefresh = True
        Else
            m_iDFlagCalledCount = 10
            cboSCateDFlag.Items.Clear()
            cboSCateDFlag.Text = ""
            m_sDFlagSubID = "--"
        End If

    End Sub

    'Handle Main Categroy
    Private Sub HandleMCateDFlagTextChanged()
        ' Rebuilds the DFlag sub combo and records m_sDFlagMainID and m_sDFlagSubID, without any
        ' query.
        Dim I As Integer
        Dim N As Integer
        Dim iDIO As Integer
        Dim iRet As Integer = -1
        ' Handle Sub Categroy
        '  Partial Find the main item
        iDIO = 0

        cboSCateDFlag.Items.Clear()
        For I = 0 To UBound(m_arrCateMain)
            If cboMCateDFlag.Text = m_arrCateMain(I).sMDesc Then
                m_sDFlagMainID = m_arrCateMain(I).sMainID

                Exit For
            End If
        Next I

        For N = 0 To UBound(m_arrCateSub)
            If m_arrCateMain(I).sMainID = m_arrCateSub(N).sMainID Then
                For J As Integer = 0 To UBound(m_arrCateSub)
                    ' fill Sub Category
                    If m_arrCateMain(I).sMainID = m_arrCateSub(J).sMainID Then
                        If iRet = -1 Then iRet = J
                        cboSCateDFlag.Items.Add(m_arrCateSub(J).sDesc)
                        iDIO += 1
                    End If
                Next
                ' Can trigger cboSCateDFlag_TextChanged while the counter is still 1.
                cboSCateDFlag.Text = m_arrCateSub(iRet).sDesc
                m_sDFlagSubID = m_arrCateSub(iRet).sSubID
                Exit For
            End If
        Next

        ' Counter 10 keeps the cleared sub text from being handled, and the sub ID is left empty.
        If iDIO = 0 Then
            m_iDFlagCalledCount = 10
            cboSCateDFlag.Text = ""
            m_sDFlagSubID = ""


            If m_isLoading Then Exit Sub
        End If

    End Sub

    Private Sub cboSCateDFlag_Click(sender As Object, e As EventArgs) Handles cboSCateDFlag.Click
        m_iDFlagCalledCount = 1
    End Sub

    Private Sub cboSCateDFlag_KeyDown(sender As Object, e As KeyEventArgs) Handles cboSCateDFlag.KeyDown
        m_iDFlagCalledCount = 1

        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub

    Private Sub cboSCateDFlag_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cboSCateDFlag.KeyPress
        ' Ignore key press
        e.KeyChar = ChrW(0)
    End Sub

    Private Sub cboDisplayDFlag_KeyDown(sender As Object, e As KeyEventArgs) Handles cboDisplayDFlag.KeyDown
        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub

    Private Sub cboDisplayDFlag_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cboDisplayDFlag.KeyPress
        ' Ignore key press
        e.KeyChar = ChrW(0)
    End Sub

    Private Sub cboDisplayDFlag_TextChanged(sender As Object, e As EventArgs) Handles cboDisplayDFlag.TextChanged
        ' Ignored during initialization; afterwards every display change requests a digital
        ' refresh.
        If m_flgInitializing Then Exit Sub
        f_flgDigitalRefresh = True
    End Sub


    'Handle Sub Categroy
    Private Sub cboSCateDFlag_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSCateDFlag.TextChanged

        ' Handles at most one sub change per click or key press, then requests a refresh.
        If m_iDFlagCalledCount > 1 Then Exit Sub


        HandleSCateDFlagTextChanged()
        f_flgDigitalRefresh = True
    End Sub

    'Handle Sub Categroy
    Private Sub HandleSCateDFlagTextChanged()
        ' Last matching description under m_sDFlagMainID wins; with no match the sub ID is
        ' unchanged.
        Dim I As Integer

        For I = 0 To UBound(m_arrCateSub)
            If m_arrCateSub(I).sMainID = m_sDFlagMainID AndAlso cboSCateDFlag.Text = m_arrCateSub(I).sDesc Then
                m_sDFlagSubID = m_arrCateSub(I).sSubID
            End If
        Next
        m_iDFlagCalledCount = m_iDFlagCalledCount + 1

    End Sub


#End Region

#Region "AIO Limitation : Analog Type (MainCategroy & SubCategroy)"

    ''' <summary>
    ''' Fills the AIO main combo like the others; this pair uses m_iAIQCalledCount and sets
    ''' f_flgAnalogRefresh.
    ''' </summary>
    Private Sub HandleMCateAIO()
        Dim I As Integer

        cboMCateAIO.Items.Clear()
        For I = 0 To UBound(m_arrCateMain)
            cboMCateAIO.Items.Add(m_arrCateMain(I).sMDesc)
        Next I
        cboMCateAIO.Text = m_arrCateMain(0).sMDesc
    End Sub

    Private Sub cboMCateAIO_Click(sender As Object, e As EventArgs) Handles cboMCateAIO.Click
        m_iAIQCalledCount = 1
    End Sub

    Private Sub cboMCateAIO_KeyDown(sender As Object, e As KeyEventArgs) Handles cboMCateAIO.KeyDown
        m_iAIQCalledCount = 1

        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub

    Private Sub cboMCateAIO_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cboMCateAIO.KeyPress
        ' Ignore key press
        e.KeyChar = ChrW(0)
    End Sub

    'Handle Main Categroy 
    Private Sub cboMCateAIO_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboMCateAIO.TextChanged

        ' After a rebuild it requests an analog refresh; the no-array branch leaves the flag
        ' unchanged.
        If m_iAIQCalledCount > 1 Then Exit Sub


        If IsNothing(m_arrCateSub) = False Then
            HandleMCateAIOTextChanged()
            f_flgAnalogRefresh = True
        Else
            m_iAIQCalledCount = 10
            cboSCateAIO.Items.Clear()
            cboSCateAIO.Text = ""
            m_sAIQSubID = "--"
        End If

    End Sub

    'Handle Main Categroy 
    Private Sub HandleMCateAIOTextChanged()
        ' Rebuilds the AIO sub combo and records m_sAIQMainID and m_sAIQSubID, without any query.
        Dim I As Integer
        Dim N As Integer
        Dim iDIO As Integer
        Dim iRet As Integer = -1
        ' Handle Sub Categroy
        '  Partial Find the main item
        iDIO = 0

        cboSCateAIO.Items.Clear()
        For I = 0 To UBound(m_arrCateMain)
            If cboMCateAIO.Text = m_arrCateMain(I).sMDesc Then
                m_sAIQMainID = m_arrCateMain(I).sMainID

                Exit For
            End If
        Next I

        For N = 0 To UBound(m_arrCateSub)
            If m_arrCateMain(I).sMainID = m_arrCateSub(N).sMainID Then
                For J As Integer = 0 To UBound(m_arrCateSub)
                    ' fill Sub Category
                    If m_arrCateMain(I).sMainID = m_arrCateSub(J).sMainID Then
                        If iRet = -1 Then iRet = J
                        cboSCateAIO.Items.Add(m_arrCateSub(J).sDesc)
                        iDIO += 1
                    End If
                Next
                ' Can raise cboSCateAIO_TextChanged while the counter is still 1, which also sets
                ' f_flgAnalogRefresh.
                cboSCateAIO.Text = m_arrCateSub(iRet).sDesc
                m_sAIQSubID = m_arrCateSub(iRet).sSubID
                Exit For
            End If
        Next

        ' No subs: counter 10 and an empty sub ID, as in the digital pairs.
        If iDIO = 0 Then
            m_iAIQCalledCount = 10
            cboSCateAIO.Text = ""
            m_sAIQSubID = ""


            If m_isLoading Then Exit Sub
        End If

    End Sub

    Private Sub cboSCateAIO_Click(sender As Object, e As EventArgs) Handles cboSCateAIO.Click
        m_iAIQCalledCount = 1
    End Sub

    Private Sub cboSCateAIO_KeyDown(sender As Object, e As KeyEventArgs) Handles cboSCateAIO.KeyDown
        m_iAIQCalledCount = 1

        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub

    Private Sub cboSCateAIO_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cboSCateAIO.KeyPress
        ' Ignore key press
        e.KeyChar = ChrW(0)
    End Sub

    Private Sub cboDisplayAIO_KeyDown(sender As Object, e As KeyEventArgs) Handles cboDisplayAIO.KeyDown
        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub

    Private Sub cboDisplayAIO_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cboDisplayAIO.KeyPress
        ' Ignore key press
        e.KeyChar = ChrW(0)
    End Sub

    Private Sub cboDisplayAIO_TextChanged(sender As Object, e As EventArgs) Handles cboDisplayAIO.TextChanged
        ' Display changes during initialization do not request an analog refresh.
        If m_flgInitializing Then Exit Sub
        f_flgAnalogRefresh = True
    End Sub


    'Handle Sub Categroy
    Private Sub cboSCateAIO_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSCateAIO.TextChanged

        ' At most one sub change per click or key press is handled, and each one requests an
        ' analog refresh.
        If m_iAIQCalledCount > 1 Then Exit Sub


        HandleSCateAIOTextChanged()
        f_flgAnalogRefresh = True
    End Sub

    'Handle Sub Categroy
    Private Sub HandleSCateAIOTextChanged()
        ' Last matching description under m_sAIQMainID wins; the counter is then raised to close
        ' the guard.
        Dim I As Integer

        For I = 0 To UBound(m_arrCateSub)
            If m_arrCateSub(I).sMainID = m_sAIQMainID AndAlso cboSCateAIO.Text = m_arrCateSub(I).sDesc Then
                m_sAIQSubID = m_arrCateSub(I).sSubID
            End If
        Next
        m_iAIQCalledCount = m_iAIQCalledCount + 1

    End Sub


#End Region

#Region "Analog Flag"
    ''' <summary>
    ''' Fills the AFlag main combo like the others; this pair uses m_iAFlagCalledCount and sets
    ''' f_flgAnalogRefresh.
    ''' </summary>
    Private Sub HandleMCateAFlag()
        Dim I As Integer

        cboMCateAFlag.Items.Clear()
        For I = 0 To UBound(m_arrCateMain)
            cboMCateAFlag.Items.Add(m_arrCateMain(I).sMDesc)
        Next I
        cboMCateAFlag.Text = m_arrCateMain(0).sMDesc

    End Sub

    Private Sub cboMCateAFlag_Click(sender As Object, e As EventArgs) Handles cboMCateAFlag.Click
        m_iAFlagCalledCount = 1
    End Sub

    Private Sub cboMCateAFlag_KeyDown(sender As Object, e As KeyEventArgs) Handles cboMCateAFlag.KeyDown
        m_iAFlagCalledCount = 1

        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub

    Private Sub cboMCateAFlag_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cboMCateAFlag.KeyPress
        ' Ignore key press
        e.KeyChar = ChrW(0)
    End Sub

    'Handle Main Categroy
    Private Sub cboMCateAFlag_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboMCateAFlag.TextChanged

        ' Same gate as the AIO main combo; both pairs share f_flgAnalogRefresh.
        If m_iAFlagCalledCount > 1 Then Exit Sub

        If IsNothing(m_arrCateSub) = False Then
            HandleMCateAFlagTextChanged()
            f_flgAnalogRefresh = True
        Else
            m_iAFlagCalledCount = 10
            cboSCateAFlag.Items.Clear()
            cboSCateAFlag.Text = ""
            m_sAFlagSubID = "--"
        End If

    End Sub

    'Handle Main Categroy
    Private Sub HandleMCateAFlagTextChanged()
        ' Rebuilds the AFlag sub combo and records m_sAFlagMainID and m_sAFlagSubID, without any
        ' query.
        Dim I As Integer
        Dim N As Integer
        Dim iDIO As Integer
        Dim iRet As Integer = -1
        ' Handle Sub Categroy
        '  Partial Find the main item
        iDIO = 0

        cboSCateAFlag.Items.Clear()
        For I = 0 To UBound(m_arrCateMain)
            If cboMCateAFlag.Text = m_arrCateMain(I).sMDesc Then
                m_sAFlagMainID = m_arrCateMain(I).sMainID

                Exit For
            End If
        Next I

        For N = 0 To UBound(m_arrCateSub)
            If m_arrCateMain(I).sMainID = m_arrCateSub(N).sMainID Then
                For J As Integer = 0 To UBound(m_arrCateSub)
                    ' fill Sub Category
                    If m_arrCateMain(I).sMainID = m_arrCateSub(J).sMainID Then
                        If iRet = -1 Then iRet = J
                        cboSCateAFlag.Items.Add(m_arrCateSub(J).sDesc)
                        iDIO += 1
                    End If
                Next
                ' First match in array order becomes the selected sub and its ID is recorded.
                cboSCateAFlag.Text = m_arrCateSub(iRet).sDesc
                m_sAFlagSubID = m_arrCateSub(iRet).sSubID
                Exit For
            End If
        Next

        ' No subs: counter 10 keeps later text changes on this pair unhandled, and the sub ID is
        ' left empty.
        If iDIO = 0 Then
            m_iAFlagCalledCount = 10
            cboSCateAFlag.Text = ""
            m_sAFlagSubID = ""


            If m_isLoading Then Exit Sub
        End If

    End Sub

    Private Sub cboSCateAFlag_Click(sender As Object, e As EventArgs) Handles cboSCateAFlag.Click
        ' A click re-arms the counter so the next AFlag text change is handled.
        m_iAFlagCalledCount = 1
    End Sub

    Private Sub cboSCateAFlag_KeyDown(sender As Object, e As KeyEventArgs) Handles cboSCateAFlag.KeyDown
        m_iAFlagCalledCount = 1

        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub

    Private Sub cboSCateAFlag_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cboSCateAFlag.KeyPress
        ' Ignore key press
        e.KeyChar = ChrW(0)
    End Sub

    ''' <summary>
    ''' Blocks Delete on the AFlag display combo so its text is not edited by that key.
    ''' </summary>
    Private Sub cboDisplayAFlag_KeyDown(sender As Object, e As KeyEventArgs) Handles cboDisplayAFlag.KeyDown
        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub
#End Region

End Class
