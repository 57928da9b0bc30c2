' Drives cascading main and sub category combo boxes for five groups (Tag, DIO, DFlag, AIO,
' AFlag), and toggles per-row alarm buttons. Each main combo is filled from m_arrCateMain.
' Choosing a main entry refills its sub combo with the m_arrCateSub entries that share its main
' ID, selects the first of them, and stores the chosen main and sub IDs in fields for that group.
' A per-group counter gates the TextChanged handlers: a click or key down sets it to 1 so one
' cascade can run, the sub handler raises it so later text changes are ignored, and 10 blocks the
' cascade outright. The Tag group then requeries the table by SNum and category, while the other
' groups only set f_flgDigitalRefresh or f_flgAnalogRefresh.
Imports System.Data.Odbc
Imports System.Management
Imports System.Math

Partial Public Class DatabaseForm2
    Inherits System.Windows.Forms.Form

#Region "AlarmClick"
    ''' <summary>
    ''' Toggles one row's alarm between set (image 8 of Image16, arrAlarm True) and cleared (image
    ''' 9, False). Nothing changes while m_flgMainAlarmOnOff is False or the row's label reads
    ''' "None". iIndex must be valid for lblDataRight, cmdAlarm and arrAlarm alike.
    ''' </summary>
    Private Sub AlarmClick(ByVal iIndex As Integer)
        If m_flgMainAlarmOnOff = False Then
            Exit Sub
        End If

        If lblDataRight(iIndex).Text = "None" Then
            Exit Sub
        End If

        ' Flag and image change together, so the picture follows arrAlarm. Example: arrAlarm(2)
        ' False becomes True with image 8, and a second click restores False with image 9.
        If arrAlarm(iIndex) = False Then
            cmdAlarm(iIndex).Image = Image16.Images.Item(8)
            arrAlarm(iIndex) = True
        Else
            cmdAlarm(iIndex).Image = Image16.Images.Item(9)
            arrAlarm(iIndex) = False
        End If
    End Sub
#End Region

#Region "Image MainTag"

    ''' <summary>
    ''' Lists every main description in array order and selects entry 0, so m_arrCateMain must hold
    ''' at least one entry. Assigning Text raises cboMCateTag_TextChanged, which only cascades if
    ''' m_iTagCalledCount is at most 1 at that moment.
    ''' </summary>
    Private Sub HandleMCateTag()
        Dim i As Integer

        cboMCateTag.Items.Clear()
        For i = 0 To UBound(m_arrCateMain)
            cboMCateTag.Items.Add(m_arrCateMain(i).sMDesc)
        Next i
        cboMCateTag.Text = m_arrCateMain(0).sMDesc
    End Sub

    ''' <summary>
    ''' A click arms the cascade: with the counter at 1, the next TextChanged on either Tag combo
    ''' passes the &gt; 1 test.
    ''' </summary>
    Private Sub cboMCateTag_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMCateTag.Click
        m_iTagCalledCount = 1
    End Sub

    Private Sub cboMCateTag_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMCateTag.Enter
        m_flgHandleDel = False
    End Sub

    ''' <summary>
    ''' Keyboard selection arms the cascade the same way a click does. Delete is marked handled so
    ''' it cannot erase the combo text.
    ''' </summary>
    Private Sub cboMCateTag_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboMCateTag.KeyDown
        m_iTagCalledCount = 1
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Every typed character is replaced with Chr(0), so typing inserts nothing and the text
    ''' changes only by picking from the list.
    ''' </summary>
    Private Sub cboMCateTag_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboMCateTag.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    ''' <summary>
    ''' Runs only while armed. If sub categories were never loaded, the counter is set to 10 first,
    ''' so clearing the sub combo cannot start its handler, and the sub ID is marked "--".
    ''' </summary>
    Private Sub cboMCateTag_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMCateTag.TextChanged

        If m_iTagCalledCount > 1 Then
            Exit Sub
        End If

        If Not m_arrCateSub Is Nothing Then
            HandleMCateTagTextChanged()
        Else
            m_iTagCalledCount = 10
            cboSCateTag.Items.Clear()
            cboSCateTag.Text = ""
            m_sTagSubID = "--"
        End If
    End Sub

    ''' <summary>
    ''' Finds the main entry whose description equals the combo text, then lists every sub entry
    ''' with that main ID in array order and selects the first. Assigning cboSCateTag.Text raises
    ''' cboSCateTag_TextChanged, which, while the counter is still 1, resolves the sub ID and runs
    ''' the query. With no matching sub entries, this method queries on the main ID alone.
    ''' </summary>
    Private Sub HandleMCateTagTextChanged()
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim iIndex As Integer = -1
        Dim iCount As Integer = 0

        cboSCateTag.Items.Clear()

        ' Exit For leaves i on the matching entry, and the loops below read m_arrCateMain(i), so
        ' they depend on this search stopping on a match.
        For i = 0 To UBound(m_arrCateMain)
            If cboMCateTag.Text = m_arrCateMain(i).sMDesc Then
                m_sTagMainID = m_arrCateMain(i).sMainID
                Exit For
            End If
        Next i

        ' The outer loop only detects whether any sub entry belongs to the main ID. The inner loop
        ' then scans the whole array from 0, and Exit For ends the outer loop, so the list is
        ' built once. Example: sub main IDs B, A, C, A with main A give items from indices 1 and
        ' 3, index 1 selected, and iCount 2.
        For k = 0 To UBound(m_arrCateSub)
            If m_arrCateMain(i).sMainID = m_arrCateSub(k).sMainID Then
                For j = 0 To UBound(m_arrCateSub)
                    If m_arrCateMain(i).sMainID = m_arrCateSub(j).sMainID Then
                        If iIndex = -1 Then
                            iIndex = j
                            ' The main ID is also taken from the first matching sub entry,
                            ' which carries the same main ID as the chosen main category.
                            m_sTagMainID = m_arrCateSub(j).sMainID
                        End If
                        cboSCateTag.Items.Add(m_arrCateSub(j).sDesc)
                        iCount = iCount + 1
                    End If
                Next j
                ' This assignment fires the sub TextChanged handler before the next line runs.
                ' That handler derives the sub ID from the text itself, and the next line then
                ' sets it to the first entry's ID.
                cboSCateTag.Text = m_arrCateSub(iIndex).sDesc
                m_sTagSubID = m_arrCateSub(iIndex).sSubID
                Exit For
            End If
        Next k

        ' No sub entries: the counter of 10 keeps the Text assignment from cascading, and the sub
        ' ID becomes empty. While m_isLoading is True the query is skipped.
        If iCount = 0 Then
            m_iTagCalledCount = 10
            cboSCateTag.Text = ""
            m_sTagSubID = ""
            If m_isLoading = True Then
                Exit Sub
            End If
            ' SNum has its single quotes doubled so the value stays inside the SQL string literal;
            ' m_sTableName is inserted unchanged.
            m_sSelectFrom = "Select * From " + m_sTableName + " Where SNum='" + Replace(m_sSNum, "'", "''") + "' "
            ' The filter matches Category against the main ID followed by the sub ID, which is
            ' empty here. For example, main "A1" gives Category='A1'.
            m_sAnd = "And Category='" + Replace(m_sTagMainID, "'", "''") + Replace(m_sTagSubID, "'", "''") + "' "
            m_sOrderBy = "Order By Index"
            gs_FillDataTable(m_dtTable, DataGridView1, m_sSelectFrom + m_sAnd + m_sOrderBy, m_iRowCount, True)
            gs_DisplayRecord(TabTag, lblRecordTag, m_dtTable, DataGridView1, m_iCurrentRow, m_iRowCount)
        End If
    End Sub


    ''' <summary>
    ''' Arms the cascade, so picking a sub entry directly also reaches HandleSCateTagTextChanged.
    ''' </summary>
    Private Sub cboSCateTag_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSCateTag.Click
        m_iTagCalledCount = 1
    End Sub

    Private Sub cboSCateTag_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSCateTag.Enter
        m_flgHandleDel = False
    End Sub

    ''' <summary>
    ''' Same arming and Delete blocking as on the main combo.
    ''' </summary>
    Private Sub cboSCateTag_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboSCateTag.KeyDown
        m_iTagCalledCount = 1
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboSCateTag_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboSCateTag.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    ''' <summary>
    ''' Only an armed change reaches the handler, which then disarms the counter.
    ''' </summary>
    Private Sub cboSCateTag_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSCateTag.TextChanged
        If m_iTagCalledCount > 1 Then
            Exit Sub
        End If

        HandleSCateTagTextChanged()
    End Sub

    ''' <summary>
    ''' Looks for the sub entry whose main ID is m_sTagMainID and whose description equals the combo
    ''' text. There is no Exit For, so with duplicate descriptions the last match wins, and with no
    ''' match the previous sub ID stays. The counter is then raised, and the table is requeried
    ''' unless loading.
    ''' </summary>
    Private Sub HandleSCateTagTextChanged()
        Dim i As Integer
        For i = 0 To UBound(m_arrCateSub)
            If m_arrCateSub(i).sMainID = m_sTagMainID AndAlso cboSCateTag.Text = m_arrCateSub(i).sDesc Then
                m_sTagSubID = m_arrCateSub(i).sSubID
            End If
        Next i

        ' Example: a click sets 1, the main handler sets the sub text, this handler runs and makes
        ' the counter 2, and any later text change on either Tag combo exits until the next click
        ' or key down.
        m_iTagCalledCount = m_iTagCalledCount + 1
        If Not m_isLoading Then
            m_sSelectFrom = "Select * From " + m_sTableName + " Where SNum='" + Replace(m_sSNum, "'", "''") + "' "
            ' Category is the main ID followed directly by the sub ID. For example, main "A1" and
            ' sub "03" give Category='A103'.
            m_sAnd = "And Category='" + Replace(m_sTagMainID, "'", "''") + Replace(m_sTagSubID, "'", "''") + "' "
            m_sOrderBy = "Order By Index"

            ' The row index goes back to 0 before the new result is loaded and shown.
            m_iCurrentRow = 0
            gs_FillDataTable(m_dtTable, DataGridView1, m_sSelectFrom + m_sAnd + m_sOrderBy, m_iRowCount, True)
            gs_DisplayRecord(TabTag, lblRecordTag, m_dtTable, DataGridView1, m_iCurrentRow, m_iRowCount)
        End If

    End Sub

#End Region

#Region "Image MainDIO"

    ''' <summary>
    ''' Same fill as the Tag main combo, for the DIO group. Its cascade uses m_iDIQCalledCount and
    ''' stores m_sDIQMainID and m_sDIQSubID.
    ''' </summary>
    Private Sub HandleMCateDIO()
        Dim i As Integer
        cboMCateDIO.Items.Clear()
        For i = 0 To UBound(m_arrCateMain)
            cboMCateDIO.Items.Add(m_arrCateMain(i).sMDesc)
        Next i
        cboMCateDIO.Text = m_arrCateMain(0).sMDesc
    End Sub

    ''' <summary>
    ''' Arms the DIO cascade for the next text change.
    ''' </summary>
    Private Sub cboMCateDIO_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMCateDIO.Click
        m_iDIQCalledCount = 1
    End Sub

    Private Sub cboMCateDIO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboMCateDIO.KeyDown
        m_iDIQCalledCount = 1
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboMCateDIO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboMCateDIO.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    ''' <summary>
    ''' Unlike Tag, this runs no query. After the sub combo is rebuilt it sets f_flgDigitalRefresh.
    ''' When sub categories are missing, it sets the counter to 10 and the sub ID to "--" without
    ''' setting the flag.
    ''' </summary>
    Private Sub cboMCateDIO_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMCateDIO.TextChanged
        If m_iDIQCalledCount > 1 Then
            Exit Sub
        End If

        If Not m_arrCateSub Is Nothing Then
            HandleMCateDIOTextChanged()
            f_flgDigitalRefresh = True
        Else
            m_iDIQCalledCount = 10
            cboSCateDIO.Items.Clear()
            cboSCateDIO.Text = ""
            m_sDIQSubID = "--"
        End If
    End Sub

    ''' <summary>
    ''' Same lookup and listing as HandleMCateTagTextChanged for the DIO combos. The first sub entry
    ''' for the chosen main ID is selected, and setting cboSCateDIO.Text runs the DIO sub handler
    ''' while the counter is 1.
    ''' </summary>
    Private Sub HandleMCateDIOTextChanged()
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim iIndex As Integer = -1
        Dim iCount As Integer = 0

        cboSCateDIO.Items.Clear()
        For i = 0 To UBound(m_arrCateMain)
            If cboMCateDIO.Text = m_arrCateMain(i).sMDesc Then
                m_sDIQMainID = m_arrCateMain(i).sMainID
                Exit For
            End If
        Next i

        ' Example: with two sub entries for the chosen main ID, both are listed, the lower index
        ' is selected, and m_sDIQSubID takes its ID.
        For k = 0 To UBound(m_arrCateSub)
            If m_arrCateMain(i).sMainID = m_arrCateSub(k).sMainID Then
                For j = 0 To UBound(m_arrCateSub)
                    If m_arrCateMain(i).sMainID = m_arrCateSub(j).sMainID Then
                        If iIndex = -1 Then
                            iIndex = j
                        End If
                        cboSCateDIO.Items.Add(m_arrCateSub(j).sDesc)
                        iCount = iCount + 1
                    End If
                Next j
                cboSCateDIO.Text = m_arrCateSub(iIndex).sDesc
                m_sDIQSubID = m_arrCateSub(iIndex).sSubID
                Exit For
            End If
        Next k

        ' No sub entries: the counter of 10 stops the empty text from cascading, and m_sDIQSubID
        ' becomes an empty string.
        If iCount = 0 Then
            m_iDIQCalledCount = 10
            cboSCateDIO.Text = ""
            m_sDIQSubID = ""
            If m_isLoading = True Then
                Exit Sub
            End If
        End If
    End Sub

    ''' <summary>
    ''' Arms the cascade so choosing a DIO sub entry directly is handled.
    ''' </summary>
    Private Sub cboSCateDIO_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSCateDIO.Click
        m_iDIQCalledCount = 1

    End Sub

    Private Sub cboSCateDIO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboSCateDIO.KeyDown
        m_iDIQCalledCount = 1
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboSCateDIO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboSCateDIO.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    ''' <summary>
    ''' The display combo has no counter, and Delete is blocked as on the category combos.
    ''' </summary>
    Private Sub cboDisplayDIO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDisplayDIO.KeyDown
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboDisplayDIO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDisplayDIO.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    ''' <summary>
    ''' Every change outside initialization marks digital data for refresh.
    ''' </summary>
    Private Sub cboDisplayDIO_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDisplayDIO.TextChanged
        If m_flgInitializing Then Exit Sub
        f_flgDigitalRefresh = True
    End Sub

    ''' <summary>
    ''' Resolves the sub ID first, then flags a digital refresh. A cascade started from the main
    ''' combo therefore sets the flag here and again in cboMCateDIO_TextChanged.
    ''' </summary>
    Private Sub cboSCateDIO_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSCateDIO.TextChanged
        If m_iDIQCalledCount > 1 Then
            Exit Sub
        End If
        HandleSCateDIOTextChanged()
        f_flgDigitalRefresh = True
    End Sub

    ''' <summary>
    ''' Resolves m_sDIQSubID from the sub text under m_sDIQMainID, where the last match wins. It
    ''' raises m_iDIQCalledCount to end the cascade and runs no query.
    ''' </summary>
    Private Sub HandleSCateDIOTextChanged()
        Dim i As Integer

        For i = 0 To UBound(m_arrCateSub)
            If m_arrCateSub(i).sMainID = m_sDIQMainID AndAlso cboSCateDIO.Text = m_arrCateSub(i).sDesc Then
                m_sDIQSubID = m_arrCateSub(i).sSubID
            End If
        Next i
        m_iDIQCalledCount = m_iDIQCalledCount + 1
    End Sub

#End Region

#Region "Image MainDFlag"
    ''' <summary>
    ''' The DFlag group works like DIO, using m_iDFlagCalledCount, m_sDFlagMainID and m_sDFlagSubID,
    ''' and it also sets f_flgDigitalRefresh.
    ''' </summary>
    Private Sub HandleMCateDFlag()
        Dim i As Integer

        cboMCateDFlag.Items.Clear()
        For i = 0 To UBound(m_arrCateMain)
            cboMCateDFlag.Items.Add(m_arrCateMain(i).sMDesc)
        Next i
        cboMCateDFlag.Text = m_arrCateMain(0).sMDesc
    End Sub

    Private Sub cboMCateDFlag_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMCateDFlag.Click
        m_iDFlagCalledCount = 1
    End Sub

    Private Sub cboMCateDFlag_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboMCateDFlag.KeyDown
        m_iDFlagCalledCount = 1
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboMCateDFlag_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboMCateDFlag.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    ''' <summary>
    ''' An armed change rebuilds the DFlag sub list and flags a digital refresh. Without sub
    ''' categories, the counter is set to 10 before the sub combo is cleared, and the sub ID becomes
    ''' "--".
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
    ''' Main lookup and sub listing as in the Tag version. Selecting the first matching sub entry
    ''' sets cboSCateDFlag.Text, which runs HandleSCateDFlagTextChanged while armed.
    ''' </summary>
    Private Sub HandleMCateDFlagTextChanged()
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim iIndex As Integer = -1
        Dim iCount As Integer = 0

        cboSCateDFlag.Items.Clear()
        For i = 0 To UBound(m_arrCateMain)
            If cboMCateDFlag.Text = m_arrCateMain(i).sMDesc Then
                m_sDFlagMainID = m_arrCateMain(i).sMainID
                Exit For
            End If
        Next i

        For k = 0 To UBound(m_arrCateSub)
            If m_arrCateMain(i).sMainID = m_arrCateSub(k).sMainID Then
                For j = 0 To UBound(m_arrCateSub)
                    If m_arrCateMain(i).sMainID = m_arrCateSub(j).sMainID Then
                        If iIndex = -1 Then
                            iIndex = j
                        End If
                        cboSCateDFlag.Items.Add(m_arrCateSub(j).sDesc)
                        iCount = iCount + 1
                    End If
                Next j
                cboSCateDFlag.Text = m_arrCateSub(iIndex).sDesc
                m_sDFlagSubID = m_arrCateSub(iIndex).sSubID
                Exit For
            End If
        Next k

        ' With no sub entries the DFlag sub ID is empty, and the counter of 10 blocks the sub
        ' handler.
        If iCount = 0 Then
            m_iDFlagCalledCount = 10
            cboSCateDFlag.Text = ""
            m_sDFlagSubID = ""
            If m_isLoading = True Then
                Exit Sub
            End If
        End If
    End Sub

    ''' <summary>
    ''' Arms the DFlag cascade.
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
        e.KeyChar = Chr(0)
    End Sub

    Private Sub cboDisplayDFlag_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDisplayDFlag.KeyDown
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboDisplayDFlag_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDisplayDFlag.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    ''' <summary>
    ''' Any display change outside initialization requests a digital refresh, with no counter check.
    ''' </summary>
    Private Sub cboDisplayDFlag_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDisplayDFlag.TextChanged
        If m_flgInitializing Then Exit Sub
        f_flgDigitalRefresh = True
    End Sub

    ''' <summary>
    ''' Resolves the DFlag sub ID, then requests a digital refresh.
    ''' </summary>
    Private Sub cboSCateDFlag_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSCateDFlag.TextChanged
        If m_iDFlagCalledCount > 1 Then
            Exit Sub
        End If
        HandleSCateDFlagTextChanged()
        f_flgDigitalRefresh = True
    End Sub

    ''' <summary>
    ''' The last sub entry matching m_sDFlagMainID and the combo text sets m_sDFlagSubID. The
    ''' counter increment stops further DFlag text changes until the next re-arm.
    ''' </summary>
    Private Sub HandleSCateDFlagTextChanged()
        Dim i As Integer

        For i = 0 To UBound(m_arrCateSub)
            If m_arrCateSub(i).sMainID = m_sDFlagMainID AndAlso cboSCateDFlag.Text = m_arrCateSub(i).sDesc Then
                m_sDFlagSubID = m_arrCateSub(i).sSubID
            End If
        Next i
        m_iDFlagCalledCount = m_iDFlagCalledCount + 1
    End Sub

