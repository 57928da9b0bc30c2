' Loads query results into a DataTable and a DataGridView, and moves values between a form's
' controls and the table's rows. Each control is matched to the column with the same Name. Only
' direct children of the container's Controls collection are visited. Tag text steers each step:
' "Foreign" text boxes are skipped, "ByPass" controls are left alone or inverted, and "Key" tags
' mark key fields or name a table qualifier. Late-bound calls on Object parameters depend on
' Option Strict Off.
Option Strict Off
Option Explicit On
Module modDBFunction
    ''' <summary>
    ''' Set to True only while gs_FillDataTable assigns the grid's DataSource, so code that reads it
    ''' can ignore grid events raised by that rebinding.
    ''' </summary>
    Public g_flgExitRowEnter As Boolean
    ''' <summary>
    ''' Background for editable text boxes whose Name starts with "cdate"; SetBgColor applies it.
    ''' </summary>
    Dim m_BKColorCDate As System.Drawing.Color = System.Drawing.Color.Azure
    ''' <summary>
    ''' Background for editable text boxes whose Name starts with "date".
    ''' </summary>
    Dim m_BKColorDate As System.Drawing.Color = System.Drawing.Color.Lavender
    ''' <summary>
    ''' Background for editable text boxes whose Name starts with "val".
    ''' </summary>
    Dim m_BKColorVal As System.Drawing.Color = System.Drawing.Color.LightYellow
    Dim m_BKColorHeader As System.Drawing.Color = System.Drawing.Color.Khaki
    Dim m_BKColorGrid As System.Drawing.Color = System.Drawing.Color.LightYellow
    ''' <summary>
    ''' Fills a new DataSet under the table name "Yotta" and returns that table through dtTable.
    ''' When flgCombineToDataGrid is False, the grid is not touched and iRowCount keeps the caller's
    ''' value.
    ''' </summary>
    Public Sub gs_FillDataTable(ByRef dtTable As System.Data.DataTable, ByRef myGrid As System.Windows.Forms.DataGridView, ByVal sSql As String, ByRef iRowCount As Integer, Optional ByVal flgCombineToDataGrid As Boolean = True)
        Dim cmdSql As New System.Data.OleDb.OleDbDataAdapter(sSql, g_cnControl)
        Dim dtSetTable As New System.Data.DataSet()

        Dim iRecord As Integer

        ' The adapter opens and closes g_cnControl itself if it is closed; a bad statement raises
        ' here before dtTable is changed.
        cmdSql.Fill(dtSetTable, "Yotta")

        dtTable = dtSetTable.Tables("Yotta")

        If flgCombineToDataGrid = True Then
            g_flgExitRowEnter = True
            myGrid.DataSource = dtSetTable.Tables("Yotta")
            g_flgExitRowEnter = False

            iRowCount = dtTable.Rows.Count
        End If
    End Sub
    ''' <summary>
    ''' iCurrentRow is a zero-based index that must be valid in both dtTable and myGrid. Every
    ''' visited text box, combo box and check box must have a column of the same Name, or Item
    ''' throws.
    ''' </summary>
    Public Sub gs_DisplayRecord(ByRef objContainer As Object, ByRef objDisplay As Object, ByRef dtTable As System.Data.DataTable, ByRef myGrid As System.Windows.Forms.DataGridView, ByVal iCurrentRow As Integer, ByVal iRowCount As Integer)
        Dim iLoop As Integer
        Dim obj As Object

        If iRowCount = 0 Then
            gs_ClearControls(objContainer)
            ' With no rows the controls are cleared and the counter reads "<label> : 0 / 0".
            objDisplay.Text = LoadLangString("0215") & " : 0 / 0"
        Else
            For Each obj In objContainer.Controls
                If TypeOf obj Is TextBox Then
                    ' InStr returns the match position, and any nonzero value counts as True, so a
                    ' Tag containing "Foreign" anywhere skips the box.
                    If InStr(obj.Tag, "Foreign") Then
                    Else
                        obj.Text = dtTable.Rows(iCurrentRow).Item(obj.Name).ToString
                    End If
                ElseIf TypeOf obj Is ComboBox Then
                    ' Here only a Tag exactly equal to "ByPass" skips the combo, unlike
                    ' gf_GetAndLikeCondition, which skips any Tag containing it.
                    If obj.Tag = "ByPass" Then
                    Else
                        obj.Text = dtTable.Rows(iCurrentRow).Item(obj.Name).ToString
                    End If
                ElseIf TypeOf obj Is CheckBox Then
                    ' A Boolean column gives "True" or "False"; DBNull gives "", so a null value
                    ' leaves the box unchecked.
                    If dtTable.Rows(iCurrentRow).Item(obj.Name).ToString = "True" Then
                        obj.Checked = True
                    Else
                        obj.Checked = False
                    End If
                End If
            Next obj

            'Highlight in the grid
            If Not (myGrid.Name = "") Then
                ' A grid whose Name is empty counts as no grid. All rows are deselected first so
                ' that only the shown record stays highlighted.
                With myGrid
                    For iLoop = 0 To .RowCount - 1
                        .Rows(iLoop).Selected = False
                    Next
                    .Rows(iCurrentRow).Selected = True
                End With
            End If
            'End Highlight

            objDisplay.Text = LoadLangString("0215") & " : " & iCurrentRow + 1 & " / " & iRowCount
        End If
    End Sub
    ''' <summary>
    ''' flgEnabled True is browse mode: ordinary buttons are on, "ByPass" buttons are off, text
    ''' boxes are read-only, combos are disabled, and Commit/RollBack are off. False gives the
    ''' opposite on every point.
    ''' </summary>
    Public Sub gs_SetControlsEnabled(ByRef objContainer As Object, ByRef btnCommit As System.Windows.Forms.Button, ByRef btnRollBack As System.Windows.Forms.Button, ByVal flgEnabled As Boolean)
        Dim obj As Object

        For Each obj In objContainer.Controls
            If TypeOf obj Is Button Then
                If obj.Tag <> "ByPass" Then
                    obj.Enabled = flgEnabled
                Else
                    obj.Enabled = Not flgEnabled
                End If
            ElseIf TypeOf obj Is TextBox Then
                If InStr(obj.Tag, "Foreign") Then
                Else
                    ' The same flag drives ReadOnly and the color, so read-only boxes turn gray
                    ' and editable ones take their prefix color.
                    obj.ReadOnly = flgEnabled
                    'Set active color to display selected row
                    SetBgColor(obj, flgEnabled)
                End If
            ElseIf TypeOf obj Is ComboBox Then
                If obj.Tag = "ByPass" Then
                Else
                    obj.Enabled = Not flgEnabled
                End If
            End If
        Next obj

        btnCommit.Enabled = Not flgEnabled
        btnRollBack.Enabled = Not flgEnabled
    End Sub
    ''' <summary>
    ''' m_sAction is written back to the caller. sStatus picks only the caption, while sAction
    ''' drives the layout.
    ''' </summary>
    Public Sub gs_SetActionLayout(ByRef objContainer As Object, ByRef objDisplay As Object, ByRef objID As Object, ByRef btnCommit As System.Windows.Forms.Button, ByRef btnRollBack As System.Windows.Forms.Button, ByRef m_sAction As String, ByVal sAction As String, ByVal m_sStatus As String, ByVal sStatus As String, ByRef myGrid As System.Windows.Forms.DataGridView)
        Dim iLoop As Integer
        Dim sOperation As String = ""

        ' Any other sStatus leaves the caption ending in " : " with no operation name.
        If sStatus = "Query" Then
            sOperation = LoadLangString("0300")        'Query
        ElseIf sStatus = "Add" Then
            sOperation = LoadLangString("0301")        'Add
        ElseIf sStatus = "Update" Then
            sOperation = LoadLangString("0302")        'Update
        End If

        m_sAction = sAction
        objDisplay.Text = LoadLangString("0153") & " : " & sOperation
        objID.Focus()

        If sAction = "Add" Or sAction = "Update" Then
            'Set Alarm
            SetLabelAlarm(objContainer)
        End If
        ' Update keeps the shown record so the user edits it; Add and Query start from empty
        ' fields.
        If sAction <> "Update" Then
            'Clear Information
            gs_ClearControls(objContainer)
        End If

        'Disable Button and Enable Save/Cancel
        gs_SetControlsEnabled(objContainer, btnCommit, btnRollBack, False)

        'Disable Grid
        If Not (myGrid.Name = "") Then
            ' The grid is disabled so the current row cannot change while editing. Its selection
            ' is kept only for Update.
            With myGrid
                .Enabled = False

                If sAction <> "Update" Then
                    For iLoop = 0 To .RowCount - 1
                        .Rows(iLoop).Selected = False
                    Next
                End If
            End With
        End If
    End Sub
    ''' <summary>
    ''' "ByPass" combos keep their text. Each text box's color is recomputed from its current
    ''' ReadOnly state.
    ''' </summary>
    Public Sub gs_ClearControls(ByRef objContainer As Object)
        Dim obj As Object

        For Each obj In objContainer.Controls
            If TypeOf obj Is TextBox Then
                obj.Text = ""
                'Set active color to display selected row
                SetBgColor(obj, obj.ReadOnly)
            ElseIf TypeOf obj Is ComboBox Then
                If obj.Tag <> "ByPass" Then
                    obj.Text = ""
                End If
            ElseIf TypeOf obj Is CheckBox Then
                obj.Checked = False
            End If
        Next obj
    End Sub
    ''' <summary>
    ''' Prefix tests are case-sensitive under the default binary comparison. Names matching none of
    ''' the three prefixes keep their color. flgEnabled True means read-only and gives the gray
    ''' value.
    ''' </summary>
    Private Sub SetBgColor(ByRef txtObj As TextBox, ByVal flgEnabled As Boolean)
        If Mid(txtObj.Name, 1, 3) = "val" Then
            If flgEnabled = True Then
                txtObj.BackColor = Color.FromArgb(236, 233, 216)
            Else
                txtObj.BackColor = m_BKColorVal
            End If
        ElseIf Mid(txtObj.Name, 1, 4) = "date" Then
            If flgEnabled = True Then
                txtObj.BackColor = Color.FromArgb(236, 233, 216)
            Else
                txtObj.BackColor = m_BKColorDate
            End If
        ElseIf Mid(txtObj.Name, 1, 5) = "cdate" Then
            If flgEnabled = True Then
                txtObj.BackColor = Color.FromArgb(236, 233, 216)
            Else
                txtObj.BackColor = m_BKColorCDate
            End If
        End If

    End Sub
    ''' <summary>
    ''' Strips leading and trailing spaces from every text box and combo box.
    ''' </summary>
    Public Sub gs_TrimControls(ByRef objContainer As Object)
        Dim obj As Object

        For Each obj In objContainer.Controls
            If TypeOf obj Is TextBox Then
                obj.Text = Trim(obj.Text)
            ElseIf TypeOf obj Is ComboBox Then
                obj.Text = Trim(obj.Text)
            End If
        Next obj
    End Sub
    ''' <summary>
    ''' Returns zero or more " And ..." terms to append to a WHERE clause, or "" when nothing is
    ''' filled in. Text boxes match by prefix and combos by substring. Example: Name "CustName", Tag
    ''' "KeyCust", text "O'B" gives " And Cust.CustName Like 'O''B%'".
    ''' </summary>
    Public Function gf_GetAndLikeCondition(ByRef objContainer As Object) As String
        Dim sAndLike As String = ""
        Dim sFieldTable As String
        Dim obj As Object

        For Each obj In objContainer.Controls
            If TypeOf obj Is TextBox Then
                ' InStr(...) = Nothing tests for 0, that is, a Tag without "Foreign". VB's And
                ' evaluates both sides.
                If obj.Text <> "" And (InStr(obj.Tag, "Foreign") = Nothing) Then
                    ' A Tag of "Key" alone or an empty Tag gives no qualifier; any other non-"Key"
                    ' Tag is used whole as the table name.
                    If obj.Tag <> "" Then
                        If Mid(obj.Tag, 1, 3) = "Key" Then
                            If Len(obj.Tag) > 3 Then
                                sFieldTable = Right(obj.Tag, Len(obj.Tag) - 3) & "."
                            Else
                                sFieldTable = ""
                            End If
                        Else
                            sFieldTable = obj.Tag & "."
                        End If
                    Else
                        sFieldTable = ""
                    End If

                    sAndLike = sAndLike & " And " & sFieldTable & obj.Name & " Like '" & _
                        Replace(obj.Text, "'", "''") & "%'"
                End If

            ElseIf TypeOf obj Is ComboBox Then
                If InStr(obj.Tag, "ByPass") = Nothing Then
                    If obj.Enabled = True And obj.Text <> "" Then
                        If obj.Tag <> "" Then
                            ' Only a Tag exactly "Key" drops the qualifier for combos, so "KeyX"
                            ' yields "KeyX." as the table prefix.
                            If obj.Tag = "Key" Then
                                sAndLike = sAndLike & " And " & obj.Name & " Like '%" & _
                                Replace(obj.Text, "'", "''") & "%'"
                            Else
                                sAndLike = sAndLike & " And " & obj.Tag & "." & obj.Name & " Like '%" & _
                                Replace(obj.Text, "'", "''") & "%'"
                            End If
                        Else
                            sAndLike = sAndLike & " And " & obj.Name & " Like '%" & _
                                                    Replace(obj.Text, "'", "''") & "%'"
                        End If
                    End If
                End If
            End If
        Next obj

        gf_GetAndLikeCondition = sAndLike

    End Function
    ''' <summary>
    ''' Marks required-field labels, those named with the "lblAlarm" prefix, in red;
    ''' gs_ReleaseLabelAlarm sets them back to black.
    ''' </summary>
    Private Sub SetLabelAlarm(ByRef objContainer As Object)
        Dim obj As Object

        For Each obj In objContainer.Controls
            If TypeOf obj Is Label Then
                If Mid(obj.name, 1, 8) = "lblAlarm" Then
                    obj.ForeColor = Color.Red
                End If
            End If
        Next obj
    End Sub
    Public Sub gs_ReleaseLabelAlarm(ByRef objContainer As Object)
        Dim obj As Object

        For Each obj In objContainer.Controls
            If TypeOf obj Is Label Then
                If Mid(obj.name, 1, 8) = "lblAlarm" Then
                    obj.ForeColor = Color.Black
                End If
            End If
        Next obj
    End Sub
    ''' <summary>
    ''' Returns the first column of the first row, as for a SELECT COUNT(*) statement. ExecuteReader
    ''' needs g_cnControl open, and a result with no rows makes drRecordSet(0) throw.
    ''' </summary>
    Public Function gf_GetRowCount(ByVal sSql As String) As Integer
        Dim cmdSql As New System.Data.OleDb.OleDbCommand(sSql, g_cnControl)
        Dim drRecordSet As System.Data.OleDb.OleDbDataReader
        Dim iRowCount As Integer

        drRecordSet = cmdSql.ExecuteReader()

        drRecordSet.Read()
        iRowCount = drRecordSet(0)
        drRecordSet.Close()

        gf_GetRowCount = iRowCount
    End Function
    ''' <summary>
    ''' Finds every row whose key column, named like objKey, equals objKey.Text as a string, and
    ''' copies control values into it. Duplicate keys all get updated. Changes stay in the DataTable
    ''' only.
    ''' </summary>
    Public Sub gs_UpdateDataTable(ByRef objContainer As Object, ByRef dtTable As System.Data.DataTable, ByRef objKey As Object)
        Dim iLoop As Integer
        Dim obj As Object

        For iLoop = 0 To dtTable.Rows.Count - 1
            If objKey.Text = dtTable.Rows(iLoop).Item(objKey.name).ToString Then
                For Each obj In objContainer.Controls
                    If TypeOf obj Is TextBox Then
                        ' "Key" and "Foreign" text boxes are skipped so the key value used for the
                        ' match is never overwritten.
                        If InStr(obj.Tag, "Foreign") <> Nothing Or InStr(obj.Tag, "Key") <> Nothing Then
                        Else
                            dtTable.Rows(iLoop).Item(obj.Name) = obj.Text
                        End If
                    ElseIf TypeOf obj Is ComboBox Then
                        If InStr(obj.Tag, "Key") <> Nothing Or InStr(obj.Tag, "ByPass") <> Nothing Then
                        Else
                            dtTable.Rows(iLoop).Item(obj.Name) = obj.Text
                        End If
                    ElseIf TypeOf obj Is CheckBox Then
                        ' Check boxes store a Boolean, which gs_DisplayRecord reads back through
                        ' its "True" string test.
                        dtTable.Rows(iLoop).Item(obj.Name) = obj.Checked
                    End If
                Next obj
            End If
        Next iLoop
    End Sub

    ''' <summary>
    ''' Returns the index of the first grid row whose cell in the column named like objID equals
    ''' sKey. When no row matches, the result stays the Integer default 0.
    ''' </summary>
    Public Function gf_GetSelectedRow(ByRef myGrid As System.Windows.Forms.DataGridView, ByRef objID As Object, ByVal sKey As String) As Integer
        Dim iLoop As Integer

        For iLoop = 0 To myGrid.RowCount - 1
            If sKey = myGrid.Rows(iLoop).Cells.Item(objID.Name).Value Then
                gf_GetSelectedRow = iLoop
                Exit For
            End If
        Next
    End Function
End Module
