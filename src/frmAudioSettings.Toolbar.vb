' Toolbar handlers for a form that edits a list of audio file paths, kept in a .tab file with one
' path per line, together with a 50-row by 32-column section grid, kept in a matching .aux file of
' comma-separated values. Open reads both files into GridFiles and GridSection, and Save and Save
' As write them back. Insert, Append and Delete rebuild GridFiles around the current row by
' copying the tail rows into arrFiles, resizing the grid and writing the copies back. A trailing
' "*" on the caption, mirrored in isFileStar of the current g_arrCOMModule entry, marks unsaved
' edits; edits set it, saves clear it and Open checks it. GetDuration builds the DirectShow play
' graph for a file and sets m_iDuration, which callers then use as TBarDuration.Maximum, and Exit
' copies both grids into the g_arrCOMModule entry before closing.
Partial Public Class frmAudioSettings
    Inherits System.Windows.Forms.Form

    Private Sub ToolbarOpen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolbarOpen.Click
        Dim arrAudio() As String
        Dim arrFields() As String
        Dim sTemp As String
        Dim sAuxFName As String
        Dim iAnswer As Integer
        Dim intR As Integer
        Dim intC As Integer
        Dim strContents As String
        ' A trailing "*" in the caption means unsaved edits. Yes saves first and stops if the save
        ' dialog was cancelled (m_flgCancel), No discards the edits, and Cancel abandons the open.
        If Strings.Right(Me.Text, 1) = "*" Then
            iAnswer = MsgBox(LoadLangString("9010") & Space(6), vbQuestion + vbYesNoCancel, "ATC")
            If iAnswer = vbYes Then 'Save
                Call ToolbarSave_Click(sender, e)
                If m_flgCancel = True Then
                    Exit Sub
                End If
            ElseIf iAnswer = vbNo Then 'No
                GoTo L0
            ElseIf iAnswer = vbCancel Then
                Exit Sub
            End If
        End If
L0:
        With OpenFileDialog1
            .Title = LoadLangString("9018")
            .AddExtension = True
            .Filter = "tab Files (*.tab)|*.tab"
            ' The default name of a new list is not offered as the starting file name; any other
            ' current name is, so the dialog opens on it.
            If m_sTabFName = "NewFile.tab" Then
                .FileName = ""
            Else
                .FileName = m_sTabFName
            End If
            If .ShowDialog() = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            Else
                m_sTabFName = .FileName
            End If
        End With
        'Load GridFiles
        strContents = My.Computer.FileSystem.ReadAllText(m_sTabFName, System.Text.Encoding.Default)
        arrAudio = Split(strContents, vbCrLf)
        ' Row count comes from the split: "a<CRLF>b<CRLF>c" gives UBound 2 and three rows, and an
        ' empty file splits into one empty element and gives zero rows. A split whose UBound
        ' reaches g_iMaxRowConunt is cut to that many rows, and a trailing CRLF would add one
        ' empty row.
        If UBound(arrAudio) >= g_iMaxRowConunt Then
            GridFiles.RowCount = g_iMaxRowConunt
        Else
            If UBound(arrAudio) = 0 AndAlso Trim(arrAudio(0)) = "" Then
                GridFiles.RowCount = 0
            Else
                GridFiles.RowCount = UBound(arrAudio) + 1
            End If
        End If
        ' m_iRowCount is the count that the Save, Insert, Append, Delete and Exit handlers work
        ' from, so it must follow GridFiles.RowCount.
        m_iRowCount = GridFiles.RowCount
        Status1.Text = ""
        If m_iRowCount = 0 Then
            Call ComponentSettings("Empty", False)
        Else
            ' Lines beyond the capped row count are skipped, so the grid is not indexed past its
            ' rows.
            For intR = 0 To UBound(arrAudio)
                If Not intR < g_iMaxRowConunt Then
                    Exit For
                End If
                GridFiles.Rows(intR).Cells(1).Value = arrAudio(intR)
            Next
        End If
        'Load GridSection
        On Error GoTo L1
        Err.Number = 0
        ' The .aux name replaces the last three characters of the list name, so "songs.tab" pairs
        ' with "songs.aux"; this depends on a three-letter extension.
        sAuxFName = Mid(m_sTabFName, 1, Len(m_sTabFName) - 3) & "aux"
        strContents = My.Computer.FileSystem.ReadAllText(sAuxFName, System.Text.Encoding.Default)
        arrAudio = Split(strContents, vbCrLf)
        ' The 50 x 32 section area (grid columns 1 to 32) is cleared first, so short or missing
        ' lines in the .aux file leave no values from the previous list.
        For intR = 0 To 49
            For intC = 1 To 32
                GridSection.Rows(intR).Cells(intC).Value = ""
            Next
        Next
        ' Each .aux line fills one row, its comma-separated fields going to columns 1 to 32; lines
        ' past row 49 and fields past the 32nd are ignored.
        For intR = 0 To 49
            If intR > UBound(arrAudio) Then Exit For
            arrFields = Split(arrAudio(intR), ",")
            For intC = 0 To 31
                If intC > UBound(arrFields) Then Exit For
                GridSection.Rows(intR).Cells(intC + 1).Value = arrFields(intC)
            Next
        Next