#End Region

#Region "Image MainAIO"
    ''' <summary>
    ''' The AIO group follows the same cascade, using m_iAIQCalledCount, m_sAIQMainID and
    ''' m_sAIQSubID, but it sets f_flgAnalogRefresh instead of the digital flag.
    ''' </summary>
    Private Sub HandleMCateAIO()
        Dim i As Integer

        cboMCateAIO.Items.Clear()
        For i = 0 To UBound(m_arrCateMain)
            cboMCateAIO.Items.Add(m_arrCateMain(i).sMDesc)
        Next i
        cboMCateAIO.Text = m_arrCateMain(0).sMDesc
    End Sub

    Private Sub cboMCateAIO_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMCateAIO.Click
        m_iAIQCalledCount = 1
    End Sub

    Private Sub cboMCateAIO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboMCateAIO.KeyDown
        m_iAIQCalledCount = 1
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboMCateAIO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboMCateAIO.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    ''' <summary>
    ''' An armed change rebuilds the AIO sub list and then requests an analog refresh. Missing sub
    ''' categories give counter 10 and sub ID "--", with no refresh requested.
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
    ''' Same search as the other groups: the first sub entry for the chosen main ID becomes the AIO
    ''' selection, and its Text assignment drives cboSCateAIO_TextChanged.
    ''' </summary>
    Private Sub HandleMCateAIOTextChanged()
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim iIndex As Integer = -1
        Dim iCount As Integer = 0

        cboSCateAIO.Items.Clear()
        For i = 0 To UBound(m_arrCateMain)
            If cboMCateAIO.Text = m_arrCateMain(i).sMDesc Then
                m_sAIQMainID = m_arrCateMain(i).sMainID
                Exit For
            End If
        Next i

        For k = 0 To UBound(m_arrCateSub)
            If m_arrCateMain(i).sMainID = m_arrCateSub(k).sMainID Then
                For j = 0 To UBound(m_arrCateSub)
                    If m_arrCateMain(i).sMainID = m_arrCateSub(j).sMainID Then
                        If iIndex = -1 Then
                            iIndex = j
                        End If
                        cboSCateAIO.Items.Add(m_arrCateSub(j).sDesc)
                        iCount = iCount + 1
                    End If
                Next j
                cboSCateAIO.Text = m_arrCateSub(iIndex).sDesc
                m_sAIQSubID = m_arrCateSub(iIndex).sSubID
                Exit For
            End If
        Next k

        ' No AIO sub entries: the text and sub ID are cleared under counter 10 so the sub handler
        ' stays idle.
        If iCount = 0 Then
            m_iAIQCalledCount = 10
            cboSCateAIO.Text = ""
            m_sAIQSubID = ""
            If m_isLoading = True Then
                Exit Sub
            End If
        End If
    End Sub

    ''' <summary>
    ''' Arms the AIO cascade.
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
        e.KeyChar = Chr(0)
    End Sub

    Private Sub cboDisplayAIO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDisplayAIO.KeyDown
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboDisplayAIO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDisplayAIO.KeyPress
        e.KeyChar = Chr(0)
    End Sub


    ''' <summary>
    ''' Display changes request an analog refresh except during initialization.
    ''' </summary>
    Private Sub cboDisplayAIO_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDisplayAIO.TextChanged
        If m_flgInitializing Then Exit Sub
        f_flgAnalogRefresh = True
    End Sub

    ''' <summary>
    ''' Resolves the AIO sub ID, then requests an analog refresh.
    ''' </summary>
    Private Sub cboSCateAIO_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSCateAIO.TextChanged
        If m_iAIQCalledCount > 1 Then
            Exit Sub
        End If
        HandleSCateAIOTextChanged()
        f_flgAnalogRefresh = True
    End Sub

    ''' <summary>
    ''' Sets m_sAIQSubID from the last matching sub entry under m_sAIQMainID and disarms
    ''' m_iAIQCalledCount.
    ''' </summary>
    Private Sub HandleSCateAIOTextChanged()
        Dim i As Integer

        For i = 0 To UBound(m_arrCateSub)
            If m_arrCateSub(i).sMainID = m_sAIQMainID AndAlso cboSCateAIO.Text = m_arrCateSub(i).sDesc Then
                m_sAIQSubID = m_arrCateSub(i).sSubID
            End If
        Next i
        m_iAIQCalledCount = m_iAIQCalledCount + 1
    End Sub

