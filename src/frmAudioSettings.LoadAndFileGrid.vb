' Loads, lays out and edits an audio settings form with two grids: a list of audio files with
' their durations and a 50-by-32 section table. On load, the handler copies the current module
' entry's file list and section table from the global g_arrCOMModule array into GridFiles and
' GridSection. It checks each file and opens the first playable one in a DirectShow filter graph.
' The row moves rebuild the tail of GridFiles through the class-level arrFiles buffer, and they
' mark the list modified by adding "*" to the title and setting isFileStar. The
' m_flgExitValueChanged flag stays True while code fills or clears section cells, and m_isKeyDown
' sends keyboard selection changes through the same handler as clicks.
Imports QuartzTypeLib
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.DateAndTime
Imports Microsoft.VisualBasic.Interaction
Imports Microsoft.VisualBasic.Strings

Partial Public Class frmAudioSettings
    Inherits System.Windows.Forms.Form

    Private Sub frmMoreSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i, j, k As Integer

        ' Clearing first means the grid starts empty whether or not the module entry holds any
        ' files.
        GridFiles.RowCount = 0
        m_iSelectedIndex = 0

        ''''''''''''''''''''''''''''''''''''''''''''''''''''
        ' Tab page 1: The File list
        '
        TBarVolume.Value = g_iTBarVolumeValue
        ' Formats the station as two uppercase hex digits, so 10 gives "0A" and 255 gives "FF";
        ' Right keeps only the last two, so 256 gives "00".
        m_sStation = Strings.Right("0" & Hex(f_iStation), 2)
        m_sTabFName = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sTabFName

        Dim bIsFileStar As Boolean
        bIsFileStar = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).isFileStar
        ' The trailing "*" marks unsaved changes, and ToolbarNew later tests that last character
        ' to decide whether to prompt.
        Me.Text = m_sFormTitle & m_sTabFName & CStr(IIf(bIsFileStar = True, "*", ""))

        If g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iRowCount > 0 Then
            m_iRowCount = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iRowCount

            GridFiles.RowCount = m_iRowCount

            For i = 0 To m_iRowCount - 1
                GridFiles.Rows(i).Cells(1).Value = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).arrFiles(i)
                ' Column 2 holds the check result as text; an empty value is treated below and in
                ' GridFiles_CellClick as a missing or corrupted file.
                GridFiles.Rows(i).Cells(2).Value = IsAudioFileOK(CStr(GridFiles.Rows(i).Cells(1).Value))
            Next

            SortHeaderNo()

            ToolbarSave.Enabled = True
            ToolbarSaveAs.Enabled = True

            ' m_iSelectedIndex was reset to 0 above, so this tests the first row, and the Else
            ' branch reads row 0 too.
            If GridFiles.Rows(m_iSelectedIndex).Cells(2).Value = "" Then
                lblDuration.Text = ""
                ComponentSettings("AudioFileMissed", False)
                Status1.Text = "The audio file is missed or corrupted"
            Else
                ' RenderFile builds the playback graph for the first file, and the two casts query
                ' interfaces on that same COM object, so position and volume act on this graph.
                objControlPlay = New FilgraphManagerClass()
                objControlPlay.RenderFile(GridFiles.Rows(m_iSelectedIndex).Cells(1).Value)
                objPositionPlay = CType(objControlPlay, IMediaPosition)            ' Returns the current position in the stream.
                objAudioPlay = CType(objControlPlay, IBasicAudio)                  ' Controls volume and balance.

                ' IBasicAudio.Volume takes hundredths of a decibel with 0 as full volume, and the
                ' trackbar value is passed without conversion.
                objAudioPlay.Volume = TBarVolume.Value
                txtFile.Text = GridFiles.Rows(0).Cells(1).Value
                lblDuration.Text = GridFiles.Rows(0).Cells(2).Value
                ComponentSettings("HasRecord", False)
                Status1.Text = ""
            End If

        Else
            m_iTotalDuration = 0
            m_iRowCount = 0
            ComponentSettings("Empty", False)
        End If
        ' Runs on both branches, so the total is refreshed even for an empty list.
        CalcTotalDuration()

        m_flgPlaying = False
        m_isKeyDown = False

        GridFiles.Enabled = True
        cmdUp.Enabled = True
        cmdDown.Enabled = True

        ToolbarOpen.Enabled = True
        ToolbarAppend.Enabled = True
        ToolbarInsert.Enabled = True
        ToolbarDelete.Enabled = True

        TBarVolume.Value = g_iTBarVolumeValue

        ' Raised while GridSection is filled by code and lowered again only after the initial
        ' selections are made.
        m_flgExitValueChanged = True

        With GridSection
            .RowCount = 50
            ' Column 0 holds the row label, so the 32 data columns are indexes 1 to 32.
            For j = 1 To 32
                .Columns(j).HeaderText = "C" & j
                .Columns(j).ToolTipText = "Column " & j
                .Columns(j).Width = 32
            Next

            ' Preserve keeps existing entries while guaranteeing the bounds (49, 31) read below;
            ' Visual Basic lets Preserve change only the last bound, so an existing array must
            ' already have 50 rows.
            ReDim Preserve g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).arrSection(49, 31)
            For k = 1 To 50
                .Rows(k - 1).Cells(0).Value = "S" & k
                .Rows(k - 1).Cells(0).ToolTipText = "Section " & k

                For j = 1 To 32
                    .Rows(k - 1).Cells(j).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                    ' Grid cell (row k-1, column j) shows arrSection(k-1, j-1); for example, grid
                    ' row 0 column 1 shows arrSection(0, 0).
                    .Rows(k - 1).Cells(j).Value = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).arrSection(k - 1, j - 1)
                Next
            Next
        End With

        SSTab.SelectedIndex = 0
        If m_iRowCount > 0 Then
            ' Row 0 exists only when files were loaded, hence the guard.
            GridFiles.Rows(0).Cells(0).Selected = True
        End If
        GridSection.Rows(0).Cells(0).Selected = True

        m_flgExitValueChanged = False
        SetTabPage1()
        SetTabPage2()

    End Sub
    ''' <summary>
    ''' Takes a late-bound Object so any control can be passed; the font changes only for sizes 8
    ''' and 9, and any other size just moves the control.
    ''' </summary>
    Private Sub SetPos(ByRef obj As Object, ByVal x As Integer, ByVal y As Integer, Optional ByVal size As Integer = 9)
    'Sets the position or size of the object when the form resizes.

        If size = 8 Then
            obj.Font = g_fFontA8
        ElseIf size = 9 Then
            obj.Font = g_fFontA9
        End If
        obj.Left = x
        obj.Top = y

    End Sub
    Private Sub SetTabPage1()

        Dim dpiX As Integer
        Dim tmpGraphics As Graphics

        tmpGraphics = CreateGraphics()             ' Attributes of the screen.
        dpiX = tmpGraphics.DpiX
        tmpGraphics.Dispose()
        ' Grows the height with screen DPI above 96; at 120 DPI, 24 * 0.172 = 4.128 rounds up to
        ' 5, giving 613, and at 96 DPI it stays 608.
        Me.Height = 608 + Math.Ceiling((dpiX - 96) * 0.172)     ' Math.Ceiling: the smallest integer value.
        Me.Width = 682

        StatusStrip1.SetBounds(0, 554, 676, 22)

        SSTab.SetBounds(5, 44, 667, 508)
        SSTab.Font = g_fFontA9
        Status1.Font = g_fFontA9

        With GridFiles
            .SetBounds(9, 8, 615, 360)
            .Columns(0).Width = 35
            .Columns(1).Width = 490
            .Columns(2).Width = 90

            .ColumnHeadersDefaultCellStyle.Font = g_fFontA9
            .DefaultCellStyle.Font = g_fFontA9
        End With
        cmdUp.SetBounds(631, 8, 21, 19)
        cmdDown.SetBounds(631, 28, 21, 19)

        GroupBox1.SetBounds(10, 374, 614, 98)
        GroupBox1.Font = g_fFontA9

        ' The buttons are 32 wide but placed 31 apart, so neighbours share an edge pixel.
        cmdPlay.SetBounds(8, 18, 32, 32)
        cmdPause.SetBounds(39, 18, 32, 32)
        cmdStopPlay.SetBounds(70, 18, 32, 32)

        SetPos(Label2, 10, 56, 9)
        SetPos(lblDuration, 67, 56, 9)

        txtFile.SetBounds(113, 19, 416, 20)
        txtFile.Font = g_fFontA8
        SetPos(lblPercent, 113, 48, 9)
        SetPos(Label1, 100, 73, 9)

        TBarDuration.SetBounds(149, 43, 377, 25)
        TBarVolume.SetBounds(149, 69, 377, 25)

        cmdRecord.SetBounds(539, 16, 32, 32)
        cmdClear.SetBounds(570, 16, 32, 32)
        SetPos(Label5, 529, 53, 9)
        SetPos(lblTotalDuration, 556, 71, 9)
    End Sub

    Private Sub SetTabPage2()

        With GridSection
            .SetBounds(6, 6, 647, 435)
            .DefaultCellStyle.Font = g_fFontC9
        End With
        cmdDownload.SetBounds(8, 446, 32, 32)
        cmdUpload.SetBounds(39, 446, 32, 32)
        cmdPlaySec.SetBounds(70, 446, 32, 32)
        cmdCycle.SetBounds(101, 446, 32, 32)
        cmdStopSec.SetBounds(132, 446, 32, 32)
        cmdLouder.SetBounds(163, 446, 32, 32)
        cmdSofter.SetBounds(194, 446, 32, 32)

    End Sub

    ''' <summary>
    ''' Swaps the selected row with the one above by truncating and rebuilding the grid; with rows
    ''' A,B,C,D and C selected, arrFiles becomes [B,D] and the grid ends as A,C,B,D with row 1
    ''' selected.
    ''' </summary>
    Private Sub cmdUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUp.Click
        Dim lSizeDiff As Integer
        Dim iArraySize As Integer, idx As Integer
        Dim sDuration, sFileName As String
        Dim k, i As Integer

        If m_iRowCount = 0 Then
            Exit Sub
        End If

        m_iSelectedIndex = GridFiles.CurrentRow.Index
        ' The first row cannot move up.
        If m_iSelectedIndex = 0 Then Exit Sub

        sFileName = GridFiles.Rows(m_iSelectedIndex).Cells(1).Value
        sDuration = GridFiles.Rows(m_iSelectedIndex).Cells(2).Value
        ' Counts the rows after the selection; ReDim gives one more slot than that, which holds
        ' the row above.
        iArraySize = m_iRowCount - 1 - m_iSelectedIndex

        ReDim arrFiles(iArraySize)
        lSizeDiff = 1
        arrFiles(0).sFileName = GridFiles.Rows(m_iSelectedIndex - 1).Cells(1).Value
        arrFiles(0).sDuration = GridFiles.Rows(m_iSelectedIndex - 1).Cells(2).Value
        For k = m_iSelectedIndex + 1 To m_iRowCount - 1
            arrFiles(lSizeDiff).sFileName = GridFiles.Rows(k).Cells(1).Value
            arrFiles(lSizeDiff).sDuration = GridFiles.Rows(k).Cells(2).Value
            lSizeDiff += 1
        Next

        ' Truncating drops the selected row and everything after it, and then the row above is
        ' overwritten with the selected entry.
        GridFiles.RowCount = m_iSelectedIndex
        GridFiles.Rows(m_iSelectedIndex - 1).Cells(1).Value = sFileName
        GridFiles.Rows(m_iSelectedIndex - 1).Cells(2).Value = sDuration

        ' Regrowing adds blank rows, which are refilled from arrFiles starting at the selected
        ' index.
        GridFiles.RowCount = m_iRowCount
        For idx = LBound(arrFiles) To UBound(arrFiles)
            GridFiles.Rows(m_iSelectedIndex + idx).Cells(1).Value = arrFiles(idx).sFileName
            GridFiles.Rows(m_iSelectedIndex + idx).Cells(2).Value = arrFiles(idx).sDuration
        Next

        Me.Text = m_sFormTitle & m_sTabFName & "*"
        ' Keeps the stored flag in step with the title so the "*" survives reopening the form.
        g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).isFileStar = True

        SortHeaderNo()

        m_iSelectedIndex = m_iSelectedIndex - 1
        GridFiles.Rows(m_iSelectedIndex).Cells(0).Selected = True

    End Sub
    ''' <summary>
    ''' Swaps the selected row with the one below; with rows A,B,C,D and B selected, arrFiles
    ''' becomes [C,B,D] and the grid ends as A,C,B,D with row 2 selected.
    ''' </summary>
    Private Sub cmdDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDown.Click
        Dim lSizeDiff As Integer
        Dim iArraySize As Integer
        Dim idx As Integer
        Dim k, i As Integer

        If m_iRowCount = 0 Then
            Exit Sub
        End If

        m_iSelectedIndex = GridFiles.CurrentRow.Index
        ' The last row cannot move down.
        If m_iRowCount = m_iSelectedIndex + 1 Then Exit Sub

        iArraySize = m_iRowCount - 1 - m_iSelectedIndex

        ReDim arrFiles(iArraySize)
        ' Slots 0 and 1 hold the swapped pair, so the copy of the remaining rows starts at slot 2.
        lSizeDiff = 2
        arrFiles(0).sFileName = GridFiles.Rows(m_iSelectedIndex + 1).Cells(1).Value
        arrFiles(0).sDuration = GridFiles.Rows(m_iSelectedIndex + 1).Cells(2).Value

        arrFiles(1).sFileName = GridFiles.Rows(m_iSelectedIndex).Cells(1).Value
        arrFiles(1).sDuration = GridFiles.Rows(m_iSelectedIndex).Cells(2).Value

        For k = m_iSelectedIndex + 2 To m_iRowCount - 1
            arrFiles(lSizeDiff).sFileName = GridFiles.Rows(k).Cells(1).Value
            arrFiles(lSizeDiff).sDuration = GridFiles.Rows(k).Cells(2).Value
            lSizeDiff += 1
        Next

        ' Shrinking then restoring blanks every row from the selected index on, and all of them
        ' are refilled from arrFiles.
        GridFiles.RowCount = m_iSelectedIndex
        GridFiles.RowCount = m_iRowCount
        For idx = LBound(arrFiles) To UBound(arrFiles)
            GridFiles.Rows(m_iSelectedIndex + idx).Cells(1).Value = arrFiles(idx).sFileName
            GridFiles.Rows(m_iSelectedIndex + idx).Cells(2).Value = arrFiles(idx).sDuration
        Next

        Me.Text = m_sFormTitle & m_sTabFName & "*"
        g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).isFileStar = True

        SortHeaderNo()

        m_iSelectedIndex = m_iSelectedIndex + 1
        GridFiles.Rows(m_iSelectedIndex).Cells(0).Selected = True

    End Sub

    Private Sub GridFiles_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridFiles.CellClick

        If m_iRowCount = 0 Then Exit Sub

        ' The index is recorded even during playback, but nothing else on screen changes until
        ' playback stops.
        m_iSelectedIndex = GridFiles.CurrentRow.Index
        If m_flgPlaying = True Then
            Exit Sub
        End If

        lblPercent.Text = "0%"
        TBarDuration.Value = 0

        txtFile.Text = GridFiles.Rows(m_iSelectedIndex).Cells(1).Value

        ' The duration is recomputed on each click, so a file that went missing since loading is
        ' caught here.
        GridFiles.Rows(m_iSelectedIndex).Cells(2).Value = GetDuration(GridFiles.Rows(m_iSelectedIndex).Cells(1).Value)
        If GridFiles.Rows(m_iSelectedIndex).Cells(2).Value = "" Then
            lblDuration.Text = ""
            ComponentSettings("AudioFileMissed", False)
            Status1.Text = "The audio file is missed or corrupted"
        Else
            ' m_iDuration is read after GetDuration has run, and it sets the slider's upper bound.
            TBarDuration.Maximum = m_iDuration

            lblDuration.Text = GridFiles.Rows(m_iSelectedIndex).Cells(2).Value
            ComponentSettings("HasRecord", False)
            Status1.Text = ""
        End If

        SimplifiedTotalDuration()

    End Sub

    Private Sub GridFiles_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridFiles.KeyDown
        m_isKeyDown = True
    End Sub
    Private Sub GridFiles_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridFiles.KeyUp
        m_isKeyDown = False
    End Sub
    ''' <summary>
    ''' Forwards to CellClick only while a key is held, so arrow-key moves refresh the display like
    ''' clicks do; the event arguments are placeholders because CellClick reads CurrentRow instead.
    ''' </summary>
    Private Sub GridFiles_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridFiles.SelectionChanged
        If m_isKeyDown = True Then
            GridFiles_CellClick(sender, New System.Windows.Forms.DataGridViewCellEventArgs(0, 0))
        End If
    End Sub

    Private Sub ToolbarNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolbarNew.Click
        Dim i As Integer, k, j As Integer
        Dim iAnswer As Integer

        ' A trailing "*" in the title means unsaved changes.
        If Strings.Right(Text, 1) = "*" Then
            iAnswer = MsgBox(LoadLangString("9010") & Space(6), MsgBoxStyle.YesNoCancel + MsgBoxStyle.Question, "ATC")
            If iAnswer = MsgBoxResult.Yes Then
                ToolbarSave_Click(sender, e)
                ' The save itself may be cancelled, and then the new list is abandoned.
                If m_flgCancel = True Then
                    Exit Sub
                End If
            ElseIf iAnswer = MsgBoxResult.No Then
            ElseIf iAnswer = MsgBoxResult.Cancel Then
                Exit Sub
            End If
        End If

        m_iTotalDuration = 0
        m_iRowCount = 0

        m_sTabFName = f_sNewFName
        ' The new title has no "*", so the empty list counts as unmodified.
        Text = m_sFormTitle & f_sNewFName

        GridFiles.RowCount = 0

        ' The loop starts at column 1, so the row labels in column 0 are kept.
        m_flgExitValueChanged = True
        For j = 0 To 49
            For i = 1 To 32
                GridSection.Rows(j).Cells(i).Value = ""
            Next
        Next
        m_flgExitValueChanged = False

        SSTab.SelectedIndex = 0
        GridSection.Rows(0).Cells(0).Selected = True

        ComponentSettings("Empty", False)

    End Sub

End Class