L1:
        ' On the normal path execution falls through to here with Err.Number still 0, so the grid
        ' is cleared only after a jump from an error.
        If Err.Number > 0 Then
            For intR = 0 To 49
                For intC = 1 To 32
                    GridSection.Rows(intR).Cells(intC).Value = ""
                Next
            Next
        End If
        ' With an empty list there is no first file to preview, so leave before the duration and
        ' selection steps below. A failed .aux read comes here too.
        If m_iRowCount = 0 Then
            Me.Text = m_sFormTitle & m_sTabFName
            Me.txtFile.Text = ""
            Me.lblDuration.Text = ""
            Me.SSTab.SelectedIndex = 0
            GridSection.Rows(0).Cells(0).Selected = True
            m_iSelectedIndex = 0
            Exit Sub
        End If
        'Calculate Total Duration
        Call CalcTotalDuration()
        Call SortHeaderNo()
        'Load first audio file
        sTemp = GetDuration(GridFiles.Rows(0).Cells(1).Value)
        GridFiles.Rows(0).Cells(2).Value = sTemp
        ' An empty duration means the first file could not be rendered, so the controls are put in
        ' the missing-file state instead of the playable one.
        If sTemp = "" Then
            Call ComponentSettings("AudioFileMissed", False)
            Status1.Text = "The audio file is missed or corrupted"
        Else
            Call ComponentSettings("HasRecord", False)
            Status1.Text = ""
        End If
        ' The caption is set without "*", marking the freshly opened list as unchanged.
        Me.Text = m_sFormTitle & m_sTabFName
        Me.txtFile.Text = GridFiles.Rows(0).Cells(1).Value
        Me.lblDuration.Text = sTemp
        Me.SSTab.SelectedIndex = 0
        GridFiles.Rows(0).Cells(0).Selected = True
        GridSection.Rows(0).Cells(0).Selected = True
        m_iSelectedIndex = 0
    End Sub


    Private Sub ToolbarSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolbarSave.Click
        Dim intr As Integer
        Dim strContents As String
        ' m_flgCancel is reset on each save, so ToolbarOpen sees only the outcome of this call.
        m_flgCancel = False
        ' Only a list still under the new-file name asks for a location; cancelling leaves
        ' m_flgCancel True and writes nothing.
        If m_sTabFName = f_sNewFName Then
            With SaveFileDialog1
                .Title = LoadLangString("9019")
                .AddExtension = True
                .Filter = "tab Files (*.tab)|*.tab"
                .FileName = "NewFile.tab"
                .CreatePrompt = False
                .OverwritePrompt = True
                If .ShowDialog() = Windows.Forms.DialogResult.Cancel Then
                    m_flgCancel = True
                    Exit Sub
                Else
                    m_flgCancel = False
                    m_sTabFName = .FileName
                End If
            End With
        End If
        strContents = ""
        ' Paths are joined with CRLF and the last one gets none, so reading back with Split yields
        ' exactly m_iRowCount lines; with zero rows an empty file is written.
        For intr = 0 To m_iRowCount - 1
            If intr = m_iRowCount - 1 Then
                strContents = strContents & GridFiles.Rows(intr).Cells(1).Value
            Else
                strContents = strContents & GridFiles.Rows(intr).Cells(1).Value & vbCrLf
            End If
        Next
        ' The caption loses its "*" and isFileStar is cleared before the two files are written.
        Me.Text = m_sFormTitle & m_sTabFName
        g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).isFileStar = False
        My.Computer.FileSystem.WriteAllText(m_sTabFName, strContents, False, System.Text.Encoding.Default)
        Call SaveGridSection()
    End Sub
    ''' <summary>
    ''' Writes all 50 section rows to the .aux file, each as 32 trimmed values from grid columns 1
    ''' to 32 joined by 31 commas. Row 0 is written with append False, which truncates the file,
    ''' rows 1 to 48 are appended with CRLF, and row 49 is appended without a line break, so
    ''' ToolbarOpen's Split returns exactly 50 lines.
    ''' </summary>
    Private Sub SaveGridSection()
        Dim sAuxFName, strContents As String
        Dim intC, intR As Integer
        strContents = ""
        sAuxFName = Mid(m_sTabFName, 1, Len(m_sTabFName) - 3) & "aux"
        For intC = 1 To 31
            strContents = strContents & Trim(GridSection.Rows(0).Cells(intC).Value) & ","
        Next
        strContents = strContents & Trim(GridSection.Rows(0).Cells(32).Value) & vbCrLf
        My.Computer.FileSystem.WriteAllText(sAuxFName, strContents, False, System.Text.Encoding.Default)
        For intR = 1 To 48
            strContents = ""
            For intC = 1 To 31
                strContents = strContents & Trim(GridSection.Rows(intR).Cells(intC).Value) & ","
            Next
            ' After the inner loop intC is 32, so this reads the last column, as rows 0 and 49 do.
            strContents = strContents & Trim(GridSection.Rows(intR).Cells(intC).Value) & vbCrLf
            My.Computer.FileSystem.WriteAllText(sAuxFName, strContents, True, System.Text.Encoding.Default)
        Next
        strContents = ""
        For intC = 1 To 31
            strContents = strContents & Trim(GridSection.Rows(49).Cells(intC).Value) & ","
        Next
        strContents = strContents & Trim(GridSection.Rows(49).Cells(32).Value)
        My.Computer.FileSystem.WriteAllText(sAuxFName, strContents, True, System.Text.Encoding.Default)
    End Sub
    ''' <summary>
    ''' Unlike Save, it asks for a name every time and does not touch m_flgCancel; the writing steps
    ''' are the same.
    ''' </summary>
    Private Sub ToolbarSaveAs_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolbarSaveAs.Click
        Dim intr As Integer
        Dim strContents As String
        With SaveFileDialog1
            .Title = LoadLangString("9020")
            .AddExtension = True
            .Filter = "tab Files (*.tab)|*.tab"
            .FileName = "NewFile.tab"
            .CreatePrompt = False
            .OverwritePrompt = True
            If .ShowDialog() = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            Else
                m_sTabFName = .FileName
            End If
        End With
        strContents = ""
        For intr = 0 To m_iRowCount - 1
            If intr = m_iRowCount - 1 Then
                strContents = strContents & GridFiles.Rows(intr).Cells(1).Value
            Else
                strContents = strContents & GridFiles.Rows(intr).Cells(1).Value & vbCrLf
            End If
        Next
        Me.Text = m_sFormTitle & m_sTabFName
        g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).isFileStar = False
        My.Computer.FileSystem.WriteAllText(m_sTabFName, strContents, False, System.Text.Encoding.Default)
        Call SaveGridSection()
    End Sub

    ''' <summary>
    ''' Inserts a chosen audio file before the current row, or as the only row when the list is
    ''' empty.
    ''' </summary>
    Private Sub ToolbarInsert_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolbarInsert.Click
        Dim strDuration As String
        Dim intOldRowCount As Integer
        Dim intTempCount As Integer
        Dim intR As Integer
        Dim intNewRowCount As Integer
        Dim intCounter As Integer
        ' New rows are refused once m_iRowCount has reached g_iMaxRowConunt, the same cap
        ' ToolbarOpen applies.
        If m_iRowCount = g_iMaxRowConunt Then
            MsgBox("The maximum number of rows is : " & g_iMaxRowConunt & "." & Space(6), vbExclamation + vbOKOnly, "ATC")
            Exit Sub
        End If
        With OpenFileDialog1
            .Title = LoadLangString("9021")
            .AddExtension = True
            .Filter = "Audio files (*.wav;*.mp3;*.wma;*.mid)|*.wav;*.mp3;*.wma;*.mid"
            .FileName = ""
            If .ShowDialog() = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If
        End With
        ' IsAudioFileOK returns "" when the file cannot be rendered; such a file skips the length
        ' check and is still added, shown as missing.
        strDuration = IsAudioFileOK(OpenFileDialog1.FileName)
        ' The rounded-up length in seconds is read through the separate Temp objects. Files over
        ' 3600 s are refused before the grid and the playback graph change.
        If strDuration <> "" AndAlso Int(objPositionTemp.Duration) + 1 > 3600 Then
            MsgBox("The duration of the audio file is too long." & Space(6), vbExclamation + vbOKOnly, "ATC")
            Exit Sub
        End If
        ' GetDuration replaces the play graph with one for the new file and sets m_iDuration,
        ' which becomes the track bar maximum.
        strDuration = GetDuration(OpenFileDialog1.FileName)
        Me.TBarDuration.Maximum = m_iDuration
        Me.lblDuration.Text = strDuration
        If m_iRowCount = 0 Then
            m_iSelectedIndex = 0
            GridFiles.RowCount = 1
            GridFiles.Rows(m_iSelectedIndex).Cells(1).Value = OpenFileDialog1.FileName
            GridFiles.Rows(m_iSelectedIndex).Cells(2).Value = strDuration
            m_iRowCount = 1
        Else
            ' Rows from the current one to the end are copied to arrFiles, the grid is cut to the
            ' rows before it and regrown by one, and the copies go back one row lower. Example:
            ' five rows with row 2 current gives intTempCount 2 and arrFiles(0 to 2) holding rows
            ' 2 to 4; the new file lands in row 2 and the copies in rows 3 to 5.
            m_iSelectedIndex = GridFiles.CurrentRow.Index
            intOldRowCount = m_iRowCount
            intTempCount = m_iRowCount - 1 - m_iSelectedIndex
            ReDim arrFiles(intTempCount)
            For intR = m_iSelectedIndex To m_iRowCount - 1
                arrFiles(intCounter).sFileName = GridFiles.Rows(intR).Cells(1).Value
                arrFiles(intCounter).sDuration = GridFiles.Rows(intR).Cells(2).Value
                intCounter += 1
            Next intR
            GridFiles.RowCount = m_iSelectedIndex
            m_iRowCount = intOldRowCount + 1
            GridFiles.RowCount = m_iRowCount
            GridFiles.Rows(m_iSelectedIndex).Cells(1).Value = OpenFileDialog1.FileName
            GridFiles.Rows(m_iSelectedIndex).Cells(2).Value = strDuration
            For intNewRowCount = LBound(arrFiles) To UBound(arrFiles)
                GridFiles.Rows(m_iSelectedIndex + intNewRowCount + 1).Cells(1).Value = arrFiles(intNewRowCount).sFileName
                GridFiles.Rows(m_iSelectedIndex + intNewRowCount + 1).Cells(2).Value = arrFiles(intNewRowCount).sDuration
            Next intNewRowCount
        End If
        If strDuration = "" Then
            Status1.Text = "The audio file is missed or corrupted"
            Call ComponentSettings("AudioFileMissed", False)
        Else
            Status1.Text = ""
            Call ComponentSettings("HasRecord", False)
        End If
        ' The "*" suffix and isFileStar mark the list as changed; ToolbarOpen checks the caption
        ' before replacing the list.
        Me.Text = m_sFormTitle & m_sTabFName & "*"
        g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).isFileStar = True
        GridFiles.Rows(m_iSelectedIndex).Cells(0).Selected = True
        Call SortHeaderNo()
        Me.txtFile.Text = OpenFileDialog1.FileName
        Call SimplifiedTotalDuration()
    End Sub

    ''' <summary>
    ''' Adds a chosen audio file after the current row, or as the only row when the list is empty;
    ''' the new row becomes the selection.
    ''' </summary>
    Private Sub ToolbarAppend_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolbarAppend.Click
        Dim strDuration As String
        Dim intOldRowCount As Integer
        Dim intTempCount As Integer
        Dim intR As Integer
        Dim intNewRowCount As Integer
        Dim intCounter As Integer
        If m_iRowCount = g_iMaxRowConunt Then
            MsgBox("The maximum number of rows is : " & g_iMaxRowConunt & "." & Space(6), vbExclamation + vbOKOnly, "ATC")
            Exit Sub
        End If
        With OpenFileDialog1
            .Title = LoadLangString("9022")
            .AddExtension = True
            .Filter = "Audio files (*.wav;*.mp3;*.wma;*.mid)|*.wav;*.mp3;*.wma;*.mid"
            .FileName = ""
            If .ShowDialog() = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If
        End With
        strDuration = IsAudioFileOK(OpenFileDialog1.FileName)
        If strDuration <> "" AndAlso Int(objPositionTemp.Duration) + 1 > 3600 Then
            MsgBox("The duration of the audio file is too long." & Space(6), vbExclamation + vbOKOnly, "ATC")
            Exit Sub
        End If
        strDuration = GetDuration(OpenFileDialog1.FileName)
        Me.TBarDuration.Maximum = m_iDuration
        Me.lblDuration.Text = strDuration
        If m_iRowCount = 0 Then
            m_iSelectedIndex = 0
            GridFiles.RowCount = 1
            GridFiles.Rows(m_iSelectedIndex).Cells(1).Value = OpenFileDialog1.FileName
            GridFiles.Rows(m_iSelectedIndex).Cells(2).Value = strDuration
            m_iRowCount = 1
        ElseIf m_iRowCount = m_iSelectedIndex + 1 Then
            m_iSelectedIndex = m_iRowCount
            m_iRowCount += 1
            GridFiles.RowCount = m_iRowCount
            GridFiles.Rows(m_iSelectedIndex).Cells(1).Value = OpenFileDialog1.FileName
            GridFiles.Rows(m_iSelectedIndex).Cells(2).Value = strDuration
            GridFiles.Rows(m_iSelectedIndex).Cells(0).Selected = True
        Else
            ' Only rows after the current one are saved: ReDim with intTempCount - 1 gives
            ' intTempCount elements. Example: five rows with row 1 current gives intTempCount 3
            ' and arrFiles(0 to 2) holding rows 2 to 4; the grid is cut to three rows, the new
            ' file goes in row 2, then the grid grows to six and the copies fill rows 3 to 5.
            m_iSelectedIndex = GridFiles.CurrentRow.Index
            intOldRowCount = m_iRowCount
            intTempCount = m_iRowCount - 1 - m_iSelectedIndex
            ReDim arrFiles(intTempCount - 1)
            For intR = m_iSelectedIndex + 1 To m_iRowCount - 1
                arrFiles(intCounter).sFileName = GridFiles.Rows(intR).Cells(1).Value
                arrFiles(intCounter).sDuration = GridFiles.Rows(intR).Cells(2).Value
                intCounter += 1
            Next intR
            GridFiles.RowCount = m_iSelectedIndex + 2
            GridFiles.Rows(m_iSelectedIndex + 1).Cells(1).Value = OpenFileDialog1.FileName
            GridFiles.Rows(m_iSelectedIndex + 1).Cells(2).Value = strDuration
            m_iRowCount = intOldRowCount + 1
            GridFiles.RowCount = m_iRowCount
            For intNewRowCount = LBound(arrFiles) To UBound(arrFiles)
                GridFiles.Rows(m_iSelectedIndex + intNewRowCount + 2).Cells(1).Value = arrFiles(intNewRowCount).sFileName
                GridFiles.Rows(m_iSelectedIndex + intNewRowCount + 2).Cells(2).Value = arrFiles(intNewRowCount).sDuration
            Next intNewRowCount
            ' The selection moves onto the new row, which the highlight and txtFile below refer
            ' to.
            m_iSelectedIndex += 1
        End If
        If strDuration = "" Then
            Status1.Text = "The audio file is missed or corrupted"
            Call ComponentSettings("AudioFileMissed", False)
        Else
            Status1.Text = ""
            Call ComponentSettings("HasRecord", False)
        End If
        Me.Text = m_sFormTitle & m_sTabFName & "*"
        g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).isFileStar = True
        GridFiles.Rows(m_iSelectedIndex).Cells(0).Selected = True
        Call SortHeaderNo()
        Me.txtFile.Text = OpenFileDialog1.FileName
        Call SimplifiedTotalDuration()
    End Sub

    ''' <summary>
    ''' Removes the current row and shifts later rows up, then selects and loads the row that takes
    ''' its place, or the previous one when the last row was removed.
    ''' </summary>
    Private Sub ToolbarDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolbarDelete.Click
        Dim intOldRowCount As Integer
        Dim intTempCount As Integer
        Dim intR As Integer
        Dim intNewRowCount As Integer
        Dim intCounter As Integer
        Dim strDuration As String
        If m_iRowCount = 0 Then
            Exit Sub
        End If
        m_iSelectedIndex = GridFiles.CurrentRow.Index
        intOldRowCount = m_iRowCount
        intTempCount = m_iRowCount - 1 - m_iSelectedIndex
        ' Removing the last row gives intTempCount 0 and ReDim arrFiles(-1), an empty array, so
        ' the copy loop below does not run. Example: five rows with row 1 current saves rows 2 to
        ' 4, cuts the grid to one row, regrows it to four and writes them to rows 1 to 3.
        ReDim arrFiles(intTempCount - 1)
        For intR = m_iSelectedIndex + 1 To m_iRowCount - 1
            arrFiles(intCounter).sFileName = GridFiles.Rows(intR).Cells(1).Value
            arrFiles(intCounter).sDuration = GridFiles.Rows(intR).Cells(2).Value
            intCounter += 1
        Next intR
        GridFiles.RowCount = m_iSelectedIndex
        m_iRowCount = intOldRowCount - 1
        GridFiles.RowCount = m_iRowCount
        For intNewRowCount = LBound(arrFiles) To UBound(arrFiles)
            GridFiles.Rows(m_iSelectedIndex + intNewRowCount).Cells(1).Value = arrFiles(intNewRowCount).sFileName
            GridFiles.Rows(m_iSelectedIndex + intNewRowCount).Cells(2).Value = arrFiles(intNewRowCount).sDuration
        Next intNewRowCount
        If m_iRowCount > 0 Then
            ' When the removed row was the last, the index now equals the row count and points
            ' past the end, so the previous row is chosen.
            If m_iSelectedIndex = m_iRowCount Then
                GridFiles.Rows(m_iSelectedIndex - 1).Cells(0).Selected = True
                m_iSelectedIndex -= 1
                Me.txtFile.Text = GridFiles.Rows(m_iSelectedIndex).Cells(1).Value
            Else
                GridFiles.Rows(m_iSelectedIndex).Cells(0).Selected = True
                Me.txtFile.Text = GridFiles.Rows(m_iSelectedIndex).Cells(1).Value
            End If
            ' GetDuration rebuilds the play graph for the newly selected file; the track bar
            ' maximum is updated only when that file could be rendered.
            strDuration = GetDuration(GridFiles.Rows(m_iSelectedIndex).Cells(1).Value)
            Me.lblDuration.Text = strDuration
            If strDuration = "" Then
                Status1.Text = "The audio file is missed or corrupted"
                Call ComponentSettings("AudioFileMissed", False)
            Else
                Me.TBarDuration.Maximum = m_iDuration
                Status1.Text = ""
                Call ComponentSettings("HasRecord", False)
            End If
            Call SortHeaderNo()
        Else
            If m_iRowCount = 0 Then
                ' With the list emptied, the controls go to their empty state.
                Call ComponentSettings("Empty", False)
                Status1.Text = ""
            End If
        End If
        Me.Text = m_sFormTitle & m_sTabFName & "*"
        g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).isFileStar = True
        Call SimplifiedTotalDuration()
    End Sub

    ''' <summary>
    ''' Refuses to close while recording; otherwise stops playback and copies the list and section
    ''' grid into the current g_arrCOMModule entry before closing.
    ''' </summary>
    Private Sub ToolbarExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolbarExit.Click
        Dim ii, jj, intR As Integer
        If m_isRecording = True Then
            MsgBox("The program is recording." & Space(6) & vbCrLf & "Unable to exit." & Space(6), vbExclamation, "ATC")
            Exit Sub
        End If
        If m_flgPlaying = True Then
            objControlPlay.Stop()
        End If
        g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sTabFName = m_sTabFName
        g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iRowCount = m_iRowCount
        ' The file array is resized only when rows exist; with zero rows iRowCount is 0 and
        ' arrFiles keeps whatever it held.
        If m_iRowCount > 0 Then
            ReDim g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).arrFiles(m_iRowCount - 1)
            For intR = 0 To m_iRowCount - 1
                g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).arrFiles(intR) = GridFiles.Rows(intR).Cells(1).Value
            Next intR
        End If
        ' The 1-based loops map grid row ii-1, column jj (1 to 32) to arrSection(ii-1, jj-1), so
        ' grid column 0 is not stored.
        For ii = 1 To 50
            For jj = 1 To 32
                g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).arrSection(ii - 1, jj - 1) = GridSection.Rows(ii - 1).Cells(jj).Value
            Next jj
        Next ii
        g_strTabFileName = m_sTabFName
        g_iTBarVolumeValue = TBarVolume.Value
        TimerPlay.Enabled = False
        TimerRecord.Enabled = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Probes a file through the separate Temp DirectShow objects, leaving the play graph alone,
    ''' and returns its length as minutes:seconds, or "" when rendering or reading the duration
    ''' fails. Callers then read objPositionTemp.Duration directly for the length limit.
    ''' </summary>
    Private Function IsAudioFileOK(ByVal sFileName As String) As String
        Dim iDuration As Integer
        Dim iTempDuration As Integer
        Dim iMinutes As Integer
        Dim iSecond As Integer
        On Error GoTo L0
        objControlTemp = New QuartzTypeLib.FilgraphManager
        objControlTemp.RenderFile(sFileName)
        objPositionTemp = DirectCast(objControlTemp, QuartzTypeLib.IMediaPosition)
        ' Duration is in seconds; Int plus one rounds up, and a whole number also gains one.
        ' Example: 125.4 s gives 126, that is 2 minutes and 6 seconds, returned as "2:6" because
        ' seconds are not zero-padded.
        iDuration = Int(objPositionTemp.Duration) + 1
        iTempDuration = iDuration
        iMinutes = iTempDuration \ 60
        iSecond = iTempDuration - (iMinutes * 60)
        Return iMinutes & ":" & iSecond
L0:
        Return ""
    End Function

    ''' <summary>
    ''' Builds a new play graph for the file in objControlPlay, objPositionPlay and objAudioPlay,
    ''' applies the current TBarVolume value as its volume, stores the rounded-up length in
    ''' m_iDuration and returns it as minutes:seconds, or "" if any step fails.
    ''' </summary>
    Private Function GetDuration(ByVal sFileName As String) As String
        Dim iTempDuration As Integer
        Dim iMinutes As Integer
        Dim iSecond As Integer
        On Error GoTo L0    'IfFileCorrupted
        objControlPlay = New QuartzTypeLib.FilgraphManager
        objControlPlay.RenderFile(sFileName)
        objPositionPlay = DirectCast(objControlPlay, QuartzTypeLib.IMediaPosition)
        objAudioPlay = DirectCast(objControlPlay, QuartzTypeLib.IBasicAudio)
        objAudioPlay.Volume = TBarVolume.Value
        ' m_iDuration is shared state that callers assign to TBarDuration.Maximum after this call;
        ' when a step before this fails it keeps its earlier value.
        m_iDuration = Int(objPositionPlay.Duration) + 1
        iTempDuration = m_iDuration
        iMinutes = iTempDuration \ 60
        iSecond = iTempDuration - (iMinutes * 60)
        Return iMinutes & ":" & iSecond
L0:
        Return ""
    End Function
End Class