#End Region


#Region "Image MainAFlag"

    ''' <summary>
    ''' The AFlag group repeats the AIO pattern with m_iAFlagCalledCount, m_sAFlagMainID and
    ''' m_sAFlagSubID, and requests an analog refresh.
    ''' </summary>
    Private Sub HandleMCateAFlag()
        Dim i As Integer

        cboMCateAFlag.Items.Clear()
        For i = 0 To UBound(m_arrCateMain)
            cboMCateAFlag.Items.Add(m_arrCateMain(i).sMDesc)
        Next i
        cboMCateAFlag.Text = m_arrCateMain(0).sMDesc
    End Sub

    Private Sub cboMCateAFlag_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMCateAFlag.Click
        m_iAFlagCalledCount = 1
    End Sub

    Private Sub cboMCateAFlag_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboMCateAFlag.KeyDown
        m_iAFlagCalledCount = 1
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboMCateAFlag_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboMCateAFlag.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    ''' <summary>
    ''' An armed change rebuilds the AFlag sub list and sets f_flgAnalogRefresh. Without sub
    ''' categories it sets counter 10, clears the sub combo and stores "--".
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
    ''' Finds the chosen main entry, lists its sub entries in array order and selects the first. The
    ''' Text assignment reaches the AFlag sub handler while armed.
    ''' </summary>
    Private Sub HandleMCateAFlagTextChanged()
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim iIndex As Integer = -1
        Dim iCount As Integer = 0

        cboSCateAFlag.Items.Clear()
        For i = 0 To UBound(m_arrCateMain)
            If cboMCateAFlag.Text = m_arrCateMain(i).sMDesc Then
                m_sAFlagMainID = m_arrCateMain(i).sMainID
                Exit For
            End If
        Next i

        For k = 0 To UBound(m_arrCateSub)
            If m_arrCateMain(i).sMainID = m_arrCateSub(k).sMainID Then
                For j = 0 To UBound(m_arrCateSub)
                    If m_arrCateMain(i).sMainID = m_arrCateSub(j).sMainID Then
                        If iIndex = -1 Then
                            iIndex = j
                        End If
                        cboSCateAFlag.Items.Add(m_arrCateSub(j).sDesc)
                        iCount = iCount + 1
                    End If
                Next j
                cboSCateAFlag.Text = m_arrCateSub(iIndex).sDesc
                m_sAFlagSubID = m_arrCateSub(iIndex).sSubID
                Exit For
            End If
        Next k

        ' No AFlag sub entries: counter 10 and an empty sub ID, so the cleared text is not
        ' processed further.
        If iCount = 0 Then
            m_iAFlagCalledCount = 10
            cboSCateAFlag.Text = ""
            m_sAFlagSubID = ""
            If m_isLoading = True Then
                Exit Sub
            End If
        End If
    End Sub

    ''' <summary>
    ''' Arms the AFlag cascade for the next sub text change.
    ''' </summary>
    Private Sub cboSCateAFlag_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSCateAFlag.Click
        m_iAFlagCalledCount = 1
    End Sub

    Private Sub cboSCateAFlag_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboSCateAFlag.KeyDown
        m_iAFlagCalledCount = 1
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboSCateAFlag_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboSCateAFlag.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    ''' <summary>
    ''' Delete is marked handled so the display combo's text cannot be erased with that key.
    ''' </summary>
    Private Sub cboDisplayAFlag_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDisplayAFlag.KeyDown
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
        End If
    End Sub


#End Region


End Class
