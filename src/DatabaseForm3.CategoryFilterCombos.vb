' Keeps the category filter combo boxes on this form in step with each other and toggles the
' per-channel alarm buttons. Five filter groups (Tag, DIO, DFlag, AIO, AFlag) each have a main
' combo and a sub combo, both filled from the shared arrays m_arrCateMain and m_arrCateSub.
' Choosing a main category refills that group's sub combo and picks its first entry. Choosing a
' sub category records the main and sub IDs, and one counter per group keeps these programmatic
' Text changes from setting off the handlers again. The Tag group queries the database and shows
' the grid, while the other groups only raise a refresh flag for the digital or analog display.
Imports System.IO '20091001
Imports System.Math '20091001
Imports Microsoft.Win32
Imports System.Drawing.Printing
Imports Microsoft.Office.Interop
Imports System.Data.SqlClient
Imports System.Management.Instrumentation


Partial Public Class DatabaseForm3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Buttons 6, 7 and 8 each pass their own channel number to AlarmClick, which indexes the
    ''' lblDataRight, arrAlarm and cmdAlarm arrays with it.
    ''' </summary>
    Private Sub cmdAlarm6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAlarm6.Click
        AlarmClick(6)
    End Sub

    Private Sub cmdAlarm7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAlarm7.Click
        AlarmClick(7)
    End Sub

    Private Sub cmdAlarm8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAlarm8.Click
        AlarmClick(8)
    End Sub

    ''' <summary>
    ''' Flips the alarm state of one channel and swaps its button image to match. Nothing changes
    ''' while the main alarm switch m_flgMainAlarmOnOff is off, or when the channel's label reads
    ''' "None".
    ''' </summary>
    Private Sub AlarmClick(ByVal iIndex As Integer)

        ' This branch is left empty on purpose, so with the main switch off the click has no
        ' effect at all.
        If m_flgMainAlarmOnOff = False Then

        ElseIf lblDataRight(iIndex).Text = "None" Then
            Exit Sub

        ElseIf arrAlarm(iIndex) = False Then
            ' Image 8 of Image16 marks the enabled state and image 9 the disabled one, so the
            ' button picture always matches arrAlarm for this index.
            cmdAlarm(iIndex).Image = Image16.Images.Item(8)
            arrAlarm(iIndex) = True
        Else
            cmdAlarm(iIndex).Image = Image16.Images.Item(9)
            arrAlarm(iIndex) = False
        End If

    End Sub

    ''' <summary>
    ''' Lists every main category description in the Tag main combo and selects the first one, so
    ''' m_arrCateMain must hold at least one element.
    ''' </summary>
    Private Sub HandleMCateTag()
        Dim iCount As Integer
        Dim iUBound As Integer
        cboMCateTag.Items.Clear()
        iUBound = UBound(m_arrCateMain)
        For iCount = 0 To iUBound
            cboMCateTag.Items.Add(m_arrCateMain(iCount).sMDesc)
        Next
        ' Setting Text here fires cboMCateTag_TextChanged, which then fills the sub combo if
        ' m_iTagCalledCount lets it through.
        cboMCateTag.Text = m_arrCateMain(0).sMDesc
    End Sub

    ''' <summary>
    ''' A click resets the guard counter to 1, which re-arms both Tag TextChanged handlers for the
    ''' selection the user is about to make.
    ''' </summary>
    Private Sub cboMCateTag_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMCateTag.Click
        m_iTagCalledCount = 1
    End Sub

    Private Sub cboMCateTag_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMCateTag.Enter
        m_flgHandleDel = False
    End Sub

    ''' <summary>
    ''' A key press also re-arms the counter, so a choice made with the arrow keys is handled the
    ''' same way as a mouse choice.
    ''' </summary>
    Private Sub cboMCateTag_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboMCateTag.KeyDown
        m_iTagCalledCount = 1
        ' Marking Delete as handled, together with the KeyPress handler blanking every typed
        ' character, leaves selection from the list as the only way to change the text.
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboMCateTag_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboMCateTag.KeyPress
        '註銷鍵盤
        e.KeyChar = ChrW(0)
    End Sub

    ''' <summary>
    ''' Acts only while the counter is 1 or below. A value of 2 or more means the change came from
    ''' code or has already been handled.
    ''' </summary>
    Private Sub cboMCateTag_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMCateTag.TextChanged
        If m_iTagCalledCount > 1 Then
            Exit Sub
        End If

        If Not m_arrCateSub Is Nothing Then
            HandleMCateTagTextChanged()
        Else
            ' With no sub-category array there is nothing to list, so the counter is parked at 10
            ' to block further handling until the next click or key, and "--" is stored as the sub
            ' ID.
            m_iTagCalledCount = 10
            cboSCateTag.Items.Clear()
            cboSCateTag.Text = ""
            m_sTagSubID = "--"
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the Tag sub combo for the main category now shown. It runs a query directly only
    ''' when that main category has no sub-categories. Otherwise the query happens in the sub
    ''' combo's own handler.
    ''' </summary>
    Private Sub HandleMCateTagTextChanged()
        Dim iCount As Integer
        Dim iIndex As Integer
        Dim iUBound As Integer
        Dim iFirstSCateIndex As Integer = -1
        Dim iSCateIndex As Integer
        Dim iSCateCount As Integer = 0

        cboSCateTag.Items.Clear()

        ' Finds the position of the displayed description in m_arrCateMain. The loop stops at the
        ' first match, so a repeated description always resolves to its first entry.
        For iIndex = 0 To UBound(m_arrCateMain)
            If cboMCateTag.Text = m_arrCateMain(iIndex).sMDesc Then
                Exit For
            End If
        Next

        ' The outer loop only checks whether any sub-category belongs to this main ID. Once one is
        ' found, the inner loop collects all of them and Exit For ends the search.
        For iCount = 0 To UBound(m_arrCateSub)
            If m_arrCateMain(iIndex).sMainID = m_arrCateSub(iCount).sMainID Then
                ' The inner loop goes over the whole array again, so matching subs are added in
                ' array order even if they come before the outer hit. The first of them becomes
                ' the default choice and sets m_sTagMainID.
                For iSCateIndex = 0 To UBound(m_arrCateSub)
                    If m_arrCateMain(iIndex).sMainID = m_arrCateSub(iSCateIndex).sMainID Then
                        If iFirstSCateIndex = -1 Then
                            iFirstSCateIndex = iSCateIndex
                            m_sTagMainID = m_arrCateSub(iSCateIndex).sMainID
                        End If
                        cboSCateTag.Items.Add(m_arrCateSub(iSCateIndex).sDesc)
                        iSCateCount = iSCateCount + 1
                    End If
                Next iSCateIndex
                ' Assigning the default sub description fires cboSCateTag_TextChanged. While the
                ' counter is still 1, that handler sets the sub ID and runs the filtered query.
                cboSCateTag.Text = m_arrCateSub(iFirstSCateIndex).sDesc
                m_sTagSubID = m_arrCateSub(iFirstSCateIndex).sSubID
                Exit For
            End If
        Next

        ' When there are no sub-categories, the counter is set to 10 so the clearing of the sub
        ' combo text is ignored, and the category key is the main ID alone.
        If iSCateCount = 0 Then
            m_iTagCalledCount = 10
            cboSCateTag.Text = ""
            m_sTagMainID = m_arrCateMain(iIndex).sMainID
            m_sTagSubID = ""
            ' During loading the IDs are stored but no query runs.
            If m_isLoading = True Then
                Exit Sub
            End If

            m_sSelectFrom = "Select * From " & m_sTableName & " Where SNum='" & m_sSNum & "' "
            ' Here the category value is the main ID followed by the sub ID, which is empty.
            m_sAnd = "And Category='" & m_sTagMainID & m_sTagSubID & "' "
            m_sOrderBy = "Order By Index"

            ' The query combines the serial-number condition, the category condition and the index
            ' ordering. For example, main ID "03" with an empty sub ID filters on Category='03'.
            gs_FillDataTable(m_dtTable, DataGridView1, m_sSelectFrom & m_sAnd & m_sOrderBy, m_iRowCount, True)
            gs_DisplayRecord(TabTag, lblRecordTag, m_dtTable, DataGridView1, m_iCurrentRow, m_iRowCount)
        End If

    End Sub

    ''' <summary>
    ''' Re-arms the Tag counter in the same way as a click on the main combo.
    ''' </summary>
    Private Sub cboSCateTag_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSCateTag.Click
        m_iTagCalledCount = 1
    End Sub

    Private Sub cboSCateTag_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSCateTag.Enter
        m_flgHandleDel = False
    End Sub

    ''' <summary>
    ''' Re-arms the counter for keyboard selection and suppresses Delete, as on the main combo.
    ''' </summary>
    Private Sub cboSCateTag_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboSCateTag.KeyDown
        m_iTagCalledCount = 1
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboSCateTag_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboSCateTag.KeyPress
        '註銷鍵盤
        e.KeyChar = ChrW(0)
    End Sub

    ''' <summary>
    ''' Written as "&lt;= 1" rather than an early exit, but it admits the same counter values as the
    ''' other groups' handlers.
    ''' </summary>
    Private Sub cboSCateTag_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSCateTag.TextChanged
        If m_iTagCalledCount <= 1 Then
            HandleSCateTagTextChanged()
        End If
    End Sub

    ''' <summary>
    ''' Resolves the Tag sub ID from the shown description within the current main category, then
    ''' reloads the grid filtered on the combined main and sub ID.
    ''' </summary>
    Private Sub HandleSCateTagTextChanged()
        Dim iCount As Integer

        ' The scan does not stop at a match, so if two sub-categories of the same main share a
        ' description, the last one in the array wins.
        For iCount = 0 To UBound(m_arrCateSub)
            If m_arrCateSub(iCount).sMainID = m_sTagMainID AndAlso cboSCateTag.Text = m_arrCateSub(iCount).sDesc Then
                m_sTagSubID = m_arrCateSub(iCount).sSubID
            End If
        Next

        ' Raising the counter above 1 stops both Tag TextChanged handlers until the next click or
        ' key. For example, a click sets 1, the main change refills the sub combo, and the sub
        ' change runs this method and leaves 2.
        m_iTagCalledCount += 1

        ' The counter is already raised, so a change made during loading is also treated as
        ' consumed.
        If m_isLoading = True Then
            Exit Sub
        End If

        m_sSelectFrom = "Select * From " & m_sTableName & " Where SNum='" & m_sSNum & "' "
        ' The category key is the two IDs joined with nothing between them. For example, main "03"
        ' with sub "05" gives Category='0305'.
        m_sAnd = "And Category='" & m_sTagMainID & m_sTagSubID & "' "
        m_sOrderBy = "Order By Index"
        ' The current row is reset to the first record before the new result set is shown.
        m_iCurrentRow = 0

        gs_FillDataTable(m_dtTable, DataGridView1, m_sSelectFrom & m_sAnd & m_sOrderBy, m_iRowCount, True)
        gs_DisplayRecord(TabTag, lblRecordTag, m_dtTable, DataGridView1, m_iCurrentRow, m_iRowCount)
    End Sub

    ''' <summary>
    ''' Same filling as HandleMCateTag, but for the DIO main combo, and it depends on
    ''' m_iDIQCalledCount through the TextChanged handler.
    ''' </summary>
    Private Sub HandleMCateDIO()
        Dim iCount As Integer
        Dim iUBound As Integer

        cboMCateDIO.Items.Clear()
        iUBound = UBound(m_arrCateMain)
        For iCount = 0 To iUBound
            cboMCateDIO.Items.Add(m_arrCateMain(iCount).sMDesc)
        Next
        cboMCateDIO.Text = m_arrCateMain(0).sMDesc
    End Sub

    ''' <summary>
    ''' Re-arms the DIO counter so the next selection is processed.
    ''' </summary>
    Private Sub cboMCateDIO_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMCateDIO.Click
        m_iDIQCalledCount = 1
    End Sub

    ''' <summary>
    ''' Re-arms the DIO counter for keyboard selection and blocks Delete.
    ''' </summary>
    Private Sub cboMCateDIO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboMCateDIO.KeyDown
        m_iDIQCalledCount = 1
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboMCateDIO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboMCateDIO.KeyPress
        '註銷鍵盤
        e.KeyChar = ChrW(0)
    End Sub

    ''' <summary>
    ''' Works like the Tag main handler, except that it sets f_flgDigitalRefresh instead of
    ''' querying, so the digital view is redrawn elsewhere.
    ''' </summary>
    Private Sub cboMCateDIO_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMCateDIO.TextChanged
        If m_iDIQCalledCount > 1 Then
            Exit Sub
        End If

        If Not m_arrCateSub Is Nothing Then
            HandleMCateDIOTextChanged()
            f_flgDigitalRefresh = True
        Else
            ' With no sub-category array, the counter is parked at 10 and "--" is stored as the
            ' DIO sub ID.
            m_iDIQCalledCount = 10
            cboSCateDIO.Items.Clear()
            cboSCateDIO.Text = ""
            m_sDIQSubID = "--"
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the DIO sub combo. Unlike the Tag version, m_sDIQMainID is set during the main
    ''' lookup, so it is correct even when the main category has no sub-categories.
    ''' </summary>
    Private Sub HandleMCateDIOTextChanged()
        Dim iCount As Integer
        Dim iIndex As Integer
        Dim iUBound As Integer
        Dim iFirstSCateIndex As Integer = -1
        Dim iSCateIndex As Integer
        Dim iSCateCount As Integer = 0

        cboSCateDIO.Items.Clear()

        For iIndex = 0 To UBound(m_arrCateMain)
            If cboMCateDIO.Text = m_arrCateMain(iIndex).sMDesc Then
                m_sDIQMainID = m_arrCateMain(iIndex).sMainID
                Exit For
            End If
        Next

        ' Same two-loop pattern as the Tag version: the outer loop detects a match, and the inner
        ' loop lists every sub with that main ID in array order.
        For iCount = 0 To UBound(m_arrCateSub)
            If m_arrCateMain(iIndex).sMainID = m_arrCateSub(iCount).sMainID Then
                For iSCateIndex = 0 To UBound(m_arrCateSub)
                    If m_arrCateMain(iIndex).sMainID = m_arrCateSub(iSCateIndex).sMainID Then
                        If iFirstSCateIndex = -1 Then
                            iFirstSCateIndex = iSCateIndex
                        End If
                        cboSCateDIO.Items.Add(m_arrCateSub(iSCateIndex).sDesc)
                        iSCateCount = iSCateCount + 1
                    End If
                Next iSCateIndex
                ' This assignment fires cboSCateDIO_TextChanged, which resolves the sub ID again
                ' by description while the counter is still 1.
                cboSCateDIO.Text = m_arrCateSub(iFirstSCateIndex).sDesc
                m_sDIQSubID = m_arrCateSub(iFirstSCateIndex).sSubID
                Exit For
            End If
        Next

        ' With no sub-categories, the DIO sub ID is emptied and the counter is set to 10 so the
        ' cleared text is not handled.
        If iSCateCount = 0 Then
            m_iDIQCalledCount = 10
            cboSCateDIO.Text = ""
            m_sDIQSubID = ""
            If m_isLoading = True Then
                Exit Sub
            End If

        End If

    End Sub

    ''' <summary>
    ''' Re-arms the DIO counter from the sub combo.
    ''' </summary>
    Private Sub cboSCateDIO_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSCateDIO.Click
        m_iDIQCalledCount = 1
    End Sub

    ''' <summary>
    ''' Same keyboard handling as the DIO main combo.
    ''' </summary>
    Private Sub cboSCateDIO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboSCateDIO.KeyDown
        m_iDIQCalledCount = 1
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboSCateDIO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboSCateDIO.KeyPress
        '註銷鍵盤
        e.KeyChar = ChrW(0)
    End Sub

    ''' <summary>
    ''' The display combo has no guard counter. It only blocks Delete and, in KeyPress, typed
    ''' characters.
    ''' </summary>
    Private Sub cboDisplayDIO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDisplayDIO.KeyDown
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboDisplayDIO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDisplayDIO.KeyPress
        '註銷鍵盤
        e.KeyChar = ChrW(0)
    End Sub

    ''' <summary>
    ''' Any display change after initialization asks for a digital redraw. During m_flgInitializing,
    ''' changes are ignored.
    ''' </summary>
    Private Sub cboDisplayDIO_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDisplayDIO.TextChanged
        If m_flgInitializing = True Then
            Exit Sub
        Else
            f_flgDigitalRefresh = True
        End If
    End Sub

    ''' <summary>
    ''' Handles a DIO sub selection once per click or key, then flags a digital redraw.
    ''' </summary>
    Private Sub cboSCateDIO_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSCateDIO.TextChanged
        If m_iDIQCalledCount > 1 Then
            Exit Sub
        End If

        HandleSCateDIOTextChanged()
        f_flgDigitalRefresh = True
    End Sub

    ''' <summary>
    ''' Sets m_sDIQSubID from the description within m_sDIQMainID, with the last match winning, then
    ''' raises the counter above 1 so later Text changes are ignored.
    ''' </summary>
    Private Sub HandleSCateDIOTextChanged()
        Dim iCount As Integer

        For iCount = 0 To UBound(m_arrCateSub)
            If m_arrCateSub(iCount).sMainID = m_sDIQMainID AndAlso cboSCateDIO.Text = m_arrCateSub(iCount).sDesc Then
                m_sDIQSubID = m_arrCateSub(iCount).sSubID
            End If
        Next

        m_iDIQCalledCount += 1
    End Sub

    ''' <summary>
    ''' Fills the DFlag main combo and selects the first main category, which fires its TextChanged
    ''' handler.
    ''' </summary>
    Private Sub HandleMCateDFlag()
        Dim iCount As Integer
        Dim iUBound As Integer

        cboMCateDFlag.Items.Clear()
        iUBound = UBound(m_arrCateMain)
        For iCount = 0 To iUBound
            cboMCateDFlag.Items.Add(m_arrCateMain(iCount).sMDesc)
        Next
        cboMCateDFlag.Text = m_arrCateMain(0).sMDesc
    End Sub

    ''' <summary>
    ''' Re-arms the DFlag counter so the next selection is processed.
    ''' </summary>
    Private Sub cboMCateDFlag_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMCateDFlag.Click
        m_iDFlagCalledCount = 1
    End Sub

    ''' <summary>
    ''' Re-arms the DFlag counter for keyboard selection and blocks Delete.
    ''' </summary>
    Private Sub cboMCateDFlag_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboMCateDFlag.KeyDown
        m_iDFlagCalledCount = 1
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboMCateDFlag_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboMCateDFlag.KeyPress
        '註銷鍵盤
        e.KeyChar = ChrW(0)
    End Sub

    ''' <summary>
    ''' Same flow as the DIO main handler, with the DFlag counter and IDs. A processed change flags
    ''' a digital redraw.
    ''' </summary>
    Private Sub cboMCateDFlag_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMCateDFlag.TextChanged
        If m_iDFlagCalledCount > 1 Then
            Exit Sub
        End If

        If Not m_arrCateSub Is Nothing Then
            HandleMCateDFlagTextChanged()
            f_flgDigitalRefresh = True
        Else
            m_iDFlagCalledCount = 10
            cboSCateDFlag.Items.Clear()
            cboSCateDFlag.Text = ""
            m_sDFlagSubID = "--"
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the DFlag sub combo in the same way as the DIO version, recording m_sDFlagMainID
    ''' during the lookup.
    ''' </summary>
    Private Sub HandleMCateDFlagTextChanged()
        Dim iCount As Integer
        Dim iIndex As Integer
        Dim iUBound As Integer
        Dim iFirstSCateIndex As Integer = -1
        Dim iSCateIndex As Integer
        Dim iSCateCount As Integer = 0

        cboSCateDFlag.Items.Clear()

        For iIndex = 0 To UBound(m_arrCateMain)
            If cboMCateDFlag.Text = m_arrCateMain(iIndex).sMDesc Then
                m_sDFlagMainID = m_arrCateMain(iIndex).sMainID
                Exit For
            End If
        Next

        For iCount = 0 To UBound(m_arrCateSub)
            If m_arrCateMain(iIndex).sMainID = m_arrCateSub(iCount).sMainID Then
                For iSCateIndex = 0 To UBound(m_arrCateSub)
                    If m_arrCateMain(iIndex).sMainID = m_arrCateSub(iSCateIndex).sMainID Then
                        If iFirstSCateIndex = -1 Then
                            iFirstSCateIndex = iSCateIndex
                        End If
                        cboSCateDFlag.Items.Add(m_arrCateSub(iSCateIndex).sDesc)
                        iSCateCount = iSCateCount + 1
                    End If
                Next iSCateIndex
                ' This assignment fires cboSCateDFlag_TextChanged, which sets the sub ID while the
                ' counter is still 1.
                cboSCateDFlag.Text = m_arrCateSub(iFirstSCateIndex).sDesc
                m_sDFlagSubID = m_arrCateSub(iFirstSCateIndex).sSubID
                Exit For
            End If
        Next

        ' With no sub-categories, the DFlag sub ID is emptied and the counter is set to 10.
        If iSCateCount = 0 Then
            m_iDFlagCalledCount = 10
            cboSCateDFlag.Text = ""
            m_sDFlagSubID = ""
            If m_isLoading = True Then
                Exit Sub
            End If
        End If

    End Sub

    ''' <summary>
    ''' Re-arms the DFlag counter from the sub combo.
    ''' </summary>
    Private Sub cboSCateDFlag_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSCateDFlag.Click
        m_iDFlagCalledCount = 1
    End Sub

    Private Sub cboSCateDFlag_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboSCateDFlag.KeyDown
        m_iDFlagCalledCount = 1
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboSCateDFlag_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboSCateDFlag.KeyPress
        '註銷鍵盤
        e.KeyChar = ChrW(0)
    End Sub

    ''' <summary>
    ''' The DFlag display combo only blocks Delete and typed characters.
    ''' </summary>
    Private Sub cboDisplayDFlag_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDisplayDFlag.KeyDown
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboDisplayDFlag_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDisplayDFlag.KeyPress
        '註銷鍵盤
        e.KeyChar = ChrW(0)
    End Sub

    ''' <summary>
    ''' Flags a digital redraw for any display change after initialization.
    ''' </summary>
    Private Sub cboDisplayDFlag_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDisplayDFlag.TextChanged
        If m_flgInitializing = True Then
            Exit Sub
        Else
            f_flgDigitalRefresh = True
        End If
    End Sub

    ''' <summary>
    ''' A DFlag sub change is handled once per click or key, then a digital redraw is flagged.
    ''' </summary>
    Private Sub cboSCateDFlag_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSCateDFlag.TextChanged
        If m_iDFlagCalledCount > 1 Then
            Exit Sub
        End If

        HandleSCateDFlagTextChanged()
        f_flgDigitalRefresh = True

    End Sub

    ''' <summary>
    ''' Sets m_sDFlagSubID by description within m_sDFlagMainID, with the last match winning, and
    ''' then raises the counter to block repeats.
    ''' </summary>
    Private Sub HandleSCateDFlagTextChanged()
        Dim iCount As Integer

        For iCount = 0 To UBound(m_arrCateSub)
            If m_arrCateSub(iCount).sMainID = m_sDFlagMainID AndAlso cboSCateDFlag.Text = m_arrCateSub(iCount).sDesc Then
                m_sDFlagSubID = m_arrCateSub(iCount).sSubID
            End If
        Next

        m_iDFlagCalledCount += 1
    End Sub

    ''' <summary>
    ''' Fills the AIO main combo and selects the first main category, which fires its TextChanged
    ''' handler.
    ''' </summary>
    Private Sub HandleMCateAIO()
        Dim iCount As Integer
        Dim iUBound As Integer

        cboMCateAIO.Items.Clear()
        iUBound = UBound(m_arrCateMain)
        For iCount = 0 To iUBound
            cboMCateAIO.Items.Add(m_arrCateMain(iCount).sMDesc)
        Next
        cboMCateAIO.Text = m_arrCateMain(0).sMDesc
    End Sub

    ''' <summary>
    ''' Re-arms the AIO counter so the next selection is processed.
    ''' </summary>
    Private Sub cboMCateAIO_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMCateAIO.Click
        m_iAIQCalledCount = 1
    End Sub

    ''' <summary>
    ''' Re-arms the AIO counter for keyboard selection and blocks Delete.
    ''' </summary>
    Private Sub cboMCateAIO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboMCateAIO.KeyDown
        m_iAIQCalledCount = 1
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboMCateAIO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboMCateAIO.KeyPress
        '註銷鍵盤
        e.KeyChar = ChrW(0)
    End Sub

    ''' <summary>
    ''' Same flow as the digital groups, but a processed AIO change sets f_flgAnalogRefresh.
    ''' </summary>
    Private Sub cboMCateAIO_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMCateAIO.TextChanged
        If m_iAIQCalledCount > 1 Then
            Exit Sub
        End If

        If Not m_arrCateSub Is Nothing Then
            HandleMCateAIOTextChanged()
            f_flgAnalogRefresh = True
        Else
            m_iAIQCalledCount = 10
            cboSCateAIO.Items.Clear()
            cboSCateAIO.Text = ""
            m_sAIQSubID = "--"
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the AIO sub combo, with m_sAIQMainID set during the lookup and the first matching
    ''' sub as the default.
    ''' </summary>
    Private Sub HandleMCateAIOTextChanged()
        Dim iCount As Integer
        Dim iIndex As Integer
        Dim iUBound As Integer
        Dim iFirstSCateIndex As Integer = -1
        Dim iSCateIndex As Integer
        Dim iSCateCount As Integer = 0

        cboSCateAIO.Items.Clear()

        For iIndex = 0 To UBound(m_arrCateMain)
            If cboMCateAIO.Text = m_arrCateMain(iIndex).sMDesc Then
                m_sAIQMainID = m_arrCateMain(iIndex).sMainID
                Exit For
            End If
        Next

        For iCount = 0 To UBound(m_arrCateSub)
            If m_arrCateMain(iIndex).sMainID = m_arrCateSub(iCount).sMainID Then
                For iSCateIndex = 0 To UBound(m_arrCateSub)
                    If m_arrCateMain(iIndex).sMainID = m_arrCateSub(iSCateIndex).sMainID Then
                        If iFirstSCateIndex = -1 Then
                            iFirstSCateIndex = iSCateIndex
                        End If
                        cboSCateAIO.Items.Add(m_arrCateSub(iSCateIndex).sDesc)
                        iSCateCount = iSCateCount + 1
                    End If
                Next iSCateIndex
                ' This assignment fires cboSCateAIO_TextChanged, which resolves m_sAIQSubID while
                ' the counter is still 1.
                cboSCateAIO.Text = m_arrCateSub(iFirstSCateIndex).sDesc
                m_sAIQSubID = m_arrCateSub(iFirstSCateIndex).sSubID
                Exit For
            End If
        Next

        ' With no sub-categories, the AIO sub ID is emptied and the counter is set to 10.
        If iSCateCount = 0 Then
            m_iAIQCalledCount = 10
            cboSCateAIO.Text = ""
            m_sAIQSubID = ""
            If m_isLoading = True Then
                Exit Sub
            End If

        End If

    End Sub

    ''' <summary>
    ''' Re-arms the AIO counter from the sub combo.
    ''' </summary>
    Private Sub cboSCateAIO_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSCateAIO.Click
        m_iAIQCalledCount = 1
    End Sub

    Private Sub cboSCateAIO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboSCateAIO.KeyDown
        m_iAIQCalledCount = 1
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboSCateAIO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboSCateAIO.KeyPress
        '註銷鍵盤
        e.KeyChar = ChrW(0)
    End Sub

    ''' <summary>
    ''' The AIO display combo only blocks Delete and typed characters.
    ''' </summary>
    Private Sub cboDisplayAIO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDisplayAIO.KeyDown
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboDisplayAIO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDisplayAIO.KeyPress
        '註銷鍵盤
        e.KeyChar = ChrW(0)
    End Sub

    ''' <summary>
    ''' Flags an analog redraw for any display change after initialization.
    ''' </summary>
    Private Sub cboDisplayAIO_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDisplayAIO.TextChanged
        If m_flgInitializing = True Then
            Exit Sub
        Else
            f_flgAnalogRefresh = True
        End If
    End Sub

    ''' <summary>
    ''' An AIO sub change is handled once per click or key, then an analog redraw is flagged.
    ''' </summary>
    Private Sub cboSCateAIO_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSCateAIO.TextChanged
        If m_iAIQCalledCount > 1 Then
            Exit Sub
        End If

        HandleSCateAIOTextChanged()
        f_flgAnalogRefresh = True
    End Sub

    ''' <summary>
    ''' Sets m_sAIQSubID by description within m_sAIQMainID, with the last match winning, and raises
    ''' the counter above 1.
    ''' </summary>
    Private Sub HandleSCateAIOTextChanged()
        Dim iCount As Integer

        For iCount = 0 To UBound(m_arrCateSub)
            If m_arrCateSub(iCount).sMainID = m_sAIQMainID AndAlso cboSCateAIO.Text = m_arrCateSub(iCount).sDesc Then
                m_sAIQSubID = m_arrCateSub(iCount).sSubID
            End If
        Next

        m_iAIQCalledCount += 1
    End Sub

    ''' <summary>
    ''' Fills the AFlag main combo and selects the first main category, which fires its TextChanged
    ''' handler.
    ''' </summary>
    Private Sub HandleMCateAFlag()
        Dim iCount As Integer
        Dim iUBound As Integer

        cboMCateAFlag.Items.Clear()
        iUBound = UBound(m_arrCateMain)
        For iCount = 0 To iUBound
            cboMCateAFlag.Items.Add(m_arrCateMain(iCount).sMDesc)
        Next
        cboMCateAFlag.Text = m_arrCateMain(0).sMDesc
    End Sub

    ''' <summary>
    ''' Re-arms the AFlag counter so the next selection is processed.
    ''' </summary>
    Private Sub cboMCateAFlag_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMCateAFlag.Click
        m_iAFlagCalledCount = 1
    End Sub

    ''' <summary>
    ''' Re-arms the AFlag counter for keyboard selection and blocks Delete.
    ''' </summary>
    Private Sub cboMCateAFlag_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboMCateAFlag.KeyDown
        m_iAFlagCalledCount = 1
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboMCateAFlag_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboMCateAFlag.KeyPress
        '註銷鍵盤
        e.KeyChar = ChrW(0)
    End Sub

    ''' <summary>
    ''' Same flow as the AIO main handler, with the AFlag counter and IDs. A processed change flags
    ''' an analog redraw.
    ''' </summary>
    Private Sub cboMCateAFlag_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMCateAFlag.TextChanged
        If m_iAFlagCalledCount > 1 Then
            Exit Sub
        End If

        If Not m_arrCateSub Is Nothing Then
            HandleMCateAFlagTextChanged()
            f_flgAnalogRefresh = True
        Else
            m_iAFlagCalledCount = 10
            cboSCateAFlag.Items.Clear()
            cboSCateAFlag.Text = ""
            m_sAFlagSubID = "--"
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the AFlag sub combo, with m_sAFlagMainID set during the lookup and the first
    ''' matching sub stored as m_sAFlagSubID.
    ''' </summary>
    Private Sub HandleMCateAFlagTextChanged()
        Dim iCount As Integer
        Dim iIndex As Integer
        Dim iUBound As Integer
        Dim iFirstSCateIndex As Integer = -1
        Dim iSCateIndex As Integer
        Dim iSCateCount As Integer = 0

        cboSCateAFlag.Items.Clear()

        For iIndex = 0 To UBound(m_arrCateMain)
            If cboMCateAFlag.Text = m_arrCateMain(iIndex).sMDesc Then
                m_sAFlagMainID = m_arrCateMain(iIndex).sMainID
                Exit For
            End If
        Next

        For iCount = 0 To UBound(m_arrCateSub)
            If m_arrCateMain(iIndex).sMainID = m_arrCateSub(iCount).sMainID Then
                For iSCateIndex = 0 To UBound(m_arrCateSub)
                    If m_arrCateMain(iIndex).sMainID = m_arrCateSub(iSCateIndex).sMainID Then
                        If iFirstSCateIndex = -1 Then
                            iFirstSCateIndex = iSCateIndex
                        End If
                        cboSCateAFlag.Items.Add(m_arrCateSub(iSCateIndex).sDesc)
                        iSCateCount = iSCateCount + 1
                    End If
                Next iSCateIndex
                cboSCateAFlag.Text = m_arrCateSub(iFirstSCateIndex).sDesc
                m_sAFlagSubID = m_arrCateSub(iFirstSCateIndex).sSubID
                Exit For
            End If
        Next

        ' With no sub-categories, the AFlag sub ID is emptied and the counter is set to 10 so the
        ' cleared text is not handled.
        If iSCateCount = 0 Then
            m_iAFlagCalledCount = 10
            cboSCateAFlag.Text = ""
            m_sAFlagSubID = ""
            If m_isLoading = True Then
                Exit Sub
            End If
        End If

    End Sub

    ''' <summary>
    ''' Re-arms the AFlag counter from the sub combo.
    ''' </summary>
    Private Sub cboSCateAFlag_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSCateAFlag.Click
        m_iAFlagCalledCount = 1
    End Sub

    ''' <summary>
    ''' Re-arms the AFlag counter for keyboard selection and blocks Delete.
    ''' </summary>
    Private Sub cboSCateAFlag_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboSCateAFlag.KeyDown
        m_iAFlagCalledCount = 1
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboSCateAFlag_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboSCateAFlag.KeyPress
        '註銷鍵盤
        e.KeyChar = ChrW(0)
    End Sub

End Class
