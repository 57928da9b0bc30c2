' Handles the query button of a database form. It first counts matching rows in the Main table for
' the chosen time window, serial number, mType '2' and the filter from GetSqlCondition, and stops
' when more than 3000 rows match. Otherwise it builds a second select statement whose column list
' and joined table depend on lblSelection.Text. It applies the same time, serial-number and
' settings filter to that statement and passes it to QuerySysInfo, QueryDigital or QueryAnalog
' together with a column prefix and start index. After the grid is filled, it locks column
' sorting, optionally converts values to decimal, releases the window-update lock and restores the
' cursor.
Imports System.Data.OleDb
Imports System.IO.Ports
Imports System.Runtime.InteropServices

Partial Public Class DatabaseForm2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Makes two database round trips, a count query and then the data query, and returns early at
    ''' three points: no controller found, an export in progress, or too many rows.
    ''' </summary>
    Private Sub cmdQuery_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdQuery.Click
        Dim sCondition As String
        Dim l_intDataCount As Integer
        Dim SelectCmd As OleDbCommand
        Dim PresentRow As OleDbDataReader
        Dim s_QueryData As String
        Dim l_MainTable As String
        Dim iColumn As Integer
        Dim l_intIndex As Integer
        Dim l_intIODataStartIndex As Integer
        Dim s_Digital As String
        Dim sTemp() As String

        ' Without a controller the method shows message 9002 with the database file name and stops
        ' before any SQL runs.
        If Not (g_flgARControllerFound) Then
            MsgBox(LoadLangString("9002") & " " & f_sDatabaseFile & Space(6), vbCritical, "DRADETO")
            Exit Sub
        End If

        ' During an Excel export the click is ignored without a message; the cursor has not
        ' changed yet, so nothing needs restoring.
        If m_flgExportingToExcel Then
            Exit Sub
        End If

        ' Both later exits, the over-limit exit and the normal end, set the cursor back to
        ' Default.
        Cursor = Windows.Forms.Cursors.WaitCursor

        'Selecting number of data for query
        sTemp = {"Select Count(*) As RowCount ", _
                 "From (Select Top 3001 ", _
                 "Date From Main A ", _
                 "Where Date + Time ", _
                 "Between '" & EscapeSqlText(cboDBYearFrom.Text) & "-" & EscapeSqlText(cboDBMonthFrom.Text) & "-" & EscapeSqlText(cboDBDayFrom.Text) & "'+'" & EscapeSqlText(cboDBHourFrom.Text) & ":" & EscapeSqlText(cboDBMinFrom.Text) & ":00' ", _
                 "And '" & EscapeSqlText(cboDBYearTo.Text) & "-" & EscapeSqlText(cboDBMonthTo.Text) & "-" & EscapeSqlText(cboDBDayTo.Text) & "'+'" & EscapeSqlText(cboDBHourTo.Text) & ":" & EscapeSqlText(cboDBMinTo.Text) & ":59' ", _
                 "And A.SNum='" & EscapeSqlText(cboDBSNum.Text) & "' ", _
                 "And mType='2' " _
                }
        ' The inner Select Top 3001 caps the subquery, so RowCount is at most 3001, which is just
        ' enough to tell whether the 3000 limit is exceeded without counting every row; for
        ' example, 5000 matches give RowCount 3001. The From bound ends in :00 and the To bound in
        ' :59, so a To time of 10:15 covers records up to 10:15:59. The subquery is left open here
        ' so that sCondition can be added before the closing parenthesis.
        s_QueryData = String.Concat(sTemp)
        'Type & filtering condition from Form Settings
        sCondition = GetSqlCondition("Database")

        ' apply the filtering condition, and then close the count sub-query.
        s_QueryData = s_QueryData & sCondition & ")"

        ' ExecuteReader needs the shared g_cnControl connection to be open already; this method
        ' neither opens nor closes it.
        SelectCmd = New OleDb.OleDbCommand(s_QueryData, g_cnControl)

        'Read all data from the table
        PresentRow = SelectCmd.ExecuteReader()
        'Create space of each row
        PresentRow.Read()
        'Get amount of described data
        l_intDataCount = CInt(PresentRow("RowCount"))
        ' Closing the reader here frees the shared connection before the data query runs on it.
        PresentRow.Close()

        ' The check is strictly greater than 3000, so exactly 3000 matching rows are still
        ' queried. Because the cursor is restored before Exit Sub, this early exit does not leave
        ' the wait cursor showing.
        If l_intDataCount > 3000 Then
            MsgBox(LoadLangString("9039") & Space(6) & vbCrLf & LoadLangString("9040"), vbExclamation, "DRADETO")
            Cursor = Windows.Forms.Cursors.Default
            Exit Sub
        End If

        ' s_Digital is reused, first for the column list of each case and later for the Where
        ' clause. l_intIODataStartIndex keeps its default of 0 when no case sets it.
        s_QueryData = ""
        l_MainTable = ""
        s_Digital = "" 'System information
        ' Each case except system information selects the same 12 Main columns, followed by a
        ' block of columns from table B named with a letter prefix and a number. It then sets
        ' l_MainTable to that prefix and l_intIODataStartIndex to the first number. Both values
        ' are passed on to the query method.
        Select Case lblSelection.Text
            Case sSysInfo
                ' System information reads every Main column with no second table, so l_MainTable
                ' stays empty and the join condition is skipped later.
                s_QueryData = "Select * From Main A "

                'Digital input
            Case _digitalInputLabel & " (0 ~ 63)"
                ' These 12 A-qualified Main columns open every joined query, so the B columns
                ' always start at the same grid position.
                s_QueryData = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,A.Connect,A.Mode,A.IP,"
                ' The loop stops one short of the last index, so the final column can be written
                ' without a trailing comma together with the From clause. For 0 ~ 63 it gives I0,
                ' through I62, and then I63.
                For l_intIndex = 0 To 62
                    s_Digital = s_Digital & "I" & l_intIndex & ","
                Next
                s_QueryData = s_QueryData & s_Digital & "I63 From Main A, DigitalInput_1 B "
                l_MainTable = "I"
                l_intIODataStartIndex = 0
            Case _digitalInputLabel & " (64 ~ 127)"
                s_QueryData = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,A.Connect,A.Mode,A.IP,"
                ' For the 64 ~ 127 block the loop writes I64 through I126, and the line below adds
                ' I127 and the DigitalInput_2 table.
                For l_intIndex = 64 To 126
                    s_Digital = s_Digital & "I" & l_intIndex & ","
                Next
                s_QueryData = s_QueryData & s_Digital & "I127 From Main A, DigitalInput_2 B "
                l_MainTable = "I"
                l_intIODataStartIndex = 64
            Case _digitalInputLabel & " (128 ~ 191)"
                s_QueryData = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,A.Connect,A.Mode,A.IP,"
                For l_intIndex = 128 To 190
                    s_Digital = s_Digital & "I" & l_intIndex & ","
                Next
                s_QueryData = s_QueryData & s_Digital & "I191 From Main A, DigitalInput_3 B "
                l_MainTable = "I"
                l_intIODataStartIndex = 128
            Case _digitalInputLabel & " (192 ~ 255)"
                s_QueryData = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,A.Connect,A.Mode,A.IP,"
                For l_intIndex = 192 To 254
                    s_Digital = s_Digital & "I" & l_intIndex & ","
                Next
                s_QueryData = s_QueryData & s_Digital & "I255 From Main A, DigitalInput_4 B "
                l_MainTable = "I"
                l_intIODataStartIndex = 192

                'Digital output
            Case _digitalOutputLabel & " (0 ~ 63)"
                ' Digital output uses the Q prefix but has only two blocks of 64 columns, in
                ' DigitalOutput_1 and DigitalOutput_2.
                s_QueryData = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,A.Connect,A.Mode,A.IP,"
                For l_intIndex = 0 To 62
                    s_Digital = s_Digital & "Q" & l_intIndex & ","
                Next
                s_QueryData = s_QueryData & s_Digital & "Q63 From Main A, DigitalOutput_1 B "
                l_MainTable = "Q"
                l_intIODataStartIndex = 0
            Case _digitalOutputLabel & " (64 ~ 127)"
                s_QueryData = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,A.Connect,A.Mode,A.IP,"
                For l_intIndex = 64 To 126
                    s_Digital = s_Digital & "Q" & l_intIndex & ","
                Next
                s_QueryData = s_QueryData & s_Digital & "Q127 From Main A, DigitalOutput_2 B "
                l_MainTable = "Q"
                l_intIODataStartIndex = 64

                'Input force on
            Case "Digital Input Force On (0 ~ 63)"
                s_QueryData = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,A.Connect,A.Mode,A.IP,"
                For l_intIndex = 0 To 62
                    s_Digital = s_Digital & "I" & l_intIndex & ","
                Next
                s_QueryData = s_QueryData & s_Digital & "I63 From Main A, InputForceOn_1 B "
                l_MainTable = "I"
                l_intIODataStartIndex = 0
            Case "Digital Input Force On (64 ~ 127)"
                s_QueryData = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,A.Connect,A.Mode,A.IP,"
                For l_intIndex = 64 To 126
                    s_Digital = s_Digital & "I" & l_intIndex & ","
                Next
                s_QueryData = s_QueryData & s_Digital & "I127 From Main A, InputForceOn_2 B "
                l_MainTable = "I"
                l_intIODataStartIndex = 64
            Case "Digital Input Force On (128 ~ 191)"
                s_QueryData = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,A.Connect,A.Mode,A.IP,"
                For l_intIndex = 128 To 190
                    s_Digital = s_Digital & "I" & l_intIndex & ","
                Next
                s_QueryData = s_QueryData & s_Digital & "I191 From Main A, InputForceOn_3 B "
                l_MainTable = "I"
                l_intIODataStartIndex = 128
            Case "Digital Input Force On (192 ~ 255)"
                s_QueryData = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,A.Connect,A.Mode,A.IP,"
                For l_intIndex = 192 To 254
                    s_Digital = s_Digital & "I" & l_intIndex & ","
                Next
                s_QueryData = s_QueryData & s_Digital & "I255 From Main A, InputForceOn_4 B "
                l_MainTable = "I"
                l_intIODataStartIndex = 192

                'Input force off
            Case "Digital Input Force Off (0 ~ 63)"
                s_QueryData = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,A.Connect,A.Mode,A.IP,"
                For l_intIndex = 0 To 62
                    s_Digital = s_Digital & "I" & l_intIndex & ","
                Next
                s_QueryData = s_QueryData & s_Digital & "I63 From Main A, InputForceOff_1 B "
                l_MainTable = "I"
                l_intIODataStartIndex = 0
            Case "Digital Input Force Off (64 ~ 127)"
                s_QueryData = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,A.Connect,A.Mode,A.IP,"
                For l_intIndex = 64 To 126
                    s_Digital = s_Digital & "I" & l_intIndex & ","
                Next
                s_QueryData = s_QueryData & s_Digital & "I127 From Main A, InputForceOff_2 B "
                l_MainTable = "I"
                l_intIODataStartIndex = 64
            Case "Digital Input Force Off (128 ~ 191)"
                s_QueryData = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,A.Connect,A.Mode,A.IP,"
                For l_intIndex = 128 To 190
                    s_Digital = s_Digital & "I" & l_intIndex & ","
                Next
                s_QueryData = s_QueryData & s_Digital & "I191 From Main A, InputForceOff_3 B "
                l_MainTable = "I"
                l_intIODataStartIndex = 128
            Case "Digital Input Force Off (192 ~ 255)"
                s_QueryData = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,A.Connect,A.Mode,A.IP,"
                For l_intIndex = 192 To 254
                    s_Digital = s_Digital & "I" & l_intIndex & ","
                Next
                s_QueryData = s_QueryData & s_Digital & "I255 From Main A, InputForceOff_4 B "
                l_MainTable = "I"
                l_intIODataStartIndex = 192

                'Output force on
            Case "Digital Output Force On (0 ~ 63)"
                ' Output force on and off follow the output layout, using Q columns in two blocks
                ' of 64.
                s_QueryData = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,A.Connect,A.Mode,A.IP,"
                For l_intIndex = 0 To 62
                    s_Digital = s_Digital & "Q" & l_intIndex & ","
                Next
                s_QueryData = s_QueryData & s_Digital & "Q63 From Main A, OutputForceOn_1 B "
                l_MainTable = "Q"
                l_intIODataStartIndex = 0
            Case "Digital Output Force On (64 ~ 127)"
                s_QueryData = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,A.Connect,A.Mode,A.IP,"
                For l_intIndex = 64 To 126
                    s_Digital = s_Digital & "Q" & l_intIndex & ","
                Next
                s_QueryData = s_QueryData & s_Digital & "Q127 From Main A, OutputForceOn_2 B "
                l_MainTable = "Q"
                l_intIODataStartIndex = 64

                'Output force off
            Case "Digital Output Force Off (0 ~ 63)"
                s_QueryData = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,A.Connect,A.Mode,A.IP,"
                For l_intIndex = 0 To 62
                    s_Digital = s_Digital & "Q" & l_intIndex & ","
                Next
                s_QueryData = s_QueryData & s_Digital & "Q63 From Main A, OutputForceOff_1 B "
                l_MainTable = "Q"
                l_intIODataStartIndex = 0
            Case "Digital Output Force Off (64 ~ 127)"
                s_QueryData = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,A.Connect,A.Mode,A.IP,"
                For l_intIndex = 64 To 126
                    s_Digital = s_Digital & "Q" & l_intIndex & ","
                Next
                s_QueryData = s_QueryData & s_Digital & "Q127 From Main A, OutputForceOff_2 B "
                l_MainTable = "Q"
                l_intIODataStartIndex = 64

                'Digital flag
            Case _digitalFlagLabel & " (0 ~ 63)"
                ' Digital flags use the M prefix across eight tables of 64 columns each, covering
                ' indices 0 to 511.
                s_QueryData = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,A.Connect,A.Mode,A.IP,"
                For l_intIndex = 0 To 62
                    s_Digital = s_Digital & "M" & l_intIndex & ","
                Next
                s_QueryData = s_QueryData & s_Digital & "M63 From Main A, DigitalFlag_1 B "
                l_MainTable = "M"
                l_intIODataStartIndex = 0
            Case _digitalFlagLabel & " (64 ~ 127)"
                s_QueryData = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,A.Connect,A.Mode,A.IP,"
                For l_intIndex = 64 To 126
                    s_Digital = s_Digital & "M" & l_intIndex & ","
                Next
                s_QueryData = s_QueryData & s_Digital & "M127 From Main A, DigitalFlag_2 B "
                l_MainTable = "M"
                l_intIODataStartIndex = 64
            Case _digitalFlagLabel & " (128 ~ 191)"
                s_QueryData = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,A.Connect,A.Mode,A.IP,"
                For l_intIndex = 128 To 190
                    s_Digital = s_Digital & "M" & l_intIndex & ","
                Next
                s_QueryData = s_QueryData & s_Digital & "M191 From Main A, DigitalFlag_3 B "
                l_MainTable = "M"
                l_intIODataStartIndex = 128
            Case _digitalFlagLabel & " (192 ~ 255)"
                s_QueryData = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,A.Connect,A.Mode,A.IP,"
                For l_intIndex = 192 To 254
                    s_Digital = s_Digital & "M" & l_intIndex & ","
                Next
                s_QueryData = s_QueryData & s_Digital & "M255 From Main A, DigitalFlag_4 B "
                l_MainTable = "M"
                l_intIODataStartIndex = 192
            Case _digitalFlagLabel & " (256 ~ 319)"
                s_QueryData = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,A.Connect,A.Mode,A.IP,"
                For l_intIndex = 256 To 318
                    s_Digital = s_Digital & "M" & l_intIndex & ","
                Next
                s_QueryData = s_QueryData & s_Digital & "M319 From Main A, DigitalFlag_5 B "
                l_MainTable = "M"
                l_intIODataStartIndex = 256
            Case _digitalFlagLabel & " (320 ~ 383)"
                s_QueryData = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,A.Connect,A.Mode,A.IP,"
                For l_intIndex = 320 To 382
                    s_Digital = s_Digital & "M" & l_intIndex & ","
                Next
                s_QueryData = s_QueryData & s_Digital & "M383 From Main A, DigitalFlag_6 B "
                l_MainTable = "M"
                l_intIODataStartIndex = 320
            Case _digitalFlagLabel & " (384 ~ 447)"
                s_QueryData = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,A.Connect,A.Mode,A.IP,"
                For l_intIndex = 384 To 446
                    s_Digital = s_Digital & "M" & l_intIndex & ","
                Next
                s_QueryData = s_QueryData & s_Digital & "M447 From Main A, DigitalFlag_7 B "
                l_MainTable = "M"
                l_intIODataStartIndex = 384
            Case _digitalFlagLabel & " (448 ~ 511)"
                s_QueryData = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,A.Connect,A.Mode,A.IP,"
                For l_intIndex = 448 To 510
                    s_Digital = s_Digital & "M" & l_intIndex & ","
                Next
                s_QueryData = s_QueryData & s_Digital & "M511 From Main A, DigitalFlag_8 B "
                l_MainTable = "M"
                l_intIODataStartIndex = 448

                'Shift Register
            Case sShiftRegister
                ' The shift register is a single table of 16 columns, S0 to S15, rather than a
                ' block of 64.
                s_QueryData = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,A.Connect,A.Mode,A.IP,"
                For l_intIndex = 0 To 14
                    s_Digital = s_Digital & "S" & l_intIndex & ","
                Next
                s_QueryData = s_QueryData & s_Digital & "S15 From Main A, ShiftRegister B "
                l_MainTable = "S"
                l_intIODataStartIndex = 0

                'Analog
            Case _analogInputLabel & " (0 ~ 63)"
                s_QueryData = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,A.Connect,A.Mode,A.IP,"
                For l_intIndex = 0 To 62
                    ' Each analog value is prefixed with '0x' and aliased back to its own name, so
                    ' the grid column is still called AI0 and so on but shows text beginning with
                    ' 0x. ConvertHexDec can later change that text to decimal.
                    s_Digital = s_Digital & "'0x'+AI" & l_intIndex & " as AI" & l_intIndex & ","
                Next
                s_QueryData = s_QueryData & s_Digital & "'0x'+AI63 as AI63 From Main A, AnalogInput B "
                l_MainTable = "AI"
                l_intIODataStartIndex = 0

            ' Analog output has 32 columns, AQ0 to AQ31, so the loop runs from 0 to 30.
            Case _analogOutputLabel & " (0 ~ 31)"
                s_QueryData = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,A.Connect,A.Mode,A.IP,"
                For l_intIndex = 0 To 30
                    s_Digital = s_Digital & "'0x'+AQ" & l_intIndex & " as AQ" & l_intIndex & ","
                Next
                s_QueryData = s_QueryData & s_Digital & "'0x'+AQ31 as AQ31 From Main A, AnalogOutput B "
                l_MainTable = "AQ"
                l_intIODataStartIndex = 0

            ' Analog flags mirror the digital flag layout: eight tables of 64 columns with the AM
            ' prefix and the same '0x' aliasing.
            Case _analogFlagLabel & " (0 ~ 63)"
                s_QueryData = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,A.Connect,A.Mode,A.IP,"
                For l_intIndex = 0 To 62
                    s_Digital = s_Digital & "'0x'+AM" & l_intIndex & " as AM" & l_intIndex & ","
                Next
                s_QueryData = s_QueryData & s_Digital & "'0x'+AM63 as AM63 From Main A, AnalogFlag_1 B "
                l_MainTable = "AM"
                l_intIODataStartIndex = 0
            Case _analogFlagLabel & " (64 ~ 127)"
                s_QueryData = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,A.Connect,A.Mode,A.IP,"
                For l_intIndex = 64 To 126
                    s_Digital = s_Digital & "'0x'+AM" & l_intIndex & " as AM" & l_intIndex & ","
                Next
                s_QueryData = s_QueryData & s_Digital & "'0x'+AM127 as AM127 From Main A, AnalogFlag_2 B "
                l_MainTable = "AM"
                l_intIODataStartIndex = 64
            Case _analogFlagLabel & " (128 ~ 191)"
                s_QueryData = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,A.Connect,A.Mode,A.IP,"
                For l_intIndex = 128 To 190
                    s_Digital = s_Digital & "'0x'+AM" & l_intIndex & " as AM" & l_intIndex & ","
                Next
                s_QueryData = s_QueryData & s_Digital & "'0x'+AM191 as AM191 From Main A, AnalogFlag_3 B "
                l_MainTable = "AM"
                l_intIODataStartIndex = 128
            Case _analogFlagLabel & " (192 ~ 255)"
                s_QueryData = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,A.Connect,A.Mode,A.IP,"
                For l_intIndex = 192 To 254
                    s_Digital = s_Digital & "'0x'+AM" & l_intIndex & " as AM" & l_intIndex & ","
                Next
                s_QueryData = s_QueryData & s_Digital & "'0x'+AM255 as AM255 From Main A, AnalogFlag_4 B "
                l_MainTable = "AM"
                l_intIODataStartIndex = 192
            Case _analogFlagLabel & " (256 ~ 319)"
                s_QueryData = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,A.Connect,A.Mode,A.IP,"
                For l_intIndex = 256 To 318
                    s_Digital = s_Digital & "'0x'+AM" & l_intIndex & " as AM" & l_intIndex & ","
                Next
                s_QueryData = s_QueryData & s_Digital & "'0x'+AM319 as AM319 From Main A, AnalogFlag_5 B "
                l_MainTable = "AM"
                l_intIODataStartIndex = 256
            Case _analogFlagLabel & " (320 ~ 383)"
                s_QueryData = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,A.Connect,A.Mode,A.IP,"
                For l_intIndex = 320 To 382
                    s_Digital = s_Digital & "'0x'+AM" & l_intIndex & " as AM" & l_intIndex & ","
                Next
                s_QueryData = s_QueryData & s_Digital & "'0x'+AM383 as AM383 From Main A, AnalogFlag_6 B "
                l_MainTable = "AM"
                l_intIODataStartIndex = 320
            Case _analogFlagLabel & " (384 ~ 447)"
                s_QueryData = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,A.Connect,A.Mode,A.IP,"
                For l_intIndex = 384 To 446
                    s_Digital = s_Digital & "'0x'+AM" & l_intIndex & " as AM" & l_intIndex & ","
                Next
                s_QueryData = s_QueryData & s_Digital & "'0x'+AM447 as AM447 From Main A, AnalogFlag_7 B "
                l_MainTable = "AM"
                l_intIODataStartIndex = 384
            Case _analogFlagLabel & " (448 ~ 511)"
                s_QueryData = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,A.Connect,A.Mode,A.IP,"
                For l_intIndex = 448 To 510
                    s_Digital = s_Digital & "'0x'+AM" & l_intIndex & " as AM" & l_intIndex & ","
                Next
                s_QueryData = s_QueryData & s_Digital & "'0x'+AM511 as AM511 From Main A, AnalogFlag_8 B "
                l_MainTable = "AM"
                l_intIODataStartIndex = 448
        End Select

        'Searching timing
        sTemp = {"Where A.Date + A.Time ", _
                 "Between '" & EscapeSqlText(cboDBYearFrom.Text) & "-" & EscapeSqlText(cboDBMonthFrom.Text) & "-" & EscapeSqlText(cboDBDayFrom.Text) & "'+'" & EscapeSqlText(cboDBHourFrom.Text) & ":" & EscapeSqlText(cboDBMinFrom.Text) & ":00' ", _
                 "And '" & EscapeSqlText(cboDBYearTo.Text) & "-" & EscapeSqlText(cboDBMonthTo.Text) & "-" & EscapeSqlText(cboDBDayTo.Text) & "'+'" & EscapeSqlText(cboDBHourTo.Text) & ":" & EscapeSqlText(cboDBMinTo.Text) & ":59' ", _
                 "And A.SNum='" & EscapeSqlText(cboDBSNum.Text) & "' " _
                }
        ' This clause repeats the time and serial-number filter of the count query but qualifies
        ' Date and Time with A, because the joined B table has columns with the same names.
        s_Digital = String.Concat(sTemp)

        ' Like the count query, only rows with mType '2' are selected.
        s_Digital = s_Digital & "And mType='2' "

        ' Rows of A and B are paired on Date, Time and SNum. The condition is added only when a B
        ' table is present in the From clause, which excludes system information.
        If lblSelection.Text <> sSysInfo Then
            s_Digital = s_Digital & "And A.Date=B.Date And A.Time=B.Time And A.SNum=B.Snum "
        End If

        ' The count query checked Main rows alone, while this query also requires a matching B row
        ' for every selection except system information.
        s_QueryData = s_QueryData & s_Digital
        ' Concatenate the filtering condition from the Form Settings
        s_QueryData = s_QueryData & sCondition
        ' Rows are sorted newest first; rows with the same timestamp are ordered by Protocol
        ' descending and then by ID ascending.
        s_QueryData = s_QueryData & " Order By A.[Date] Desc, A.[Time] Desc, Protocol Desc, ID"

        ' System information needs an exact label match, while the digital and analog branches
        ' test whether the label contains sDigital or sAnalog with spaces removed. Digital is
        ' tested first, so a label that contains both texts goes to QueryDigital.
        If lblSelection.Text = sSysInfo Then
            QuerySysInfo(s_QueryData)
        ElseIf InStr(lblSelection.Text, EliminateSpace(sDigital)) > 0 Then
            QueryDigital(s_QueryData, l_MainTable, l_intIODataStartIndex)
        ElseIf lblSelection.Text = sShiftRegister Then
            ' The shift register goes through QueryDigital too, with prefix S and start index 0.
            QueryDigital(s_QueryData, l_MainTable, l_intIODataStartIndex)
        ElseIf InStr(lblSelection.Text, EliminateSpace(sAnalog)) > 0 Then
            ' Only the analog path stops painting of the grid window during the fill. The lock is
            ' passed the grid handle and is released below for every path.
            LockWindowUpdate(GridDatabase.Handle.ToInt64)
            QueryAnalog(s_QueryData, l_MainTable, l_intIODataStartIndex)
        End If

        ' Disable sort feature for columns in Datagrid
        For iColumn = 0 To GridDatabase.ColumnCount - 1
            GridDatabase.Columns.Item(iColumn).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        ' Values are converted only when the hex/decimal group is enabled and Dec is selected;
        ' otherwise analog values keep their 0x text.
        If grpHexDec.Enabled = True AndAlso cboFormatDB.Text = "Dec" Then
            ConvertHexDec()
        End If

        ' Passing 0 releases any LockWindowUpdate lock, so the grid repaints. This also runs when
        ' no lock was taken.
        LockWindowUpdate(0)
        GridDatabase.Focus()
        Cursor = Windows.Forms.Cursors.Default
        ' The completion message is shown only after the grid is filled and the cursor is
        ' restored.
        MsgBox(LoadLangString("0512") & Space(10), vbOKOnly, "DRADETO")
    End Sub

    ''' <summary>
    ''' Doubles every single quote so that combo box text stays inside its quoted SQL literal; for
    ''' example, a'b becomes a''b. Only quotes are changed, and the rest of the text passes through
    ''' as it is.
    ''' </summary>
    Private Function EscapeSqlText(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

End Class
